Imports System.Windows.Forms

Partial Class FormConfig
	Inherits System.Windows.Forms.Form
	
	'Overrides dispose to clean up the component list.
	Protected Overrides Sub Dispose(ByVal disposing As Boolean)
		If disposing Then
			If Not (components Is Nothing) Then
				components.Dispose()
			End If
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
        Me.butBrowse = New System.Windows.Forms.Button()
        Me.txBrowseFile = New System.Windows.Forms.TextBox()
        Me.lbListenersFile = New System.Windows.Forms.Label()
        Me.ckShowListeners = New System.Windows.Forms.CheckBox()
        Me.nmRows = New System.Windows.Forms.NumericUpDown()
        Me.lbRows2Display = New System.Windows.Forms.Label()
        Me.nmZone = New System.Windows.Forms.NumericUpDown()
        Me.lbZone = New System.Windows.Forms.Label()
        Me.butOK = New System.Windows.Forms.Button()
        Me.butCancel = New System.Windows.Forms.Button()
        Me.SelectFile = New System.Windows.Forms.OpenFileDialog()
        Me.grOptions.SuspendLayout()
        CType(Me.nmRows, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nmZone, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.topLabel.Size = New System.Drawing.Size(416, 40)
        Me.topLabel.TabIndex = 30
        Me.topLabel.Text = "Playlist Setup"
        Me.topLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'grOptions
        '
        Me.grOptions.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grOptions.Controls.Add(Me.butBrowse)
        Me.grOptions.Controls.Add(Me.txBrowseFile)
        Me.grOptions.Controls.Add(Me.lbListenersFile)
        Me.grOptions.Controls.Add(Me.ckShowListeners)
        Me.grOptions.Controls.Add(Me.nmRows)
        Me.grOptions.Controls.Add(Me.lbRows2Display)
        Me.grOptions.Controls.Add(Me.nmZone)
        Me.grOptions.Controls.Add(Me.lbZone)
        Me.grOptions.Location = New System.Drawing.Point(12, 51)
        Me.grOptions.Name = "grOptions"
        Me.grOptions.Size = New System.Drawing.Size(389, 130)
        Me.grOptions.TabIndex = 31
        Me.grOptions.TabStop = False
        Me.grOptions.Text = "Options"
        '
        'butBrowse
        '
        Me.butBrowse.AccessibleDescription = "Browse for listeners file"
        Me.butBrowse.AccessibleName = "browse"
        Me.butBrowse.Image = CType(resources.GetObject("butBrowse.Image"), System.Drawing.Image)
        Me.butBrowse.Location = New System.Drawing.Point(358, 101)
        Me.butBrowse.Name = "butBrowse"
        Me.butBrowse.Size = New System.Drawing.Size(25, 23)
        Me.butBrowse.TabIndex = 19
        Me.butBrowse.UseVisualStyleBackColor = True
        '
        'txBrowseFile
        '
        Me.txBrowseFile.AccessibleDescription = "selected listeners file"
        Me.txBrowseFile.AccessibleName = "filename"
        Me.txBrowseFile.Location = New System.Drawing.Point(118, 103)
        Me.txBrowseFile.Name = "txBrowseFile"
        Me.txBrowseFile.Size = New System.Drawing.Size(234, 20)
        Me.txBrowseFile.TabIndex = 18
        '
        'lbListenersFile
        '
        Me.lbListenersFile.AccessibleName = "Listeners file"
        Me.lbListenersFile.Location = New System.Drawing.Point(6, 101)
        Me.lbListenersFile.Name = "lbListenersFile"
        Me.lbListenersFile.Size = New System.Drawing.Size(106, 23)
        Me.lbListenersFile.TabIndex = 17
        Me.lbListenersFile.Text = "Listeners Count File"
        Me.lbListenersFile.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ckShowListeners
        '
        Me.ckShowListeners.AccessibleDescription = "show the number of listeners"
        Me.ckShowListeners.AccessibleName = "Display listeners"
        Me.ckShowListeners.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ckShowListeners.Location = New System.Drawing.Point(5, 74)
        Me.ckShowListeners.Name = "ckShowListeners"
        Me.ckShowListeners.Size = New System.Drawing.Size(378, 24)
        Me.ckShowListeners.TabIndex = 16
        Me.ckShowListeners.Text = "Show Listeners"
        Me.ckShowListeners.UseVisualStyleBackColor = True
        '
        'nmRows
        '
        Me.nmRows.AccessibleName = "records to display set"
        Me.nmRows.Location = New System.Drawing.Point(322, 48)
        Me.nmRows.Maximum = New Decimal(New Integer() {365, 0, 0, 0})
        Me.nmRows.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nmRows.Name = "nmRows"
        Me.nmRows.Size = New System.Drawing.Size(61, 20)
        Me.nmRows.TabIndex = 15
        Me.nmRows.Value = New Decimal(New Integer() {30, 0, 0, 0})
        '
        'lbRows2Display
        '
        Me.lbRows2Display.AccessibleName = "records to display"
        Me.lbRows2Display.Location = New System.Drawing.Point(6, 45)
        Me.lbRows2Display.Name = "lbRows2Display"
        Me.lbRows2Display.Size = New System.Drawing.Size(310, 23)
        Me.lbRows2Display.TabIndex = 14
        Me.lbRows2Display.Text = "Records to Display"
        Me.lbRows2Display.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'nmZone
        '
        Me.nmZone.AccessibleName = "plugin zone set"
        Me.nmZone.Location = New System.Drawing.Point(322, 22)
        Me.nmZone.Maximum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.nmZone.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nmZone.Name = "nmZone"
        Me.nmZone.Size = New System.Drawing.Size(61, 20)
        Me.nmZone.TabIndex = 10
        Me.nmZone.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'lbZone
        '
        Me.lbZone.AccessibleName = "Plugin zone"
        Me.lbZone.Location = New System.Drawing.Point(6, 19)
        Me.lbZone.Name = "lbZone"
        Me.lbZone.Size = New System.Drawing.Size(310, 23)
        Me.lbZone.TabIndex = 9
        Me.lbZone.Text = "Plugin Zone"
        Me.lbZone.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'butOK
        '
        Me.butOK.AccessibleName = "Save and close"
        Me.butOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.butOK.Location = New System.Drawing.Point(245, 194)
        Me.butOK.Name = "butOK"
        Me.butOK.Size = New System.Drawing.Size(75, 23)
        Me.butOK.TabIndex = 32
        Me.butOK.Text = "OK"
        Me.butOK.UseVisualStyleBackColor = True
        '
        'butCancel
        '
        Me.butCancel.AccessibleName = "Cancel"
        Me.butCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.butCancel.Location = New System.Drawing.Point(326, 194)
        Me.butCancel.Name = "butCancel"
        Me.butCancel.Size = New System.Drawing.Size(75, 23)
        Me.butCancel.TabIndex = 33
        Me.butCancel.Text = "Cancel"
        Me.butCancel.UseVisualStyleBackColor = True
        '
        'FormConfig
        '
        Me.AccessibleName = "History options"
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(416, 229)
        Me.Controls.Add(Me.butCancel)
        Me.Controls.Add(Me.butOK)
        Me.Controls.Add(Me.grOptions)
        Me.Controls.Add(Me.topLabel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "FormConfig"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Settings"
        Me.TopMost = True
        Me.grOptions.ResumeLayout(False)
        Me.grOptions.PerformLayout()
        CType(Me.nmRows, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nmZone, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Private WithEvents nmRows As System.Windows.Forms.NumericUpDown
    Private WithEvents butOK As System.Windows.Forms.Button
    Private WithEvents nmZone As System.Windows.Forms.NumericUpDown
    Private lbZone As Windows.Forms.Label
    Private grOptions As Windows.Forms.GroupBox
    Private lbRows2Display As Windows.Forms.Label
    Private topLabel As Windows.Forms.Label
    Friend WithEvents ckShowListeners As CheckBox
    Private WithEvents butCancel As Button
    Private WithEvents butBrowse As Button
    Private WithEvents txBrowseFile As TextBox

    Private WithEvents lbListenersFile As Label

    Private WithEvents SelectFile As OpenFileDialog
End Class
