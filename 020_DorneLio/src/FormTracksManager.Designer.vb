Partial Class FormTracksManager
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
		Me.components = New System.ComponentModel.Container()
		Dim dataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
		Dim dataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
		Dim dataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle
		Dim dataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle
		Dim dataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle
		Dim dataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle
		Dim dataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
		dataGridViewCellStyle3 = New System.Windows.Forms.DataGridViewCellStyle()
		dataGridViewCellStyle4 = New System.Windows.Forms.DataGridViewCellStyle()
		dataGridViewCellStyle5 = New System.Windows.Forms.DataGridViewCellStyle()
		dataGridViewCellStyle6 = New System.Windows.Forms.DataGridViewCellStyle()
		Me.dtSearch = New System.Windows.Forms.DataGridView()
		Me.cSelect = New System.Windows.Forms.DataGridViewCheckBoxColumn()
		Me.cArtist = New System.Windows.Forms.DataGridViewTextBoxColumn()
		Me.menuTracks = New System.Windows.Forms.ContextMenuStrip(Me.components)
		Me.editToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
		Me.toolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
		Me.enableToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
		Me.disableToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
		Me.toolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
		Me.deleteToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
		Me.toolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
		Me.selectAllToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
		Me.inverseSelectionToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
		Me.cTitle = New System.Windows.Forms.DataGridViewTextBoxColumn()
		Me.cDuration = New System.Windows.Forms.DataGridViewTextBoxColumn()
		Me.dataGridViewTextBoxColumn9 = New System.Windows.Forms.DataGridViewTextBoxColumn()
		Me.cPriority = New System.Windows.Forms.DataGridViewTextBoxColumn()
		Me.cPlayed = New System.Windows.Forms.DataGridViewTextBoxColumn()
		Me.hEnabled = New System.Windows.Forms.DataGridViewCheckBoxColumn()
		Me.dataGridViewTextBoxColumn11 = New System.Windows.Forms.DataGridViewTextBoxColumn()
		Me.cCuePath = New System.Windows.Forms.DataGridViewTextBoxColumn()
		Me.topLabel = New grpfrmRDJ.GradientLabel
		Me.groupFilters = New System.Windows.Forms.GroupBox()
		Me.txSearch = New System.Windows.Forms.TextBox()
		Me.cbCategory = New System.Windows.Forms.ComboBox()
		Me.cbSubcategory = New System.Windows.Forms.ComboBox()
		Me.cbGenre = New System.Windows.Forms.ComboBox()
		Me.cbEnabled = New System.Windows.Forms.ComboBox()
		Me.groupImport = New System.Windows.Forms.GroupBox()
		Me.bImportFolder = New System.Windows.Forms.Button()
		Me.bImportTrack = New System.Windows.Forms.Button()
		Me.groupTrackType = New System.Windows.Forms.GroupBox()
		Me.bChangeType = New System.Windows.Forms.Button()
		Me.cbTrackType = New System.Windows.Forms.ComboBox()
		Me.groupGenre = New System.Windows.Forms.GroupBox()
		Me.bChangeGenre = New System.Windows.Forms.Button()
		Me.cbGenre2 = New System.Windows.Forms.ComboBox()
		Me.groupMoveFiles = New System.Windows.Forms.GroupBox()
		Me.bMoveTracks = New System.Windows.Forms.Button()
		Me.cbSubcategory2 = New System.Windows.Forms.ComboBox()
		Me.cbCategory2 = New System.Windows.Forms.ComboBox()
		Me.statusStrip1 = New System.Windows.Forms.StatusStrip()
		Me.StatusLabel = New System.Windows.Forms.ToolStripStatusLabel()
		Me.btForward = New System.Windows.Forms.Button()
		Me.btBack = New System.Windows.Forms.Button()
		Me.bClose = New System.Windows.Forms.Button()
		CType(Me.dtSearch, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.menuTracks.SuspendLayout
		Me.groupFilters.SuspendLayout
		Me.groupImport.SuspendLayout
		Me.groupTrackType.SuspendLayout
		Me.groupGenre.SuspendLayout
		Me.groupMoveFiles.SuspendLayout
		Me.statusStrip1.SuspendLayout
		Me.SuspendLayout
		'
		'dtSearch
		'
		Me.dtSearch.AllowUserToAddRows = false
		Me.dtSearch.AllowUserToDeleteRows = false
		Me.dtSearch.AllowUserToResizeColumns = false
		Me.dtSearch.AllowUserToResizeRows = false
		dataGridViewCellStyle1.BackColor = System.Drawing.Color.FromArgb(CType(CType(223,Byte),Integer), CType(CType(230,Byte),Integer), CType(CType(232,Byte),Integer))
		Me.dtSearch.AlternatingRowsDefaultCellStyle = dataGridViewCellStyle1
		Me.dtSearch.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top _
						Or System.Windows.Forms.AnchorStyles.Bottom) _
						Or System.Windows.Forms.AnchorStyles.Left) _
						Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
		Me.dtSearch.BackgroundColor = System.Drawing.SystemColors.Window
		Me.dtSearch.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.SingleHorizontal
		Me.dtSearch.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
		dataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
		dataGridViewCellStyle2.BackColor = System.Drawing.Color.SlateGray
		dataGridViewCellStyle2.ForeColor = System.Drawing.Color.White
		dataGridViewCellStyle2.Padding = New System.Windows.Forms.Padding(3)
		dataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
		Me.dtSearch.ColumnHeadersDefaultCellStyle = dataGridViewCellStyle2
		Me.dtSearch.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
		Me.dtSearch.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.cSelect, Me.cArtist, Me.cTitle, Me.cDuration, Me.dataGridViewTextBoxColumn9, Me.cPriority, Me.cPlayed, Me.hEnabled, Me.dataGridViewTextBoxColumn11, Me.cCuePath})
		dataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
		dataGridViewCellStyle7.BackColor = System.Drawing.SystemColors.Window
		dataGridViewCellStyle7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238,Byte))
		dataGridViewCellStyle7.ForeColor = System.Drawing.SystemColors.ControlText
		dataGridViewCellStyle7.Padding = New System.Windows.Forms.Padding(3)
		dataGridViewCellStyle7.SelectionBackColor = System.Drawing.SystemColors.Highlight
		dataGridViewCellStyle7.SelectionForeColor = System.Drawing.SystemColors.HighlightText
		dataGridViewCellStyle7.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
		Me.dtSearch.DefaultCellStyle = dataGridViewCellStyle7
		Me.dtSearch.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
		Me.dtSearch.EnableHeadersVisualStyles = false
		Me.dtSearch.Location = New System.Drawing.Point(225, 56)
		Me.dtSearch.Margin = New System.Windows.Forms.Padding(0)
		Me.dtSearch.Name = "dtSearch"
		Me.dtSearch.RowHeadersVisible = false
		Me.dtSearch.RowTemplate.Height = 25
		Me.dtSearch.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
		Me.dtSearch.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
		Me.dtSearch.ShowCellErrors = false
		Me.dtSearch.ShowEditingIcon = false
		Me.dtSearch.ShowRowErrors = false
		Me.dtSearch.Size = New System.Drawing.Size(785, 608)
		Me.dtSearch.TabIndex = 9
		Me.dtSearch.TabStop = false
		AddHandler Me.dtSearch.CellDoubleClick, AddressOf Me.DtSearchCellDoubleClick
		'
		'cSelect
		'
		Me.cSelect.FalseValue = "False"
		Me.cSelect.HeaderText = "S"
		Me.cSelect.Name = "cSelect"
		Me.cSelect.TrueValue = "True"
		Me.cSelect.Visible = false
		Me.cSelect.Width = 35
		'
		'cArtist
		'
		Me.cArtist.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
		Me.cArtist.ContextMenuStrip = Me.menuTracks
		Me.cArtist.HeaderText = "Artist"
		Me.cArtist.Name = "cArtist"
		Me.cArtist.ReadOnly = true
		'
		'menuTracks
		'
		Me.menuTracks.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.editToolStripMenuItem, Me.toolStripSeparator2, Me.enableToolStripMenuItem, Me.disableToolStripMenuItem, Me.toolStripSeparator1, Me.deleteToolStripMenuItem, Me.toolStripSeparator3, Me.selectAllToolStripMenuItem, Me.inverseSelectionToolStripMenuItem})
		Me.menuTracks.Name = "menuTracks"
		Me.menuTracks.ShowImageMargin = false
		Me.menuTracks.Size = New System.Drawing.Size(144, 154)
		'
		'editToolStripMenuItem
		'
		Me.editToolStripMenuItem.Name = "editToolStripMenuItem"
		Me.editToolStripMenuItem.Size = New System.Drawing.Size(143, 22)
		Me.editToolStripMenuItem.Text = "Edit"
		AddHandler Me.editToolStripMenuItem.Click, AddressOf Me.EditToolStripMenuItemClick
		'
		'toolStripSeparator2
		'
		Me.toolStripSeparator2.Name = "toolStripSeparator2"
		Me.toolStripSeparator2.Size = New System.Drawing.Size(140, 6)
		'
		'enableToolStripMenuItem
		'
		Me.enableToolStripMenuItem.Name = "enableToolStripMenuItem"
		Me.enableToolStripMenuItem.Size = New System.Drawing.Size(143, 22)
		Me.enableToolStripMenuItem.Text = "Enable"
		AddHandler Me.enableToolStripMenuItem.Click, AddressOf Me.EnableToolStripMenuItemClick
		'
		'disableToolStripMenuItem
		'
		Me.disableToolStripMenuItem.Name = "disableToolStripMenuItem"
		Me.disableToolStripMenuItem.Size = New System.Drawing.Size(143, 22)
		Me.disableToolStripMenuItem.Text = "Disable"
		AddHandler Me.disableToolStripMenuItem.Click, AddressOf Me.DisableToolStripMenuItemClick
		'
		'toolStripSeparator1
		'
		Me.toolStripSeparator1.Name = "toolStripSeparator1"
		Me.toolStripSeparator1.Size = New System.Drawing.Size(140, 6)
		'
		'deleteToolStripMenuItem
		'
		Me.deleteToolStripMenuItem.Name = "deleteToolStripMenuItem"
		Me.deleteToolStripMenuItem.Size = New System.Drawing.Size(143, 22)
		Me.deleteToolStripMenuItem.Text = "Delete"
		AddHandler Me.deleteToolStripMenuItem.Click, AddressOf Me.DeleteToolStripMenuItemClick
		'
		'toolStripSeparator3
		'
		Me.toolStripSeparator3.Name = "toolStripSeparator3"
		Me.toolStripSeparator3.Size = New System.Drawing.Size(140, 6)
		'
		'selectAllToolStripMenuItem
		'
		Me.selectAllToolStripMenuItem.Name = "selectAllToolStripMenuItem"
		Me.selectAllToolStripMenuItem.Size = New System.Drawing.Size(143, 22)
		Me.selectAllToolStripMenuItem.Text = "Select All"
		AddHandler Me.selectAllToolStripMenuItem.Click, AddressOf Me.SelectAllToolStripMenuItemClick
		'
		'inverseSelectionToolStripMenuItem
		'
		Me.inverseSelectionToolStripMenuItem.Name = "inverseSelectionToolStripMenuItem"
		Me.inverseSelectionToolStripMenuItem.Size = New System.Drawing.Size(143, 22)
		Me.inverseSelectionToolStripMenuItem.Text = "Inverse Selection"
		AddHandler Me.inverseSelectionToolStripMenuItem.Click, AddressOf Me.InverseSelectionToolStripMenuItemClick
		'
		'cTitle
		'
		Me.cTitle.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
		Me.cTitle.ContextMenuStrip = Me.menuTracks
		Me.cTitle.HeaderText = "Title"
		Me.cTitle.Name = "cTitle"
		Me.cTitle.ReadOnly = true
		'
		'cDuration
		'
		Me.cDuration.ContextMenuStrip = Me.menuTracks
		dataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
		Me.cDuration.DefaultCellStyle = dataGridViewCellStyle3
		Me.cDuration.HeaderText = "Duration"
		Me.cDuration.Name = "cDuration"
		Me.cDuration.ReadOnly = true
		Me.cDuration.Width = 90
		'
		'dataGridViewTextBoxColumn9
		'
		Me.dataGridViewTextBoxColumn9.ContextMenuStrip = Me.menuTracks
		dataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
		Me.dataGridViewTextBoxColumn9.DefaultCellStyle = dataGridViewCellStyle4
		Me.dataGridViewTextBoxColumn9.HeaderText = "Intro"
		Me.dataGridViewTextBoxColumn9.Name = "dataGridViewTextBoxColumn9"
		Me.dataGridViewTextBoxColumn9.ReadOnly = true
		Me.dataGridViewTextBoxColumn9.Width = 60
		'
		'cPriority
		'
		Me.cPriority.ContextMenuStrip = Me.menuTracks
		dataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
		Me.cPriority.DefaultCellStyle = dataGridViewCellStyle5
		Me.cPriority.HeaderText = "Priority"
		Me.cPriority.Name = "cPriority"
		Me.cPriority.ReadOnly = true
		Me.cPriority.Width = 75
		'
		'cPlayed
		'
		Me.cPlayed.ContextMenuStrip = Me.menuTracks
		dataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
		dataGridViewCellStyle6.Format = "N0"
		dataGridViewCellStyle6.NullValue = Nothing
		Me.cPlayed.DefaultCellStyle = dataGridViewCellStyle6
		Me.cPlayed.HeaderText = "Times Played"
		Me.cPlayed.Name = "cPlayed"
		Me.cPlayed.ReadOnly = true
		Me.cPlayed.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
		'
		'hEnabled
		'
		Me.hEnabled.FalseValue = "False"
		Me.hEnabled.HeaderText = "Enabled"
		Me.hEnabled.Name = "hEnabled"
		Me.hEnabled.ReadOnly = true
		Me.hEnabled.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
		Me.hEnabled.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
		Me.hEnabled.TrueValue = "True"
		Me.hEnabled.Width = 75
		'
		'dataGridViewTextBoxColumn11
		'
		Me.dataGridViewTextBoxColumn11.HeaderText = "ID"
		Me.dataGridViewTextBoxColumn11.Name = "dataGridViewTextBoxColumn11"
		Me.dataGridViewTextBoxColumn11.ReadOnly = true
		Me.dataGridViewTextBoxColumn11.Visible = false
		'
		'cCuePath
		'
		Me.cCuePath.HeaderText = "Path"
		Me.cCuePath.Name = "cCuePath"
		Me.cCuePath.ReadOnly = true
		Me.cCuePath.Visible = false
		'
		'topLabel
		'
		Me.topLabel.BackColor = System.Drawing.SystemColors.Window
		Me.topLabel.BackColour1 = System.Drawing.Color.DimGray
		Me.topLabel.BackColour2 = System.Drawing.Color.Black
		Me.topLabel.Dock = System.Windows.Forms.DockStyle.Top
		Me.topLabel.Font = New System.Drawing.Font("Trebuchet MS", 14.25!, System.Drawing.FontStyle.Bold)
		Me.topLabel.ForeColor = System.Drawing.Color.LightSteelBlue
		Me.topLabel.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
		Me.topLabel.Image = Global.DorneLio.DorneLio.ImageResources._32x32_add_page
		Me.topLabel.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
		Me.topLabel.Location = New System.Drawing.Point(0, 0)
		Me.topLabel.Name = "topLabel"
		Me.topLabel.Padding = New System.Windows.Forms.Padding(3, 0, 10, 0)
		Me.topLabel.Size = New System.Drawing.Size(1016, 50)
		Me.topLabel.TabIndex = 110
		Me.topLabel.Text = "Tracks Manager"
		Me.topLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		'
		'groupFilters
		'
		Me.groupFilters.Controls.Add(Me.txSearch)
		Me.groupFilters.Controls.Add(Me.cbCategory)
		Me.groupFilters.Controls.Add(Me.cbSubcategory)
		Me.groupFilters.Controls.Add(Me.cbGenre)
		Me.groupFilters.Controls.Add(Me.cbEnabled)
		Me.groupFilters.Location = New System.Drawing.Point(9, 56)
		Me.groupFilters.Margin = New System.Windows.Forms.Padding(0, 3, 3, 3)
		Me.groupFilters.Name = "groupFilters"
		Me.groupFilters.Size = New System.Drawing.Size(203, 144)
		Me.groupFilters.TabIndex = 102
		Me.groupFilters.TabStop = false
		Me.groupFilters.Text = "Filters"
		'
		'txSearch
		'
		Me.txSearch.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
		Me.txSearch.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txSearch.Font = New System.Drawing.Font("Microsoft Sans Serif", 9!)
		Me.txSearch.Location = New System.Drawing.Point(11, 16)
		Me.txSearch.Margin = New System.Windows.Forms.Padding(0)
		Me.txSearch.Name = "txSearch"
		Me.txSearch.Size = New System.Drawing.Size(182, 21)
		Me.txSearch.TabIndex = 10
		Me.txSearch.Text = "Search Artist or Title..."
		Me.txSearch.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
		AddHandler Me.txSearch.TextChanged, AddressOf Me.TxSearchTextChanged
		AddHandler Me.txSearch.Click, AddressOf Me.TxSearchClick
		AddHandler Me.txSearch.Leave, AddressOf Me.TxSearchLeave
		AddHandler Me.txSearch.Enter, AddressOf Me.TxSearchEnter
		'
		'cbCategory
		'
		Me.cbCategory.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
		Me.cbCategory.Cursor = System.Windows.Forms.Cursors.Hand
		Me.cbCategory.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cbCategory.FormattingEnabled = true
		Me.cbCategory.Location = New System.Drawing.Point(11, 40)
		Me.cbCategory.Margin = New System.Windows.Forms.Padding(0, 3, 0, 0)
		Me.cbCategory.Name = "cbCategory"
		Me.cbCategory.Size = New System.Drawing.Size(182, 21)
		Me.cbCategory.TabIndex = 20
		AddHandler Me.cbCategory.SelectedIndexChanged, AddressOf Me.CbCategorySelectedIndexChanged
		'
		'cbSubcategory
		'
		Me.cbSubcategory.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
		Me.cbSubcategory.Cursor = System.Windows.Forms.Cursors.Hand
		Me.cbSubcategory.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cbSubcategory.FormattingEnabled = true
		Me.cbSubcategory.Location = New System.Drawing.Point(11, 64)
		Me.cbSubcategory.Margin = New System.Windows.Forms.Padding(0, 3, 0, 0)
		Me.cbSubcategory.MaxDropDownItems = 10
		Me.cbSubcategory.Name = "cbSubcategory"
		Me.cbSubcategory.Size = New System.Drawing.Size(182, 21)
		Me.cbSubcategory.TabIndex = 30
		AddHandler Me.cbSubcategory.SelectedIndexChanged, AddressOf Me.CbSubcategorySelectedIndexChanged
		'
		'cbGenre
		'
		Me.cbGenre.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
		Me.cbGenre.Cursor = System.Windows.Forms.Cursors.Hand
		Me.cbGenre.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cbGenre.FormattingEnabled = true
		Me.cbGenre.ItemHeight = 13
		Me.cbGenre.Location = New System.Drawing.Point(11, 88)
		Me.cbGenre.Margin = New System.Windows.Forms.Padding(0, 3, 0, 0)
		Me.cbGenre.MaxDropDownItems = 10
		Me.cbGenre.Name = "cbGenre"
		Me.cbGenre.Size = New System.Drawing.Size(182, 21)
		Me.cbGenre.TabIndex = 40
		AddHandler Me.cbGenre.SelectedIndexChanged, AddressOf Me.CbGenreSelectedIndexChanged
		'
		'cbEnabled
		'
		Me.cbEnabled.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
		Me.cbEnabled.Cursor = System.Windows.Forms.Cursors.Hand
		Me.cbEnabled.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cbEnabled.FormattingEnabled = true
		Me.cbEnabled.ItemHeight = 13
		Me.cbEnabled.Items.AddRange(New Object() {"Show All Files", "Show Enabled", "Show Disabled"})
		Me.cbEnabled.Location = New System.Drawing.Point(11, 112)
		Me.cbEnabled.Margin = New System.Windows.Forms.Padding(0, 3, 0, 0)
		Me.cbEnabled.MaxDropDownItems = 10
		Me.cbEnabled.Name = "cbEnabled"
		Me.cbEnabled.Size = New System.Drawing.Size(182, 21)
		Me.cbEnabled.TabIndex = 50
		AddHandler Me.cbEnabled.SelectedIndexChanged, AddressOf Me.CbEnabledSelectedIndexChanged
		'
		'groupImport
		'
		Me.groupImport.Controls.Add(Me.bImportFolder)
		Me.groupImport.Controls.Add(Me.bImportTrack)
		Me.groupImport.Location = New System.Drawing.Point(9, 206)
		Me.groupImport.Name = "groupImport"
		Me.groupImport.Size = New System.Drawing.Size(203, 85)
		Me.groupImport.TabIndex = 109
		Me.groupImport.TabStop = false
		Me.groupImport.Text = "Import"
		'
		'bImportFolder
		'
		Me.bImportFolder.Location = New System.Drawing.Point(11, 50)
		Me.bImportFolder.Name = "bImportFolder"
		Me.bImportFolder.Size = New System.Drawing.Size(182, 25)
		Me.bImportFolder.TabIndex = 524
		Me.bImportFolder.Text = "IMPORT FOLDER"
		Me.bImportFolder.UseVisualStyleBackColor = true
		AddHandler Me.bImportFolder.Click, AddressOf Me.BImportFolderClick
		'
		'bImportTrack
		'
		Me.bImportTrack.Location = New System.Drawing.Point(11, 19)
		Me.bImportTrack.Name = "bImportTrack"
		Me.bImportTrack.Size = New System.Drawing.Size(182, 25)
		Me.bImportTrack.TabIndex = 523
		Me.bImportTrack.Text = "IMPORT TRACK"
		Me.bImportTrack.UseVisualStyleBackColor = true
		AddHandler Me.bImportTrack.Click, AddressOf Me.BImportTrackClick
		'
		'groupTrackType
		'
		Me.groupTrackType.Controls.Add(Me.bChangeType)
		Me.groupTrackType.Controls.Add(Me.cbTrackType)
		Me.groupTrackType.Location = New System.Drawing.Point(9, 297)
		Me.groupTrackType.Name = "groupTrackType"
		Me.groupTrackType.Size = New System.Drawing.Size(203, 88)
		Me.groupTrackType.TabIndex = 103
		Me.groupTrackType.TabStop = false
		Me.groupTrackType.Text = "Change Track Type"
		'
		'bChangeType
		'
		Me.bChangeType.Location = New System.Drawing.Point(11, 23)
		Me.bChangeType.Name = "bChangeType"
		Me.bChangeType.Size = New System.Drawing.Size(182, 25)
		Me.bChangeType.TabIndex = 525
		Me.bChangeType.Text = "CHANGE TRACK TYPE"
		Me.bChangeType.UseVisualStyleBackColor = true
		AddHandler Me.bChangeType.Click, AddressOf Me.BChangeTypeClick
		'
		'cbTrackType
		'
		Me.cbTrackType.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
		Me.cbTrackType.Cursor = System.Windows.Forms.Cursors.Hand
		Me.cbTrackType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cbTrackType.FormattingEnabled = true
		Me.cbTrackType.Items.AddRange(New Object() {"Music", "Jingle", "Sweeper", "Voiceover", "Commercial", "Internet Stream", "Other", "Variable Duration File"})
		Me.cbTrackType.Location = New System.Drawing.Point(11, 54)
		Me.cbTrackType.Margin = New System.Windows.Forms.Padding(0, 3, 0, 0)
		Me.cbTrackType.Name = "cbTrackType"
		Me.cbTrackType.Size = New System.Drawing.Size(182, 21)
		Me.cbTrackType.TabIndex = 60
		'
		'groupGenre
		'
		Me.groupGenre.Controls.Add(Me.bChangeGenre)
		Me.groupGenre.Controls.Add(Me.cbGenre2)
		Me.groupGenre.Location = New System.Drawing.Point(9, 391)
		Me.groupGenre.Name = "groupGenre"
		Me.groupGenre.Size = New System.Drawing.Size(203, 81)
		Me.groupGenre.TabIndex = 104
		Me.groupGenre.TabStop = false
		Me.groupGenre.Text = "Change Genre"
		'
		'bChangeGenre
		'
		Me.bChangeGenre.Location = New System.Drawing.Point(11, 17)
		Me.bChangeGenre.Name = "bChangeGenre"
		Me.bChangeGenre.Size = New System.Drawing.Size(182, 25)
		Me.bChangeGenre.TabIndex = 526
		Me.bChangeGenre.Text = "CHANGE GENRE"
		Me.bChangeGenre.UseVisualStyleBackColor = true
		AddHandler Me.bChangeGenre.Click, AddressOf Me.BChangeGenreClick
		'
		'cbGenre2
		'
		Me.cbGenre2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
		Me.cbGenre2.Cursor = System.Windows.Forms.Cursors.Hand
		Me.cbGenre2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cbGenre2.FormattingEnabled = true
		Me.cbGenre2.Location = New System.Drawing.Point(11, 48)
		Me.cbGenre2.Margin = New System.Windows.Forms.Padding(0, 3, 0, 0)
		Me.cbGenre2.Name = "cbGenre2"
		Me.cbGenre2.Size = New System.Drawing.Size(182, 21)
		Me.cbGenre2.TabIndex = 60
		'
		'groupMoveFiles
		'
		Me.groupMoveFiles.Controls.Add(Me.bMoveTracks)
		Me.groupMoveFiles.Controls.Add(Me.cbSubcategory2)
		Me.groupMoveFiles.Controls.Add(Me.cbCategory2)
		Me.groupMoveFiles.Location = New System.Drawing.Point(9, 478)
		Me.groupMoveFiles.Name = "groupMoveFiles"
		Me.groupMoveFiles.Size = New System.Drawing.Size(203, 106)
		Me.groupMoveFiles.TabIndex = 105
		Me.groupMoveFiles.TabStop = false
		Me.groupMoveFiles.Text = "Move Files"
		'
		'bMoveTracks
		'
		Me.bMoveTracks.Location = New System.Drawing.Point(11, 19)
		Me.bMoveTracks.Name = "bMoveTracks"
		Me.bMoveTracks.Size = New System.Drawing.Size(182, 25)
		Me.bMoveTracks.TabIndex = 527
		Me.bMoveTracks.Text = "MOVE TRACKS"
		Me.bMoveTracks.UseVisualStyleBackColor = true
		AddHandler Me.bMoveTracks.Click, AddressOf Me.BMoveTracksClick
		'
		'cbSubcategory2
		'
		Me.cbSubcategory2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
		Me.cbSubcategory2.Cursor = System.Windows.Forms.Cursors.Hand
		Me.cbSubcategory2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cbSubcategory2.FormattingEnabled = true
		Me.cbSubcategory2.Location = New System.Drawing.Point(11, 72)
		Me.cbSubcategory2.Margin = New System.Windows.Forms.Padding(0, 3, 0, 0)
		Me.cbSubcategory2.MaxDropDownItems = 10
		Me.cbSubcategory2.Name = "cbSubcategory2"
		Me.cbSubcategory2.Size = New System.Drawing.Size(182, 21)
		Me.cbSubcategory2.TabIndex = 62
		'
		'cbCategory2
		'
		Me.cbCategory2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
		Me.cbCategory2.Cursor = System.Windows.Forms.Cursors.Hand
		Me.cbCategory2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cbCategory2.FormattingEnabled = true
		Me.cbCategory2.Location = New System.Drawing.Point(11, 48)
		Me.cbCategory2.Margin = New System.Windows.Forms.Padding(0, 3, 0, 0)
		Me.cbCategory2.Name = "cbCategory2"
		Me.cbCategory2.Size = New System.Drawing.Size(182, 21)
		Me.cbCategory2.TabIndex = 60
		AddHandler Me.cbCategory2.SelectedIndexChanged, AddressOf Me.CbCategory2SelectedIndexChanged
		'
		'statusStrip1
		'
		Me.statusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.StatusLabel})
		Me.statusStrip1.Location = New System.Drawing.Point(0, 717)
		Me.statusStrip1.Name = "statusStrip1"
		Me.statusStrip1.Size = New System.Drawing.Size(1016, 22)
		Me.statusStrip1.TabIndex = 527
		Me.statusStrip1.Text = "statusStrip1"
		'
		'StatusLabel
		'
		Me.StatusLabel.Name = "StatusLabel"
		Me.StatusLabel.Size = New System.Drawing.Size(0, 17)
		'
		'btForward
		'
		Me.btForward.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
		Me.btForward.Image = Global.DorneLio.DorneLio.ImageResources._16x16Forward
		Me.btForward.Location = New System.Drawing.Point(840, 672)
		Me.btForward.Margin = New System.Windows.Forms.Padding(0)
		Me.btForward.Name = "btForward"
		Me.btForward.Size = New System.Drawing.Size(70, 37)
		Me.btForward.TabIndex = 530
		Me.btForward.UseVisualStyleBackColor = true
		AddHandler Me.btForward.Click, AddressOf Me.BTForwardClick
		'
		'btBack
		'
		Me.btBack.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
		Me.btBack.Image = Global.DorneLio.DorneLio.ImageResources._16x16Backward
		Me.btBack.Location = New System.Drawing.Point(770, 672)
		Me.btBack.Margin = New System.Windows.Forms.Padding(0)
		Me.btBack.Name = "btBack"
		Me.btBack.Size = New System.Drawing.Size(70, 37)
		Me.btBack.TabIndex = 529
		Me.btBack.UseVisualStyleBackColor = true
		AddHandler Me.btBack.Click, AddressOf Me.BtBackClick
		'
		'bClose
		'
		Me.bClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
		Me.bClose.Location = New System.Drawing.Point(910, 672)
		Me.bClose.Margin = New System.Windows.Forms.Padding(0)
		Me.bClose.Name = "bClose"
		Me.bClose.Size = New System.Drawing.Size(100, 37)
		Me.bClose.TabIndex = 528
		Me.bClose.Text = "Ok"
		Me.bClose.UseVisualStyleBackColor = true
		AddHandler Me.bClose.Click, AddressOf Me.BCloseClick
		'
		'FormTracksManager
		'
		Me.AutoScaleDimensions = New System.Drawing.SizeF(6!, 13!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.ClientSize = New System.Drawing.Size(1016, 739)
		Me.Controls.Add(Me.btForward)
		Me.Controls.Add(Me.btBack)
		Me.Controls.Add(Me.bClose)
		Me.Controls.Add(Me.statusStrip1)
		Me.Controls.Add(Me.topLabel)
		Me.Controls.Add(Me.groupFilters)
		Me.Controls.Add(Me.groupImport)
		Me.Controls.Add(Me.groupTrackType)
		Me.Controls.Add(Me.dtSearch)
		Me.Controls.Add(Me.groupGenre)
		Me.Controls.Add(Me.groupMoveFiles)
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
		Me.Icon = Global.DorneLio.DorneLio.ImageResources.categories
		Me.Name = "FormTracksManager"
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
		Me.Text = "Tracks Manager"
		AddHandler Load, AddressOf Me.FormTracksManagerLoad
		CType(Me.dtSearch, System.ComponentModel.ISupportInitialize).EndInit
		Me.menuTracks.ResumeLayout(false)
		Me.groupFilters.ResumeLayout(false)
		Me.groupFilters.PerformLayout
		Me.groupImport.ResumeLayout(false)
		Me.groupTrackType.ResumeLayout(false)
		Me.groupGenre.ResumeLayout(false)
		Me.groupMoveFiles.ResumeLayout(false)
		Me.statusStrip1.ResumeLayout(false)
		Me.statusStrip1.PerformLayout
		Me.ResumeLayout(false)
		Me.PerformLayout
	End Sub
	Private hEnabled As System.Windows.Forms.DataGridViewCheckBoxColumn
	Private dataGridViewTextBoxColumn11 As System.Windows.Forms.DataGridViewTextBoxColumn
	Private cCuePath As System.Windows.Forms.DataGridViewTextBoxColumn
	Private cbEnabled As System.Windows.Forms.ComboBox
	Private dataGridViewTextBoxColumn9 As System.Windows.Forms.DataGridViewTextBoxColumn
	Private cTitle As System.Windows.Forms.DataGridViewTextBoxColumn
	Private cDuration As System.Windows.Forms.DataGridViewTextBoxColumn
	Private cPriority As System.Windows.Forms.DataGridViewTextBoxColumn
	Private cPlayed As System.Windows.Forms.DataGridViewTextBoxColumn
	Private cSelect As System.Windows.Forms.DataGridViewCheckBoxColumn
	Private cArtist As System.Windows.Forms.DataGridViewTextBoxColumn
	Private cbCategory As System.Windows.Forms.ComboBox
	Private cbSubcategory As System.Windows.Forms.ComboBox
	Private cbGenre As System.Windows.Forms.ComboBox
	Private topLabel As grpfrmRDJ.GradientLabel
	Private bClose As System.Windows.Forms.Button
	Private StatusLabel As System.Windows.Forms.ToolStripStatusLabel
	Private statusStrip1 As System.Windows.Forms.StatusStrip
	Private inverseSelectionToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
	Private selectAllToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
	Private toolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
	Private menuTracks As System.Windows.Forms.ContextMenuStrip
	Private toolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
	Private editToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
	Private deleteToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
	Private toolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
	Private disableToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
	Private enableToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
	Private dtSearch As System.Windows.Forms.DataGridView
	Private groupFilters As System.Windows.Forms.GroupBox
	Private txSearch As System.Windows.Forms.TextBox
	Private groupImport As System.Windows.Forms.GroupBox
	Private bImportTrack As System.Windows.Forms.Button
	Private bImportFolder As System.Windows.Forms.Button
	Private bChangeType As System.Windows.Forms.Button
	Private cbTrackType As System.Windows.Forms.ComboBox
	Private groupTrackType As System.Windows.Forms.GroupBox
	Private bChangeGenre As System.Windows.Forms.Button
	Private cbGenre2 As System.Windows.Forms.ComboBox
	Private groupGenre As System.Windows.Forms.GroupBox
	Private bMoveTracks As System.Windows.Forms.Button
	Private cbSubcategory2 As System.Windows.Forms.ComboBox
	Private cbCategory2 As System.Windows.Forms.ComboBox
	Private groupMoveFiles As System.Windows.Forms.GroupBox
	Private btForward As System.Windows.Forms.Button
	Private btBack As System.Windows.Forms.Button
End Class
