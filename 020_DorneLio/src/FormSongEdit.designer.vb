Partial Class FormSongEdit
	Inherits System.Windows.Forms.Form
	
	''' <summary>
	''' Designer variable used to keep track of non-visual components.
	''' </summary>
	Private components As System.ComponentModel.IContainer
	
	''' <summary>
	''' Disposes resources used by the form.
	''' </summary>
	''' <param name="disposing">true if managed resources should be disposed; otherwise, false.</param>
	Protected Overrides Sub Dispose(ByVal disposing As Boolean)
		If disposing Then
			If components IsNot Nothing Then
				_updateTimer.Dispose()
				components.Dispose()
			End If
		End If
		MyBase.Dispose(disposing)
	End Sub
	
	''' <summary>
	''' This method is required for Windows Forms designer support.
	''' Do not change the method contents inside the source code editor. The Forms designer might
	''' not be able to load this method if it was changed manually.
	''' </summary>
	Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container
		Me.groupBox3 = New System.Windows.Forms.GroupBox
		Me.bTestPrevIn = New System.Windows.Forms.Button
		Me.bSetPrevIn = New System.Windows.Forms.Button
		Me.nPrevIn = New System.Windows.Forms.NumericUpDown
		Me.groupBox4 = New System.Windows.Forms.GroupBox
		Me.bTestPrevOut = New System.Windows.Forms.Button
		Me.bSetPrevOut = New System.Windows.Forms.Button
		Me.nPrevOut = New System.Windows.Forms.NumericUpDown
		Me.groupBox6 = New System.Windows.Forms.GroupBox
		Me.bTestEnd = New System.Windows.Forms.Button
		Me.bSetEnd = New System.Windows.Forms.Button
		Me.nEnd = New System.Windows.Forms.NumericUpDown
		Me.groupBox5 = New System.Windows.Forms.GroupBox
		Me.bTestOutro = New System.Windows.Forms.Button
		Me.bSetOutro = New System.Windows.Forms.Button
		Me.nOutro = New System.Windows.Forms.NumericUpDown
		Me.groupBox1 = New System.Windows.Forms.GroupBox
		Me.bSetStart = New System.Windows.Forms.Button
		Me.bTestStart = New System.Windows.Forms.Button
		Me.nStart = New System.Windows.Forms.NumericUpDown
		Me.groupBox2 = New System.Windows.Forms.GroupBox
		Me.bTestIntro = New System.Windows.Forms.Button
		Me.bSetIntro = New System.Windows.Forms.Button
		Me.nIntro = New System.Windows.Forms.NumericUpDown
		Me.lbRemaining = New System.Windows.Forms.Label
		Me.bSave = New System.Windows.Forms.Button
		Me.bCancel = New System.Windows.Forms.Button
		Me.timer1 = New System.Windows.Forms.Timer(Me.components)
		Me.TopLabel = New grpfrmRDJ.GradientLabel
		Me.bPlay = New Lybra.Forms.Controls.HoverGradientButton
		Me.bStop = New Lybra.Forms.Controls.HoverGradientButton
		Me.waveFormBox = New System.Windows.Forms.PictureBox
		Me.lbTotalTime = New System.Windows.Forms.Label
		Me.groupBox3.SuspendLayout
		CType(Me.nPrevIn,System.ComponentModel.ISupportInitialize).BeginInit
		Me.groupBox4.SuspendLayout
		CType(Me.nPrevOut,System.ComponentModel.ISupportInitialize).BeginInit
		Me.groupBox6.SuspendLayout
		CType(Me.nEnd,System.ComponentModel.ISupportInitialize).BeginInit
		Me.groupBox5.SuspendLayout
		CType(Me.nOutro,System.ComponentModel.ISupportInitialize).BeginInit
		Me.groupBox1.SuspendLayout
		CType(Me.nStart,System.ComponentModel.ISupportInitialize).BeginInit
		Me.groupBox2.SuspendLayout
		CType(Me.nIntro,System.ComponentModel.ISupportInitialize).BeginInit
		Me.TopLabel.SuspendLayout
		CType(Me.waveFormBox,System.ComponentModel.ISupportInitialize).BeginInit
		Me.SuspendLayout
		'
		'groupBox3
		'
		Me.groupBox3.Controls.Add(Me.bTestPrevIn)
		Me.groupBox3.Controls.Add(Me.bSetPrevIn)
		Me.groupBox3.Controls.Add(Me.nPrevIn)
		Me.groupBox3.Location = New System.Drawing.Point(252, 206)
		Me.groupBox3.Margin = New System.Windows.Forms.Padding(1)
		Me.groupBox3.Name = "groupBox3"
		Me.groupBox3.Size = New System.Drawing.Size(122, 88)
		Me.groupBox3.TabIndex = 60
		Me.groupBox3.TabStop = false
		Me.groupBox3.Text = "LOOP IN"
		'
		'bTestPrevIn
		'
		Me.bTestPrevIn.Image = Global.DorneLio.DorneLio.ImageResources._16x16PlayForward
		Me.bTestPrevIn.Location = New System.Drawing.Point(60, 40)
		Me.bTestPrevIn.Margin = New System.Windows.Forms.Padding(0)
		Me.bTestPrevIn.Name = "bTestPrevIn"
		Me.bTestPrevIn.Size = New System.Drawing.Size(55, 40)
		Me.bTestPrevIn.TabIndex = 2
		Me.bTestPrevIn.UseVisualStyleBackColor = true
		AddHandler Me.bTestPrevIn.Click, AddressOf Me.BTestPrevInClick
		'
		'bSetPrevIn
		'
		Me.bSetPrevIn.Image = Global.DorneLio.DorneLio.ImageResources._16x16down
		Me.bSetPrevIn.Location = New System.Drawing.Point(5, 40)
		Me.bSetPrevIn.Margin = New System.Windows.Forms.Padding(0)
		Me.bSetPrevIn.Name = "bSetPrevIn"
		Me.bSetPrevIn.Size = New System.Drawing.Size(55, 40)
		Me.bSetPrevIn.TabIndex = 1
		Me.bSetPrevIn.UseVisualStyleBackColor = true
		AddHandler Me.bSetPrevIn.Click, AddressOf Me.BSetPrevInClick
		'
		'nPrevIn
		'
		Me.nPrevIn.Increment = New Decimal(New Integer() {50, 0, 0, 0})
		Me.nPrevIn.Location = New System.Drawing.Point(5, 17)
		Me.nPrevIn.Maximum = New Decimal(New Integer() {10000, 0, 0, 0})
		Me.nPrevIn.Name = "nPrevIn"
		Me.nPrevIn.Size = New System.Drawing.Size(110, 20)
		Me.nPrevIn.TabIndex = 0
		AddHandler Me.nPrevIn.ValueChanged, AddressOf Me.NPrevInValueChanged
		'
		'groupBox4
		'
		Me.groupBox4.Controls.Add(Me.bTestPrevOut)
		Me.groupBox4.Controls.Add(Me.bSetPrevOut)
		Me.groupBox4.Controls.Add(Me.nPrevOut)
		Me.groupBox4.Location = New System.Drawing.Point(376, 206)
		Me.groupBox4.Margin = New System.Windows.Forms.Padding(1)
		Me.groupBox4.Name = "groupBox4"
		Me.groupBox4.Size = New System.Drawing.Size(122, 88)
		Me.groupBox4.TabIndex = 70
		Me.groupBox4.TabStop = false
		Me.groupBox4.Text = "LOOP OUT"
		'
		'bTestPrevOut
		'
		Me.bTestPrevOut.Image = Global.DorneLio.DorneLio.ImageResources._16x16PlayForward
		Me.bTestPrevOut.Location = New System.Drawing.Point(61, 40)
		Me.bTestPrevOut.Margin = New System.Windows.Forms.Padding(0)
		Me.bTestPrevOut.Name = "bTestPrevOut"
		Me.bTestPrevOut.Size = New System.Drawing.Size(55, 40)
		Me.bTestPrevOut.TabIndex = 2
		Me.bTestPrevOut.UseVisualStyleBackColor = true
		AddHandler Me.bTestPrevOut.Click, AddressOf Me.BTestPrevOutClick
		'
		'bSetPrevOut
		'
		Me.bSetPrevOut.Image = Global.DorneLio.DorneLio.ImageResources._16x16down
		Me.bSetPrevOut.Location = New System.Drawing.Point(6, 40)
		Me.bSetPrevOut.Margin = New System.Windows.Forms.Padding(0)
		Me.bSetPrevOut.Name = "bSetPrevOut"
		Me.bSetPrevOut.Size = New System.Drawing.Size(55, 40)
		Me.bSetPrevOut.TabIndex = 1
		Me.bSetPrevOut.UseVisualStyleBackColor = true
		AddHandler Me.bSetPrevOut.Click, AddressOf Me.BSetPrevOutClick
		'
		'nPrevOut
		'
		Me.nPrevOut.Increment = New Decimal(New Integer() {50, 0, 0, 0})
		Me.nPrevOut.Location = New System.Drawing.Point(6, 17)
		Me.nPrevOut.Maximum = New Decimal(New Integer() {10000, 0, 0, 0})
		Me.nPrevOut.Name = "nPrevOut"
		Me.nPrevOut.Size = New System.Drawing.Size(110, 20)
		Me.nPrevOut.TabIndex = 0
		AddHandler Me.nPrevOut.ValueChanged, AddressOf Me.NPrevOutValueChanged
		'
		'groupBox6
		'
		Me.groupBox6.Controls.Add(Me.bTestEnd)
		Me.groupBox6.Controls.Add(Me.bSetEnd)
		Me.groupBox6.Controls.Add(Me.nEnd)
		Me.groupBox6.Location = New System.Drawing.Point(624, 206)
		Me.groupBox6.Margin = New System.Windows.Forms.Padding(1)
		Me.groupBox6.Name = "groupBox6"
		Me.groupBox6.Size = New System.Drawing.Size(122, 88)
		Me.groupBox6.TabIndex = 90
		Me.groupBox6.TabStop = false
		Me.groupBox6.Text = "END"
		'
		'bTestEnd
		'
		Me.bTestEnd.Image = Global.DorneLio.DorneLio.ImageResources._16x16PlayForward
		Me.bTestEnd.Location = New System.Drawing.Point(60, 40)
		Me.bTestEnd.Margin = New System.Windows.Forms.Padding(0)
		Me.bTestEnd.Name = "bTestEnd"
		Me.bTestEnd.Size = New System.Drawing.Size(55, 40)
		Me.bTestEnd.TabIndex = 2
		Me.bTestEnd.UseVisualStyleBackColor = false
		AddHandler Me.bTestEnd.Click, AddressOf Me.BTestEndClick
		'
		'bSetEnd
		'
		Me.bSetEnd.Image = Global.DorneLio.DorneLio.ImageResources._16x16down
		Me.bSetEnd.Location = New System.Drawing.Point(5, 40)
		Me.bSetEnd.Margin = New System.Windows.Forms.Padding(0)
		Me.bSetEnd.Name = "bSetEnd"
		Me.bSetEnd.Size = New System.Drawing.Size(55, 40)
		Me.bSetEnd.TabIndex = 1
		Me.bSetEnd.UseVisualStyleBackColor = true
		AddHandler Me.bSetEnd.Click, AddressOf Me.BSetEndClick
		'
		'nEnd
		'
		Me.nEnd.Increment = New Decimal(New Integer() {50, 0, 0, 0})
		Me.nEnd.Location = New System.Drawing.Point(5, 17)
		Me.nEnd.Maximum = New Decimal(New Integer() {10000, 0, 0, 0})
		Me.nEnd.Name = "nEnd"
		Me.nEnd.Size = New System.Drawing.Size(110, 20)
		Me.nEnd.TabIndex = 0
		AddHandler Me.nEnd.ValueChanged, AddressOf Me.NEndValueChanged
		'
		'groupBox5
		'
		Me.groupBox5.Controls.Add(Me.bTestOutro)
		Me.groupBox5.Controls.Add(Me.bSetOutro)
		Me.groupBox5.Controls.Add(Me.nOutro)
		Me.groupBox5.Location = New System.Drawing.Point(500, 206)
		Me.groupBox5.Margin = New System.Windows.Forms.Padding(1)
		Me.groupBox5.Name = "groupBox5"
		Me.groupBox5.Size = New System.Drawing.Size(122, 88)
		Me.groupBox5.TabIndex = 80
		Me.groupBox5.TabStop = false
		Me.groupBox5.Text = "OUTRO"
		'
		'bTestOutro
		'
		Me.bTestOutro.Image = Global.DorneLio.DorneLio.ImageResources._16x16PlayForward
		Me.bTestOutro.Location = New System.Drawing.Point(60, 40)
		Me.bTestOutro.Margin = New System.Windows.Forms.Padding(0)
		Me.bTestOutro.Name = "bTestOutro"
		Me.bTestOutro.Size = New System.Drawing.Size(55, 40)
		Me.bTestOutro.TabIndex = 2
		Me.bTestOutro.UseVisualStyleBackColor = true
		AddHandler Me.bTestOutro.Click, AddressOf Me.BTestOutroClick
		'
		'bSetOutro
		'
		Me.bSetOutro.Image = Global.DorneLio.DorneLio.ImageResources._16x16down
		Me.bSetOutro.Location = New System.Drawing.Point(5, 40)
		Me.bSetOutro.Margin = New System.Windows.Forms.Padding(0)
		Me.bSetOutro.Name = "bSetOutro"
		Me.bSetOutro.Size = New System.Drawing.Size(55, 40)
		Me.bSetOutro.TabIndex = 1
		Me.bSetOutro.UseVisualStyleBackColor = true
		AddHandler Me.bSetOutro.Click, AddressOf Me.BSetOutroClick
		'
		'nOutro
		'
		Me.nOutro.Increment = New Decimal(New Integer() {50, 0, 0, 0})
		Me.nOutro.Location = New System.Drawing.Point(5, 17)
		Me.nOutro.Maximum = New Decimal(New Integer() {10000, 0, 0, 0})
		Me.nOutro.Name = "nOutro"
		Me.nOutro.Size = New System.Drawing.Size(110, 20)
		Me.nOutro.TabIndex = 0
		AddHandler Me.nOutro.ValueChanged, AddressOf Me.NOutroValueChanged
		'
		'groupBox1
		'
		Me.groupBox1.Controls.Add(Me.bSetStart)
		Me.groupBox1.Controls.Add(Me.bTestStart)
		Me.groupBox1.Controls.Add(Me.nStart)
		Me.groupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
		Me.groupBox1.Location = New System.Drawing.Point(4, 206)
		Me.groupBox1.Margin = New System.Windows.Forms.Padding(1)
		Me.groupBox1.Name = "groupBox1"
		Me.groupBox1.Size = New System.Drawing.Size(122, 88)
		Me.groupBox1.TabIndex = 40
		Me.groupBox1.TabStop = false
		Me.groupBox1.Text = "START"
		'
		'bSetStart
		'
		Me.bSetStart.Image = Global.DorneLio.DorneLio.ImageResources._16x16down
		Me.bSetStart.Location = New System.Drawing.Point(6, 40)
		Me.bSetStart.Margin = New System.Windows.Forms.Padding(0)
		Me.bSetStart.Name = "bSetStart"
		Me.bSetStart.Size = New System.Drawing.Size(55, 40)
		Me.bSetStart.TabIndex = 1
		Me.bSetStart.UseVisualStyleBackColor = true
		AddHandler Me.bSetStart.Click, AddressOf Me.BSetStartClick
		'
		'bTestStart
		'
		Me.bTestStart.Image = Global.DorneLio.DorneLio.ImageResources._16x16PlayForward
		Me.bTestStart.Location = New System.Drawing.Point(61, 40)
		Me.bTestStart.Margin = New System.Windows.Forms.Padding(0)
		Me.bTestStart.Name = "bTestStart"
		Me.bTestStart.Size = New System.Drawing.Size(55, 40)
		Me.bTestStart.TabIndex = 2
		Me.bTestStart.UseVisualStyleBackColor = true
		AddHandler Me.bTestStart.Click, AddressOf Me.BTestStartClick
		'
		'nStart
		'
		Me.nStart.Increment = New Decimal(New Integer() {50, 0, 0, 0})
		Me.nStart.Location = New System.Drawing.Point(7, 17)
		Me.nStart.Maximum = New Decimal(New Integer() {10000, 0, 0, 0})
		Me.nStart.Name = "nStart"
		Me.nStart.Size = New System.Drawing.Size(109, 20)
		Me.nStart.TabIndex = 0
		AddHandler Me.nStart.ValueChanged, AddressOf Me.NStartValueChanged
		'
		'groupBox2
		'
		Me.groupBox2.Controls.Add(Me.bTestIntro)
		Me.groupBox2.Controls.Add(Me.bSetIntro)
		Me.groupBox2.Controls.Add(Me.nIntro)
		Me.groupBox2.Location = New System.Drawing.Point(128, 206)
		Me.groupBox2.Margin = New System.Windows.Forms.Padding(1)
		Me.groupBox2.Name = "groupBox2"
		Me.groupBox2.Size = New System.Drawing.Size(122, 88)
		Me.groupBox2.TabIndex = 50
		Me.groupBox2.TabStop = false
		Me.groupBox2.Text = "INTRO"
		'
		'bTestIntro
		'
		Me.bTestIntro.Image = Global.DorneLio.DorneLio.ImageResources._16x16PlayForward
		Me.bTestIntro.Location = New System.Drawing.Point(61, 40)
		Me.bTestIntro.Margin = New System.Windows.Forms.Padding(0)
		Me.bTestIntro.Name = "bTestIntro"
		Me.bTestIntro.Size = New System.Drawing.Size(55, 40)
		Me.bTestIntro.TabIndex = 2
		Me.bTestIntro.UseVisualStyleBackColor = true
		AddHandler Me.bTestIntro.Click, AddressOf Me.BTestIntroClick
		'
		'bSetIntro
		'
		Me.bSetIntro.Image = Global.DorneLio.DorneLio.ImageResources._16x16down
		Me.bSetIntro.Location = New System.Drawing.Point(6, 40)
		Me.bSetIntro.Margin = New System.Windows.Forms.Padding(0)
		Me.bSetIntro.Name = "bSetIntro"
		Me.bSetIntro.Size = New System.Drawing.Size(55, 40)
		Me.bSetIntro.TabIndex = 1
		Me.bSetIntro.UseVisualStyleBackColor = false
		AddHandler Me.bSetIntro.Click, AddressOf Me.BSetIntroClick
		'
		'nIntro
		'
		Me.nIntro.Increment = New Decimal(New Integer() {50, 0, 0, 0})
		Me.nIntro.Location = New System.Drawing.Point(6, 17)
		Me.nIntro.Maximum = New Decimal(New Integer() {10000, 0, 0, 0})
		Me.nIntro.Name = "nIntro"
		Me.nIntro.Size = New System.Drawing.Size(110, 20)
		Me.nIntro.TabIndex = 0
		AddHandler Me.nIntro.ValueChanged, AddressOf Me.NIntroValueChanged
		'
		'lbRemaining
		'
		Me.lbRemaining.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
		Me.lbRemaining.BackColor = System.Drawing.Color.DimGray
		Me.lbRemaining.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.lbRemaining.Font = New System.Drawing.Font("Microsoft Sans Serif", 12!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238,Byte))
		Me.lbRemaining.ForeColor = System.Drawing.Color.Silver
		Me.lbRemaining.Location = New System.Drawing.Point(643, 5)
		Me.lbRemaining.Name = "lbRemaining"
		Me.lbRemaining.Size = New System.Drawing.Size(103, 23)
		Me.lbRemaining.TabIndex = 48
		Me.lbRemaining.Text = "00:00:00"
		Me.lbRemaining.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		'
		'bSave
		'
		Me.bSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
		Me.bSave.BackColor = System.Drawing.SystemColors.Control
		Me.bSave.Location = New System.Drawing.Point(540, 310)
		Me.bSave.Name = "bSave"
		Me.bSave.Size = New System.Drawing.Size(100, 25)
		Me.bSave.TabIndex = 210
		Me.bSave.Text = "Save"
		Me.bSave.UseVisualStyleBackColor = true
		AddHandler Me.bSave.Click, AddressOf Me.BSaveClick
		'
		'bCancel
		'
		Me.bCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
		Me.bCancel.BackColor = System.Drawing.SystemColors.Control
		Me.bCancel.Location = New System.Drawing.Point(646, 310)
		Me.bCancel.Name = "bCancel"
		Me.bCancel.Size = New System.Drawing.Size(100, 25)
		Me.bCancel.TabIndex = 220
		Me.bCancel.Text = "Cancel"
		Me.bCancel.UseVisualStyleBackColor = true
		AddHandler Me.bCancel.Click, AddressOf Me.BCancelClick
		'
		'timer1
		'
		Me.timer1.Enabled = true
		AddHandler Me.timer1.Tick, AddressOf Me.Timer1Tick
		'
		'TopLabel
		'
		Me.TopLabel.BackColor = System.Drawing.SystemColors.Control
		Me.TopLabel.BackColour1 = System.Drawing.Color.DimGray
		Me.TopLabel.BackColour2 = System.Drawing.Color.FromArgb(CType(CType(20,Byte),Integer), CType(CType(20,Byte),Integer), CType(CType(20,Byte),Integer))
		Me.TopLabel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.TopLabel.Controls.Add(Me.bPlay)
		Me.TopLabel.Controls.Add(Me.bStop)
		Me.TopLabel.Dock = System.Windows.Forms.DockStyle.Top
		Me.TopLabel.Font = New System.Drawing.Font("Trebuchet MS", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238,Byte))
		Me.TopLabel.ForeColor = System.Drawing.Color.LightSteelBlue
		Me.TopLabel.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
		Me.TopLabel.Location = New System.Drawing.Point(0, 0)
		Me.TopLabel.Name = "TopLabel"
		Me.TopLabel.Padding = New System.Windows.Forms.Padding(100, 0, 0, 0)
		Me.TopLabel.Size = New System.Drawing.Size(750, 60)
		Me.TopLabel.TabIndex = 223
		Me.TopLabel.Text = "Track Editor"
		Me.TopLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		'
		'bPlay
		'
		Me.bPlay.BackColor1 = System.Drawing.Color.DimGray
		Me.bPlay.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(20,Byte),Integer), CType(CType(20,Byte),Integer), CType(CType(20,Byte),Integer))
		Me.bPlay.BorderHover = true
		Me.bPlay.BorderHoverColor = System.Drawing.Color.Black
		Me.bPlay.BorderNormal = true
		Me.bPlay.BorderNormalColor = System.Drawing.Color.Black
		Me.bPlay.BorderSelectedColor = System.Drawing.Color.Black
		Me.bPlay.ClickColor1 = System.Drawing.Color.FromArgb(CType(CType(68,Byte),Integer), CType(CType(74,Byte),Integer), CType(CType(81,Byte),Integer))
		Me.bPlay.ClickColor2 = System.Drawing.Color.FromArgb(CType(CType(58,Byte),Integer), CType(CType(64,Byte),Integer), CType(CType(69,Byte),Integer))
		Me.bPlay.Cursor = System.Windows.Forms.Cursors.Hand
		Me.bPlay.DialogResult = System.Windows.Forms.DialogResult.None
		Me.bPlay.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
		Me.bPlay.ForeColor = System.Drawing.Color.FromArgb(CType(CType(186,Byte),Integer), CType(CType(197,Byte),Integer), CType(CType(205,Byte),Integer))
		Me.bPlay.HoverColor1 = System.Drawing.Color.Gray
		Me.bPlay.HoverColor2 = System.Drawing.Color.Black
		Me.bPlay.HoverForeColor = System.Drawing.Color.White
		Me.bPlay.Image = Global.DorneLio.DorneLio.ImageResources._31_24x24
		Me.bPlay.ImageAlign = System.Drawing.ContentAlignment.MiddleCenter
		Me.bPlay.Location = New System.Drawing.Point(-1, -1)
		Me.bPlay.Margin = New System.Windows.Forms.Padding(0)
		Me.bPlay.Name = "bPlay"
		Me.bPlay.SelectedColor1 = System.Drawing.Color.Blue
		Me.bPlay.SelectedColor2 = System.Drawing.Color.Blue
		Me.bPlay.SelectedHoverColor1 = System.Drawing.Color.Blue
		Me.bPlay.SelectedHoverColor2 = System.Drawing.Color.Blue
		Me.bPlay.Size = New System.Drawing.Size(45, 60)
		Me.bPlay.TabIndex = 512
		AddHandler Me.bPlay.Click, AddressOf Me.BPlayClick
		'
		'bStop
		'
		Me.bStop.BackColor1 = System.Drawing.Color.DimGray
		Me.bStop.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(20,Byte),Integer), CType(CType(20,Byte),Integer), CType(CType(20,Byte),Integer))
		Me.bStop.BorderHover = true
		Me.bStop.BorderHoverColor = System.Drawing.Color.Black
		Me.bStop.BorderNormal = true
		Me.bStop.BorderNormalColor = System.Drawing.Color.Black
		Me.bStop.BorderSelectedColor = System.Drawing.Color.Black
		Me.bStop.ClickColor1 = System.Drawing.Color.FromArgb(CType(CType(68,Byte),Integer), CType(CType(74,Byte),Integer), CType(CType(81,Byte),Integer))
		Me.bStop.ClickColor2 = System.Drawing.Color.FromArgb(CType(CType(58,Byte),Integer), CType(CType(64,Byte),Integer), CType(CType(69,Byte),Integer))
		Me.bStop.Cursor = System.Windows.Forms.Cursors.Hand
		Me.bStop.DialogResult = System.Windows.Forms.DialogResult.None
		Me.bStop.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
		Me.bStop.ForeColor = System.Drawing.Color.FromArgb(CType(CType(186,Byte),Integer), CType(CType(197,Byte),Integer), CType(CType(205,Byte),Integer))
		Me.bStop.HoverColor1 = System.Drawing.Color.Gray
		Me.bStop.HoverColor2 = System.Drawing.Color.Black
		Me.bStop.HoverForeColor = System.Drawing.Color.White
		Me.bStop.Image = Global.DorneLio.DorneLio.ImageResources._32_24x24
		Me.bStop.ImageAlign = System.Drawing.ContentAlignment.MiddleCenter
		Me.bStop.Location = New System.Drawing.Point(43, -1)
		Me.bStop.Margin = New System.Windows.Forms.Padding(0)
		Me.bStop.Name = "bStop"
		Me.bStop.SelectedColor1 = System.Drawing.Color.Blue
		Me.bStop.SelectedColor2 = System.Drawing.Color.Blue
		Me.bStop.SelectedHoverColor1 = System.Drawing.Color.Blue
		Me.bStop.SelectedHoverColor2 = System.Drawing.Color.Blue
		Me.bStop.Size = New System.Drawing.Size(45, 60)
		Me.bStop.TabIndex = 510
		AddHandler Me.bStop.Click, AddressOf Me.BStopClick
		'
		'waveFormBox
		'
		Me.waveFormBox.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
			Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
		Me.waveFormBox.BackColor = System.Drawing.Color.White
		Me.waveFormBox.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.waveFormBox.Location = New System.Drawing.Point(4, 66)
		Me.waveFormBox.Name = "waveFormBox"
		Me.waveFormBox.Size = New System.Drawing.Size(742, 131)
		Me.waveFormBox.TabIndex = 224
		Me.waveFormBox.TabStop = false
		AddHandler Me.waveFormBox.MouseDown, AddressOf Me.WaveFormBoxMouseDown
		'
		'lbTotalTime
		'
		Me.lbTotalTime.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
		Me.lbTotalTime.BackColor = System.Drawing.Color.DimGray
		Me.lbTotalTime.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.lbTotalTime.Font = New System.Drawing.Font("Microsoft Sans Serif", 12!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238,Byte))
		Me.lbTotalTime.ForeColor = System.Drawing.Color.GreenYellow
		Me.lbTotalTime.Location = New System.Drawing.Point(643, 30)
		Me.lbTotalTime.Name = "lbTotalTime"
		Me.lbTotalTime.Size = New System.Drawing.Size(103, 23)
		Me.lbTotalTime.TabIndex = 225
		Me.lbTotalTime.Text = "00:00:00"
		Me.lbTotalTime.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		'
		'FormSongEdit
		'
		Me.AutoScaleDimensions = New System.Drawing.SizeF(6!, 13!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.ClientSize = New System.Drawing.Size(750, 347)
		Me.Controls.Add(Me.lbTotalTime)
		Me.Controls.Add(Me.groupBox3)
		Me.Controls.Add(Me.groupBox4)
		Me.Controls.Add(Me.lbRemaining)
		Me.Controls.Add(Me.waveFormBox)
		Me.Controls.Add(Me.groupBox6)
		Me.Controls.Add(Me.groupBox5)
		Me.Controls.Add(Me.TopLabel)
		Me.Controls.Add(Me.groupBox1)
		Me.Controls.Add(Me.groupBox2)
		Me.Controls.Add(Me.bSave)
		Me.Controls.Add(Me.bCancel)
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
		Me.Icon = Global.DorneLio.DorneLio.ImageResources.importsong
		Me.MaximizeBox = false
		Me.Name = "FormSongEdit"
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
		Me.Text = "Track Editor"
		Me.TopMost = true
		AddHandler Load, AddressOf Me.FormImportSongLoad
		AddHandler FormClosing, AddressOf Me.FormImportSongFormClosing
		Me.groupBox3.ResumeLayout(false)
		CType(Me.nPrevIn,System.ComponentModel.ISupportInitialize).EndInit
		Me.groupBox4.ResumeLayout(false)
		CType(Me.nPrevOut,System.ComponentModel.ISupportInitialize).EndInit
		Me.groupBox6.ResumeLayout(false)
		CType(Me.nEnd,System.ComponentModel.ISupportInitialize).EndInit
		Me.groupBox5.ResumeLayout(false)
		CType(Me.nOutro,System.ComponentModel.ISupportInitialize).EndInit
		Me.groupBox1.ResumeLayout(false)
		CType(Me.nStart,System.ComponentModel.ISupportInitialize).EndInit
		Me.groupBox2.ResumeLayout(false)
		CType(Me.nIntro,System.ComponentModel.ISupportInitialize).EndInit
		Me.TopLabel.ResumeLayout(false)
		CType(Me.waveFormBox,System.ComponentModel.ISupportInitialize).EndInit
		Me.ResumeLayout(false)
	End Sub
	Private lbTotalTime As System.Windows.Forms.Label
	Private waveFormBox As System.Windows.Forms.PictureBox
	Private TopLabel As grpfrmRDJ.GradientLabel
	Private groupBox2 As System.Windows.Forms.GroupBox
	Private bTestIntro As System.Windows.Forms.Button
	Private bSetIntro As System.Windows.Forms.Button
	Private nIntro As System.Windows.Forms.NumericUpDown
	Private groupBox1 As System.Windows.Forms.GroupBox
	Private bSetStart As System.Windows.Forms.Button
	Private bTestStart As System.Windows.Forms.Button
	Private nStart As System.Windows.Forms.NumericUpDown
	Private bSave As System.Windows.Forms.Button
	Private bCancel As System.Windows.Forms.Button
	Private timer1 As System.Windows.Forms.Timer
	Private bPlay As Lybra.Forms.Controls.HoverGradientButton
	Private bStop As Lybra.Forms.Controls.HoverGradientButton
	Private lbRemaining As System.Windows.Forms.Label
	Private bSetPrevOut As System.Windows.Forms.Button
	Private bTestPrevOut As System.Windows.Forms.Button
	Private nPrevOut As System.Windows.Forms.NumericUpDown
	Private groupBox3 As System.Windows.Forms.GroupBox
	Private groupBox4 As System.Windows.Forms.GroupBox
	Private bTestPrevIn As System.Windows.Forms.Button
	Private bSetPrevIn As System.Windows.Forms.Button
	Private nPrevIn As System.Windows.Forms.NumericUpDown
	Private bSetEnd As System.Windows.Forms.Button
	Private bTestEnd As System.Windows.Forms.Button
	Private nEnd As System.Windows.Forms.NumericUpDown
	Private groupBox5 As System.Windows.Forms.GroupBox
	Private bSetOutro As System.Windows.Forms.Button
	Private bTestOutro As System.Windows.Forms.Button
	Private nOutro As System.Windows.Forms.NumericUpDown
	Private groupBox6 As System.Windows.Forms.GroupBox
End Class
