Partial Class FormTracksManager
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.

    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim DataGridViewCellStyle22 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle23 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle21 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormTracksManager))
        Me.dtSearch = New System.Windows.Forms.DataGridView()
        Me.menuTracks = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ShowInExplorerToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator()
        Me.editToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EditCUEToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.toolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.enableToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.disableToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.ResetPlaycountToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ResetPriorityToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.deleteToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DeleteFromDriveToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.toolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.selectAllToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.invertSelectionToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.SelectNoneToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.cbTrType = New System.Windows.Forms.ComboBox()
        Me.txSearch = New System.Windows.Forms.TextBox()
        Me.cbCategory = New System.Windows.Forms.ComboBox()
        Me.cbSubcategory = New System.Windows.Forms.ComboBox()
        Me.cbGenre = New System.Windows.Forms.ComboBox()
        Me.cbEnabled = New System.Windows.Forms.ComboBox()
        Me.statusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.StatusLabel = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripProgressBar1 = New System.Windows.Forms.ToolStripProgressBar()
        Me.btForward = New System.Windows.Forms.Button()
        Me.btBack = New System.Windows.Forms.Button()
        Me.butClose = New System.Windows.Forms.Button()
        Me.topLabel = New System.Windows.Forms.Label()
        Me.tableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.FileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ShowInWindowsExplorerToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator9 = New System.Windows.Forms.ToolStripSeparator()
        Me.DeleteSelectedTracksToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DeleteSelectedTracksFromDriveToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator8 = New System.Windows.Forms.ToolStripSeparator()
        Me.CloseToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EditToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.CategoriesToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator11 = New System.Windows.Forms.ToolStripSeparator()
        Me.SelectAllToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.InvertSelectionToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SelectNoneToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ResetToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ResetPlaycountForSelectedTracksToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ResetPriorityForSelectedTracksToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.ResetPlaycountForSubcategoryToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ResetPriorityForSubcategoryToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.ResetPlaycountForGenreToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ResetPriorityForGenreToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DisplayDuplicateTitlesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DisplayDuplicateTitlesToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ScanFileTagsForArtworkToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PanelBottom = New System.Windows.Forms.Panel()
        Me.butCategories = New System.Windows.Forms.Button()
        Me.butImportFolder = New System.Windows.Forms.Button()
        Me.butStop = New garraVan.Evritec.Forms.Controls.HoverGradientButton()
        Me.butImportFile = New System.Windows.Forms.Button()
        Me.butPlay = New garraVan.Evritec.Forms.Controls.HoverGradientButton()
        Me.butFFD = New garraVan.Evritec.Forms.Controls.HoverGradientButton()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.butSplit = New System.Windows.Forms.Button()
        Me.selDbNext = New System.Windows.Forms.NumericUpDown()
        Me.selDbOut = New System.Windows.Forms.NumericUpDown()
        Me.selDbIn = New System.Windows.Forms.NumericUpDown()
        Me.butAnalyze = New System.Windows.Forms.Button()
        Me.dpStart = New System.Windows.Forms.DateTimePicker()
        Me.dpEnd = New System.Windows.Forms.DateTimePicker()
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.grStartEndDate = New System.Windows.Forms.GroupBox()
        Me.ButChangeStartEndDate = New System.Windows.Forms.Button()
        Me.lbEndDate = New System.Windows.Forms.Label()
        Me.lbStartDate = New System.Windows.Forms.Label()
        Me.grRating = New System.Windows.Forms.GroupBox()
        Me.cbRating = New System.Windows.Forms.ComboBox()
        Me.butRatingChange = New System.Windows.Forms.Button()
        Me.grLanguage = New System.Windows.Forms.GroupBox()
        Me.cbLanguage = New System.Windows.Forms.ComboBox()
        Me.butChangeLanguage = New System.Windows.Forms.Button()
        Me.grGender = New System.Windows.Forms.GroupBox()
        Me.cbGender = New System.Windows.Forms.ComboBox()
        Me.butChangeGender = New System.Windows.Forms.Button()
        Me.grMood = New System.Windows.Forms.GroupBox()
        Me.cbMood = New System.Windows.Forms.ComboBox()
        Me.butChangeMood = New System.Windows.Forms.Button()
        Me.grAnalyzeTracks = New System.Windows.Forms.GroupBox()
        Me.lbNextStartDB = New System.Windows.Forms.Label()
        Me.lbNextStart = New System.Windows.Forms.Label()
        Me.lbEndLevelDB = New System.Windows.Forms.Label()
        Me.lbStartLevelDB = New System.Windows.Forms.Label()
        Me.lbEndLevel = New System.Windows.Forms.Label()
        Me.lbStartLevelThr = New System.Windows.Forms.Label()
        Me.grTitleOperations = New System.Windows.Forms.GroupBox()
        Me.lbReplace = New System.Windows.Forms.Label()
        Me.butRename = New System.Windows.Forms.Button()
        Me.txReplace2 = New System.Windows.Forms.TextBox()
        Me.cbTitleOperations = New System.Windows.Forms.ComboBox()
        Me.txReplace1 = New System.Windows.Forms.TextBox()
        Me.butReplace = New System.Windows.Forms.Button()
        Me.grTrackState = New System.Windows.Forms.GroupBox()
        Me.butTrackState = New System.Windows.Forms.Button()
        Me.cbTrackState = New System.Windows.Forms.ComboBox()
        Me.grCategory = New System.Windows.Forms.GroupBox()
        Me.cbSubcategoryChange = New System.Windows.Forms.ComboBox()
        Me.butCategoryCh = New System.Windows.Forms.Button()
        Me.cbCategoryChange = New System.Windows.Forms.ComboBox()
        Me.grGenre = New System.Windows.Forms.GroupBox()
        Me.butGenreCh = New System.Windows.Forms.Button()
        Me.cbGenreChange = New System.Windows.Forms.ComboBox()
        Me.grTrackType = New System.Windows.Forms.GroupBox()
        Me.butChTrackType = New System.Windows.Forms.Button()
        Me.cbTrackTypeChange = New System.Windows.Forms.ComboBox()
        Me.bwAnalyzeTracks = New System.ComponentModel.BackgroundWorker()
        Me.bwArtwork = New System.ComponentModel.BackgroundWorker()
        CType(Me.dtSearch, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.menuTracks.SuspendLayout()
        Me.statusStrip1.SuspendLayout()
        Me.tableLayoutPanel1.SuspendLayout()
        Me.MenuStrip1.SuspendLayout()
        Me.PanelBottom.SuspendLayout()
        CType(Me.selDbNext, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.selDbOut, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.selDbIn, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        Me.grStartEndDate.SuspendLayout()
        Me.grRating.SuspendLayout()
        Me.grLanguage.SuspendLayout()
        Me.grGender.SuspendLayout()
        Me.grMood.SuspendLayout()
        Me.grAnalyzeTracks.SuspendLayout()
        Me.grTitleOperations.SuspendLayout()
        Me.grTrackState.SuspendLayout()
        Me.grCategory.SuspendLayout()
        Me.grGenre.SuspendLayout()
        Me.grTrackType.SuspendLayout()
        Me.SuspendLayout()
        '
        'dtSearch
        '
        Me.dtSearch.AllowUserToAddRows = False
        Me.dtSearch.AllowUserToDeleteRows = False
        Me.dtSearch.AllowUserToOrderColumns = True
        Me.dtSearch.AllowUserToResizeRows = False
        DataGridViewCellStyle22.BackColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(232, Byte), Integer))
        Me.dtSearch.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle22
        Me.dtSearch.BackgroundColor = System.Drawing.Color.White
        Me.dtSearch.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.SingleHorizontal
        Me.dtSearch.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle23.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle23.Padding = New System.Windows.Forms.Padding(3)
        Me.dtSearch.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle23
        Me.dtSearch.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        DataGridViewCellStyle21.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle21.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle21.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        DataGridViewCellStyle21.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle21.Padding = New System.Windows.Forms.Padding(3)
        DataGridViewCellStyle21.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle21.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle21.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dtSearch.DefaultCellStyle = DataGridViewCellStyle21
        Me.dtSearch.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dtSearch.EnableHeadersVisualStyles = False
        Me.dtSearch.Location = New System.Drawing.Point(25, 0)
        Me.dtSearch.Margin = New System.Windows.Forms.Padding(0)
        Me.dtSearch.Name = "dtSearch"
        Me.dtSearch.RowHeadersVisible = False
        Me.dtSearch.RowTemplate.Height = 25
        Me.dtSearch.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dtSearch.ShowCellErrors = False
        Me.dtSearch.ShowEditingIcon = False
        Me.dtSearch.ShowRowErrors = False
        Me.dtSearch.Size = New System.Drawing.Size(560, 582)
        Me.dtSearch.TabIndex = 9
        Me.dtSearch.TabStop = False
        '
        'menuTracks
        '
        Me.menuTracks.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ShowInExplorerToolStripMenuItem, Me.ToolStripSeparator7, Me.editToolStripMenuItem, Me.EditCUEToolStripMenuItem, Me.toolStripSeparator2, Me.enableToolStripMenuItem, Me.disableToolStripMenuItem, Me.ToolStripSeparator4, Me.ResetPlaycountToolStripMenuItem, Me.ResetPriorityToolStripMenuItem, Me.ToolStripSeparator5, Me.deleteToolStripMenuItem, Me.DeleteFromDriveToolStripMenuItem, Me.toolStripSeparator3, Me.selectAllToolStripMenuItem, Me.invertSelectionToolStripMenuItem2, Me.SelectNoneToolStripMenuItem1})
        Me.menuTracks.Name = "menuTracks"
        Me.menuTracks.ShowImageMargin = False
        Me.menuTracks.Size = New System.Drawing.Size(190, 298)
        '
        'ShowInExplorerToolStripMenuItem
        '
        Me.ShowInExplorerToolStripMenuItem.Name = "ShowInExplorerToolStripMenuItem"
        Me.ShowInExplorerToolStripMenuItem.Size = New System.Drawing.Size(189, 22)
        Me.ShowInExplorerToolStripMenuItem.Text = "Show In Windows Explorer"
        '
        'ToolStripSeparator7
        '
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        Me.ToolStripSeparator7.Size = New System.Drawing.Size(186, 6)
        '
        'editToolStripMenuItem
        '
        Me.editToolStripMenuItem.Name = "editToolStripMenuItem"
        Me.editToolStripMenuItem.Size = New System.Drawing.Size(189, 22)
        Me.editToolStripMenuItem.Text = "Edit"
        '
        'EditCUEToolStripMenuItem
        '
        Me.EditCUEToolStripMenuItem.Name = "EditCUEToolStripMenuItem"
        Me.EditCUEToolStripMenuItem.Size = New System.Drawing.Size(189, 22)
        Me.EditCUEToolStripMenuItem.Text = "Edit CUE"
        '
        'toolStripSeparator2
        '
        Me.toolStripSeparator2.Name = "toolStripSeparator2"
        Me.toolStripSeparator2.Size = New System.Drawing.Size(186, 6)
        '
        'enableToolStripMenuItem
        '
        Me.enableToolStripMenuItem.Name = "enableToolStripMenuItem"
        Me.enableToolStripMenuItem.Size = New System.Drawing.Size(189, 22)
        Me.enableToolStripMenuItem.Text = "Enable"
        '
        'disableToolStripMenuItem
        '
        Me.disableToolStripMenuItem.Name = "disableToolStripMenuItem"
        Me.disableToolStripMenuItem.Size = New System.Drawing.Size(189, 22)
        Me.disableToolStripMenuItem.Text = "Disable"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(186, 6)
        '
        'ResetPlaycountToolStripMenuItem
        '
        Me.ResetPlaycountToolStripMenuItem.Name = "ResetPlaycountToolStripMenuItem"
        Me.ResetPlaycountToolStripMenuItem.Size = New System.Drawing.Size(189, 22)
        Me.ResetPlaycountToolStripMenuItem.Text = "Reset Playcount"
        '
        'ResetPriorityToolStripMenuItem
        '
        Me.ResetPriorityToolStripMenuItem.Name = "ResetPriorityToolStripMenuItem"
        Me.ResetPriorityToolStripMenuItem.Size = New System.Drawing.Size(189, 22)
        Me.ResetPriorityToolStripMenuItem.Text = "Reset Priority"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(186, 6)
        '
        'deleteToolStripMenuItem
        '
        Me.deleteToolStripMenuItem.Name = "deleteToolStripMenuItem"
        Me.deleteToolStripMenuItem.Size = New System.Drawing.Size(189, 22)
        Me.deleteToolStripMenuItem.Text = "Delete"
        '
        'DeleteFromDriveToolStripMenuItem
        '
        Me.DeleteFromDriveToolStripMenuItem.Name = "DeleteFromDriveToolStripMenuItem"
        Me.DeleteFromDriveToolStripMenuItem.Size = New System.Drawing.Size(189, 22)
        Me.DeleteFromDriveToolStripMenuItem.Text = "Delete From Drive"
        '
        'toolStripSeparator3
        '
        Me.toolStripSeparator3.Name = "toolStripSeparator3"
        Me.toolStripSeparator3.Size = New System.Drawing.Size(186, 6)
        '
        'selectAllToolStripMenuItem
        '
        Me.selectAllToolStripMenuItem.Name = "selectAllToolStripMenuItem"
        Me.selectAllToolStripMenuItem.Size = New System.Drawing.Size(189, 22)
        Me.selectAllToolStripMenuItem.Text = "Select All"
        '
        'invertSelectionToolStripMenuItem2
        '
        Me.invertSelectionToolStripMenuItem2.Name = "invertSelectionToolStripMenuItem2"
        Me.invertSelectionToolStripMenuItem2.Size = New System.Drawing.Size(189, 22)
        Me.invertSelectionToolStripMenuItem2.Text = "Invert Selection"
        '
        'SelectNoneToolStripMenuItem1
        '
        Me.SelectNoneToolStripMenuItem1.Name = "SelectNoneToolStripMenuItem1"
        Me.SelectNoneToolStripMenuItem1.Size = New System.Drawing.Size(189, 22)
        Me.SelectNoneToolStripMenuItem1.Text = "Select None"
        '
        'cbTrType
        '
        Me.cbTrType.AccessibleDescription = "Track Type Filter"
        Me.cbTrType.AccessibleName = "Track Type"
        Me.cbTrType.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cbTrType.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cbTrType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbTrType.FormattingEnabled = True
        Me.cbTrType.Items.AddRange(New Object() {"Any Track Type", "Music", "Jingle", "Sweeper", "Voiceover", "Commercial", "Internet Stream", "Other", "Variable Duration File"})
        Me.cbTrType.Location = New System.Drawing.Point(840, 0)
        Me.cbTrType.Margin = New System.Windows.Forms.Padding(0)
        Me.cbTrType.Name = "cbTrType"
        Me.cbTrType.Size = New System.Drawing.Size(168, 21)
        Me.cbTrType.TabIndex = 526
        Me.ToolTip1.SetToolTip(Me.cbTrType, "Track Type")
        '
        'txSearch
        '
        Me.txSearch.AccessibleDescription = "Search Field"
        Me.txSearch.AccessibleName = "Search"
        Me.txSearch.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txSearch.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txSearch.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txSearch.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.txSearch.Location = New System.Drawing.Point(0, 0)
        Me.txSearch.Margin = New System.Windows.Forms.Padding(0)
        Me.txSearch.Name = "txSearch"
        Me.txSearch.Size = New System.Drawing.Size(168, 21)
        Me.txSearch.TabIndex = 10
        Me.txSearch.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txSearch, "Search")
        '
        'cbCategory
        '
        Me.cbCategory.AccessibleDescription = "Category Select"
        Me.cbCategory.AccessibleName = "Category"
        Me.cbCategory.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cbCategory.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cbCategory.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbCategory.FormattingEnabled = True
        Me.cbCategory.Location = New System.Drawing.Point(168, 0)
        Me.cbCategory.Margin = New System.Windows.Forms.Padding(0)
        Me.cbCategory.Name = "cbCategory"
        Me.cbCategory.Size = New System.Drawing.Size(168, 21)
        Me.cbCategory.TabIndex = 20
        Me.ToolTip1.SetToolTip(Me.cbCategory, "Category")
        '
        'cbSubcategory
        '
        Me.cbSubcategory.AccessibleDescription = "Subcategory Select"
        Me.cbSubcategory.AccessibleName = "Subcategory"
        Me.cbSubcategory.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cbSubcategory.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cbSubcategory.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbSubcategory.FormattingEnabled = True
        Me.cbSubcategory.Location = New System.Drawing.Point(336, 0)
        Me.cbSubcategory.Margin = New System.Windows.Forms.Padding(0)
        Me.cbSubcategory.MaxDropDownItems = 10
        Me.cbSubcategory.Name = "cbSubcategory"
        Me.cbSubcategory.Size = New System.Drawing.Size(168, 21)
        Me.cbSubcategory.TabIndex = 30
        Me.ToolTip1.SetToolTip(Me.cbSubcategory, "Subcategory")
        '
        'cbGenre
        '
        Me.cbGenre.AccessibleDescription = "Genre Select"
        Me.cbGenre.AccessibleName = "Genre"
        Me.cbGenre.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cbGenre.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cbGenre.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbGenre.FormattingEnabled = True
        Me.cbGenre.ItemHeight = 13
        Me.cbGenre.Location = New System.Drawing.Point(504, 0)
        Me.cbGenre.Margin = New System.Windows.Forms.Padding(0)
        Me.cbGenre.MaxDropDownItems = 10
        Me.cbGenre.Name = "cbGenre"
        Me.cbGenre.Size = New System.Drawing.Size(168, 21)
        Me.cbGenre.TabIndex = 40
        Me.ToolTip1.SetToolTip(Me.cbGenre, "Genre")
        '
        'cbEnabled
        '
        Me.cbEnabled.AccessibleDescription = "Enabled Tracks Filter"
        Me.cbEnabled.AccessibleName = "Enabled"
        Me.cbEnabled.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cbEnabled.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cbEnabled.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbEnabled.FormattingEnabled = True
        Me.cbEnabled.ItemHeight = 13
        Me.cbEnabled.Items.AddRange(New Object() {"Show All Files", "Show Enabled", "Show Disabled", "Show Not Found"})
        Me.cbEnabled.Location = New System.Drawing.Point(672, 0)
        Me.cbEnabled.Margin = New System.Windows.Forms.Padding(0)
        Me.cbEnabled.MaxDropDownItems = 10
        Me.cbEnabled.Name = "cbEnabled"
        Me.cbEnabled.Size = New System.Drawing.Size(168, 21)
        Me.cbEnabled.TabIndex = 50
        Me.ToolTip1.SetToolTip(Me.cbEnabled, "Enabled")
        '
        'statusStrip1
        '
        Me.statusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.StatusLabel, Me.ToolStripProgressBar1})
        Me.statusStrip1.Location = New System.Drawing.Point(0, 718)
        Me.statusStrip1.Name = "statusStrip1"
        Me.statusStrip1.Size = New System.Drawing.Size(1008, 22)
        Me.statusStrip1.TabIndex = 527
        Me.statusStrip1.Text = "statusStrip1"
        '
        'StatusLabel
        '
        Me.StatusLabel.Name = "StatusLabel"
        Me.StatusLabel.Size = New System.Drawing.Size(891, 17)
        Me.StatusLabel.Spring = True
        Me.StatusLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ToolStripProgressBar1
        '
        Me.ToolStripProgressBar1.Name = "ToolStripProgressBar1"
        Me.ToolStripProgressBar1.Size = New System.Drawing.Size(100, 16)
        '
        'btForward
        '
        Me.btForward.AccessibleDescription = "Go to next page"
        Me.btForward.AccessibleName = "Next Page"
        Me.btForward.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btForward.Image = CType(resources.GetObject("btForward.Image"), System.Drawing.Image)
        Me.btForward.Location = New System.Drawing.Point(832, 7)
        Me.btForward.Margin = New System.Windows.Forms.Padding(0)
        Me.btForward.Name = "btForward"
        Me.btForward.Size = New System.Drawing.Size(70, 37)
        Me.btForward.TabIndex = 530
        Me.ToolTip1.SetToolTip(Me.btForward, "Next Page")
        Me.btForward.UseVisualStyleBackColor = True
        '
        'btBack
        '
        Me.btBack.AccessibleDescription = "Go to previous page"
        Me.btBack.AccessibleName = "Previous Page"
        Me.btBack.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btBack.Image = CType(resources.GetObject("btBack.Image"), System.Drawing.Image)
        Me.btBack.Location = New System.Drawing.Point(762, 7)
        Me.btBack.Margin = New System.Windows.Forms.Padding(0)
        Me.btBack.Name = "btBack"
        Me.btBack.Size = New System.Drawing.Size(70, 37)
        Me.btBack.TabIndex = 529
        Me.ToolTip1.SetToolTip(Me.btBack, "Previous Page")
        Me.btBack.UseVisualStyleBackColor = True
        '
        'butClose
        '
        Me.butClose.AccessibleDescription = "Confirmation button"
        Me.butClose.AccessibleName = "Close"
        Me.butClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.butClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.butClose.Location = New System.Drawing.Point(902, 7)
        Me.butClose.Margin = New System.Windows.Forms.Padding(0)
        Me.butClose.Name = "butClose"
        Me.butClose.Size = New System.Drawing.Size(100, 37)
        Me.butClose.TabIndex = 528
        Me.butClose.Text = "Ok"
        Me.ToolTip1.SetToolTip(Me.butClose, "Close")
        Me.butClose.UseVisualStyleBackColor = True
        '
        'topLabel
        '
        Me.topLabel.BackColor = System.Drawing.Color.Black
        Me.topLabel.Dock = System.Windows.Forms.DockStyle.Top
        Me.topLabel.Font = New System.Drawing.Font("Trebuchet MS", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.topLabel.ForeColor = System.Drawing.Color.LightSteelBlue
        Me.topLabel.Location = New System.Drawing.Point(0, 24)
        Me.topLabel.Name = "topLabel"
        Me.topLabel.Padding = New System.Windows.Forms.Padding(3, 0, 0, 0)
        Me.topLabel.Size = New System.Drawing.Size(1008, 40)
        Me.topLabel.TabIndex = 531
        Me.topLabel.Text = "Tracks Manager"
        Me.topLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tableLayoutPanel1
        '
        Me.tableLayoutPanel1.ColumnCount = 6
        Me.tableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 16.66667!))
        Me.tableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 16.66667!))
        Me.tableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 16.66667!))
        Me.tableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 16.66667!))
        Me.tableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 16.66667!))
        Me.tableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 16.66667!))
        Me.tableLayoutPanel1.Controls.Add(Me.cbTrType, 5, 0)
        Me.tableLayoutPanel1.Controls.Add(Me.txSearch, 0, 0)
        Me.tableLayoutPanel1.Controls.Add(Me.cbEnabled, 4, 0)
        Me.tableLayoutPanel1.Controls.Add(Me.cbGenre, 3, 0)
        Me.tableLayoutPanel1.Controls.Add(Me.cbSubcategory, 2, 0)
        Me.tableLayoutPanel1.Controls.Add(Me.cbCategory, 1, 0)
        Me.tableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.tableLayoutPanel1.Location = New System.Drawing.Point(0, 64)
        Me.tableLayoutPanel1.Margin = New System.Windows.Forms.Padding(0)
        Me.tableLayoutPanel1.Name = "tableLayoutPanel1"
        Me.tableLayoutPanel1.RowCount = 1
        Me.tableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tableLayoutPanel1.Size = New System.Drawing.Size(1008, 22)
        Me.tableLayoutPanel1.TabIndex = 570
        '
        'Timer1
        '
        Me.Timer1.Interval = 300
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileToolStripMenuItem, Me.EditToolStripMenuItem1, Me.ResetToolStripMenuItem, Me.ToolsToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(1008, 24)
        Me.MenuStrip1.TabIndex = 573
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'FileToolStripMenuItem
        '
        Me.FileToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ShowInWindowsExplorerToolStripMenuItem, Me.ToolStripSeparator9, Me.DeleteSelectedTracksToolStripMenuItem, Me.DeleteSelectedTracksFromDriveToolStripMenuItem, Me.ToolStripSeparator8, Me.CloseToolStripMenuItem})
        Me.FileToolStripMenuItem.Name = "FileToolStripMenuItem"
        Me.FileToolStripMenuItem.Size = New System.Drawing.Size(37, 20)
        Me.FileToolStripMenuItem.Text = "File"
        '
        'ShowInWindowsExplorerToolStripMenuItem
        '
        Me.ShowInWindowsExplorerToolStripMenuItem.Name = "ShowInWindowsExplorerToolStripMenuItem"
        Me.ShowInWindowsExplorerToolStripMenuItem.Size = New System.Drawing.Size(250, 22)
        Me.ShowInWindowsExplorerToolStripMenuItem.Text = "Show In Windows Explorer"
        '
        'ToolStripSeparator9
        '
        Me.ToolStripSeparator9.Name = "ToolStripSeparator9"
        Me.ToolStripSeparator9.Size = New System.Drawing.Size(247, 6)
        '
        'DeleteSelectedTracksToolStripMenuItem
        '
        Me.DeleteSelectedTracksToolStripMenuItem.Name = "DeleteSelectedTracksToolStripMenuItem"
        Me.DeleteSelectedTracksToolStripMenuItem.Size = New System.Drawing.Size(250, 22)
        Me.DeleteSelectedTracksToolStripMenuItem.Text = "Delete Selected Tracks"
        '
        'DeleteSelectedTracksFromDriveToolStripMenuItem
        '
        Me.DeleteSelectedTracksFromDriveToolStripMenuItem.Name = "DeleteSelectedTracksFromDriveToolStripMenuItem"
        Me.DeleteSelectedTracksFromDriveToolStripMenuItem.Size = New System.Drawing.Size(250, 22)
        Me.DeleteSelectedTracksFromDriveToolStripMenuItem.Text = "Delete Selected Tracks From Drive"
        '
        'ToolStripSeparator8
        '
        Me.ToolStripSeparator8.Name = "ToolStripSeparator8"
        Me.ToolStripSeparator8.Size = New System.Drawing.Size(247, 6)
        '
        'CloseToolStripMenuItem
        '
        Me.CloseToolStripMenuItem.Name = "CloseToolStripMenuItem"
        Me.CloseToolStripMenuItem.Size = New System.Drawing.Size(250, 22)
        Me.CloseToolStripMenuItem.Text = "Close"
        '
        'EditToolStripMenuItem1
        '
        Me.EditToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CategoriesToolStripMenuItem1, Me.ToolStripSeparator11, Me.SelectAllToolStripMenuItem1, Me.InvertSelectionToolStripMenuItem, Me.SelectNoneToolStripMenuItem})
        Me.EditToolStripMenuItem1.Name = "EditToolStripMenuItem1"
        Me.EditToolStripMenuItem1.Size = New System.Drawing.Size(39, 20)
        Me.EditToolStripMenuItem1.Text = "Edit"
        '
        'CategoriesToolStripMenuItem1
        '
        Me.CategoriesToolStripMenuItem1.Name = "CategoriesToolStripMenuItem1"
        Me.CategoriesToolStripMenuItem1.Size = New System.Drawing.Size(155, 22)
        Me.CategoriesToolStripMenuItem1.Text = "Categories"
        '
        'ToolStripSeparator11
        '
        Me.ToolStripSeparator11.Name = "ToolStripSeparator11"
        Me.ToolStripSeparator11.Size = New System.Drawing.Size(152, 6)
        '
        'SelectAllToolStripMenuItem1
        '
        Me.SelectAllToolStripMenuItem1.Name = "SelectAllToolStripMenuItem1"
        Me.SelectAllToolStripMenuItem1.Size = New System.Drawing.Size(155, 22)
        Me.SelectAllToolStripMenuItem1.Text = "Select All"
        '
        'InvertSelectionToolStripMenuItem
        '
        Me.InvertSelectionToolStripMenuItem.Name = "InvertSelectionToolStripMenuItem"
        Me.InvertSelectionToolStripMenuItem.Size = New System.Drawing.Size(155, 22)
        Me.InvertSelectionToolStripMenuItem.Text = "Invert Selection"
        '
        'SelectNoneToolStripMenuItem
        '
        Me.SelectNoneToolStripMenuItem.Name = "SelectNoneToolStripMenuItem"
        Me.SelectNoneToolStripMenuItem.Size = New System.Drawing.Size(155, 22)
        Me.SelectNoneToolStripMenuItem.Text = "Select None"
        '
        'ResetToolStripMenuItem
        '
        Me.ResetToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ResetPlaycountForSelectedTracksToolStripMenuItem, Me.ResetPriorityForSelectedTracksToolStripMenuItem, Me.ToolStripSeparator1, Me.ResetPlaycountForSubcategoryToolStripMenuItem1, Me.ResetPriorityForSubcategoryToolStripMenuItem1, Me.ToolStripSeparator6, Me.ResetPlaycountForGenreToolStripMenuItem, Me.ResetPriorityForGenreToolStripMenuItem})
        Me.ResetToolStripMenuItem.Name = "ResetToolStripMenuItem"
        Me.ResetToolStripMenuItem.Size = New System.Drawing.Size(52, 20)
        Me.ResetToolStripMenuItem.Text = "Resets"
        '
        'ResetPlaycountForSelectedTracksToolStripMenuItem
        '
        Me.ResetPlaycountForSelectedTracksToolStripMenuItem.Name = "ResetPlaycountForSelectedTracksToolStripMenuItem"
        Me.ResetPlaycountForSelectedTracksToolStripMenuItem.Size = New System.Drawing.Size(294, 22)
        Me.ResetPlaycountForSelectedTracksToolStripMenuItem.Text = "Reset Playcount For Selected Tracks"
        '
        'ResetPriorityForSelectedTracksToolStripMenuItem
        '
        Me.ResetPriorityForSelectedTracksToolStripMenuItem.Name = "ResetPriorityForSelectedTracksToolStripMenuItem"
        Me.ResetPriorityForSelectedTracksToolStripMenuItem.Size = New System.Drawing.Size(294, 22)
        Me.ResetPriorityForSelectedTracksToolStripMenuItem.Text = "Reset Priority For Selected Tracks"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(291, 6)
        '
        'ResetPlaycountForSubcategoryToolStripMenuItem1
        '
        Me.ResetPlaycountForSubcategoryToolStripMenuItem1.Name = "ResetPlaycountForSubcategoryToolStripMenuItem1"
        Me.ResetPlaycountForSubcategoryToolStripMenuItem1.Size = New System.Drawing.Size(294, 22)
        Me.ResetPlaycountForSubcategoryToolStripMenuItem1.Text = "Reset Playcount For Selected Subcategory"
        '
        'ResetPriorityForSubcategoryToolStripMenuItem1
        '
        Me.ResetPriorityForSubcategoryToolStripMenuItem1.Name = "ResetPriorityForSubcategoryToolStripMenuItem1"
        Me.ResetPriorityForSubcategoryToolStripMenuItem1.Size = New System.Drawing.Size(294, 22)
        Me.ResetPriorityForSubcategoryToolStripMenuItem1.Text = "Reset Priority For Selected Subcategory"
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(291, 6)
        '
        'ResetPlaycountForGenreToolStripMenuItem
        '
        Me.ResetPlaycountForGenreToolStripMenuItem.Name = "ResetPlaycountForGenreToolStripMenuItem"
        Me.ResetPlaycountForGenreToolStripMenuItem.Size = New System.Drawing.Size(294, 22)
        Me.ResetPlaycountForGenreToolStripMenuItem.Text = "Reset Playcount For Selected Genre"
        '
        'ResetPriorityForGenreToolStripMenuItem
        '
        Me.ResetPriorityForGenreToolStripMenuItem.Name = "ResetPriorityForGenreToolStripMenuItem"
        Me.ResetPriorityForGenreToolStripMenuItem.Size = New System.Drawing.Size(294, 22)
        Me.ResetPriorityForGenreToolStripMenuItem.Text = "Reset Priority For Selected Genre"
        '
        'ToolsToolStripMenuItem
        '
        Me.ToolsToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.DisplayDuplicateTitlesToolStripMenuItem, Me.DisplayDuplicateTitlesToolStripMenuItem1, Me.ScanFileTagsForArtworkToolStripMenuItem})
        Me.ToolsToolStripMenuItem.Name = "ToolsToolStripMenuItem"
        Me.ToolsToolStripMenuItem.Size = New System.Drawing.Size(46, 20)
        Me.ToolsToolStripMenuItem.Text = "Tools"
        '
        'DisplayDuplicateTitlesToolStripMenuItem
        '
        Me.DisplayDuplicateTitlesToolStripMenuItem.Name = "DisplayDuplicateTitlesToolStripMenuItem"
        Me.DisplayDuplicateTitlesToolStripMenuItem.Size = New System.Drawing.Size(249, 22)
        Me.DisplayDuplicateTitlesToolStripMenuItem.Text = "Display Duplicate Artist and Titles"
        '
        'DisplayDuplicateTitlesToolStripMenuItem1
        '
        Me.DisplayDuplicateTitlesToolStripMenuItem1.Name = "DisplayDuplicateTitlesToolStripMenuItem1"
        Me.DisplayDuplicateTitlesToolStripMenuItem1.Size = New System.Drawing.Size(249, 22)
        Me.DisplayDuplicateTitlesToolStripMenuItem1.Text = "Display Duplicate Titles"
        '
        'ScanFileTagsForArtworkToolStripMenuItem
        '
        Me.ScanFileTagsForArtworkToolStripMenuItem.Name = "ScanFileTagsForArtworkToolStripMenuItem"
        Me.ScanFileTagsForArtworkToolStripMenuItem.Size = New System.Drawing.Size(249, 22)
        Me.ScanFileTagsForArtworkToolStripMenuItem.Text = "Scan File Tags For Artwork"
        Me.ScanFileTagsForArtworkToolStripMenuItem.Visible = False
        '
        'PanelBottom
        '
        Me.PanelBottom.Controls.Add(Me.butCategories)
        Me.PanelBottom.Controls.Add(Me.butImportFolder)
        Me.PanelBottom.Controls.Add(Me.butStop)
        Me.PanelBottom.Controls.Add(Me.butImportFile)
        Me.PanelBottom.Controls.Add(Me.butPlay)
        Me.PanelBottom.Controls.Add(Me.butFFD)
        Me.PanelBottom.Controls.Add(Me.butClose)
        Me.PanelBottom.Controls.Add(Me.btForward)
        Me.PanelBottom.Controls.Add(Me.btBack)
        Me.PanelBottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PanelBottom.Location = New System.Drawing.Point(0, 668)
        Me.PanelBottom.Name = "PanelBottom"
        Me.PanelBottom.Size = New System.Drawing.Size(1008, 50)
        Me.PanelBottom.TabIndex = 574
        '
        'butCategories
        '
        Me.butCategories.AccessibleDescription = "Categories Manager"
        Me.butCategories.AccessibleName = "Categories"
        Me.butCategories.Location = New System.Drawing.Point(487, 7)
        Me.butCategories.Margin = New System.Windows.Forms.Padding(1)
        Me.butCategories.Name = "butCategories"
        Me.butCategories.Size = New System.Drawing.Size(130, 37)
        Me.butCategories.TabIndex = 1
        Me.butCategories.Text = "CATEGORIES"
        Me.ToolTip1.SetToolTip(Me.butCategories, "Categories")
        Me.butCategories.UseVisualStyleBackColor = True
        '
        'butImportFolder
        '
        Me.butImportFolder.AccessibleDescription = "Import Folder Button"
        Me.butImportFolder.AccessibleName = "Import Folder"
        Me.butImportFolder.Location = New System.Drawing.Point(352, 7)
        Me.butImportFolder.Margin = New System.Windows.Forms.Padding(1)
        Me.butImportFolder.Name = "butImportFolder"
        Me.butImportFolder.Size = New System.Drawing.Size(133, 37)
        Me.butImportFolder.TabIndex = 3
        Me.butImportFolder.Text = "IMPORT FOLDER"
        Me.ToolTip1.SetToolTip(Me.butImportFolder, "Import Folder")
        Me.butImportFolder.UseVisualStyleBackColor = True
        '
        'butStop
        '
        Me.butStop.AccessibleDescription = "Stop the monitor playback"
        Me.butStop.AccessibleName = "Stop"
        Me.butStop.BackColor1 = System.Drawing.Color.FromArgb(CType(CType(87, Byte), Integer), CType(CType(95, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.butStop.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(52, Byte), Integer), CType(CType(62, Byte), Integer), CType(CType(69, Byte), Integer))
        Me.butStop.BorderHover = True
        Me.butStop.BorderHoverColor = System.Drawing.Color.Black
        Me.butStop.BorderNormal = True
        Me.butStop.BorderNormalColor = System.Drawing.Color.Black
        Me.butStop.BorderSelectedColor = System.Drawing.Color.Black
        Me.butStop.ClickColor1 = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(74, Byte), Integer), CType(CType(81, Byte), Integer))
        Me.butStop.ClickColor2 = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(69, Byte), Integer))
        Me.butStop.Cursor = System.Windows.Forms.Cursors.Hand
        Me.butStop.DialogResult = System.Windows.Forms.DialogResult.None
        Me.butStop.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.butStop.ForeColor = System.Drawing.Color.FromArgb(CType(CType(186, Byte), Integer), CType(CType(197, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.butStop.HoverColor1 = System.Drawing.Color.FromArgb(CType(CType(88, Byte), Integer), CType(CType(96, Byte), Integer), CType(CType(103, Byte), Integer))
        Me.butStop.HoverColor2 = System.Drawing.Color.FromArgb(CType(CType(98, Byte), Integer), CType(CType(106, Byte), Integer), CType(CType(115, Byte), Integer))
        Me.butStop.Image = CType(resources.GetObject("butStop.Image"), System.Drawing.Image)
        Me.butStop.ImageAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.butStop.Location = New System.Drawing.Point(5, 5)
        Me.butStop.Margin = New System.Windows.Forms.Padding(0)
        Me.butStop.Name = "butStop"
        Me.butStop.SelectedColor1 = System.Drawing.Color.OrangeRed
        Me.butStop.SelectedColor2 = System.Drawing.Color.Coral
        Me.butStop.SelectedHoverColor1 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.butStop.SelectedHoverColor2 = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.butStop.Size = New System.Drawing.Size(60, 40)
        Me.butStop.TabIndex = 565
        Me.butStop.ToolTipActive = True
        Me.butStop.ToolTipText = "Stop Monitor"
        '
        'butImportFile
        '
        Me.butImportFile.AccessibleDescription = "Import File Button"
        Me.butImportFile.AccessibleName = "Import File"
        Me.butImportFile.Location = New System.Drawing.Point(220, 7)
        Me.butImportFile.Margin = New System.Windows.Forms.Padding(1)
        Me.butImportFile.Name = "butImportFile"
        Me.butImportFile.Size = New System.Drawing.Size(130, 37)
        Me.butImportFile.TabIndex = 2
        Me.butImportFile.Text = "IMPORT FILE"
        Me.ToolTip1.SetToolTip(Me.butImportFile, "Import File")
        Me.butImportFile.UseVisualStyleBackColor = True
        '
        'butPlay
        '
        Me.butPlay.AccessibleDescription = "Play to monitor"
        Me.butPlay.AccessibleName = "Play"
        Me.butPlay.BackColor1 = System.Drawing.Color.FromArgb(CType(CType(87, Byte), Integer), CType(CType(95, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.butPlay.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(52, Byte), Integer), CType(CType(62, Byte), Integer), CType(CType(69, Byte), Integer))
        Me.butPlay.BorderHover = True
        Me.butPlay.BorderHoverColor = System.Drawing.Color.Black
        Me.butPlay.BorderNormal = True
        Me.butPlay.BorderNormalColor = System.Drawing.Color.Black
        Me.butPlay.BorderSelectedColor = System.Drawing.Color.Black
        Me.butPlay.ClickColor1 = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(74, Byte), Integer), CType(CType(81, Byte), Integer))
        Me.butPlay.ClickColor2 = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(69, Byte), Integer))
        Me.butPlay.Cursor = System.Windows.Forms.Cursors.Hand
        Me.butPlay.DialogResult = System.Windows.Forms.DialogResult.None
        Me.butPlay.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.butPlay.ForeColor = System.Drawing.Color.FromArgb(CType(CType(186, Byte), Integer), CType(CType(197, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.butPlay.HoverColor1 = System.Drawing.Color.FromArgb(CType(CType(88, Byte), Integer), CType(CType(96, Byte), Integer), CType(CType(103, Byte), Integer))
        Me.butPlay.HoverColor2 = System.Drawing.Color.FromArgb(CType(CType(98, Byte), Integer), CType(CType(106, Byte), Integer), CType(CType(115, Byte), Integer))
        Me.butPlay.Image = CType(resources.GetObject("butPlay.Image"), System.Drawing.Image)
        Me.butPlay.ImageAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.butPlay.Location = New System.Drawing.Point(65, 5)
        Me.butPlay.Margin = New System.Windows.Forms.Padding(0)
        Me.butPlay.Name = "butPlay"
        Me.butPlay.SelectedColor1 = System.Drawing.Color.OrangeRed
        Me.butPlay.SelectedColor2 = System.Drawing.Color.Coral
        Me.butPlay.SelectedHoverColor1 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.butPlay.SelectedHoverColor2 = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.butPlay.Size = New System.Drawing.Size(60, 40)
        Me.butPlay.TabIndex = 566
        Me.butPlay.ToolTipActive = True
        Me.butPlay.ToolTipText = "Play Monitor"
        '
        'butFFD
        '
        Me.butFFD.AccessibleDescription = "Fast Forward Monitor"
        Me.butFFD.AccessibleName = "Fast Forward"
        Me.butFFD.BackColor1 = System.Drawing.Color.FromArgb(CType(CType(87, Byte), Integer), CType(CType(95, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.butFFD.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(52, Byte), Integer), CType(CType(62, Byte), Integer), CType(CType(69, Byte), Integer))
        Me.butFFD.BorderHover = True
        Me.butFFD.BorderHoverColor = System.Drawing.Color.Black
        Me.butFFD.BorderNormal = True
        Me.butFFD.BorderNormalColor = System.Drawing.Color.Black
        Me.butFFD.BorderSelectedColor = System.Drawing.Color.Black
        Me.butFFD.ClickColor1 = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(74, Byte), Integer), CType(CType(81, Byte), Integer))
        Me.butFFD.ClickColor2 = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(69, Byte), Integer))
        Me.butFFD.Cursor = System.Windows.Forms.Cursors.Hand
        Me.butFFD.DialogResult = System.Windows.Forms.DialogResult.None
        Me.butFFD.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.butFFD.ForeColor = System.Drawing.Color.FromArgb(CType(CType(186, Byte), Integer), CType(CType(197, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.butFFD.HoverColor1 = System.Drawing.Color.FromArgb(CType(CType(88, Byte), Integer), CType(CType(96, Byte), Integer), CType(CType(103, Byte), Integer))
        Me.butFFD.HoverColor2 = System.Drawing.Color.FromArgb(CType(CType(98, Byte), Integer), CType(CType(106, Byte), Integer), CType(CType(115, Byte), Integer))
        Me.butFFD.Image = CType(resources.GetObject("butFFD.Image"), System.Drawing.Image)
        Me.butFFD.ImageAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.butFFD.Location = New System.Drawing.Point(125, 5)
        Me.butFFD.Margin = New System.Windows.Forms.Padding(0)
        Me.butFFD.Name = "butFFD"
        Me.butFFD.SelectedColor1 = System.Drawing.Color.OrangeRed
        Me.butFFD.SelectedColor2 = System.Drawing.Color.Coral
        Me.butFFD.SelectedHoverColor1 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.butFFD.SelectedHoverColor2 = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.butFFD.Size = New System.Drawing.Size(60, 40)
        Me.butFFD.TabIndex = 567
        Me.butFFD.ToolTipActive = True
        Me.butFFD.ToolTipText = "Fast Forward Monitor"
        '
        'butSplit
        '
        Me.butSplit.AccessibleDescription = "Show Tools"
        Me.butSplit.AccessibleName = "Tools"
        Me.butSplit.Dock = System.Windows.Forms.DockStyle.Left
        Me.butSplit.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.butSplit.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.butSplit.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.butSplit.Image = CType(resources.GetObject("butSplit.Image"), System.Drawing.Image)
        Me.butSplit.Location = New System.Drawing.Point(0, 0)
        Me.butSplit.Margin = New System.Windows.Forms.Padding(0)
        Me.butSplit.Name = "butSplit"
        Me.butSplit.Size = New System.Drawing.Size(25, 582)
        Me.butSplit.TabIndex = 10
        Me.ToolTip1.SetToolTip(Me.butSplit, "Show Tools")
        Me.butSplit.UseVisualStyleBackColor = True
        '
        'selDbNext
        '
        Me.selDbNext.AccessibleDescription = "Modify next track start threshold"
        Me.selDbNext.AccessibleName = "Next track start threshold"
        Me.selDbNext.Location = New System.Drawing.Point(187, 44)
        Me.selDbNext.Minimum = New Decimal(New Integer() {100, 0, 0, -2147483648})
        Me.selDbNext.Name = "selDbNext"
        Me.selDbNext.Size = New System.Drawing.Size(57, 20)
        Me.selDbNext.TabIndex = 111
        Me.ToolTip1.SetToolTip(Me.selDbNext, "Next track start threshold")
        Me.selDbNext.Value = New Decimal(New Integer() {5, 0, 0, -2147483648})
        '
        'selDbOut
        '
        Me.selDbOut.AccessibleDescription = "Modify end level threshold"
        Me.selDbOut.AccessibleName = "End level threshold"
        Me.selDbOut.Location = New System.Drawing.Point(187, 70)
        Me.selDbOut.Minimum = New Decimal(New Integer() {100, 0, 0, -2147483648})
        Me.selDbOut.Name = "selDbOut"
        Me.selDbOut.Size = New System.Drawing.Size(57, 20)
        Me.selDbOut.TabIndex = 108
        Me.ToolTip1.SetToolTip(Me.selDbOut, "End level threshold")
        Me.selDbOut.Value = New Decimal(New Integer() {30, 0, 0, -2147483648})
        '
        'selDbIn
        '
        Me.selDbIn.AccessibleDescription = "Modify start level threshold"
        Me.selDbIn.AccessibleName = "Start level threshold"
        Me.selDbIn.Location = New System.Drawing.Point(187, 18)
        Me.selDbIn.Minimum = New Decimal(New Integer() {100, 0, 0, -2147483648})
        Me.selDbIn.Name = "selDbIn"
        Me.selDbIn.Size = New System.Drawing.Size(57, 20)
        Me.selDbIn.TabIndex = 107
        Me.ToolTip1.SetToolTip(Me.selDbIn, "Start level threshold")
        Me.selDbIn.Value = New Decimal(New Integer() {24, 0, 0, -2147483648})
        '
        'butAnalyze
        '
        Me.butAnalyze.AccessibleDescription = "Analyze Tracks"
        Me.butAnalyze.AccessibleName = "Analyze Tracks"
        Me.butAnalyze.Location = New System.Drawing.Point(282, 15)
        Me.butAnalyze.Name = "butAnalyze"
        Me.butAnalyze.Size = New System.Drawing.Size(102, 23)
        Me.butAnalyze.TabIndex = 1
        Me.butAnalyze.Text = "ANALYZE"
        Me.ToolTip1.SetToolTip(Me.butAnalyze, "Analyze Tracks")
        Me.butAnalyze.UseVisualStyleBackColor = True
        '
        'dpStart
        '
        Me.dpStart.Checked = False
        Me.dpStart.CustomFormat = "yyyy-MM-dd HH:mm:ss"
        Me.dpStart.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dpStart.Location = New System.Drawing.Point(122, 17)
        Me.dpStart.Name = "dpStart"
        Me.dpStart.ShowCheckBox = True
        Me.dpStart.Size = New System.Drawing.Size(154, 20)
        Me.dpStart.TabIndex = 121
        Me.ToolTip1.SetToolTip(Me.dpStart, "File enabled from date")
        '
        'dpEnd
        '
        Me.dpEnd.Checked = False
        Me.dpEnd.CustomFormat = "yyyy-MM-dd HH:mm:ss"
        Me.dpEnd.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dpEnd.Location = New System.Drawing.Point(122, 43)
        Me.dpEnd.Name = "dpEnd"
        Me.dpEnd.ShowCheckBox = True
        Me.dpEnd.Size = New System.Drawing.Size(154, 20)
        Me.dpEnd.TabIndex = 122
        Me.ToolTip1.SetToolTip(Me.dpEnd, "File disabled from date")
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer1.FixedPanel = System.Windows.Forms.FixedPanel.Panel1
        Me.SplitContainer1.IsSplitterFixed = True
        Me.SplitContainer1.Location = New System.Drawing.Point(0, 86)
        Me.SplitContainer1.Margin = New System.Windows.Forms.Padding(0)
        Me.SplitContainer1.Name = "SplitContainer1"
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.AutoScroll = True
        Me.SplitContainer1.Panel1.Controls.Add(Me.grStartEndDate)
        Me.SplitContainer1.Panel1.Controls.Add(Me.grRating)
        Me.SplitContainer1.Panel1.Controls.Add(Me.grLanguage)
        Me.SplitContainer1.Panel1.Controls.Add(Me.grGender)
        Me.SplitContainer1.Panel1.Controls.Add(Me.grMood)
        Me.SplitContainer1.Panel1.Controls.Add(Me.grAnalyzeTracks)
        Me.SplitContainer1.Panel1.Controls.Add(Me.grTitleOperations)
        Me.SplitContainer1.Panel1.Controls.Add(Me.grTrackState)
        Me.SplitContainer1.Panel1.Controls.Add(Me.grCategory)
        Me.SplitContainer1.Panel1.Controls.Add(Me.grGenre)
        Me.SplitContainer1.Panel1.Controls.Add(Me.grTrackType)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.dtSearch)
        Me.SplitContainer1.Panel2.Controls.Add(Me.butSplit)
        Me.SplitContainer1.Size = New System.Drawing.Size(1008, 582)
        Me.SplitContainer1.SplitterDistance = 420
        Me.SplitContainer1.SplitterWidth = 3
        Me.SplitContainer1.TabIndex = 575
        '
        'grStartEndDate
        '
        Me.grStartEndDate.Controls.Add(Me.ButChangeStartEndDate)
        Me.grStartEndDate.Controls.Add(Me.lbEndDate)
        Me.grStartEndDate.Controls.Add(Me.dpStart)
        Me.grStartEndDate.Controls.Add(Me.dpEnd)
        Me.grStartEndDate.Controls.Add(Me.lbStartDate)
        Me.grStartEndDate.Location = New System.Drawing.Point(5, 411)
        Me.grStartEndDate.Name = "grStartEndDate"
        Me.grStartEndDate.Size = New System.Drawing.Size(390, 72)
        Me.grStartEndDate.TabIndex = 143
        Me.grStartEndDate.TabStop = False
        Me.grStartEndDate.Text = "Start and End Date"
        '
        'ButChangeStartEndDate
        '
        Me.ButChangeStartEndDate.AccessibleName = "change rating"
        Me.ButChangeStartEndDate.Location = New System.Drawing.Point(282, 18)
        Me.ButChangeStartEndDate.Name = "ButChangeStartEndDate"
        Me.ButChangeStartEndDate.Size = New System.Drawing.Size(102, 23)
        Me.ButChangeStartEndDate.TabIndex = 139
        Me.ButChangeStartEndDate.Text = "CHANGE"
        Me.ButChangeStartEndDate.UseVisualStyleBackColor = True
        '
        'lbEndDate
        '
        Me.lbEndDate.Location = New System.Drawing.Point(6, 44)
        Me.lbEndDate.Name = "lbEndDate"
        Me.lbEndDate.Size = New System.Drawing.Size(110, 23)
        Me.lbEndDate.TabIndex = 124
        Me.lbEndDate.Text = "End Date"
        Me.lbEndDate.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbStartDate
        '
        Me.lbStartDate.Location = New System.Drawing.Point(6, 18)
        Me.lbStartDate.Name = "lbStartDate"
        Me.lbStartDate.Size = New System.Drawing.Size(110, 23)
        Me.lbStartDate.TabIndex = 123
        Me.lbStartDate.Text = "Start Date"
        Me.lbStartDate.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'grRating
        '
        Me.grRating.Controls.Add(Me.cbRating)
        Me.grRating.Controls.Add(Me.butRatingChange)
        Me.grRating.Location = New System.Drawing.Point(5, 359)
        Me.grRating.Margin = New System.Windows.Forms.Padding(1)
        Me.grRating.Name = "grRating"
        Me.grRating.Size = New System.Drawing.Size(390, 45)
        Me.grRating.TabIndex = 142
        Me.grRating.TabStop = False
        Me.grRating.Text = "Rating"
        '
        'cbRating
        '
        Me.cbRating.AccessibleName = "new rating"
        Me.cbRating.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbRating.FormattingEnabled = True
        Me.cbRating.Items.AddRange(New Object() {"1", "2", "3", "4", "5", "6", "7", "8", "9", "10"})
        Me.cbRating.Location = New System.Drawing.Point(6, 18)
        Me.cbRating.Name = "cbRating"
        Me.cbRating.Size = New System.Drawing.Size(270, 21)
        Me.cbRating.TabIndex = 138
        '
        'butRatingChange
        '
        Me.butRatingChange.AccessibleName = "change rating"
        Me.butRatingChange.Location = New System.Drawing.Point(282, 16)
        Me.butRatingChange.Name = "butRatingChange"
        Me.butRatingChange.Size = New System.Drawing.Size(102, 23)
        Me.butRatingChange.TabIndex = 1
        Me.butRatingChange.Text = "CHANGE"
        Me.butRatingChange.UseVisualStyleBackColor = True
        '
        'grLanguage
        '
        Me.grLanguage.Controls.Add(Me.cbLanguage)
        Me.grLanguage.Controls.Add(Me.butChangeLanguage)
        Me.grLanguage.Location = New System.Drawing.Point(5, 312)
        Me.grLanguage.Margin = New System.Windows.Forms.Padding(1)
        Me.grLanguage.Name = "grLanguage"
        Me.grLanguage.Size = New System.Drawing.Size(390, 45)
        Me.grLanguage.TabIndex = 141
        Me.grLanguage.TabStop = False
        Me.grLanguage.Text = "Language"
        '
        'cbLanguage
        '
        Me.cbLanguage.AccessibleName = "new language"
        Me.cbLanguage.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.cbLanguage.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbLanguage.FormattingEnabled = True
        Me.cbLanguage.Items.AddRange(New Object() {"Not Set", "Abkhaz", "Afar", "Afrikaans", "Akan", "Albanian", "Amharic", "Arabic", "Aragonese", "Armenian", "Assamese", "Avaric", "Avestan", "Aymara", "Azerbaijani", "Bambara", "Bashkir", "Basque", "Belarusian", "Bengali, Bangla", "Bihari", "Bislama", "Bosnian", "Breton", "Bulgarian", "Burmese", "Catalan", "Chamorro", "Chechen", "Chichewa, Chewa, Nyanja", "Chinese", "Chuvash", "Cornish", "Corsican", "Cree", "Croatian", "Czech", "Danish", "Divehi, Dhivehi, Maldivian", "Dutch", "Dzongkha", "English", "Esperanto", "Estonian", "Ewe", "Faroese", "Fijian", "Finnish", "French", "Fula, Fulah, Pulaar, Pular", "Galician", "Ganda", "Georgian", "German", "Greek (modern)", "Guaran", "Gujarati", "Haitian, Haitian Creole", "Hausa", "Hebrew (modern)", "Herero", "Hindi", "Hiri Motu", "Hungarian", "Icelandic", "Ido", "Igbo", "Indonesian", "Interlingua", "Interlingue", "Inuktitut", "Inupiaq", "Irish", "Italian", "Japanese", "Javanese", "Kalaallisut, Greenlandic", "Kannada", "Kanuri", "Kashmiri", "Kazakh", "Khmer", "Kikuyu, Gikuyu", "Kinyarwanda", "Kirundi", "Komi", "Kongo", "Korean", "Kurdish", "Kwanyama, Kuanyama", "Kyrgyz", "Lao", "Latin", "Latvian", "Limburgish, Limburgan, Limburger", "Lingala", "Lithuanian", "Luba-Katanga", "Luxembourgish, Letzeburgesch", "Macedonian", "Malagasy", "Malay", "Malayalam", "Maltese", "Manx", "Maori", "Marathi", "Marshallese", "Mongolian", "Nauru", "Navajo, Navaho", "Ndonga", "Nepali", "Northern Ndebele", "Northern Sami", "Norwegian", "Norwegian Bokmal", "Norwegian Nynorsk", "Nuosu", "Occitan", "Ojibwe, Ojibwa", "Old Church Slavonic, Church Slavonic, Old Bulgarian", "Oriya", "Oromo", "Ossetian, Ossetic", "Pali", "Panjabi, Punjabi", "Pashto, Pushto", "Persian (Farsi)", "Polish", "Portuguese", "Quechua", "Romanian", "Romansh", "Russian", "Samoan", "Sango", "Sanskrit", "Sardinian", "Scottish Gaelic, Gaelic", "Serbian", "Shona", "Sindhi", "Sinhala, Sinhalese", "Slovak", "Slovene", "Somali", "Southern Ndebele", "Southern Sotho", "Spanish", "Sundanese", "Swahili", "Swati", "Swedish", "Tagalog", "Tahitian", "Tajik", "Tamil", "Tatar", "Telugu", "Thai", "Tibetan Standard, Tibetan, Central", "Tigrinya", "Tonga (Tonga Islands)", "Tsonga", "Tswana", "Turkish", "Turkmen", "Twi", "Ukrainian", "Urdu", "Uyghur", "Uzbek", "Venda", "Vietnamese", "Volapuk", "Walloon", "Welsh", "Western Frisian", "Wolof", "Xhosa", "Yiddish", "Yoruba", "Zhuang, Chuang", "Zulu"})
        Me.cbLanguage.Location = New System.Drawing.Point(6, 18)
        Me.cbLanguage.Name = "cbLanguage"
        Me.cbLanguage.Size = New System.Drawing.Size(270, 21)
        Me.cbLanguage.TabIndex = 137
        '
        'butChangeLanguage
        '
        Me.butChangeLanguage.AccessibleName = "change language"
        Me.butChangeLanguage.Location = New System.Drawing.Point(282, 16)
        Me.butChangeLanguage.Name = "butChangeLanguage"
        Me.butChangeLanguage.Size = New System.Drawing.Size(102, 23)
        Me.butChangeLanguage.TabIndex = 1
        Me.butChangeLanguage.Text = "CHANGE"
        Me.butChangeLanguage.UseVisualStyleBackColor = True
        '
        'grGender
        '
        Me.grGender.Controls.Add(Me.cbGender)
        Me.grGender.Controls.Add(Me.butChangeGender)
        Me.grGender.Location = New System.Drawing.Point(5, 265)
        Me.grGender.Margin = New System.Windows.Forms.Padding(1)
        Me.grGender.Name = "grGender"
        Me.grGender.Size = New System.Drawing.Size(390, 45)
        Me.grGender.TabIndex = 140
        Me.grGender.TabStop = False
        Me.grGender.Text = "Gender"
        '
        'cbGender
        '
        Me.cbGender.AccessibleName = "new gender"
        Me.cbGender.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.cbGender.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbGender.FormattingEnabled = True
        Me.cbGender.Items.AddRange(New Object() {"Not Set", "Male", "Female", "Mixt"})
        Me.cbGender.Location = New System.Drawing.Point(6, 18)
        Me.cbGender.Name = "cbGender"
        Me.cbGender.Size = New System.Drawing.Size(270, 21)
        Me.cbGender.TabIndex = 138
        '
        'butChangeGender
        '
        Me.butChangeGender.AccessibleName = "change gender"
        Me.butChangeGender.Location = New System.Drawing.Point(282, 16)
        Me.butChangeGender.Name = "butChangeGender"
        Me.butChangeGender.Size = New System.Drawing.Size(102, 23)
        Me.butChangeGender.TabIndex = 1
        Me.butChangeGender.Text = "CHANGE"
        Me.butChangeGender.UseVisualStyleBackColor = True
        '
        'grMood
        '
        Me.grMood.Controls.Add(Me.cbMood)
        Me.grMood.Controls.Add(Me.butChangeMood)
        Me.grMood.Location = New System.Drawing.Point(5, 218)
        Me.grMood.Margin = New System.Windows.Forms.Padding(1)
        Me.grMood.Name = "grMood"
        Me.grMood.Size = New System.Drawing.Size(390, 45)
        Me.grMood.TabIndex = 6
        Me.grMood.TabStop = False
        Me.grMood.Text = "Mood"
        '
        'cbMood
        '
        Me.cbMood.AccessibleName = "new mood"
        Me.cbMood.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.cbMood.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbMood.FormattingEnabled = True
        Me.cbMood.Items.AddRange(New Object() {"Not Set", "Accepted", "Accomplished", "Aggravated", "Alone", "Amused", "Angry", "Annoyed", "Anxious", "Apathetic", "Ashamed", "Awake", "Bewildered", "Bitchy", "Bittersweet", "Blah", "Blank", "Blissful", "Bored", "Bouncy", "Calm", "Cheerful", "Chipper", "Cold", "Complacent", "Confused", "Content", "Cranky", "Crappy", "Crazy", "Crushed", "Curious", "Cynical", "Dark", "Depressed", "Determined", "Devious", "Dirty", "Disappointed", "Discontent", "Ditzy", "Dorky", "Drained", "Drunk", "Ecstatic", "Energetic", "Enraged", "Enthralled", "Envious", "Exanimate", "Excited", "Exhausted", "Flirty", "Frustrated", "Full", "Geeky", "Giddy", "Giggly", "Gloomy", "Good", "Grateful", "Groggy", "Grumpy", "Guilty", "Happy", "High", "Hopeful", "Hot", "Hungry", "Hyper", "Impressed", "Indescribable", "Indifferent", "Infuriated", "Irate", "Irritated", "Jealous", "Jubilant", "Lazy", "Lethargic", "Listless", "Lonely", "Loved", "Mad", "Melancholy", "Mellow", "Mischievous", "Moody", "Morose", "Naughty", "Nerdy", "Not Specified", "Numb", "Okay", "Optimistic", "Peaceful", "Pessimistic", "Pissed off", "Pleased", "Predatory", "Quixotic", "Recumbent", "Refreshed", "Rejected", "Rejuvenated", "Relaxed", "Relieved", "Restless", "Rushed", "Sad", "Satisfied", "Shocked", "Sick", "Silly", "Sleepy", "Smart", "Stressed", "Surprised", "Sympathetic", "Thankful", "Tired", "Touched", "Uncomfortable", "Weird"})
        Me.cbMood.Location = New System.Drawing.Point(6, 17)
        Me.cbMood.Name = "cbMood"
        Me.cbMood.Size = New System.Drawing.Size(270, 21)
        Me.cbMood.TabIndex = 139
        '
        'butChangeMood
        '
        Me.butChangeMood.AccessibleName = "change mood"
        Me.butChangeMood.Location = New System.Drawing.Point(282, 16)
        Me.butChangeMood.Name = "butChangeMood"
        Me.butChangeMood.Size = New System.Drawing.Size(102, 23)
        Me.butChangeMood.TabIndex = 1
        Me.butChangeMood.Text = "CHANGE"
        Me.butChangeMood.UseVisualStyleBackColor = True
        '
        'grAnalyzeTracks
        '
        Me.grAnalyzeTracks.Controls.Add(Me.lbNextStartDB)
        Me.grAnalyzeTracks.Controls.Add(Me.lbNextStart)
        Me.grAnalyzeTracks.Controls.Add(Me.selDbNext)
        Me.grAnalyzeTracks.Controls.Add(Me.lbEndLevelDB)
        Me.grAnalyzeTracks.Controls.Add(Me.lbStartLevelDB)
        Me.grAnalyzeTracks.Controls.Add(Me.lbEndLevel)
        Me.grAnalyzeTracks.Controls.Add(Me.selDbOut)
        Me.grAnalyzeTracks.Controls.Add(Me.selDbIn)
        Me.grAnalyzeTracks.Controls.Add(Me.lbStartLevelThr)
        Me.grAnalyzeTracks.Controls.Add(Me.butAnalyze)
        Me.grAnalyzeTracks.Location = New System.Drawing.Point(5, 567)
        Me.grAnalyzeTracks.Name = "grAnalyzeTracks"
        Me.grAnalyzeTracks.Size = New System.Drawing.Size(390, 95)
        Me.grAnalyzeTracks.TabIndex = 4
        Me.grAnalyzeTracks.TabStop = False
        Me.grAnalyzeTracks.Text = "Analyze Tracks"
        '
        'lbNextStartDB
        '
        Me.lbNextStartDB.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lbNextStartDB.Location = New System.Drawing.Point(250, 43)
        Me.lbNextStartDB.Name = "lbNextStartDB"
        Me.lbNextStartDB.Size = New System.Drawing.Size(26, 18)
        Me.lbNextStartDB.TabIndex = 110
        Me.lbNextStartDB.Text = "db"
        Me.lbNextStartDB.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbNextStart
        '
        Me.lbNextStart.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lbNextStart.Location = New System.Drawing.Point(10, 41)
        Me.lbNextStart.Name = "lbNextStart"
        Me.lbNextStart.Size = New System.Drawing.Size(171, 23)
        Me.lbNextStart.TabIndex = 109
        Me.lbNextStart.Text = "Next Track Start threshold"
        Me.lbNextStart.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbEndLevelDB
        '
        Me.lbEndLevelDB.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lbEndLevelDB.Location = New System.Drawing.Point(250, 69)
        Me.lbEndLevelDB.Name = "lbEndLevelDB"
        Me.lbEndLevelDB.Size = New System.Drawing.Size(26, 18)
        Me.lbEndLevelDB.TabIndex = 106
        Me.lbEndLevelDB.Text = "db"
        Me.lbEndLevelDB.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbStartLevelDB
        '
        Me.lbStartLevelDB.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lbStartLevelDB.Location = New System.Drawing.Point(250, 17)
        Me.lbStartLevelDB.Name = "lbStartLevelDB"
        Me.lbStartLevelDB.Size = New System.Drawing.Size(26, 18)
        Me.lbStartLevelDB.TabIndex = 105
        Me.lbStartLevelDB.Text = "db"
        Me.lbStartLevelDB.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbEndLevel
        '
        Me.lbEndLevel.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lbEndLevel.Location = New System.Drawing.Point(13, 67)
        Me.lbEndLevel.Name = "lbEndLevel"
        Me.lbEndLevel.Size = New System.Drawing.Size(168, 23)
        Me.lbEndLevel.TabIndex = 104
        Me.lbEndLevel.Text = "End level threshold"
        Me.lbEndLevel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbStartLevelThr
        '
        Me.lbStartLevelThr.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lbStartLevelThr.Location = New System.Drawing.Point(7, 15)
        Me.lbStartLevelThr.Name = "lbStartLevelThr"
        Me.lbStartLevelThr.Size = New System.Drawing.Size(174, 23)
        Me.lbStartLevelThr.TabIndex = 103
        Me.lbStartLevelThr.Text = "Start level threshold"
        Me.lbStartLevelThr.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'grTitleOperations
        '
        Me.grTitleOperations.Controls.Add(Me.lbReplace)
        Me.grTitleOperations.Controls.Add(Me.butRename)
        Me.grTitleOperations.Controls.Add(Me.txReplace2)
        Me.grTitleOperations.Controls.Add(Me.cbTitleOperations)
        Me.grTitleOperations.Controls.Add(Me.txReplace1)
        Me.grTitleOperations.Controls.Add(Me.butReplace)
        Me.grTitleOperations.Location = New System.Drawing.Point(5, 487)
        Me.grTitleOperations.Margin = New System.Windows.Forms.Padding(1)
        Me.grTitleOperations.Name = "grTitleOperations"
        Me.grTitleOperations.Size = New System.Drawing.Size(390, 76)
        Me.grTitleOperations.TabIndex = 3
        Me.grTitleOperations.TabStop = False
        Me.grTitleOperations.Text = "Artist and Title Operations"
        '
        'lbReplace
        '
        Me.lbReplace.Location = New System.Drawing.Point(108, 46)
        Me.lbReplace.Margin = New System.Windows.Forms.Padding(0)
        Me.lbReplace.Name = "lbReplace"
        Me.lbReplace.Size = New System.Drawing.Size(56, 20)
        Me.lbReplace.TabIndex = 5
        Me.lbReplace.Text = "with"
        Me.lbReplace.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'butRename
        '
        Me.butRename.AccessibleName = "rename"
        Me.butRename.Location = New System.Drawing.Point(282, 18)
        Me.butRename.Name = "butRename"
        Me.butRename.Size = New System.Drawing.Size(102, 23)
        Me.butRename.TabIndex = 1
        Me.butRename.Text = "CHANGE"
        Me.butRename.UseVisualStyleBackColor = True
        '
        'txReplace2
        '
        Me.txReplace2.AccessibleName = "with term"
        Me.txReplace2.Location = New System.Drawing.Point(164, 47)
        Me.txReplace2.Margin = New System.Windows.Forms.Padding(0)
        Me.txReplace2.Name = "txReplace2"
        Me.txReplace2.Size = New System.Drawing.Size(112, 20)
        Me.txReplace2.TabIndex = 3
        '
        'cbTitleOperations
        '
        Me.cbTitleOperations.AccessibleName = "artist and title operations"
        Me.cbTitleOperations.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbTitleOperations.FormattingEnabled = True
        Me.cbTitleOperations.Items.AddRange(New Object() {"Capitalize", "Lower Case", "Upper Case"})
        Me.cbTitleOperations.Location = New System.Drawing.Point(6, 19)
        Me.cbTitleOperations.Name = "cbTitleOperations"
        Me.cbTitleOperations.Size = New System.Drawing.Size(270, 21)
        Me.cbTitleOperations.TabIndex = 0
        '
        'txReplace1
        '
        Me.txReplace1.AccessibleName = "replace term"
        Me.txReplace1.Location = New System.Drawing.Point(6, 46)
        Me.txReplace1.Margin = New System.Windows.Forms.Padding(0)
        Me.txReplace1.Name = "txReplace1"
        Me.txReplace1.Size = New System.Drawing.Size(102, 20)
        Me.txReplace1.TabIndex = 2
        '
        'butReplace
        '
        Me.butReplace.AccessibleName = "replace"
        Me.butReplace.Location = New System.Drawing.Point(282, 44)
        Me.butReplace.Name = "butReplace"
        Me.butReplace.Size = New System.Drawing.Size(102, 23)
        Me.butReplace.TabIndex = 1
        Me.butReplace.Text = "REPLACE"
        Me.butReplace.UseVisualStyleBackColor = True
        '
        'grTrackState
        '
        Me.grTrackState.AccessibleName = "new track state"
        Me.grTrackState.Controls.Add(Me.butTrackState)
        Me.grTrackState.Controls.Add(Me.cbTrackState)
        Me.grTrackState.Location = New System.Drawing.Point(5, 171)
        Me.grTrackState.Margin = New System.Windows.Forms.Padding(1)
        Me.grTrackState.Name = "grTrackState"
        Me.grTrackState.Size = New System.Drawing.Size(390, 45)
        Me.grTrackState.TabIndex = 2
        Me.grTrackState.TabStop = False
        Me.grTrackState.Text = "Change Track State"
        '
        'butTrackState
        '
        Me.butTrackState.AccessibleName = "change track state"
        Me.butTrackState.Location = New System.Drawing.Point(282, 16)
        Me.butTrackState.Name = "butTrackState"
        Me.butTrackState.Size = New System.Drawing.Size(102, 23)
        Me.butTrackState.TabIndex = 1
        Me.butTrackState.Text = "CHANGE"
        Me.butTrackState.UseVisualStyleBackColor = True
        '
        'cbTrackState
        '
        Me.cbTrackState.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbTrackState.FormattingEnabled = True
        Me.cbTrackState.Items.AddRange(New Object() {"Enable", "Disable"})
        Me.cbTrackState.Location = New System.Drawing.Point(6, 17)
        Me.cbTrackState.Name = "cbTrackState"
        Me.cbTrackState.Size = New System.Drawing.Size(270, 21)
        Me.cbTrackState.TabIndex = 0
        '
        'grCategory
        '
        Me.grCategory.Controls.Add(Me.cbSubcategoryChange)
        Me.grCategory.Controls.Add(Me.butCategoryCh)
        Me.grCategory.Controls.Add(Me.cbCategoryChange)
        Me.grCategory.Location = New System.Drawing.Point(5, 2)
        Me.grCategory.Margin = New System.Windows.Forms.Padding(1)
        Me.grCategory.Name = "grCategory"
        Me.grCategory.Size = New System.Drawing.Size(390, 73)
        Me.grCategory.TabIndex = 3
        Me.grCategory.TabStop = False
        Me.grCategory.Text = "Change Category"
        '
        'cbSubcategoryChange
        '
        Me.cbSubcategoryChange.AccessibleName = "new subcategory"
        Me.cbSubcategoryChange.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbSubcategoryChange.FormattingEnabled = True
        Me.cbSubcategoryChange.Location = New System.Drawing.Point(6, 44)
        Me.cbSubcategoryChange.Name = "cbSubcategoryChange"
        Me.cbSubcategoryChange.Size = New System.Drawing.Size(270, 21)
        Me.cbSubcategoryChange.TabIndex = 2
        '
        'butCategoryCh
        '
        Me.butCategoryCh.AccessibleName = "change category"
        Me.butCategoryCh.Location = New System.Drawing.Point(282, 42)
        Me.butCategoryCh.Name = "butCategoryCh"
        Me.butCategoryCh.Size = New System.Drawing.Size(102, 23)
        Me.butCategoryCh.TabIndex = 1
        Me.butCategoryCh.Text = "CHANGE"
        Me.butCategoryCh.UseVisualStyleBackColor = True
        '
        'cbCategoryChange
        '
        Me.cbCategoryChange.AccessibleName = "new category"
        Me.cbCategoryChange.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbCategoryChange.FormattingEnabled = True
        Me.cbCategoryChange.Location = New System.Drawing.Point(6, 17)
        Me.cbCategoryChange.Name = "cbCategoryChange"
        Me.cbCategoryChange.Size = New System.Drawing.Size(270, 21)
        Me.cbCategoryChange.TabIndex = 0
        '
        'grGenre
        '
        Me.grGenre.Controls.Add(Me.butGenreCh)
        Me.grGenre.Controls.Add(Me.cbGenreChange)
        Me.grGenre.Location = New System.Drawing.Point(5, 77)
        Me.grGenre.Margin = New System.Windows.Forms.Padding(1)
        Me.grGenre.Name = "grGenre"
        Me.grGenre.Size = New System.Drawing.Size(390, 45)
        Me.grGenre.TabIndex = 2
        Me.grGenre.TabStop = False
        Me.grGenre.Text = "Change Genre"
        '
        'butGenreCh
        '
        Me.butGenreCh.AccessibleName = "change genre"
        Me.butGenreCh.Location = New System.Drawing.Point(282, 16)
        Me.butGenreCh.Name = "butGenreCh"
        Me.butGenreCh.Size = New System.Drawing.Size(102, 23)
        Me.butGenreCh.TabIndex = 1
        Me.butGenreCh.Text = "CHANGE"
        Me.butGenreCh.UseVisualStyleBackColor = True
        '
        'cbGenreChange
        '
        Me.cbGenreChange.AccessibleName = "new genre"
        Me.cbGenreChange.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbGenreChange.FormattingEnabled = True
        Me.cbGenreChange.Location = New System.Drawing.Point(6, 17)
        Me.cbGenreChange.Name = "cbGenreChange"
        Me.cbGenreChange.Size = New System.Drawing.Size(270, 21)
        Me.cbGenreChange.TabIndex = 0
        '
        'grTrackType
        '
        Me.grTrackType.Controls.Add(Me.butChTrackType)
        Me.grTrackType.Controls.Add(Me.cbTrackTypeChange)
        Me.grTrackType.Location = New System.Drawing.Point(5, 124)
        Me.grTrackType.Margin = New System.Windows.Forms.Padding(1)
        Me.grTrackType.Name = "grTrackType"
        Me.grTrackType.Size = New System.Drawing.Size(390, 45)
        Me.grTrackType.TabIndex = 1
        Me.grTrackType.TabStop = False
        Me.grTrackType.Text = "Change Track Type"
        '
        'butChTrackType
        '
        Me.butChTrackType.AccessibleName = "change track type"
        Me.butChTrackType.Location = New System.Drawing.Point(282, 16)
        Me.butChTrackType.Name = "butChTrackType"
        Me.butChTrackType.Size = New System.Drawing.Size(102, 23)
        Me.butChTrackType.TabIndex = 1
        Me.butChTrackType.Text = "CHANGE"
        Me.butChTrackType.UseVisualStyleBackColor = True
        '
        'cbTrackTypeChange
        '
        Me.cbTrackTypeChange.AccessibleName = "new track type"
        Me.cbTrackTypeChange.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbTrackTypeChange.FormattingEnabled = True
        Me.cbTrackTypeChange.Location = New System.Drawing.Point(6, 17)
        Me.cbTrackTypeChange.Name = "cbTrackTypeChange"
        Me.cbTrackTypeChange.Size = New System.Drawing.Size(270, 21)
        Me.cbTrackTypeChange.TabIndex = 0
        '
        'bwAnalyzeTracks
        '
        Me.bwAnalyzeTracks.WorkerReportsProgress = True
        Me.bwAnalyzeTracks.WorkerSupportsCancellation = True
        '
        'bwArtwork
        '
        Me.bwArtwork.WorkerReportsProgress = True
        Me.bwArtwork.WorkerSupportsCancellation = True
        '
        'FormTracksManager
        '
        Me.AccessibleName = "tracks manager"
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.butClose
        Me.ClientSize = New System.Drawing.Size(1008, 740)
        Me.Controls.Add(Me.SplitContainer1)
        Me.Controls.Add(Me.PanelBottom)
        Me.Controls.Add(Me.tableLayoutPanel1)
        Me.Controls.Add(Me.topLabel)
        Me.Controls.Add(Me.statusStrip1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Name = "FormTracksManager"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Tracks Manager"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.dtSearch, System.ComponentModel.ISupportInitialize).EndInit()
        Me.menuTracks.ResumeLayout(False)
        Me.statusStrip1.ResumeLayout(False)
        Me.statusStrip1.PerformLayout()
        Me.tableLayoutPanel1.ResumeLayout(False)
        Me.tableLayoutPanel1.PerformLayout()
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.PanelBottom.ResumeLayout(False)
        CType(Me.selDbNext, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.selDbOut, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.selDbIn, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer1.ResumeLayout(False)
        Me.grStartEndDate.ResumeLayout(False)
        Me.grRating.ResumeLayout(False)
        Me.grLanguage.ResumeLayout(False)
        Me.grGender.ResumeLayout(False)
        Me.grMood.ResumeLayout(False)
        Me.grAnalyzeTracks.ResumeLayout(False)
        Me.grTitleOperations.ResumeLayout(False)
        Me.grTitleOperations.PerformLayout()
        Me.grTrackState.ResumeLayout(False)
        Me.grCategory.ResumeLayout(False)
        Me.grGenre.ResumeLayout(False)
        Me.grTrackType.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
