Imports System.ComponentModel

Partial Public Class SearchControl
    Inherits System.Windows.Forms.UserControl

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        components = New Container()
        Dim DataGridViewCellStyle9 As DataGridViewCellStyle = New DataGridViewCellStyle()
        Dim DataGridViewCellStyle10 As DataGridViewCellStyle = New DataGridViewCellStyle()
        Dim resources As ComponentResourceManager = New ComponentResourceManager(GetType(SearchControl))
        Me.panelSearch = New Panel()
        Me.SplitFilters = New SplitContainer()
        Me.treeFilter = New NewTreeView()
        Me.treeContextMenu = New ContextMenuStrip(components)
        Me.RefreshFiltersToolStripMenuItem = New ToolStripMenuItem()
        Me.dtSearch = New DataGridView()
        Me.PanelBookmarks = New Panel()
        Me.TblBookmarks = New TableLayoutPanel()
        Me.BookmarkBtn6 = New garraVan.Evritec.Forms.Controls.HoverGradientButton()
        Me.BookmarkBtn8 = New garraVan.Evritec.Forms.Controls.HoverGradientButton()
        Me.BookmarkBtn1 = New garraVan.Evritec.Forms.Controls.HoverGradientButton()
        Me.BookmarkBtn5 = New garraVan.Evritec.Forms.Controls.HoverGradientButton()
        Me.BookmarkBtn3 = New garraVan.Evritec.Forms.Controls.HoverGradientButton()
        Me.BookmarkBtn4 = New garraVan.Evritec.Forms.Controls.HoverGradientButton()
        Me.BookmarkBtn7 = New garraVan.Evritec.Forms.Controls.HoverGradientButton()
        Me.BookmarkBtn2 = New garraVan.Evritec.Forms.Controls.HoverGradientButton()
        Me.tblFilters = New TableLayoutPanel()
        Me.cbCategory = New ComboBox()
        Me.cbSubcategory = New ComboBox()
        Me.cbGenre = New ComboBox()
        Me.tblMonitorDown = New TableLayoutPanel()
        Me.butEnd = New garraVan.Evritec.Forms.Controls.HoverGradientButton()
        Me.butStart = New garraVan.Evritec.Forms.Controls.HoverGradientButton()
        Me.butAdd = New garraVan.Evritec.Forms.Controls.HoverGradientButton()
        Me.lbStatus = New Label()
        Me.butNext = New garraVan.Evritec.Forms.Controls.HoverGradientButton()
        Me.butStop = New garraVan.Evritec.Forms.Controls.HoverGradientButton()
        Me.butFFD = New garraVan.Evritec.Forms.Controls.HoverGradientButton()
        Me.butPlay = New garraVan.Evritec.Forms.Controls.HoverGradientButton()
        Me.butSweeper = New garraVan.Evritec.Forms.Controls.HoverGradientButton()
        Me.butPrevious = New garraVan.Evritec.Forms.Controls.HoverGradientButton()
        Me.tblSearch = New TableLayoutPanel()
        Me.lbSearchIcon = New Label()
        Me.butSearchReset = New Button()
        Me.txSearch = New TextBox()
        Me.SearchContextMenu = New ContextMenuStrip(components)
        Me.PlayNextToolStripMenuItem = New ToolStripMenuItem()
        Me.tlStripAddtoPlaylist = New ToolStripMenuItem()
        Me.AddToRequestsQueueToolStripMenuItem = New ToolStripMenuItem()
        Me.ToolStripSeparator2 = New ToolStripSeparator()
        Me.tlStripEditTrack = New ToolStripMenuItem()
        Me.tlStripEditCue = New ToolStripMenuItem()
        Me.ToolStripSeparator1 = New ToolStripSeparator()
        Me.tlStripDisableTrack = New ToolStripMenuItem()
        Me.tlStripDeleteTrack = New ToolStripMenuItem()
        Me.ToolTip1 = New ToolTip(components)
        Me.BackgroundWorker1 = New BackgroundWorker()
        Me.Timer1 = New Timer(components)
        Me.panelSearch.SuspendLayout()
        CType(Me.SplitFilters, ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitFilters.Panel1.SuspendLayout()
        Me.SplitFilters.Panel2.SuspendLayout()
        Me.SplitFilters.SuspendLayout()
        Me.treeContextMenu.SuspendLayout()
        CType(Me.dtSearch, ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelBookmarks.SuspendLayout()
        Me.TblBookmarks.SuspendLayout()
        Me.tblFilters.SuspendLayout()
        Me.tblMonitorDown.SuspendLayout()
        Me.tblSearch.SuspendLayout()
        Me.SearchContextMenu.SuspendLayout()
        Me.SuspendLayout()
        '
        'panelSearch
        '
        Me.panelSearch.BackColor = Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(41, Byte), Integer), CType(CType(47, Byte), Integer))
        Me.panelSearch.Controls.Add(Me.SplitFilters)
        Me.panelSearch.Controls.Add(Me.tblFilters)
        Me.panelSearch.Controls.Add(Me.tblMonitorDown)
        Me.panelSearch.Controls.Add(Me.tblSearch)
        Me.panelSearch.Dock = DockStyle.Fill
        Me.panelSearch.Location = New Point(0, 0)
        Me.panelSearch.Name = "panelSearch"
        Me.panelSearch.Size = New Size(657, 558)
        Me.panelSearch.TabIndex = 1
        Me.panelSearch.Tag = "Search"
        '
        'SplitFilters
        '
        Me.SplitFilters.Dock = DockStyle.Fill
        Me.SplitFilters.FixedPanel = FixedPanel.Panel1
        Me.SplitFilters.Location = New Point(0, 54)
        Me.SplitFilters.Margin = New Padding(0)
        Me.SplitFilters.Name = "SplitFilters"
        '
        'SplitFilters.Panel1
        '
        Me.SplitFilters.Panel1.Controls.Add(Me.treeFilter)
        '
        'SplitFilters.Panel2
        '
        Me.SplitFilters.Panel2.Controls.Add(Me.dtSearch)
        Me.SplitFilters.Panel2.Controls.Add(Me.PanelBookmarks)
        Me.SplitFilters.Size = New Size(657, 459)
        Me.SplitFilters.SplitterDistance = 225
        Me.SplitFilters.SplitterWidth = 5
        Me.SplitFilters.TabIndex = 572
        '
        'treeFilter
        '
        Me.treeFilter.BackColor = Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(38, Byte), Integer), CType(CType(44, Byte), Integer))
        Me.treeFilter.BorderStyle = BorderStyle.None
        Me.treeFilter.CheckBoxes = True
        Me.treeFilter.ContextMenuStrip = Me.treeContextMenu
        Me.treeFilter.Cursor = Cursors.Hand
        Me.treeFilter.Dock = DockStyle.Fill
        Me.treeFilter.Font = New Font("Segoe UI", 11.25!)
        Me.treeFilter.ForeColor = Color.White
        Me.treeFilter.FullRowSelect = True
        Me.treeFilter.HideSelection = False
        Me.treeFilter.HotTracking = True
        Me.treeFilter.Location = New Point(0, 0)
        Me.treeFilter.Margin = New Padding(0)
        Me.treeFilter.Name = "treeFilter"
        Me.treeFilter.Size = New Size(225, 459)
        Me.treeFilter.TabIndex = 0
        Me.ToolTip1.SetToolTip(Me.treeFilter, "Advanced Filters")
        '
        'treeContextMenu
        '
        Me.treeContextMenu.Items.AddRange(New ToolStripItem() {Me.RefreshFiltersToolStripMenuItem})
        Me.treeContextMenu.Name = "treeContextMenu"
        Me.treeContextMenu.Size = New Size(148, 26)
        '
        'RefreshFiltersToolStripMenuItem
        '
        Me.RefreshFiltersToolStripMenuItem.Name = "RefreshFiltersToolStripMenuItem"
        Me.RefreshFiltersToolStripMenuItem.Size = New Size(147, 22)
        Me.RefreshFiltersToolStripMenuItem.Text = "Refresh Filters"
        '
        'dtSearch
        '
        Me.dtSearch.AllowDrop = True
        Me.dtSearch.AllowUserToAddRows = False
        Me.dtSearch.AllowUserToDeleteRows = False
        Me.dtSearch.AllowUserToOrderColumns = True
        Me.dtSearch.AllowUserToResizeRows = False
        Me.dtSearch.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.AllCells
        Me.dtSearch.BackgroundColor = Color.White
        Me.dtSearch.BorderStyle = BorderStyle.None
        Me.dtSearch.CellBorderStyle = DataGridViewCellBorderStyle.SingleHorizontal
        Me.dtSearch.ColumnHeadersBorderStyle = DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle9.Alignment = DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle9.BackColor = Color.SlateGray
        DataGridViewCellStyle9.Font = New Font("Microsoft Sans Serif", 8.25!, FontStyle.Regular, GraphicsUnit.Point, CType(238, Byte))
        DataGridViewCellStyle9.ForeColor = Color.White
        DataGridViewCellStyle9.Padding = New Padding(3)
        DataGridViewCellStyle9.SelectionBackColor = SystemColors.Highlight
        DataGridViewCellStyle9.SelectionForeColor = SystemColors.HighlightText
        Me.dtSearch.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle9
        Me.dtSearch.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        DataGridViewCellStyle10.Alignment = DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle10.BackColor = Color.FromArgb(CType(CType(60, Byte), Integer), CType(CType(68, Byte), Integer), CType(CType(73, Byte), Integer))
        DataGridViewCellStyle10.Font = New Font("Trebuchet MS", 11.25!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle10.ForeColor = Color.White
        DataGridViewCellStyle10.SelectionBackColor = Color.DarkOliveGreen
        DataGridViewCellStyle10.SelectionForeColor = Color.White
        DataGridViewCellStyle10.WrapMode = DataGridViewTriState.[False]
        Me.dtSearch.DefaultCellStyle = DataGridViewCellStyle10
        Me.dtSearch.Dock = DockStyle.Fill
        Me.dtSearch.EnableHeadersVisualStyles = False
        Me.dtSearch.GridColor = Color.Black
        Me.dtSearch.Location = New Point(0, 50)
        Me.dtSearch.Margin = New Padding(0)
        Me.dtSearch.Name = "dtSearch"
        Me.dtSearch.RowHeadersVisible = False
        Me.dtSearch.RowHeadersWidthSizeMode = DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.dtSearch.RowTemplate.Height = 30
        Me.dtSearch.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        Me.dtSearch.ShowCellErrors = False
        Me.dtSearch.ShowEditingIcon = False
        Me.dtSearch.ShowRowErrors = False
        Me.dtSearch.Size = New Size(427, 409)
        Me.dtSearch.TabIndex = 3
        Me.dtSearch.Tag = ""
        Me.ToolTip1.SetToolTip(Me.dtSearch, "Search results")
        '
        'PanelBookmarks
        '
        Me.PanelBookmarks.Controls.Add(Me.TblBookmarks)
        Me.PanelBookmarks.Dock = DockStyle.Top
        Me.PanelBookmarks.Location = New Point(0, 0)
        Me.PanelBookmarks.Name = "PanelBookmarks"
        Me.PanelBookmarks.Size = New Size(427, 50)
        Me.PanelBookmarks.TabIndex = 4
        Me.PanelBookmarks.Visible = False
        '
        'TblBookmarks
        '
        Me.TblBookmarks.ColumnCount = 8
        Me.TblBookmarks.ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 12.5!))
        Me.TblBookmarks.ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 12.5!))
        Me.TblBookmarks.ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 12.5!))
        Me.TblBookmarks.ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 12.5!))
        Me.TblBookmarks.ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 12.5!))
        Me.TblBookmarks.ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 12.5!))
        Me.TblBookmarks.ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 12.5!))
        Me.TblBookmarks.ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 12.5!))
        Me.TblBookmarks.ColumnStyles.Add(New ColumnStyle(SizeType.Absolute, 20.0!))
        Me.TblBookmarks.ColumnStyles.Add(New ColumnStyle(SizeType.Absolute, 20.0!))
        Me.TblBookmarks.Controls.Add(Me.BookmarkBtn6, 5, 0)
        Me.TblBookmarks.Controls.Add(Me.BookmarkBtn8, 7, 0)
        Me.TblBookmarks.Controls.Add(Me.BookmarkBtn1, 0, 0)
        Me.TblBookmarks.Controls.Add(Me.BookmarkBtn5, 4, 0)
        Me.TblBookmarks.Controls.Add(Me.BookmarkBtn3, 2, 0)
        Me.TblBookmarks.Controls.Add(Me.BookmarkBtn4, 3, 0)
        Me.TblBookmarks.Controls.Add(Me.BookmarkBtn7, 6, 0)
        Me.TblBookmarks.Controls.Add(Me.BookmarkBtn2, 1, 0)
        Me.TblBookmarks.Dock = DockStyle.Fill
        Me.TblBookmarks.Location = New Point(0, 0)
        Me.TblBookmarks.Name = "TblBookmarks"
        Me.TblBookmarks.RowCount = 1
        Me.TblBookmarks.RowStyles.Add(New RowStyle(SizeType.Percent, 100.0!))
        Me.TblBookmarks.Size = New Size(427, 50)
        Me.TblBookmarks.TabIndex = 0
        '
        'BookmarkBtn6
        '
        Me.BookmarkBtn6.BackColor1 = Color.FromArgb(CType(CType(87, Byte), Integer), CType(CType(95, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.BookmarkBtn6.BackColor2 = Color.FromArgb(CType(CType(52, Byte), Integer), CType(CType(62, Byte), Integer), CType(CType(69, Byte), Integer))
        Me.BookmarkBtn6.BorderHover = True
        Me.BookmarkBtn6.BorderHoverColor = Color.Black
        Me.BookmarkBtn6.BorderNormal = True
        Me.BookmarkBtn6.BorderNormalColor = Color.Black
        Me.BookmarkBtn6.BorderSelectedColor = Color.Black
        Me.BookmarkBtn6.ClickColor1 = Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(74, Byte), Integer), CType(CType(81, Byte), Integer))
        Me.BookmarkBtn6.ClickColor2 = Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(69, Byte), Integer))
        Me.BookmarkBtn6.Cursor = Cursors.Hand
        Me.BookmarkBtn6.DialogResult = DialogResult.None
        Me.BookmarkBtn6.Dock = DockStyle.Fill
        Me.BookmarkBtn6.Font = New Font("Tahoma", 9.0!, FontStyle.Regular, GraphicsUnit.Point, CType(238, Byte))
        Me.BookmarkBtn6.ForeColor = Color.FromArgb(CType(CType(186, Byte), Integer), CType(CType(197, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.BookmarkBtn6.HoverColor1 = Color.FromArgb(CType(CType(88, Byte), Integer), CType(CType(96, Byte), Integer), CType(CType(103, Byte), Integer))
        Me.BookmarkBtn6.HoverColor2 = Color.FromArgb(CType(CType(98, Byte), Integer), CType(CType(106, Byte), Integer), CType(CType(115, Byte), Integer))
        Me.BookmarkBtn6.ImageAlign = ContentAlignment.MiddleCenter
        Me.BookmarkBtn6.Location = New Point(265, 0)
        Me.BookmarkBtn6.Margin = New Padding(0)
        Me.BookmarkBtn6.Name = "BookmarkBtn6"
        Me.BookmarkBtn6.SelectedColor1 = Color.OrangeRed
        Me.BookmarkBtn6.SelectedColor2 = Color.Coral
        Me.BookmarkBtn6.SelectedHoverColor1 = Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.BookmarkBtn6.SelectedHoverColor2 = Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.BookmarkBtn6.Size = New Size(53, 50)
        Me.BookmarkBtn6.TabIndex = 570
        Me.ToolTip1.SetToolTip(Me.BookmarkBtn6, "Add selected track to playlist")
        '
        'BookmarkBtn8
        '
        Me.BookmarkBtn8.BackColor1 = Color.FromArgb(CType(CType(87, Byte), Integer), CType(CType(95, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.BookmarkBtn8.BackColor2 = Color.FromArgb(CType(CType(52, Byte), Integer), CType(CType(62, Byte), Integer), CType(CType(69, Byte), Integer))
        Me.BookmarkBtn8.BorderHover = True
        Me.BookmarkBtn8.BorderHoverColor = Color.Black
        Me.BookmarkBtn8.BorderNormal = True
        Me.BookmarkBtn8.BorderNormalColor = Color.Black
        Me.BookmarkBtn8.BorderSelectedColor = Color.Black
        Me.BookmarkBtn8.ClickColor1 = Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(74, Byte), Integer), CType(CType(81, Byte), Integer))
        Me.BookmarkBtn8.ClickColor2 = Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(69, Byte), Integer))
        Me.BookmarkBtn8.Cursor = Cursors.Hand
        Me.BookmarkBtn8.DialogResult = DialogResult.None
        Me.BookmarkBtn8.Dock = DockStyle.Fill
        Me.BookmarkBtn8.Font = New Font("Tahoma", 9.0!, FontStyle.Regular, GraphicsUnit.Point, CType(238, Byte))
        Me.BookmarkBtn8.ForeColor = Color.FromArgb(CType(CType(186, Byte), Integer), CType(CType(197, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.BookmarkBtn8.HoverColor1 = Color.FromArgb(CType(CType(88, Byte), Integer), CType(CType(96, Byte), Integer), CType(CType(103, Byte), Integer))
        Me.BookmarkBtn8.HoverColor2 = Color.FromArgb(CType(CType(98, Byte), Integer), CType(CType(106, Byte), Integer), CType(CType(115, Byte), Integer))
        Me.BookmarkBtn8.ImageAlign = ContentAlignment.MiddleCenter
        Me.BookmarkBtn8.Location = New Point(371, 0)
        Me.BookmarkBtn8.Margin = New Padding(0)
        Me.BookmarkBtn8.Name = "BookmarkBtn8"
        Me.BookmarkBtn8.SelectedColor1 = Color.OrangeRed
        Me.BookmarkBtn8.SelectedColor2 = Color.Coral
        Me.BookmarkBtn8.SelectedHoverColor1 = Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.BookmarkBtn8.SelectedHoverColor2 = Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.BookmarkBtn8.Size = New Size(56, 50)
        Me.BookmarkBtn8.TabIndex = 569
        Me.ToolTip1.SetToolTip(Me.BookmarkBtn8, "Add selected track to playlist")
        '
        'BookmarkBtn1
        '
        Me.BookmarkBtn1.BackColor1 = Color.FromArgb(CType(CType(87, Byte), Integer), CType(CType(95, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.BookmarkBtn1.BackColor2 = Color.FromArgb(CType(CType(52, Byte), Integer), CType(CType(62, Byte), Integer), CType(CType(69, Byte), Integer))
        Me.BookmarkBtn1.BorderHover = True
        Me.BookmarkBtn1.BorderHoverColor = Color.Black
        Me.BookmarkBtn1.BorderNormal = True
        Me.BookmarkBtn1.BorderNormalColor = Color.Black
        Me.BookmarkBtn1.BorderSelectedColor = Color.Black
        Me.BookmarkBtn1.ClickColor1 = Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(74, Byte), Integer), CType(CType(81, Byte), Integer))
        Me.BookmarkBtn1.ClickColor2 = Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(69, Byte), Integer))
        Me.BookmarkBtn1.Cursor = Cursors.Hand
        Me.BookmarkBtn1.DialogResult = DialogResult.None
        Me.BookmarkBtn1.Dock = DockStyle.Fill
        Me.BookmarkBtn1.Font = New Font("Tahoma", 9.0!, FontStyle.Regular, GraphicsUnit.Point, CType(238, Byte))
        Me.BookmarkBtn1.ForeColor = Color.FromArgb(CType(CType(186, Byte), Integer), CType(CType(197, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.BookmarkBtn1.HoverColor1 = Color.FromArgb(CType(CType(88, Byte), Integer), CType(CType(96, Byte), Integer), CType(CType(103, Byte), Integer))
        Me.BookmarkBtn1.HoverColor2 = Color.FromArgb(CType(CType(98, Byte), Integer), CType(CType(106, Byte), Integer), CType(CType(115, Byte), Integer))
        Me.BookmarkBtn1.ImageAlign = ContentAlignment.MiddleCenter
        Me.BookmarkBtn1.Location = New Point(0, 0)
        Me.BookmarkBtn1.Margin = New Padding(0)
        Me.BookmarkBtn1.Name = "BookmarkBtn1"
        Me.BookmarkBtn1.SelectedColor1 = Color.OrangeRed
        Me.BookmarkBtn1.SelectedColor2 = Color.Coral
        Me.BookmarkBtn1.SelectedHoverColor1 = Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.BookmarkBtn1.SelectedHoverColor2 = Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.BookmarkBtn1.Size = New Size(53, 50)
        Me.BookmarkBtn1.TabIndex = 568
        Me.ToolTip1.SetToolTip(Me.BookmarkBtn1, "Add selected track to playlist")
        '
        'BookmarkBtn5
        '
        Me.BookmarkBtn5.BackColor1 = Color.FromArgb(CType(CType(87, Byte), Integer), CType(CType(95, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.BookmarkBtn5.BackColor2 = Color.FromArgb(CType(CType(52, Byte), Integer), CType(CType(62, Byte), Integer), CType(CType(69, Byte), Integer))
        Me.BookmarkBtn5.BorderHover = True
        Me.BookmarkBtn5.BorderHoverColor = Color.Black
        Me.BookmarkBtn5.BorderNormal = True
        Me.BookmarkBtn5.BorderNormalColor = Color.Black
        Me.BookmarkBtn5.BorderSelectedColor = Color.Black
        Me.BookmarkBtn5.ClickColor1 = Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(74, Byte), Integer), CType(CType(81, Byte), Integer))
        Me.BookmarkBtn5.ClickColor2 = Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(69, Byte), Integer))
        Me.BookmarkBtn5.Cursor = Cursors.Hand
        Me.BookmarkBtn5.DialogResult = DialogResult.None
        Me.BookmarkBtn5.Dock = DockStyle.Fill
        Me.BookmarkBtn5.Font = New Font("Tahoma", 9.0!, FontStyle.Regular, GraphicsUnit.Point, CType(238, Byte))
        Me.BookmarkBtn5.ForeColor = Color.FromArgb(CType(CType(186, Byte), Integer), CType(CType(197, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.BookmarkBtn5.HoverColor1 = Color.FromArgb(CType(CType(88, Byte), Integer), CType(CType(96, Byte), Integer), CType(CType(103, Byte), Integer))
        Me.BookmarkBtn5.HoverColor2 = Color.FromArgb(CType(CType(98, Byte), Integer), CType(CType(106, Byte), Integer), CType(CType(115, Byte), Integer))
        Me.BookmarkBtn5.ImageAlign = ContentAlignment.MiddleCenter
        Me.BookmarkBtn5.Location = New Point(212, 0)
        Me.BookmarkBtn5.Margin = New Padding(0)
        Me.BookmarkBtn5.Name = "BookmarkBtn5"
        Me.BookmarkBtn5.SelectedColor1 = Color.OrangeRed
        Me.BookmarkBtn5.SelectedColor2 = Color.Coral
        Me.BookmarkBtn5.SelectedHoverColor1 = Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.BookmarkBtn5.SelectedHoverColor2 = Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.BookmarkBtn5.Size = New Size(53, 50)
        Me.BookmarkBtn5.TabIndex = 567
        Me.ToolTip1.SetToolTip(Me.BookmarkBtn5, "Add selected track to playlist")
        '
        'BookmarkBtn3
        '
        Me.BookmarkBtn3.BackColor1 = Color.FromArgb(CType(CType(87, Byte), Integer), CType(CType(95, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.BookmarkBtn3.BackColor2 = Color.FromArgb(CType(CType(52, Byte), Integer), CType(CType(62, Byte), Integer), CType(CType(69, Byte), Integer))
        Me.BookmarkBtn3.BorderHover = True
        Me.BookmarkBtn3.BorderHoverColor = Color.Black
        Me.BookmarkBtn3.BorderNormal = True
        Me.BookmarkBtn3.BorderNormalColor = Color.Black
        Me.BookmarkBtn3.BorderSelectedColor = Color.Black
        Me.BookmarkBtn3.ClickColor1 = Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(74, Byte), Integer), CType(CType(81, Byte), Integer))
        Me.BookmarkBtn3.ClickColor2 = Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(69, Byte), Integer))
        Me.BookmarkBtn3.Cursor = Cursors.Hand
        Me.BookmarkBtn3.DialogResult = DialogResult.None
        Me.BookmarkBtn3.Dock = DockStyle.Fill
        Me.BookmarkBtn3.Font = New Font("Tahoma", 9.0!, FontStyle.Regular, GraphicsUnit.Point, CType(238, Byte))
        Me.BookmarkBtn3.ForeColor = Color.FromArgb(CType(CType(186, Byte), Integer), CType(CType(197, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.BookmarkBtn3.HoverColor1 = Color.FromArgb(CType(CType(88, Byte), Integer), CType(CType(96, Byte), Integer), CType(CType(103, Byte), Integer))
        Me.BookmarkBtn3.HoverColor2 = Color.FromArgb(CType(CType(98, Byte), Integer), CType(CType(106, Byte), Integer), CType(CType(115, Byte), Integer))
        Me.BookmarkBtn3.ImageAlign = ContentAlignment.MiddleCenter
        Me.BookmarkBtn3.Location = New Point(106, 0)
        Me.BookmarkBtn3.Margin = New Padding(0)
        Me.BookmarkBtn3.Name = "BookmarkBtn3"
        Me.BookmarkBtn3.SelectedColor1 = Color.OrangeRed
        Me.BookmarkBtn3.SelectedColor2 = Color.Coral
        Me.BookmarkBtn3.SelectedHoverColor1 = Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.BookmarkBtn3.SelectedHoverColor2 = Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.BookmarkBtn3.Size = New Size(53, 50)
        Me.BookmarkBtn3.TabIndex = 566
        Me.ToolTip1.SetToolTip(Me.BookmarkBtn3, "Add selected track to playlist")
        '
        'BookmarkBtn4
        '
        Me.BookmarkBtn4.BackColor1 = Color.FromArgb(CType(CType(87, Byte), Integer), CType(CType(95, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.BookmarkBtn4.BackColor2 = Color.FromArgb(CType(CType(52, Byte), Integer), CType(CType(62, Byte), Integer), CType(CType(69, Byte), Integer))
        Me.BookmarkBtn4.BorderHover = True
        Me.BookmarkBtn4.BorderHoverColor = Color.Black
        Me.BookmarkBtn4.BorderNormal = True
        Me.BookmarkBtn4.BorderNormalColor = Color.Black
        Me.BookmarkBtn4.BorderSelectedColor = Color.Black
        Me.BookmarkBtn4.ClickColor1 = Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(74, Byte), Integer), CType(CType(81, Byte), Integer))
        Me.BookmarkBtn4.ClickColor2 = Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(69, Byte), Integer))
        Me.BookmarkBtn4.Cursor = Cursors.Hand
        Me.BookmarkBtn4.DialogResult = DialogResult.None
        Me.BookmarkBtn4.Dock = DockStyle.Fill
        Me.BookmarkBtn4.Font = New Font("Tahoma", 9.0!, FontStyle.Regular, GraphicsUnit.Point, CType(238, Byte))
        Me.BookmarkBtn4.ForeColor = Color.FromArgb(CType(CType(186, Byte), Integer), CType(CType(197, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.BookmarkBtn4.HoverColor1 = Color.FromArgb(CType(CType(88, Byte), Integer), CType(CType(96, Byte), Integer), CType(CType(103, Byte), Integer))
        Me.BookmarkBtn4.HoverColor2 = Color.FromArgb(CType(CType(98, Byte), Integer), CType(CType(106, Byte), Integer), CType(CType(115, Byte), Integer))
        Me.BookmarkBtn4.ImageAlign = ContentAlignment.MiddleCenter
        Me.BookmarkBtn4.Location = New Point(159, 0)
        Me.BookmarkBtn4.Margin = New Padding(0)
        Me.BookmarkBtn4.Name = "BookmarkBtn4"
        Me.BookmarkBtn4.SelectedColor1 = Color.OrangeRed
        Me.BookmarkBtn4.SelectedColor2 = Color.Coral
        Me.BookmarkBtn4.SelectedHoverColor1 = Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.BookmarkBtn4.SelectedHoverColor2 = Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.BookmarkBtn4.Size = New Size(53, 50)
        Me.BookmarkBtn4.TabIndex = 565
        Me.ToolTip1.SetToolTip(Me.BookmarkBtn4, "Add selected track to playlist")
        '
        'BookmarkBtn7
        '
        Me.BookmarkBtn7.BackColor1 = Color.FromArgb(CType(CType(87, Byte), Integer), CType(CType(95, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.BookmarkBtn7.BackColor2 = Color.FromArgb(CType(CType(52, Byte), Integer), CType(CType(62, Byte), Integer), CType(CType(69, Byte), Integer))
        Me.BookmarkBtn7.BorderHover = True
        Me.BookmarkBtn7.BorderHoverColor = Color.Black
        Me.BookmarkBtn7.BorderNormal = True
        Me.BookmarkBtn7.BorderNormalColor = Color.Black
        Me.BookmarkBtn7.BorderSelectedColor = Color.Black
        Me.BookmarkBtn7.ClickColor1 = Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(74, Byte), Integer), CType(CType(81, Byte), Integer))
        Me.BookmarkBtn7.ClickColor2 = Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(69, Byte), Integer))
        Me.BookmarkBtn7.Cursor = Cursors.Hand
        Me.BookmarkBtn7.DialogResult = DialogResult.None
        Me.BookmarkBtn7.Dock = DockStyle.Fill
        Me.BookmarkBtn7.Font = New Font("Tahoma", 9.0!, FontStyle.Regular, GraphicsUnit.Point, CType(238, Byte))
        Me.BookmarkBtn7.ForeColor = Color.FromArgb(CType(CType(186, Byte), Integer), CType(CType(197, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.BookmarkBtn7.HoverColor1 = Color.FromArgb(CType(CType(88, Byte), Integer), CType(CType(96, Byte), Integer), CType(CType(103, Byte), Integer))
        Me.BookmarkBtn7.HoverColor2 = Color.FromArgb(CType(CType(98, Byte), Integer), CType(CType(106, Byte), Integer), CType(CType(115, Byte), Integer))
        Me.BookmarkBtn7.ImageAlign = ContentAlignment.MiddleCenter
        Me.BookmarkBtn7.Location = New Point(318, 0)
        Me.BookmarkBtn7.Margin = New Padding(0)
        Me.BookmarkBtn7.Name = "BookmarkBtn7"
        Me.BookmarkBtn7.SelectedColor1 = Color.OrangeRed
        Me.BookmarkBtn7.SelectedColor2 = Color.Coral
        Me.BookmarkBtn7.SelectedHoverColor1 = Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.BookmarkBtn7.SelectedHoverColor2 = Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.BookmarkBtn7.Size = New Size(53, 50)
        Me.BookmarkBtn7.TabIndex = 564
        Me.ToolTip1.SetToolTip(Me.BookmarkBtn7, "Add selected track to playlist")
        '
        'BookmarkBtn2
        '
        Me.BookmarkBtn2.BackColor1 = Color.FromArgb(CType(CType(87, Byte), Integer), CType(CType(95, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.BookmarkBtn2.BackColor2 = Color.FromArgb(CType(CType(52, Byte), Integer), CType(CType(62, Byte), Integer), CType(CType(69, Byte), Integer))
        Me.BookmarkBtn2.BorderHover = True
        Me.BookmarkBtn2.BorderHoverColor = Color.Black
        Me.BookmarkBtn2.BorderNormal = True
        Me.BookmarkBtn2.BorderNormalColor = Color.Black
        Me.BookmarkBtn2.BorderSelectedColor = Color.Black
        Me.BookmarkBtn2.ClickColor1 = Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(74, Byte), Integer), CType(CType(81, Byte), Integer))
        Me.BookmarkBtn2.ClickColor2 = Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(69, Byte), Integer))
        Me.BookmarkBtn2.Cursor = Cursors.Hand
        Me.BookmarkBtn2.DialogResult = DialogResult.None
        Me.BookmarkBtn2.Dock = DockStyle.Fill
        Me.BookmarkBtn2.Font = New Font("Tahoma", 9.0!, FontStyle.Regular, GraphicsUnit.Point, CType(238, Byte))
        Me.BookmarkBtn2.ForeColor = Color.FromArgb(CType(CType(186, Byte), Integer), CType(CType(197, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.BookmarkBtn2.HoverColor1 = Color.FromArgb(CType(CType(88, Byte), Integer), CType(CType(96, Byte), Integer), CType(CType(103, Byte), Integer))
        Me.BookmarkBtn2.HoverColor2 = Color.FromArgb(CType(CType(98, Byte), Integer), CType(CType(106, Byte), Integer), CType(CType(115, Byte), Integer))
        Me.BookmarkBtn2.ImageAlign = ContentAlignment.MiddleCenter
        Me.BookmarkBtn2.Location = New Point(53, 0)
        Me.BookmarkBtn2.Margin = New Padding(0)
        Me.BookmarkBtn2.Name = "BookmarkBtn2"
        Me.BookmarkBtn2.SelectedColor1 = Color.OrangeRed
        Me.BookmarkBtn2.SelectedColor2 = Color.Coral
        Me.BookmarkBtn2.SelectedHoverColor1 = Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.BookmarkBtn2.SelectedHoverColor2 = Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.BookmarkBtn2.Size = New Size(53, 50)
        Me.BookmarkBtn2.TabIndex = 563
        Me.ToolTip1.SetToolTip(Me.BookmarkBtn2, "Add selected track to playlist")
        '
        'tblFilters
        '
        Me.tblFilters.ColumnCount = 3
        Me.tblFilters.ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 8.333402!))
        Me.tblFilters.ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 8.333402!))
        Me.tblFilters.ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 8.333402!))
        Me.tblFilters.ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 8.333402!))
        Me.tblFilters.ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 8.333402!))
        Me.tblFilters.ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 8.333402!))
        Me.tblFilters.ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 8.333402!))
        Me.tblFilters.ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 8.333402!))
        Me.tblFilters.ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 8.333402!))
        Me.tblFilters.ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 8.333402!))
        Me.tblFilters.ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 8.333402!))
        Me.tblFilters.ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 8.332569!))
        Me.tblFilters.Controls.Add(Me.cbCategory, 0, 0)
        Me.tblFilters.Controls.Add(Me.cbSubcategory, 1, 0)
        Me.tblFilters.Controls.Add(Me.cbGenre, 2, 0)
        Me.tblFilters.Dock = DockStyle.Top
        Me.tblFilters.Location = New Point(0, 28)
        Me.tblFilters.Margin = New Padding(0)
        Me.tblFilters.Name = "tblFilters"
        Me.tblFilters.RowCount = 1
        Me.tblFilters.RowStyles.Add(New RowStyle(SizeType.Percent, 100.0!))
        Me.tblFilters.RowStyles.Add(New RowStyle(SizeType.Absolute, 26.0!))
        Me.tblFilters.Size = New Size(657, 26)
        Me.tblFilters.TabIndex = 571
        '
        'cbCategory
        '
        Me.cbCategory.Dock = DockStyle.Fill
        Me.cbCategory.DropDownStyle = ComboBoxStyle.DropDownList
        Me.cbCategory.Font = New Font("Trebuchet MS", 9.75!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        Me.cbCategory.FormattingEnabled = True
        Me.cbCategory.Location = New Point(0, 0)
        Me.cbCategory.Margin = New Padding(0)
        Me.cbCategory.Name = "cbCategory"
        Me.cbCategory.Size = New Size(219, 26)
        Me.cbCategory.TabIndex = 5
        '
        'cbSubcategory
        '
        Me.cbSubcategory.Dock = DockStyle.Fill
        Me.cbSubcategory.DropDownStyle = ComboBoxStyle.DropDownList
        Me.cbSubcategory.Font = New Font("Trebuchet MS", 9.75!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        Me.cbSubcategory.FormattingEnabled = True
        Me.cbSubcategory.Location = New Point(219, 0)
        Me.cbSubcategory.Margin = New Padding(0)
        Me.cbSubcategory.Name = "cbSubcategory"
        Me.cbSubcategory.Size = New Size(219, 26)
        Me.cbSubcategory.TabIndex = 0
        '
        'cbGenre
        '
        Me.cbGenre.Dock = DockStyle.Fill
        Me.cbGenre.DropDownStyle = ComboBoxStyle.DropDownList
        Me.cbGenre.Font = New Font("Trebuchet MS", 9.75!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        Me.cbGenre.FormattingEnabled = True
        Me.cbGenre.Location = New Point(438, 0)
        Me.cbGenre.Margin = New Padding(0)
        Me.cbGenre.Name = "cbGenre"
        Me.cbGenre.Size = New Size(219, 26)
        Me.cbGenre.TabIndex = 7
        '
        'tblMonitorDown
        '
        Me.tblMonitorDown.ColumnCount = 10
        Me.tblMonitorDown.ColumnStyles.Add(New ColumnStyle(SizeType.Absolute, 50.0!))
        Me.tblMonitorDown.ColumnStyles.Add(New ColumnStyle(SizeType.Absolute, 50.0!))
        Me.tblMonitorDown.ColumnStyles.Add(New ColumnStyle(SizeType.Absolute, 50.0!))
        Me.tblMonitorDown.ColumnStyles.Add(New ColumnStyle(SizeType.Absolute, 50.0!))
        Me.tblMonitorDown.ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 100.0!))
        Me.tblMonitorDown.ColumnStyles.Add(New ColumnStyle(SizeType.Absolute, 50.0!))
        Me.tblMonitorDown.ColumnStyles.Add(New ColumnStyle(SizeType.Absolute, 50.0!))
        Me.tblMonitorDown.ColumnStyles.Add(New ColumnStyle(SizeType.Absolute, 50.0!))
        Me.tblMonitorDown.ColumnStyles.Add(New ColumnStyle(SizeType.Absolute, 50.0!))
        Me.tblMonitorDown.ColumnStyles.Add(New ColumnStyle(SizeType.Absolute, 50.0!))
        Me.tblMonitorDown.Controls.Add(Me.butEnd, 6, 0)
        Me.tblMonitorDown.Controls.Add(Me.butStart, 2, 0)
        Me.tblMonitorDown.Controls.Add(Me.butAdd, 0, 0)
        Me.tblMonitorDown.Controls.Add(Me.lbStatus, 4, 0)
        Me.tblMonitorDown.Controls.Add(Me.butNext, 5, 0)
        Me.tblMonitorDown.Controls.Add(Me.butStop, 7, 0)
        Me.tblMonitorDown.Controls.Add(Me.butFFD, 9, 0)
        Me.tblMonitorDown.Controls.Add(Me.butPlay, 8, 0)
        Me.tblMonitorDown.Controls.Add(Me.butSweeper, 1, 0)
        Me.tblMonitorDown.Controls.Add(Me.butPrevious, 3, 0)
        Me.tblMonitorDown.Dock = DockStyle.Bottom
        Me.tblMonitorDown.Location = New Point(0, 513)
        Me.tblMonitorDown.Name = "tblMonitorDown"
        Me.tblMonitorDown.RowCount = 1
        Me.tblMonitorDown.RowStyles.Add(New RowStyle(SizeType.Percent, 100.0!))
        Me.tblMonitorDown.RowStyles.Add(New RowStyle(SizeType.Absolute, 45.0!))
        Me.tblMonitorDown.Size = New Size(657, 45)
        Me.tblMonitorDown.TabIndex = 567
        '
        'butEnd
        '
        Me.butEnd.BackColor1 = Color.FromArgb(CType(CType(87, Byte), Integer), CType(CType(95, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.butEnd.BackColor2 = Color.FromArgb(CType(CType(52, Byte), Integer), CType(CType(62, Byte), Integer), CType(CType(69, Byte), Integer))
        Me.butEnd.BorderHover = True
        Me.butEnd.BorderHoverColor = Color.Black
        Me.butEnd.BorderNormal = True
        Me.butEnd.BorderNormalColor = Color.Black
        Me.butEnd.BorderSelectedColor = Color.Black
        Me.butEnd.ClickColor1 = Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(74, Byte), Integer), CType(CType(81, Byte), Integer))
        Me.butEnd.ClickColor2 = Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(69, Byte), Integer))
        Me.butEnd.Cursor = Cursors.Hand
        Me.butEnd.DialogResult = DialogResult.None
        Me.butEnd.Dock = DockStyle.Fill
        Me.butEnd.Font = New Font("Tahoma", 9.0!, FontStyle.Regular, GraphicsUnit.Point, CType(238, Byte))
        Me.butEnd.ForeColor = Color.FromArgb(CType(CType(186, Byte), Integer), CType(CType(197, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.butEnd.HoverColor1 = Color.FromArgb(CType(CType(88, Byte), Integer), CType(CType(96, Byte), Integer), CType(CType(103, Byte), Integer))
        Me.butEnd.HoverColor2 = Color.FromArgb(CType(CType(98, Byte), Integer), CType(CType(106, Byte), Integer), CType(CType(115, Byte), Integer))
        Me.butEnd.Image = CType(resources.GetObject("butEnd.Image"), Image)
        Me.butEnd.ImageAlign = ContentAlignment.MiddleCenter
        Me.butEnd.Location = New Point(457, 0)
        Me.butEnd.Margin = New Padding(0)
        Me.butEnd.Name = "butEnd"
        Me.butEnd.SelectedColor1 = Color.OrangeRed
        Me.butEnd.SelectedColor2 = Color.Coral
        Me.butEnd.SelectedHoverColor1 = Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.butEnd.SelectedHoverColor2 = Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.butEnd.Size = New Size(50, 45)
        Me.butEnd.TabIndex = 568
        Me.ToolTip1.SetToolTip(Me.butEnd, "Last page")
        '
        'butStart
        '
        Me.butStart.BackColor1 = Color.FromArgb(CType(CType(87, Byte), Integer), CType(CType(95, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.butStart.BackColor2 = Color.FromArgb(CType(CType(52, Byte), Integer), CType(CType(62, Byte), Integer), CType(CType(69, Byte), Integer))
        Me.butStart.BorderHover = True
        Me.butStart.BorderHoverColor = Color.Black
        Me.butStart.BorderNormal = True
        Me.butStart.BorderNormalColor = Color.Black
        Me.butStart.BorderSelectedColor = Color.Black
        Me.butStart.ClickColor1 = Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(74, Byte), Integer), CType(CType(81, Byte), Integer))
        Me.butStart.ClickColor2 = Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(69, Byte), Integer))
        Me.butStart.Cursor = Cursors.Hand
        Me.butStart.DialogResult = DialogResult.None
        Me.butStart.Dock = DockStyle.Fill
        Me.butStart.Font = New Font("Tahoma", 9.0!, FontStyle.Regular, GraphicsUnit.Point, CType(238, Byte))
        Me.butStart.ForeColor = Color.FromArgb(CType(CType(186, Byte), Integer), CType(CType(197, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.butStart.HoverColor1 = Color.FromArgb(CType(CType(88, Byte), Integer), CType(CType(96, Byte), Integer), CType(CType(103, Byte), Integer))
        Me.butStart.HoverColor2 = Color.FromArgb(CType(CType(98, Byte), Integer), CType(CType(106, Byte), Integer), CType(CType(115, Byte), Integer))
        Me.butStart.Image = CType(resources.GetObject("butStart.Image"), Image)
        Me.butStart.ImageAlign = ContentAlignment.MiddleCenter
        Me.butStart.Location = New Point(100, 0)
        Me.butStart.Margin = New Padding(0)
        Me.butStart.Name = "butStart"
        Me.butStart.SelectedColor1 = Color.OrangeRed
        Me.butStart.SelectedColor2 = Color.Coral
        Me.butStart.SelectedHoverColor1 = Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.butStart.SelectedHoverColor2 = Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.butStart.Size = New Size(50, 45)
        Me.butStart.TabIndex = 567
        Me.ToolTip1.SetToolTip(Me.butStart, "Start page")
        '
        'butAdd
        '
        Me.butAdd.BackColor1 = Color.FromArgb(CType(CType(87, Byte), Integer), CType(CType(95, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.butAdd.BackColor2 = Color.FromArgb(CType(CType(52, Byte), Integer), CType(CType(62, Byte), Integer), CType(CType(69, Byte), Integer))
        Me.butAdd.BorderHover = True
        Me.butAdd.BorderHoverColor = Color.Black
        Me.butAdd.BorderNormal = True
        Me.butAdd.BorderNormalColor = Color.Black
        Me.butAdd.BorderSelectedColor = Color.Black
        Me.butAdd.ClickColor1 = Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(74, Byte), Integer), CType(CType(81, Byte), Integer))
        Me.butAdd.ClickColor2 = Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(69, Byte), Integer))
        Me.butAdd.Cursor = Cursors.Hand
        Me.butAdd.DialogResult = DialogResult.None
        Me.butAdd.Dock = DockStyle.Fill
        Me.butAdd.Font = New Font("Tahoma", 9.0!, FontStyle.Regular, GraphicsUnit.Point, CType(238, Byte))
        Me.butAdd.ForeColor = Color.FromArgb(CType(CType(186, Byte), Integer), CType(CType(197, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.butAdd.HoverColor1 = Color.FromArgb(CType(CType(88, Byte), Integer), CType(CType(96, Byte), Integer), CType(CType(103, Byte), Integer))
        Me.butAdd.HoverColor2 = Color.FromArgb(CType(CType(98, Byte), Integer), CType(CType(106, Byte), Integer), CType(CType(115, Byte), Integer))
        Me.butAdd.Image = CType(resources.GetObject("butAdd.Image"), Image)
        Me.butAdd.ImageAlign = ContentAlignment.MiddleCenter
        Me.butAdd.Location = New Point(0, 0)
        Me.butAdd.Margin = New Padding(0)
        Me.butAdd.Name = "butAdd"
        Me.butAdd.SelectedColor1 = Color.OrangeRed
        Me.butAdd.SelectedColor2 = Color.Coral
        Me.butAdd.SelectedHoverColor1 = Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.butAdd.SelectedHoverColor2 = Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.butAdd.Size = New Size(50, 45)
        Me.butAdd.TabIndex = 562
        Me.ToolTip1.SetToolTip(Me.butAdd, "Add selected track to playlist")
        '
        'lbStatus
        '
        Me.lbStatus.AutoEllipsis = True
        Me.lbStatus.BackColor = Color.Transparent
        Me.lbStatus.Dock = DockStyle.Fill
        Me.lbStatus.Font = New Font("Tahoma", 8.25!, FontStyle.Regular, GraphicsUnit.Point, CType(238, Byte))
        Me.lbStatus.ForeColor = Color.White
        Me.lbStatus.Location = New Point(200, 0)
        Me.lbStatus.Margin = New Padding(0)
        Me.lbStatus.Name = "lbStatus"
        Me.lbStatus.Size = New Size(207, 45)
        Me.lbStatus.TabIndex = 560
        Me.lbStatus.Tag = "Search"
        Me.lbStatus.TextAlign = ContentAlignment.MiddleCenter
        Me.lbStatus.UseMnemonic = False
        '
        'butNext
        '
        Me.butNext.BackColor1 = Color.FromArgb(CType(CType(87, Byte), Integer), CType(CType(95, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.butNext.BackColor2 = Color.FromArgb(CType(CType(52, Byte), Integer), CType(CType(62, Byte), Integer), CType(CType(69, Byte), Integer))
        Me.butNext.BorderHover = True
        Me.butNext.BorderHoverColor = Color.Black
        Me.butNext.BorderNormal = True
        Me.butNext.BorderNormalColor = Color.Black
        Me.butNext.BorderSelectedColor = Color.Black
        Me.butNext.ClickColor1 = Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(74, Byte), Integer), CType(CType(81, Byte), Integer))
        Me.butNext.ClickColor2 = Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(69, Byte), Integer))
        Me.butNext.Cursor = Cursors.Hand
        Me.butNext.DialogResult = DialogResult.None
        Me.butNext.Dock = DockStyle.Fill
        Me.butNext.Font = New Font("Tahoma", 9.0!, FontStyle.Regular, GraphicsUnit.Point, CType(238, Byte))
        Me.butNext.ForeColor = Color.FromArgb(CType(CType(186, Byte), Integer), CType(CType(197, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.butNext.HoverColor1 = Color.FromArgb(CType(CType(88, Byte), Integer), CType(CType(96, Byte), Integer), CType(CType(103, Byte), Integer))
        Me.butNext.HoverColor2 = Color.FromArgb(CType(CType(98, Byte), Integer), CType(CType(106, Byte), Integer), CType(CType(115, Byte), Integer))
        Me.butNext.Image = CType(resources.GetObject("butNext.Image"), Image)
        Me.butNext.ImageAlign = ContentAlignment.MiddleCenter
        Me.butNext.Location = New Point(407, 0)
        Me.butNext.Margin = New Padding(0)
        Me.butNext.Name = "butNext"
        Me.butNext.SelectedColor1 = Color.OrangeRed
        Me.butNext.SelectedColor2 = Color.Coral
        Me.butNext.SelectedHoverColor1 = Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.butNext.SelectedHoverColor2 = Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.butNext.Size = New Size(50, 45)
        Me.butNext.TabIndex = 561
        Me.ToolTip1.SetToolTip(Me.butNext, "Next page")
        '
        'butStop
        '
        Me.butStop.BackColor1 = Color.FromArgb(CType(CType(87, Byte), Integer), CType(CType(95, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.butStop.BackColor2 = Color.FromArgb(CType(CType(52, Byte), Integer), CType(CType(62, Byte), Integer), CType(CType(69, Byte), Integer))
        Me.butStop.BorderHover = True
        Me.butStop.BorderHoverColor = Color.Black
        Me.butStop.BorderNormal = True
        Me.butStop.BorderNormalColor = Color.Black
        Me.butStop.BorderSelectedColor = Color.Black
        Me.butStop.ClickColor1 = Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(74, Byte), Integer), CType(CType(81, Byte), Integer))
        Me.butStop.ClickColor2 = Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(69, Byte), Integer))
        Me.butStop.Cursor = Cursors.Hand
        Me.butStop.DialogResult = DialogResult.None
        Me.butStop.Dock = DockStyle.Fill
        Me.butStop.Font = New Font("Tahoma", 9.0!, FontStyle.Regular, GraphicsUnit.Point, CType(238, Byte))
        Me.butStop.ForeColor = Color.FromArgb(CType(CType(186, Byte), Integer), CType(CType(197, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.butStop.HoverColor1 = Color.FromArgb(CType(CType(88, Byte), Integer), CType(CType(96, Byte), Integer), CType(CType(103, Byte), Integer))
        Me.butStop.HoverColor2 = Color.FromArgb(CType(CType(98, Byte), Integer), CType(CType(106, Byte), Integer), CType(CType(115, Byte), Integer))
        Me.butStop.Image = CType(resources.GetObject("butStop.Image"), Image)
        Me.butStop.ImageAlign = ContentAlignment.MiddleCenter
        Me.butStop.Location = New Point(507, 0)
        Me.butStop.Margin = New Padding(0)
        Me.butStop.Name = "butStop"
        Me.butStop.SelectedColor1 = Color.OrangeRed
        Me.butStop.SelectedColor2 = Color.Coral
        Me.butStop.SelectedHoverColor1 = Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.butStop.SelectedHoverColor2 = Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.butStop.Size = New Size(50, 45)
        Me.butStop.TabIndex = 564
        Me.ToolTip1.SetToolTip(Me.butStop, "Stop monitor player")
        '
        'butFFD
        '
        Me.butFFD.BackColor1 = Color.FromArgb(CType(CType(87, Byte), Integer), CType(CType(95, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.butFFD.BackColor2 = Color.FromArgb(CType(CType(52, Byte), Integer), CType(CType(62, Byte), Integer), CType(CType(69, Byte), Integer))
        Me.butFFD.BorderHover = True
        Me.butFFD.BorderHoverColor = Color.Black
        Me.butFFD.BorderNormal = True
        Me.butFFD.BorderNormalColor = Color.Black
        Me.butFFD.BorderSelectedColor = Color.Black
        Me.butFFD.ClickColor1 = Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(74, Byte), Integer), CType(CType(81, Byte), Integer))
        Me.butFFD.ClickColor2 = Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(69, Byte), Integer))
        Me.butFFD.Cursor = Cursors.Hand
        Me.butFFD.DialogResult = DialogResult.None
        Me.butFFD.Dock = DockStyle.Fill
        Me.butFFD.Font = New Font("Tahoma", 9.0!, FontStyle.Regular, GraphicsUnit.Point, CType(238, Byte))
        Me.butFFD.ForeColor = Color.FromArgb(CType(CType(186, Byte), Integer), CType(CType(197, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.butFFD.HoverColor1 = Color.FromArgb(CType(CType(88, Byte), Integer), CType(CType(96, Byte), Integer), CType(CType(103, Byte), Integer))
        Me.butFFD.HoverColor2 = Color.FromArgb(CType(CType(98, Byte), Integer), CType(CType(106, Byte), Integer), CType(CType(115, Byte), Integer))
        Me.butFFD.Image = CType(resources.GetObject("butFFD.Image"), Image)
        Me.butFFD.ImageAlign = ContentAlignment.MiddleCenter
        Me.butFFD.Location = New Point(607, 0)
        Me.butFFD.Margin = New Padding(0)
        Me.butFFD.Name = "butFFD"
        Me.butFFD.SelectedColor1 = Color.OrangeRed
        Me.butFFD.SelectedColor2 = Color.Coral
        Me.butFFD.SelectedHoverColor1 = Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.butFFD.SelectedHoverColor2 = Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.butFFD.Size = New Size(50, 45)
        Me.butFFD.TabIndex = 565
        Me.ToolTip1.SetToolTip(Me.butFFD, "Forward 10 seconds monitor player")
        '
        'butPlay
        '
        Me.butPlay.BackColor1 = Color.FromArgb(CType(CType(87, Byte), Integer), CType(CType(95, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.butPlay.BackColor2 = Color.FromArgb(CType(CType(52, Byte), Integer), CType(CType(62, Byte), Integer), CType(CType(69, Byte), Integer))
        Me.butPlay.BorderHover = True
        Me.butPlay.BorderHoverColor = Color.Black
        Me.butPlay.BorderNormal = True
        Me.butPlay.BorderNormalColor = Color.Black
        Me.butPlay.BorderSelectedColor = Color.Black
        Me.butPlay.ClickColor1 = Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(74, Byte), Integer), CType(CType(81, Byte), Integer))
        Me.butPlay.ClickColor2 = Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(69, Byte), Integer))
        Me.butPlay.Cursor = Cursors.Hand
        Me.butPlay.DialogResult = DialogResult.None
        Me.butPlay.Dock = DockStyle.Fill
        Me.butPlay.Font = New Font("Tahoma", 9.0!, FontStyle.Regular, GraphicsUnit.Point, CType(238, Byte))
        Me.butPlay.ForeColor = Color.FromArgb(CType(CType(186, Byte), Integer), CType(CType(197, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.butPlay.HoverColor1 = Color.FromArgb(CType(CType(88, Byte), Integer), CType(CType(96, Byte), Integer), CType(CType(103, Byte), Integer))
        Me.butPlay.HoverColor2 = Color.FromArgb(CType(CType(98, Byte), Integer), CType(CType(106, Byte), Integer), CType(CType(115, Byte), Integer))
        Me.butPlay.Image = CType(resources.GetObject("butPlay.Image"), Image)
        Me.butPlay.ImageAlign = ContentAlignment.MiddleCenter
        Me.butPlay.Location = New Point(557, 0)
        Me.butPlay.Margin = New Padding(0)
        Me.butPlay.Name = "butPlay"
        Me.butPlay.SelectedColor1 = Color.OrangeRed
        Me.butPlay.SelectedColor2 = Color.Coral
        Me.butPlay.SelectedHoverColor1 = Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.butPlay.SelectedHoverColor2 = Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.butPlay.Size = New Size(50, 45)
        Me.butPlay.TabIndex = 563
        Me.ToolTip1.SetToolTip(Me.butPlay, "Start monitor player")
        '
        'butSweeper
        '
        Me.butSweeper.BackColor1 = Color.FromArgb(CType(CType(87, Byte), Integer), CType(CType(95, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.butSweeper.BackColor2 = Color.FromArgb(CType(CType(52, Byte), Integer), CType(CType(62, Byte), Integer), CType(CType(69, Byte), Integer))
        Me.butSweeper.BorderHover = True
        Me.butSweeper.BorderHoverColor = Color.Black
        Me.butSweeper.BorderNormal = True
        Me.butSweeper.BorderNormalColor = Color.Black
        Me.butSweeper.BorderSelectedColor = Color.Black
        Me.butSweeper.ButtonType = garraVan.Evritec.Forms.Controls.HoverGradientButton.HoverButtonType.Img
        Me.butSweeper.ClickColor1 = Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(74, Byte), Integer), CType(CType(81, Byte), Integer))
        Me.butSweeper.ClickColor2 = Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(69, Byte), Integer))
        Me.butSweeper.Cursor = Cursors.Hand
        Me.butSweeper.DialogResult = DialogResult.None
        Me.butSweeper.Dock = DockStyle.Fill
        Me.butSweeper.Font = New Font("Tahoma", 9.0!, FontStyle.Regular, GraphicsUnit.Point, CType(238, Byte))
        Me.butSweeper.ForeColor = Color.FromArgb(CType(CType(186, Byte), Integer), CType(CType(197, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.butSweeper.HoverColor1 = Color.FromArgb(CType(CType(88, Byte), Integer), CType(CType(96, Byte), Integer), CType(CType(103, Byte), Integer))
        Me.butSweeper.HoverColor2 = Color.FromArgb(CType(CType(98, Byte), Integer), CType(CType(106, Byte), Integer), CType(CType(115, Byte), Integer))
        Me.butSweeper.Image = CType(resources.GetObject("butSweeper.Image"), Image)
        Me.butSweeper.ImageAlign = ContentAlignment.MiddleCenter
        Me.butSweeper.Location = New Point(50, 0)
        Me.butSweeper.Margin = New Padding(0)
        Me.butSweeper.Name = "butSweeper"
        Me.butSweeper.SelectedColor1 = Color.OrangeRed
        Me.butSweeper.SelectedColor2 = Color.Coral
        Me.butSweeper.SelectedHoverColor1 = Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.butSweeper.SelectedHoverColor2 = Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.butSweeper.Size = New Size(50, 45)
        Me.butSweeper.TabIndex = 566
        Me.ToolTip1.SetToolTip(Me.butSweeper, "Add selected track to playlist with a sweeper")
        '
        'butPrevious
        '
        Me.butPrevious.BackColor1 = Color.FromArgb(CType(CType(87, Byte), Integer), CType(CType(95, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.butPrevious.BackColor2 = Color.FromArgb(CType(CType(52, Byte), Integer), CType(CType(62, Byte), Integer), CType(CType(69, Byte), Integer))
        Me.butPrevious.BorderHover = True
        Me.butPrevious.BorderHoverColor = Color.Black
        Me.butPrevious.BorderNormal = True
        Me.butPrevious.BorderNormalColor = Color.Black
        Me.butPrevious.BorderSelectedColor = Color.Black
        Me.butPrevious.ClickColor1 = Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(74, Byte), Integer), CType(CType(81, Byte), Integer))
        Me.butPrevious.ClickColor2 = Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(69, Byte), Integer))
        Me.butPrevious.Cursor = Cursors.Hand
        Me.butPrevious.DialogResult = DialogResult.None
        Me.butPrevious.Dock = DockStyle.Fill
        Me.butPrevious.Font = New Font("Tahoma", 9.0!, FontStyle.Regular, GraphicsUnit.Point, CType(238, Byte))
        Me.butPrevious.ForeColor = Color.FromArgb(CType(CType(186, Byte), Integer), CType(CType(197, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.butPrevious.HoverColor1 = Color.FromArgb(CType(CType(88, Byte), Integer), CType(CType(96, Byte), Integer), CType(CType(103, Byte), Integer))
        Me.butPrevious.HoverColor2 = Color.FromArgb(CType(CType(98, Byte), Integer), CType(CType(106, Byte), Integer), CType(CType(115, Byte), Integer))
        Me.butPrevious.Image = CType(resources.GetObject("butPrevious.Image"), Image)
        Me.butPrevious.ImageAlign = ContentAlignment.MiddleCenter
        Me.butPrevious.Location = New Point(150, 0)
        Me.butPrevious.Margin = New Padding(0)
        Me.butPrevious.Name = "butPrevious"
        Me.butPrevious.SelectedColor1 = Color.OrangeRed
        Me.butPrevious.SelectedColor2 = Color.Coral
        Me.butPrevious.SelectedHoverColor1 = Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.butPrevious.SelectedHoverColor2 = Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.butPrevious.Size = New Size(50, 45)
        Me.butPrevious.TabIndex = 460
        Me.ToolTip1.SetToolTip(Me.butPrevious, "Previous page")
        '
        'tblSearch
        '
        Me.tblSearch.BackColor = Color.Transparent
        Me.tblSearch.ColumnCount = 3
        Me.tblSearch.ColumnStyles.Add(New ColumnStyle(SizeType.Absolute, 25.0!))
        Me.tblSearch.ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 100.0!))
        Me.tblSearch.ColumnStyles.Add(New ColumnStyle(SizeType.Absolute, 25.0!))
        Me.tblSearch.Controls.Add(Me.lbSearchIcon, 2, 0)
        Me.tblSearch.Controls.Add(Me.butSearchReset, 0, 0)
        Me.tblSearch.Controls.Add(Me.txSearch, 1, 0)
        Me.tblSearch.Dock = DockStyle.Top
        Me.tblSearch.Location = New Point(0, 0)
        Me.tblSearch.Margin = New Padding(0)
        Me.tblSearch.Name = "tblSearch"
        Me.tblSearch.RowCount = 1
        Me.tblSearch.RowStyles.Add(New RowStyle(SizeType.Percent, 100.0!))
        Me.tblSearch.Size = New Size(657, 28)
        Me.tblSearch.TabIndex = 570
        '
        'lbSearchIcon
        '
        Me.lbSearchIcon.BackColor = Color.Transparent
        Me.lbSearchIcon.Dock = DockStyle.Fill
        Me.lbSearchIcon.FlatStyle = FlatStyle.Flat
        Me.lbSearchIcon.ForeColor = Color.Transparent
        Me.lbSearchIcon.Image = CType(resources.GetObject("lbSearchIcon.Image"), Image)
        Me.lbSearchIcon.Location = New Point(635, 0)
        Me.lbSearchIcon.Name = "lbSearchIcon"
        Me.lbSearchIcon.Size = New Size(19, 28)
        Me.lbSearchIcon.TabIndex = 569
        Me.lbSearchIcon.UseMnemonic = False
        '
        'butSearchReset
        '
        Me.butSearchReset.BackColor = Color.Transparent
        Me.butSearchReset.Cursor = Cursors.Hand
        Me.butSearchReset.Dock = DockStyle.Fill
        Me.butSearchReset.FlatAppearance.BorderColor = Color.Black
        Me.butSearchReset.FlatAppearance.BorderSize = 0
        Me.butSearchReset.FlatStyle = FlatStyle.Flat
        Me.butSearchReset.ForeColor = Color.Transparent
        Me.butSearchReset.Image = CType(resources.GetObject("butSearchReset.Image"), Image)
        Me.butSearchReset.Location = New Point(3, 3)
        Me.butSearchReset.Name = "butSearchReset"
        Me.butSearchReset.Size = New Size(19, 22)
        Me.butSearchReset.TabIndex = 568
        Me.ToolTip1.SetToolTip(Me.butSearchReset, "Clear text from searchbox")
        Me.butSearchReset.UseVisualStyleBackColor = False
        '
        'txSearch
        '
        Me.txSearch.BorderStyle = BorderStyle.None
        Me.txSearch.Dock = DockStyle.Fill
        Me.txSearch.Font = New Font("Microsoft Sans Serif", 18.0!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        Me.txSearch.ForeColor = Color.White
        Me.txSearch.Location = New Point(25, 0)
        Me.txSearch.Margin = New Padding(0)
        Me.txSearch.MaxLength = 250
        Me.txSearch.Name = "txSearch"
        Me.txSearch.Size = New Size(607, 28)
        Me.txSearch.TabIndex = 5
        Me.txSearch.TextAlign = HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txSearch, "Enter search term")
        '
        'SearchContextMenu
        '
        Me.SearchContextMenu.Items.AddRange(New ToolStripItem() {Me.PlayNextToolStripMenuItem, Me.tlStripAddtoPlaylist, Me.AddToRequestsQueueToolStripMenuItem, Me.ToolStripSeparator2, Me.tlStripEditTrack, Me.tlStripEditCue, Me.ToolStripSeparator1, Me.tlStripDisableTrack, Me.tlStripDeleteTrack})
        Me.SearchContextMenu.Name = "SearchContextMenu"
        Me.SearchContextMenu.Size = New Size(199, 170)
        '
        'PlayNextToolStripMenuItem
        '
        Me.PlayNextToolStripMenuItem.Name = "PlayNextToolStripMenuItem"
        Me.PlayNextToolStripMenuItem.Size = New Size(198, 22)
        Me.PlayNextToolStripMenuItem.Text = "Play Next"
        '
        'tlStripAddtoPlaylist
        '
        Me.tlStripAddtoPlaylist.Name = "tlStripAddtoPlaylist"
        Me.tlStripAddtoPlaylist.Size = New Size(198, 22)
        Me.tlStripAddtoPlaylist.Text = "Add to Playlist"
        '
        'AddToRequestsQueueToolStripMenuItem
        '
        Me.AddToRequestsQueueToolStripMenuItem.Name = "AddToRequestsQueueToolStripMenuItem"
        Me.AddToRequestsQueueToolStripMenuItem.Size = New Size(198, 22)
        Me.AddToRequestsQueueToolStripMenuItem.Text = "Add to Requests Queue"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New Size(195, 6)
        '
        'tlStripEditTrack
        '
        Me.tlStripEditTrack.Name = "tlStripEditTrack"
        Me.tlStripEditTrack.Size = New Size(198, 22)
        Me.tlStripEditTrack.Text = "Edit Track"
        '
        'tlStripEditCue
        '
        Me.tlStripEditCue.Name = "tlStripEditCue"
        Me.tlStripEditCue.Size = New Size(198, 22)
        Me.tlStripEditCue.Text = "Edit CUE"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New Size(195, 6)
        '
        'tlStripDisableTrack
        '
        Me.tlStripDisableTrack.Name = "tlStripDisableTrack"
        Me.tlStripDisableTrack.Size = New Size(198, 22)
        Me.tlStripDisableTrack.Text = "Disable Track"
        '
        'tlStripDeleteTrack
        '
        Me.tlStripDeleteTrack.Name = "tlStripDeleteTrack"
        Me.tlStripDeleteTrack.Size = New Size(198, 22)
        Me.tlStripDeleteTrack.Text = "Delete Track"
        '
        'BackgroundWorker1
        '
        Me.BackgroundWorker1.WorkerReportsProgress = True
        Me.BackgroundWorker1.WorkerSupportsCancellation = True
        '
        'Timer1
        '
        Me.Timer1.Interval = 300
        '
        'SearchControl
        '
        Me.AutoScaleDimensions = New SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = AutoScaleMode.Font
        Me.Controls.Add(Me.panelSearch)
        Me.Name = "SearchControl"
        Me.Size = New Size(657, 558)
        Me.panelSearch.ResumeLayout(False)
        Me.SplitFilters.Panel1.ResumeLayout(False)
        Me.SplitFilters.Panel2.ResumeLayout(False)
        CType(Me.SplitFilters, ComponentModel.ISupportInitialize).EndInit()
        Me.SplitFilters.ResumeLayout(False)
        Me.treeContextMenu.ResumeLayout(False)
        CType(Me.dtSearch, ComponentModel.ISupportInitialize).EndInit()
        Me.PanelBookmarks.ResumeLayout(False)
        Me.TblBookmarks.ResumeLayout(False)
        Me.tblFilters.ResumeLayout(False)
        Me.tblMonitorDown.ResumeLayout(False)
        Me.tblSearch.ResumeLayout(False)
        Me.tblSearch.PerformLayout()
        Me.SearchContextMenu.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
