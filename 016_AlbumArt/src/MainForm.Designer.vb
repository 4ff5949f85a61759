Partial Class MainForm
	Inherits System.Windows.Forms.Form
	
	''' <summary>
	''' Designer variable used to keep track of non-visual components.
	''' </summary>
	Private components As System.ComponentModel.IContainer
	
	''' <summary>
	''' Disposes resources used by the form.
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
	
	''' <summary>
	''' This method is required for Windows Forms designer support.
	''' Do not change the method contents inside the source code editor. The Forms designer might
	''' not be able to load this method if it was changed manually.
	''' </summary>
	Private Sub InitializeComponent()

		Me.components = New System.ComponentModel.Container()
		Dim resources As New System.ComponentModel.ComponentResourceManager(GetType(MainForm))
		Me.butStop = New System.Windows.Forms.Button()
		Me.butStart = New System.Windows.Forms.Button()
		Me.timer1 = New System.Windows.Forms.Timer(Me.components)
		Me.timer2 = New System.Windows.Forms.Timer(Me.components)
		Me.progressBar1 = New System.Windows.Forms.ProgressBar()
		Me.ckSkipCompletedItems = New System.Windows.Forms.CheckBox()
		Me.lbMinSize = New System.Windows.Forms.Label()
		Me.nmMinimumSize = New System.Windows.Forms.NumericUpDown()
		Me.grSettings = New System.Windows.Forms.GroupBox()
		Me.ckTitleField = New System.Windows.Forms.CheckBox()
		Me.ckResize = New System.Windows.Forms.CheckBox()
		Me.nmResize = New System.Windows.Forms.NumericUpDown()
		CType(Me.nmMinimumSize, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.grSettings.SuspendLayout()
		CType(Me.nmResize, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.SuspendLayout()
		' 
		' butStop
		' 
		Me.butStop.Anchor = (CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles))
		Me.butStop.Location = New System.Drawing.Point(313, 170)
		Me.butStop.Name = "butStop"
		Me.butStop.Size = New System.Drawing.Size(150, 23)
		Me.butStop.TabIndex = 6
		Me.butStop.Text = "STOP SEARCHING"
		Me.butStop.UseVisualStyleBackColor = True
		' 
		' butStart
		' 
		Me.butStart.Anchor = (CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles))
		Me.butStart.Location = New System.Drawing.Point(157, 169)
		Me.butStart.Name = "butStart"
		Me.butStart.Size = New System.Drawing.Size(150, 25)
		Me.butStart.TabIndex = 5
		Me.butStart.Text = "START SEARCHING"
		Me.butStart.UseVisualStyleBackColor = True
		' 
		' timer1
		' 
		Me.timer1.Enabled = True
		' 
		' progressBar1
		' 
		Me.progressBar1.Location = New System.Drawing.Point(9, 12)
		Me.progressBar1.Name = "progressBar1"
		Me.progressBar1.Size = New System.Drawing.Size(454, 23)
		Me.progressBar1.TabIndex = 72
		' 
		' ckSkipCompletedItems
		' 
		Me.ckSkipCompletedItems.Location = New System.Drawing.Point(6, 19)
		Me.ckSkipCompletedItems.Name = "ckSkipCompletedItems"
		Me.ckSkipCompletedItems.Size = New System.Drawing.Size(442, 18)
		Me.ckSkipCompletedItems.TabIndex = 73
		Me.ckSkipCompletedItems.Text = "Skip tracks that have album art already assigned."
		Me.ckSkipCompletedItems.UseVisualStyleBackColor = True
		' 
		' lbMinSize
		' 
		Me.lbMinSize.Location = New System.Drawing.Point(6, 88)
		Me.lbMinSize.Name = "lbMinSize"
		Me.lbMinSize.Size = New System.Drawing.Size(219, 23)
		Me.lbMinSize.TabIndex = 74
		Me.lbMinSize.Text = "Minimum Size to Search (px):"
		Me.lbMinSize.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		' 
		' nmMinimumSize
		' 
		Me.nmMinimumSize.Location = New System.Drawing.Point(231, 93)
		Me.nmMinimumSize.Maximum = New Decimal(New Integer() {150, 0, 0, 0})
		Me.nmMinimumSize.Minimum = New Decimal(New Integer() {10, 0, 0, 0})
		Me.nmMinimumSize.Name = "nmMinimumSize"
		Me.nmMinimumSize.Size = New System.Drawing.Size(67, 20)
		Me.nmMinimumSize.TabIndex = 75
		Me.nmMinimumSize.Value = New Decimal(New Integer() {100, 0, 0, 0})
		' 
		' grSettings
		' 
		Me.grSettings.Controls.Add(Me.nmResize)
		Me.grSettings.Controls.Add(Me.ckResize)
		Me.grSettings.Controls.Add(Me.ckTitleField)
		Me.grSettings.Controls.Add(Me.ckSkipCompletedItems)
		Me.grSettings.Controls.Add(Me.nmMinimumSize)
		Me.grSettings.Controls.Add(Me.lbMinSize)
		Me.grSettings.Location = New System.Drawing.Point(9, 41)
		Me.grSettings.Name = "grSettings"
		Me.grSettings.Size = New System.Drawing.Size(454, 120)
		Me.grSettings.TabIndex = 76
		Me.grSettings.TabStop = False
		Me.grSettings.Text = "Settings"
		' 
		' ckTitleField
		' 
		Me.ckTitleField.Location = New System.Drawing.Point(6, 43)
		Me.ckTitleField.Name = "ckTitleField"
		Me.ckTitleField.Size = New System.Drawing.Size(442, 18)
		Me.ckTitleField.TabIndex = 76
		Me.ckTitleField.Text = "Use track Title instead of Album field."
		Me.ckTitleField.UseVisualStyleBackColor = True
		' 
		' ckResize
		' 
		Me.ckResize.Checked = True
		Me.ckResize.CheckState = System.Windows.Forms.CheckState.Checked
		Me.ckResize.Location = New System.Drawing.Point(6, 67)
		Me.ckResize.Name = "ckResize"
		Me.ckResize.Size = New System.Drawing.Size(219, 18)
		Me.ckResize.TabIndex = 77
		Me.ckResize.Text = "Resize images to (px)"
		Me.ckResize.UseVisualStyleBackColor = True
		' 
		' nmResize
		' 
		Me.nmResize.Location = New System.Drawing.Point(231, 67)
		Me.nmResize.Maximum = New Decimal(New Integer() {500, 0, 0, 0})
		Me.nmResize.Minimum = New Decimal(New Integer() {50, 0, 0, 0})
		Me.nmResize.Name = "nmResize"
		Me.nmResize.Size = New System.Drawing.Size(67, 20)
		Me.nmResize.TabIndex = 78
		Me.nmResize.Value = New Decimal(New Integer() {250, 0, 0, 0})
		' 
		' MainForm
		' 
		Me.AutoScaleDimensions = New System.Drawing.SizeF(6F, 13F)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.BackColor = System.Drawing.SystemColors.Control
		Me.ClientSize = New System.Drawing.Size(472, 205)
		Me.Controls.Add(Me.grSettings)
		Me.Controls.Add(Me.progressBar1)
		Me.Controls.Add(Me.butStop)
		Me.Controls.Add(Me.butStart)
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
		Me.Icon = (CType(resources.GetObject("$this.Icon"), System.Drawing.Icon))
		Me.Name = "MainForm"
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
		Me.Text = "AlbumArt"
		CType(Me.nmMinimumSize, System.ComponentModel.ISupportInitialize).EndInit()
		Me.grSettings.ResumeLayout(False)
		CType(Me.nmResize, System.ComponentModel.ISupportInitialize).EndInit()
		Me.ResumeLayout(False)
	End Sub
	Private WithEvents butStart As System.Windows.Forms.Button
	Private WithEvents progressBar1 As System.Windows.Forms.ProgressBar
	Private WithEvents timer2 As System.Windows.Forms.Timer
	Private WithEvents butStop As System.Windows.Forms.Button
	Private WithEvents timer1 As System.Windows.Forms.Timer
	Private WithEvents ckSkipCompletedItems As System.Windows.Forms.CheckBox
	Private WithEvents lbMinSize As System.Windows.Forms.Label
	Private WithEvents grSettings As System.Windows.Forms.GroupBox
	Private WithEvents ckTitleField As System.Windows.Forms.CheckBox
	Private WithEvents nmResize As System.Windows.Forms.NumericUpDown
	Private WithEvents ckResize As System.Windows.Forms.CheckBox
	Private WithEvents nmMinimumSize As System.Windows.Forms.NumericUpDown
End Class
