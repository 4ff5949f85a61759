Partial Class FormConfig
	Inherits System.Windows.Forms.Form

	Protected Overrides Sub Dispose(ByVal disposing As Boolean)
		If disposing AndAlso components IsNot Nothing Then components.Dispose()
		MyBase.Dispose(disposing)
	End Sub

	''' <summary>Required by the Windows Form Designer</summary>
	Private components As System.ComponentModel.IContainer

	Private Sub InitializeComponent()
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormConfig))
		Me.topLabel = New System.Windows.Forms.Label()
		Me.grOptions = New System.Windows.Forms.GroupBox()
		Me.ckAdvancedFilters = New System.Windows.Forms.CheckBox()
		Me.ckAlbumSearch = New System.Windows.Forms.CheckBox()
		Me.ckRefresh = New System.Windows.Forms.CheckBox()
		Me.nmZone = New System.Windows.Forms.NumericUpDown()
		Me.lbZone = New System.Windows.Forms.Label()
		Me.butOK = New System.Windows.Forms.Button()
		Me.grFields = New System.Windows.Forms.GroupBox()
		Me.ckFields = New System.Windows.Forms.CheckedListBox()
		Me.butCancel = New System.Windows.Forms.Button()
		Me.grOptions.SuspendLayout()
		CType(Me.nmZone, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.grFields.SuspendLayout()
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
		Me.topLabel.Text = "Search Setup"
		Me.topLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		'
		'grOptions
		'
		Me.grOptions.Controls.Add(Me.ckAdvancedFilters)
		Me.grOptions.Controls.Add(Me.ckAlbumSearch)
		Me.grOptions.Controls.Add(Me.ckRefresh)
		Me.grOptions.Controls.Add(Me.nmZone)
		Me.grOptions.Controls.Add(Me.lbZone)
		Me.grOptions.Location = New System.Drawing.Point(12, 51)
		Me.grOptions.Name = "grOptions"
		Me.grOptions.Size = New System.Drawing.Size(389, 138)
		Me.grOptions.TabIndex = 31
		Me.grOptions.TabStop = False
		Me.grOptions.Text = "Options"
		'
		'ckAdvancedFilters
		'
		Me.ckAdvancedFilters.AccessibleName = "advanced filters"
		Me.ckAdvancedFilters.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
		Me.ckAdvancedFilters.Location = New System.Drawing.Point(4, 108)
		Me.ckAdvancedFilters.Name = "ckAdvancedFilters"
		Me.ckAdvancedFilters.Size = New System.Drawing.Size(266, 24)
		Me.ckAdvancedFilters.TabIndex = 14
		Me.ckAdvancedFilters.Text = "Advanced Filters"
		Me.ckAdvancedFilters.UseVisualStyleBackColor = True
		'
		'ckAlbumSearch
		'
		Me.ckAlbumSearch.AccessibleName = "search also albums"
		Me.ckAlbumSearch.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
		Me.ckAlbumSearch.Location = New System.Drawing.Point(4, 78)
		Me.ckAlbumSearch.Name = "ckAlbumSearch"
		Me.ckAlbumSearch.Size = New System.Drawing.Size(266, 24)
		Me.ckAlbumSearch.TabIndex = 13
		Me.ckAlbumSearch.Text = "Search also Albums"
		Me.ckAlbumSearch.UseVisualStyleBackColor = True
		'
		'ckRefresh
		'
		Me.ckRefresh.AccessibleName = "realtime refresh"
		Me.ckRefresh.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
		Me.ckRefresh.Location = New System.Drawing.Point(4, 48)
		Me.ckRefresh.Name = "ckRefresh"
		Me.ckRefresh.Size = New System.Drawing.Size(266, 24)
		Me.ckRefresh.TabIndex = 12
		Me.ckRefresh.Text = "Realtime Refresh"
		Me.ckRefresh.UseVisualStyleBackColor = True
		'
		'nmZone
		'
		Me.nmZone.AccessibleName = "plugin zone"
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
		'butOK
		'
		Me.butOK.AccessibleName = "save"
		Me.butOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.butOK.DialogResult = System.Windows.Forms.DialogResult.Cancel
		Me.butOK.Location = New System.Drawing.Point(245, 416)
		Me.butOK.Name = "butOK"
		Me.butOK.Size = New System.Drawing.Size(75, 23)
		Me.butOK.TabIndex = 32
		Me.butOK.Text = "OK"
		Me.butOK.UseVisualStyleBackColor = True
		'
		'grFields
		'
		Me.grFields.Controls.Add(Me.ckFields)
		Me.grFields.Location = New System.Drawing.Point(12, 195)
		Me.grFields.Name = "grFields"
		Me.grFields.Size = New System.Drawing.Size(389, 211)
		Me.grFields.TabIndex = 33
		Me.grFields.TabStop = False
		Me.grFields.Text = "Fields Settings"
		'
		'ckFields
		'
		Me.ckFields.AccessibleName = "fields to display"
		Me.ckFields.FormattingEnabled = True
		Me.ckFields.Location = New System.Drawing.Point(9, 19)
		Me.ckFields.Name = "ckFields"
		Me.ckFields.Size = New System.Drawing.Size(374, 184)
		Me.ckFields.TabIndex = 0
		'
		'butCancel
		'
		Me.butCancel.AccessibleName = "cancel"
		Me.butCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.butCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
		Me.butCancel.Location = New System.Drawing.Point(326, 416)
		Me.butCancel.Name = "butCancel"
		Me.butCancel.Size = New System.Drawing.Size(75, 23)
		Me.butCancel.TabIndex = 34
		Me.butCancel.Text = "Cancel"
		Me.butCancel.UseVisualStyleBackColor = True
		'
		'FormConfig
		'
		Me.AccessibleName = "search options"
		Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.CancelButton = Me.butOK
		Me.ClientSize = New System.Drawing.Size(416, 449)
		Me.Controls.Add(Me.butCancel)
		Me.Controls.Add(Me.grFields)
		Me.Controls.Add(Me.butOK)
		Me.Controls.Add(Me.grOptions)
		Me.Controls.Add(Me.topLabel)
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
		Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
		Me.Name = "FormConfig"
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
		Me.Text = "Settings"
		Me.grOptions.ResumeLayout(False)
		CType(Me.nmZone, System.ComponentModel.ISupportInitialize).EndInit()
		Me.grFields.ResumeLayout(False)
		Me.ResumeLayout(False)

	End Sub

	Private WithEvents butOK As Button
	Private lbZone As Label
	Private nmZone As NumericUpDown
	Private grOptions As GroupBox
	Private topLabel As Label
	Private WithEvents ckRefresh As CheckBox
	Private WithEvents grFields As GroupBox
	Private WithEvents ckFields As CheckedListBox
	Private WithEvents ckAlbumSearch As CheckBox
	Private WithEvents butCancel As Button
	Private WithEvents ckAdvancedFilters As CheckBox
End Class
