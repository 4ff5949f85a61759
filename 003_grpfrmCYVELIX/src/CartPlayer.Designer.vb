Imports grpfrmRDJ

Partial Class CartPlayer
	Inherits System.Windows.Forms.UserControl
	
	''' <summary>
	''' Designer variable used to keep track of non-visual components.
	''' </summary>
	Private components As System.ComponentModel.IContainer
	
	''' <summary>
	''' Disposes resources used by the control.
	''' </summary>
	''' <param name="disposing">true if managed resources should be disposed; otherwise, false.</param>
	Protected Overrides Sub Dispose(disposing As Boolean)
		If disposing Then
			If components IsNot Nothing Then
				components.Dispose()
			End If
		End If
		MyBase.Dispose(disposing)
	End Sub
	
	Private Sub InitializeComponent()
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CartPlayer))
		Me.gradientPanel1 = New GradientPanel
		Me.lbSelected = New System.Windows.Forms.Label
		Me.icSweeper = New System.Windows.Forms.PictureBox
		Me.butPlaySlot = New Lybra.Forms.Controls.HoverGradientButton
		Me.lbTitle = New System.Windows.Forms.Label
		Me.lbArtist = New System.Windows.Forms.Label
		Me.lbEtaTime = New System.Windows.Forms.Label
		Me.lbDurationTime = New System.Windows.Forms.Label
		Me.lbIntroTime = New System.Windows.Forms.Label
		Me.lbCartNumber = New System.Windows.Forms.Label
		Me.gradientPanel1.SuspendLayout()
		CType(Me.icSweeper, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.SuspendLayout()
		'
		'gradientPanel1
		'
		Me.gradientPanel1.BackColor = System.Drawing.SystemColors.Control
		Me.gradientPanel1.BackColour1 = System.Drawing.Color.FromArgb(CType(CType(23,Byte),Integer), CType(CType(29,Byte),Integer), CType(CType(30,Byte),Integer))
		Me.gradientPanel1.BackColour2 = System.Drawing.Color.DimGray
		Me.gradientPanel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.gradientPanel1.Controls.Add(Me.lbSelected)
		Me.gradientPanel1.Controls.Add(Me.icSweeper)
		Me.gradientPanel1.Controls.Add(Me.butPlaySlot)
		Me.gradientPanel1.Controls.Add(Me.lbTitle)
		Me.gradientPanel1.Controls.Add(Me.lbArtist)
		Me.gradientPanel1.Controls.Add(Me.lbEtaTime)
		Me.gradientPanel1.Controls.Add(Me.lbDurationTime)
		Me.gradientPanel1.Controls.Add(Me.lbIntroTime)
		Me.gradientPanel1.Controls.Add(Me.lbCartNumber)
		Me.gradientPanel1.Dock = System.Windows.Forms.DockStyle.Fill
		Me.gradientPanel1.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
		Me.gradientPanel1.Location = New System.Drawing.Point(0, 0)
		Me.gradientPanel1.Margin = New System.Windows.Forms.Padding(0)
		Me.gradientPanel1.Name = "gradientPanel1"
		Me.gradientPanel1.Size = New System.Drawing.Size(450, 55)
		Me.gradientPanel1.TabIndex = 0
		AddHandler Me.gradientPanel1.MouseDown, AddressOf Me.GradientPanel1MouseDown
		'
		'lbSelected
		'
		Me.lbSelected.BackColor = System.Drawing.Color.Red
		Me.lbSelected.Location = New System.Drawing.Point(0, 51)
		Me.lbSelected.Name = "lbSelected"
		Me.lbSelected.Size = New System.Drawing.Size(450, 2)
		Me.lbSelected.TabIndex = 25
		Me.lbSelected.Visible = false
		'
		'icSweeper
		'
		Me.icSweeper.BackColor = System.Drawing.Color.Transparent
		Me.icSweeper.BackgroundImage = CType(resources.GetObject("icSweeper.BackgroundImage"),System.Drawing.Image)
		Me.icSweeper.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
		Me.icSweeper.Location = New System.Drawing.Point(427, 3)
		Me.icSweeper.Margin = New System.Windows.Forms.Padding(0)
		Me.icSweeper.Name = "icSweeper"
		Me.icSweeper.Size = New System.Drawing.Size(20, 20)
		Me.icSweeper.TabIndex = 24
		Me.icSweeper.TabStop = false
		Me.icSweeper.Visible = False
		'
		'butPlaySlot
		'
		Me.butPlaySlot.BackColor1 = System.Drawing.Color.DimGray
		Me.butPlaySlot.BackColor2 = System.Drawing.Color.Black
		Me.butPlaySlot.BorderHoverColor = System.Drawing.Color.Black
		Me.butPlaySlot.BorderNormal = true
		Me.butPlaySlot.BorderNormalColor = System.Drawing.Color.Black
		Me.butPlaySlot.BorderSelectedColor = System.Drawing.Color.Black
		Me.butPlaySlot.ClickColor1 = System.Drawing.Color.Red
		Me.butPlaySlot.ClickColor2 = System.Drawing.Color.Maroon
		Me.butPlaySlot.DialogResult = System.Windows.Forms.DialogResult.None
		Me.butPlaySlot.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
		Me.butPlaySlot.HoverColor1 = System.Drawing.Color.LightSlateGray
		Me.butPlaySlot.HoverColor2 = System.Drawing.Color.Black
		Me.butPlaySlot.Image = CType(resources.GetObject("butPlaySlot.Image"),System.Drawing.Image)
		Me.butPlaySlot.ImageAlign = System.Drawing.ContentAlignment.MiddleCenter
		Me.butPlaySlot.Location = New System.Drawing.Point(3, 6)
		Me.butPlaySlot.Margin = New System.Windows.Forms.Padding(1)
		Me.butPlaySlot.Name = "butPlaySlot"
		Me.butPlaySlot.SelectedColor1 = System.Drawing.Color.Red
		Me.butPlaySlot.SelectedColor2 = System.Drawing.Color.Maroon
		Me.butPlaySlot.Size = New System.Drawing.Size(42, 42)
		Me.butPlaySlot.TabIndex = 23
		AddHandler Me.butPlaySlot.Click, AddressOf Me.ButPlaySlotClick
		'
		'lbTitle
		'
		Me.lbTitle.AutoEllipsis = True
		Me.lbTitle.BackColor = System.Drawing.Color.Transparent
		Me.lbTitle.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238,Byte))
		Me.lbTitle.ForeColor = System.Drawing.Color.White
		Me.lbTitle.Location = New System.Drawing.Point(46, 25)
		Me.lbTitle.Margin = New System.Windows.Forms.Padding(0)
		Me.lbTitle.Name = "lbTitle"
		Me.lbTitle.Size = New System.Drawing.Size(368, 20)
		Me.lbTitle.TabIndex = 21
		Me.lbTitle.Text = "Song Title"
		Me.lbTitle.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		Me.lbTitle.UseMnemonic = false
		AddHandler Me.lbTitle.MouseDown, AddressOf Me.LbTitleMouseDown
		'
		'lbArtist
		'
		Me.lbArtist.AutoEllipsis = True
		Me.lbArtist.BackColor = System.Drawing.Color.Transparent
		Me.lbArtist.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238,Byte))
		Me.lbArtist.ForeColor = System.Drawing.Color.White
		Me.lbArtist.Location = New System.Drawing.Point(46, 5)
		Me.lbArtist.Margin = New System.Windows.Forms.Padding(0)
		Me.lbArtist.Name = "lbArtist"
		Me.lbArtist.Size = New System.Drawing.Size(209, 19)
		Me.lbArtist.TabIndex = 20
		Me.lbArtist.Text = "Song Artist"
		Me.lbArtist.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		Me.lbArtist.UseMnemonic = false
		AddHandler Me.lbArtist.MouseDown, AddressOf Me.LbArtistMouseDown
		'
		'lbEtaTime
		'
		Me.lbEtaTime.BackColor = System.Drawing.Color.Transparent
		Me.lbEtaTime.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238,Byte))
		Me.lbEtaTime.ForeColor = System.Drawing.Color.IndianRed
		Me.lbEtaTime.Location = New System.Drawing.Point(365, 4)
		Me.lbEtaTime.Margin = New System.Windows.Forms.Padding(0)
		Me.lbEtaTime.Name = "lbEtaTime"
		Me.lbEtaTime.Size = New System.Drawing.Size(55, 15)
		Me.lbEtaTime.TabIndex = 19
		Me.lbEtaTime.Text = "00:00:00"
		Me.lbEtaTime.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		AddHandler Me.lbEtaTime.MouseDown, AddressOf Me.LbEtaTimeMouseDown
		'
		'lbDurationTime
		'
		Me.lbDurationTime.BackColor = System.Drawing.Color.Transparent
		Me.lbDurationTime.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238,Byte))
		Me.lbDurationTime.ForeColor = System.Drawing.Color.LightSteelBlue
		Me.lbDurationTime.Location = New System.Drawing.Point(310, 4)
		Me.lbDurationTime.Margin = New System.Windows.Forms.Padding(0)
		Me.lbDurationTime.Name = "lbDurationTime"
		Me.lbDurationTime.Size = New System.Drawing.Size(55, 15)
		Me.lbDurationTime.TabIndex = 17
		Me.lbDurationTime.Text = "00:00:00"
		Me.lbDurationTime.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		AddHandler Me.lbDurationTime.MouseDown, AddressOf Me.LbDurationTimeMouseDown
		'
		'lbIntroTime
		'
		Me.lbIntroTime.BackColor = System.Drawing.Color.Transparent
		Me.lbIntroTime.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238,Byte))
		Me.lbIntroTime.ForeColor = System.Drawing.Color.YellowGreen
		Me.lbIntroTime.Location = New System.Drawing.Point(255, 4)
		Me.lbIntroTime.Margin = New System.Windows.Forms.Padding(0)
		Me.lbIntroTime.Name = "lbIntroTime"
		Me.lbIntroTime.Size = New System.Drawing.Size(55, 15)
		Me.lbIntroTime.TabIndex = 16
		Me.lbIntroTime.Text = "00:00:00"
		Me.lbIntroTime.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		AddHandler Me.lbIntroTime.MouseDown, AddressOf Me.LbIntroTimeMouseDown
		'
		'lbCartNumber
		'
		Me.lbCartNumber.AutoEllipsis = True
		Me.lbCartNumber.BackColor = System.Drawing.Color.Transparent
		Me.lbCartNumber.Font = New System.Drawing.Font("LCD Display Grid", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.lbCartNumber.ForeColor = System.Drawing.Color.Silver
		Me.lbCartNumber.Location = New System.Drawing.Point(414, 21)
		Me.lbCartNumber.Margin = New System.Windows.Forms.Padding(0)
		Me.lbCartNumber.Name = "lbCartNumber"
		Me.lbCartNumber.Size = New System.Drawing.Size(34, 30)
		Me.lbCartNumber.TabIndex = 13
		Me.lbCartNumber.Text = "88"
		Me.lbCartNumber.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		Me.lbCartNumber.UseMnemonic = false
		AddHandler Me.lbCartNumber.MouseDown, AddressOf Me.LbCartNumberMouseDown
		'
		'CartPlayer
		'
		Me.AutoScaleDimensions = New System.Drawing.SizeF(6!, 13!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.BackColor = System.Drawing.Color.Black
		Me.Controls.Add(Me.gradientPanel1)
		Me.Margin = New System.Windows.Forms.Padding(0)
		Me.Name = "CartPlayer"
		Me.Size = New System.Drawing.Size(450, 55)
		AddHandler Me.MouseDown, AddressOf Me.CartPlayerMouseDown
		Me.gradientPanel1.ResumeLayout(false)
		CType(Me.icSweeper,System.ComponentModel.ISupportInitialize).EndInit
		Me.ResumeLayout(false)
	End Sub
	Private lbSelected As System.Windows.Forms.Label
	Private icSweeper As System.Windows.Forms.PictureBox
	Private butPlaySlot As Lybra.Forms.Controls.HoverGradientButton
	Private lbCartNumber As System.Windows.Forms.Label
	Private lbEtaTime As System.Windows.Forms.Label
	Private lbDurationTime As System.Windows.Forms.Label
	Private lbIntroTime As System.Windows.Forms.Label
	Private lbArtist As System.Windows.Forms.Label
	Private lbTitle As System.Windows.Forms.Label
	Public gradientPanel1 As GradientPanel
End Class
