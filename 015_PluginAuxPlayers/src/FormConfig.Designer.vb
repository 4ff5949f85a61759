Partial Class FormConfig
	Inherits System.Windows.Forms.Form

	'Form overrides dispose to clean up the component list.
	Protected Overrides Sub Dispose(ByVal disposing As Boolean)
		If disposing AndAlso components IsNot Nothing Then
			components.Dispose()
		End If
		MyBase.Dispose(disposing)
	End Sub

	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer

	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.  
	'Do not modify it using the code editor.
    Private Sub InitializeComponent()
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormConfig))
		Me.topLabel = New System.Windows.Forms.Label()
		Me.grOptions = New System.Windows.Forms.GroupBox()
		Me.nmZone = New System.Windows.Forms.NumericUpDown()
		Me.lbZone = New System.Windows.Forms.Label()
		Me.nmPlayers = New System.Windows.Forms.NumericUpDown()
		Me.lbPlayers = New System.Windows.Forms.Label()
		Me.butOK = New System.Windows.Forms.Button()
		Me.butCancel = New System.Windows.Forms.Button()
		Me.nmStopFadeDuration = New System.Windows.Forms.NumericUpDown()
		Me.LbStopFadeDuration = New System.Windows.Forms.Label()
		Me.grOptions.SuspendLayout()
		CType(Me.nmZone, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.nmPlayers, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.nmStopFadeDuration, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.SuspendLayout()
		'
		'topLabel
		'
		Me.topLabel.BackColor = System.Drawing.Color.Black
		Me.topLabel.Dock = System.Windows.Forms.DockStyle.Top
		Me.topLabel.Font = New System.Drawing.Font("Trebuchet MS", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
		Me.topLabel.ForeColor = System.Drawing.Color.LightSteelBlue
		Me.topLabel.Location = New System.Drawing.Point(0, 0)
		Me.topLabel.Name = "topLabel"
		Me.topLabel.Padding = New System.Windows.Forms.Padding(3, 0, 0, 0)
		Me.topLabel.Size = New System.Drawing.Size(413, 40)
		Me.topLabel.TabIndex = 29
		Me.topLabel.Text = "Setup"
		Me.topLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		'
		'grOptions
		'
        Me.grOptions.Controls.Add(Me.nmStopFadeDuration)
		Me.grOptions.Controls.Add(Me.LbStopFadeDuration)
		Me.grOptions.Controls.Add(Me.nmZone)
		Me.grOptions.Controls.Add(Me.lbZone)
		Me.grOptions.Controls.Add(Me.nmPlayers)
		Me.grOptions.Controls.Add(Me.lbPlayers)
		Me.grOptions.Location = New System.Drawing.Point(12, 51)
		Me.grOptions.Name = "grOptions"
		Me.grOptions.Size = New System.Drawing.Size(389, 139)
		Me.grOptions.TabIndex = 30
		Me.grOptions.TabStop = False
		Me.grOptions.Text = "Options"
		'
		'nmZone
		'
		Me.nmZone.Location = New System.Drawing.Point(314, 19)
		Me.nmZone.Maximum = New Decimal(New Integer() {10, 0, 0, 0})
		Me.nmZone.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
		Me.nmZone.Name = "nmZone"
		Me.nmZone.Size = New System.Drawing.Size(63, 20)
		Me.nmZone.TabIndex = 10
		Me.nmZone.Value = New Decimal(New Integer() {1, 0, 0, 0})
		'
		'lbZone
		'
		Me.lbZone.Location = New System.Drawing.Point(6, 16)
		Me.lbZone.Name = "lbZone"
		Me.lbZone.Size = New System.Drawing.Size(302, 23)
		Me.lbZone.TabIndex = 9
		Me.lbZone.Text = "Plugin Zone"
		Me.lbZone.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		'
		'nmPlayers
		'
		Me.nmPlayers.Location = New System.Drawing.Point(314, 45)
		Me.nmPlayers.Maximum = New Decimal(New Integer() {15, 0, 0, 0})
		Me.nmPlayers.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
		Me.nmPlayers.Name = "nmPlayers"
		Me.nmPlayers.Size = New System.Drawing.Size(63, 20)
		Me.nmPlayers.TabIndex = 3
		Me.nmPlayers.Value = New Decimal(New Integer() {1, 0, 0, 0})
		'
		'lbPlayers
		'
		Me.lbPlayers.Location = New System.Drawing.Point(6, 42)
		Me.lbPlayers.Name = "lbPlayers"
		Me.lbPlayers.Size = New System.Drawing.Size(302, 23)
		Me.lbPlayers.TabIndex = 1
		Me.lbPlayers.Text = "Number of Players"
		Me.lbPlayers.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		'
		'butOK
		'
		Me.butOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.butOK.DialogResult = System.Windows.Forms.DialogResult.Cancel
		Me.butOK.Location = New System.Drawing.Point(213, 221)
		Me.butOK.Name = "butOK"
		Me.butOK.Size = New System.Drawing.Size(91, 23)
		Me.butOK.TabIndex = 31
		Me.butOK.Text = "OK"
		Me.butOK.UseVisualStyleBackColor = True
		'
		'butCancel
		'
		Me.butCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.butCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
		Me.butCancel.Location = New System.Drawing.Point(310, 221)
		Me.butCancel.Name = "butCancel"
		Me.butCancel.Size = New System.Drawing.Size(91, 23)
		Me.butCancel.TabIndex = 32
		Me.butCancel.Text = "Cancel"
		Me.butCancel.UseVisualStyleBackColor = True
		'
		'nmStopFadeDuration
		'
		Me.nmStopFadeDuration.Location = New System.Drawing.Point(314, 71)
		Me.nmStopFadeDuration.Maximum = New Decimal(New Integer() {10000, 0, 0, 0})
		Me.nmStopFadeDuration.Name = "nmStopFadeDuration"
		Me.nmStopFadeDuration.Size = New System.Drawing.Size(63, 20)
		Me.nmStopFadeDuration.TabIndex = 12
		'
		'LbStopFadeDuration
		'
		Me.LbStopFadeDuration.Location = New System.Drawing.Point(6, 68)
		Me.LbStopFadeDuration.Name = "LbStopFadeDuration"
		Me.LbStopFadeDuration.Size = New System.Drawing.Size(302, 23)
		Me.LbStopFadeDuration.TabIndex = 11
		Me.LbStopFadeDuration.Text = "Stop Fade Duration in milliseconds (0 to disable)"
		Me.LbStopFadeDuration.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		'
		'FormConfig
		'
		Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.CancelButton = Me.butOK
		Me.ClientSize = New System.Drawing.Size(413, 256)
		Me.Controls.Add(Me.butCancel)
		Me.Controls.Add(Me.butOK)
		Me.Controls.Add(Me.grOptions)
		Me.Controls.Add(Me.topLabel)
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
		Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
		Me.Name = "FormConfig"
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
		Me.Text = "Auxiliary Players"
		Me.grOptions.ResumeLayout(False)
		CType(Me.nmZone, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.nmPlayers, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.nmStopFadeDuration, System.ComponentModel.ISupportInitialize).EndInit()
		Me.ResumeLayout(False)

	End Sub
    Private nmZone As System.Windows.Forms.NumericUpDown
    Private lbZone As System.Windows.Forms.Label
    Private lbPlayers As System.Windows.Forms.Label
    Private WithEvents butOK As System.Windows.Forms.Button
    Private nmPlayers As System.Windows.Forms.NumericUpDown
    Private grOptions As System.Windows.Forms.GroupBox
    Private topLabel As System.Windows.Forms.Label
    Private WithEvents butCancel As System.Windows.Forms.Button
    Private WithEvents nmStopFadeDuration As System.Windows.Forms.NumericUpDown
    Private WithEvents LbStopFadeDuration As System.Windows.Forms.Label
End Class
