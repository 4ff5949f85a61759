Partial Class FormConfig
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
		Me.topLabel = New System.Windows.Forms.Label()
		Me.grOptions = New System.Windows.Forms.GroupBox()
		Me.cbStyle = New System.Windows.Forms.ComboBox()
		Me.nmZone = New System.Windows.Forms.NumericUpDown()
		Me.lbZone = New System.Windows.Forms.Label()
		Me.lbStyle = New System.Windows.Forms.Label()
		Me.butOK = New System.Windows.Forms.Button()
		Me.butCancel = New System.Windows.Forms.Button()
		Me.nmSlotsNumber = New System.Windows.Forms.NumericUpDown()
		Me.lbSlotsNumber = New System.Windows.Forms.Label()
		Me.grOptions.SuspendLayout
		CType(Me.nmZone,System.ComponentModel.ISupportInitialize).BeginInit
		CType(Me.nmSlotsNumber,System.ComponentModel.ISupportInitialize).BeginInit
		Me.SuspendLayout
		'
		'topLabel
		'
		Me.topLabel.BackColor = System.Drawing.Color.Black
		Me.topLabel.Dock = System.Windows.Forms.DockStyle.Top
		Me.topLabel.Font = New System.Drawing.Font("Trebuchet MS", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238,Byte))
		Me.topLabel.ForeColor = System.Drawing.Color.LightSteelBlue
		Me.topLabel.Location = New System.Drawing.Point(0, 0)
		Me.topLabel.Name = "topLabel"
		Me.topLabel.Padding = New System.Windows.Forms.Padding(3, 0, 0, 0)
		Me.topLabel.Size = New System.Drawing.Size(416, 40)
		Me.topLabel.TabIndex = 30
		Me.topLabel.Text = "Playlist Setup"
		Me.topLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		'
		'grOptions
		'
		Me.grOptions.Controls.Add(Me.nmSlotsNumber)
		Me.grOptions.Controls.Add(Me.lbSlotsNumber)
		Me.grOptions.Controls.Add(Me.cbStyle)
		Me.grOptions.Controls.Add(Me.nmZone)
		Me.grOptions.Controls.Add(Me.lbZone)
		Me.grOptions.Controls.Add(Me.lbStyle)
		Me.grOptions.Location = New System.Drawing.Point(12, 51)
		Me.grOptions.Name = "grOptions"
		Me.grOptions.Size = New System.Drawing.Size(389, 110)
		Me.grOptions.TabIndex = 31
		Me.grOptions.TabStop = false
		Me.grOptions.Text = "Options"
		'
		'cbStyle
		'
		Me.cbStyle.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cbStyle.FormattingEnabled = true
		Me.cbStyle.Location = New System.Drawing.Point(256, 77)
		Me.cbStyle.Name = "cbStyle"
		Me.cbStyle.Size = New System.Drawing.Size(121, 21)
		Me.cbStyle.TabIndex = 11
		'
		'nmZone
		'
		Me.nmZone.Location = New System.Drawing.Point(256, 22)
		Me.nmZone.Maximum = New Decimal(New Integer() {10, 0, 0, 0})
		Me.nmZone.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
		Me.nmZone.Name = "nmZone"
		Me.nmZone.Size = New System.Drawing.Size(49, 20)
		Me.nmZone.TabIndex = 10
		Me.nmZone.Value = New Decimal(New Integer() {1, 0, 0, 0})
		'
		'lbZone
		'
		Me.lbZone.Location = New System.Drawing.Point(6, 19)
		Me.lbZone.Name = "lbZone"
		Me.lbZone.Size = New System.Drawing.Size(244, 23)
		Me.lbZone.TabIndex = 9
		Me.lbZone.Text = "Plugin Zone"
		Me.lbZone.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		'
		'lbStyle
		'
		Me.lbStyle.Location = New System.Drawing.Point(6, 75)
		Me.lbStyle.Name = "lbStyle"
		Me.lbStyle.Size = New System.Drawing.Size(244, 23)
		Me.lbStyle.TabIndex = 1
		Me.lbStyle.Text = "Style"
		Me.lbStyle.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		'
		'butOK
		'
		Me.butOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
		Me.butOK.DialogResult = System.Windows.Forms.DialogResult.Cancel
		Me.butOK.Location = New System.Drawing.Point(189, 170)
		Me.butOK.Name = "butOK"
		Me.butOK.Size = New System.Drawing.Size(103, 23)
		Me.butOK.TabIndex = 32
		Me.butOK.Text = "OK"
		Me.butOK.UseVisualStyleBackColor = true
		'
		'butCancel
		'
		Me.butCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
		Me.butCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
		Me.butCancel.Location = New System.Drawing.Point(298, 170)
		Me.butCancel.Name = "butCancel"
		Me.butCancel.Size = New System.Drawing.Size(103, 23)
		Me.butCancel.TabIndex = 33
		Me.butCancel.Text = "Cancel"
		Me.butCancel.UseVisualStyleBackColor = true
		'
		'nmSlotsNumber
		'
		Me.nmSlotsNumber.Location = New System.Drawing.Point(256, 48)
		Me.nmSlotsNumber.Maximum = New Decimal(New Integer() {20, 0, 0, 0})
		Me.nmSlotsNumber.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
		Me.nmSlotsNumber.Name = "nmSlotsNumber"
		Me.nmSlotsNumber.Size = New System.Drawing.Size(49, 20)
		Me.nmSlotsNumber.TabIndex = 13
		Me.nmSlotsNumber.Value = New Decimal(New Integer() {1, 0, 0, 0})
		'
		'lbSlotsNumber
		'
		Me.lbSlotsNumber.Location = New System.Drawing.Point(6, 45)
		Me.lbSlotsNumber.Name = "lbSlotsNumber"
		Me.lbSlotsNumber.Size = New System.Drawing.Size(244, 23)
		Me.lbSlotsNumber.TabIndex = 12
		Me.lbSlotsNumber.Text = "Slots Number"
		Me.lbSlotsNumber.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		'
		'FormConfig
		'
		Me.AutoScaleDimensions = New System.Drawing.SizeF(6!, 13!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.CancelButton = Me.butCancel
		Me.ClientSize = New System.Drawing.Size(416, 201)
		Me.Controls.Add(Me.butCancel)
		Me.Controls.Add(Me.butOK)
		Me.Controls.Add(Me.grOptions)
		Me.Controls.Add(Me.topLabel)
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
		Me.Name = "FormConfig"
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
		Me.Text = "Settings"
		Me.grOptions.ResumeLayout(false)
		CType(Me.nmZone,System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.nmSlotsNumber,System.ComponentModel.ISupportInitialize).EndInit
		Me.ResumeLayout(false)
	End Sub
	Private cbStyle As System.Windows.Forms.ComboBox
	Private lbStyle As System.Windows.Forms.Label
	Private WithEvents butOK As System.Windows.Forms.Button
	Private lbZone As System.Windows.Forms.Label
	Private nmZone As System.Windows.Forms.NumericUpDown
	Private grOptions As System.Windows.Forms.GroupBox
	Private topLabel As System.Windows.Forms.Label
	Private WithEvents butCancel As System.Windows.Forms.Button
	Private WithEvents nmSlotsNumber As System.Windows.Forms.NumericUpDown
	Private WithEvents lbSlotsNumber As System.Windows.Forms.Label
End Class
