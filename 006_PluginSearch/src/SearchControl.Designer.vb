Partial Class SearchControl
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle14 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(SearchControl))
        Me.panelSearch = New System.Windows.Forms.Panel()
        Me.SplitFilters = New System.Windows.Forms.SplitContainer()
        Me.treeFilter = New Plugin_Search.SearchControl.NewTreeView()
        Me.treeContextMenu = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.RefreshFiltersToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.dtSearch = New System.Windows.Forms.DataGridView()
        Me.tblFilters = New System.Windows.Forms.TableLayoutPanel()
        Me.cbCategory = New System.Windows.Forms.ComboBox()
        Me.cbSubcategory = New System.Windows.Forms.ComboBox()
        Me.cbGenre = New System.Windows.Forms.ComboBox()
        Me.tblMonitorDown = New System.Windows.Forms.TableLayoutPanel()
        Me.butEnd = New garraVan.Evritec.Forms.Controls.HoverGradientButton()
        Me.butStart = New garraVan.Evritec.Forms.Controls.HoverGradientButton()
        Me.butAdd = New garraVan.Evritec.Forms.Controls.HoverGradientButton()
        Me.lbStatus = New System.Windows.Forms.Label()
        Me.butNext = New garraVan.Evritec.Forms.Controls.HoverGradientButton()
        Me.butStop = New garraVan.Evritec.Forms.Controls.HoverGradientButton()
        Me.butFFD = New garraVan.Evritec.Forms.Controls.HoverGradientButton()
        Me.butPlay = New garraVan.Evritec.Forms.Controls.HoverGradientButton()
        Me.butSweeper = New garraVan.Evritec.Forms.Controls.HoverGradientButton()
        Me.butPrevious = New garraVan.Evritec.Forms.Controls.HoverGradientButton()
        Me.tblSearch = New System.Windows.Forms.TableLayoutPanel()
        Me.lbSearchIcon = New System.Windows.Forms.Label()
        Me.butSearchReset = New System.Windows.Forms.Button()
        Me.txSearch = New System.Windows.Forms.TextBox()
        Me.SearchContextMenu = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.tlStripAddtoPlaylist = New System.Windows.Forms.ToolStripMenuItem()
        Me.PlayNextToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AddToRequestsQueueToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.tlStripEditTrack = New System.Windows.Forms.ToolStripMenuItem()
        Me.tlStripEditCue = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.tlStripDisableTrack = New System.Windows.Forms.ToolStripMenuItem()
        Me.tlStripDeleteTrack = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.BackgroundWorker1 = New System.ComponentModel.BackgroundWorker()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.panelSearch.SuspendLayout()
        CType(Me.SplitFilters, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitFilters.Panel1.SuspendLayout()
        Me.SplitFilters.Panel2.SuspendLayout()
        Me.SplitFilters.SuspendLayout()
        Me.treeContextMenu.SuspendLayout()
        CType(Me.dtSearch, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tblFilters.SuspendLayout()
        Me.tblMonitorDown.SuspendLayout()
        Me.tblSearch.SuspendLayout()
        Me.SearchContextMenu.SuspendLayout()
        Me.SuspendLayout()
        '
        'panelSearch
        '
        Me.panelSearch.BackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(41, Byte), Integer), CType(CType(47, Byte), Integer))
        Me.panelSearch.Controls.Add(Me.SplitFilters)
        Me.panelSearch.Controls.Add(Me.tblFilters)
        Me.panelSearch.Controls.Add(Me.tblMonitorDown)
        Me.panelSearch.Controls.Add(Me.tblSearch)
        Me.panelSearch.Dock = System.Windows.Forms.DockStyle.Fill
        Me.panelSearch.Location = New System.Drawing.Point(0, 0)
        Me.panelSearch.Name = "panelSearch"
        Me.panelSearch.Size = New System.Drawing.Size(657, 558)
        Me.panelSearch.TabIndex = 1
        Me.panelSearch.Tag = "Search"
        '
        'SplitFilters
        '
        Me.SplitFilters.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitFilters.FixedPanel = System.Windows.Forms.FixedPanel.Panel1
        Me.SplitFilters.Location = New System.Drawing.Point(0, 54)
        Me.SplitFilters.Margin = New System.Windows.Forms.Padding(0)
        Me.SplitFilters.Name = "SplitFilters"
        '
        'SplitFilters.Panel1
        '
        Me.SplitFilters.Panel1.Controls.Add(Me.treeFilter)
        '
        'SplitFilters.Panel2
        '
        Me.SplitFilters.Panel2.Controls.Add(Me.dtSearch)
        Me.SplitFilters.Size = New System.Drawing.Size(657, 459)
        Me.SplitFilters.SplitterDistance = 225
        Me.SplitFilters.SplitterWidth = 5
        Me.SplitFilters.TabIndex = 572
        '
        'treeFilter
        '
        Me.treeFilter.BackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(38, Byte), Integer), CType(CType(44, Byte), Integer))
        Me.treeFilter.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.treeFilter.CheckBoxes = True
        Me.treeFilter.ContextMenuStrip = Me.treeContextMenu
        Me.treeFilter.Cursor = System.Windows.Forms.Cursors.Hand
        Me.treeFilter.Dock = System.Windows.Forms.DockStyle.Fill
        Me.treeFilter.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me.treeFilter.ForeColor = System.Drawing.Color.White
        Me.treeFilter.FullRowSelect = True
        Me.treeFilter.HideSelection = False
        Me.treeFilter.HotTracking = True
        Me.treeFilter.Location = New System.Drawing.Point(0, 0)
        Me.treeFilter.Margin = New System.Windows.Forms.Padding(0)
        Me.treeFilter.Name = "treeFilter"
        Me.treeFilter.Size = New System.Drawing.Size(225, 459)
        Me.treeFilter.TabIndex = 0
        Me.ToolTip1.SetToolTip(Me.treeFilter, "Advanced Filters")
        '
        'treeContextMenu
        '
        Me.treeContextMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.RefreshFiltersToolStripMenuItem})
        Me.treeContextMenu.Name = "treeContextMenu"
        Me.treeContextMenu.Size = New System.Drawing.Size(148, 26)
        '
        'RefreshFiltersToolStripMenuItem
        '
        Me.RefreshFiltersToolStripMenuItem.Name = "RefreshFiltersToolStripMenuItem"
        Me.RefreshFiltersToolStripMenuItem.Size = New System.Drawing.Size(147, 22)
        Me.RefreshFiltersToolStripMenuItem.Text = "Refresh Filters"
        '
        'dtSearch
        '
        Me.dtSearch.AllowDrop = True
        Me.dtSearch.AllowUserToAddRows = False
        Me.dtSearch.AllowUserToDeleteRows = False
        Me.dtSearch.AllowUserToOrderColumns = True
        Me.dtSearch.AllowUserToResizeRows = False
        Me.dtSearch.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.dtSearch.BackgroundColor = System.Drawing.Color.White
        Me.dtSearch.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.dtSearch.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.SingleHorizontal
        Me.dtSearch.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle13.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle13.BackColor = System.Drawing.Color.SlateGray
        DataGridViewCellStyle13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        DataGridViewCellStyle13.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle13.Padding = New System.Windows.Forms.Padding(3)
        DataGridViewCellStyle13.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle13.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        Me.dtSearch.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle13
        Me.dtSearch.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        DataGridViewCellStyle14.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle14.BackColor = System.Drawing.Color.FromArgb(CType(CType(60, Byte), Integer), CType(CType(68, Byte), Integer), CType(CType(73, Byte), Integer))
        DataGridViewCellStyle14.Font = New System.Drawing.Font("Trebuchet MS", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle14.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle14.SelectionBackColor = System.Drawing.Color.DarkOliveGreen
        DataGridViewCellStyle14.SelectionForeColor = System.Drawing.Color.White
        DataGridViewCellStyle14.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dtSearch.DefaultCellStyle = DataGridViewCellStyle14
        Me.dtSearch.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dtSearch.EnableHeadersVisualStyles = False
        Me.dtSearch.GridColor = System.Drawing.Color.Black
        Me.dtSearch.Location = New System.Drawing.Point(0, 0)
        Me.dtSearch.Margin = New System.Windows.Forms.Padding(0)
        Me.dtSearch.Name = "dtSearch"
        Me.dtSearch.RowHeadersVisible = False
        Me.dtSearch.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.dtSearch.RowTemplate.Height = 30
        Me.dtSearch.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dtSearch.ShowCellErrors = False
        Me.dtSearch.ShowEditingIcon = False
        Me.dtSearch.ShowRowErrors = False
        Me.dtSearch.Size = New System.Drawing.Size(427, 459)
        Me.dtSearch.TabIndex = 3
        Me.dtSearch.Tag = ""
        Me.ToolTip1.SetToolTip(Me.dtSearch, "Search results")
        '
        'tblFilters
        '
        Me.tblFilters.ColumnCount = 3
        Me.tblFilters.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 8.333402!))
        Me.tblFilters.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 8.333402!))
        Me.tblFilters.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 8.333402!))
        Me.tblFilters.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 8.333402!))
        Me.tblFilters.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 8.333402!))
        Me.tblFilters.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 8.333402!))
        Me.tblFilters.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 8.333402!))
        Me.tblFilters.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 8.333402!))
        Me.tblFilters.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 8.333402!))
        Me.tblFilters.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 8.333402!))
        Me.tblFilters.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 8.333402!))
        Me.tblFilters.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 8.332569!))
        Me.tblFilters.Controls.Add(Me.cbCategory, 0, 0)
        Me.tblFilters.Controls.Add(Me.cbSubcategory, 1, 0)
        Me.tblFilters.Controls.Add(Me.cbGenre, 2, 0)
        Me.tblFilters.Dock = System.Windows.Forms.DockStyle.Top
        Me.tblFilters.Location = New System.Drawing.Point(0, 28)
        Me.tblFilters.Margin = New System.Windows.Forms.Padding(0)
        Me.tblFilters.Name = "tblFilters"
        Me.tblFilters.RowCount = 1
        Me.tblFilters.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tblFilters.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.tblFilters.Size = New System.Drawing.Size(657, 26)
        Me.tblFilters.TabIndex = 571
        '
        'cbCategory
        '
        Me.cbCategory.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cbCategory.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbCategory.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbCategory.FormattingEnabled = True
        Me.cbCategory.Location = New System.Drawing.Point(0, 0)
        Me.cbCategory.Margin = New System.Windows.Forms.Padding(0)
        Me.cbCategory.Name = "cbCategory"
        Me.cbCategory.Size = New System.Drawing.Size(219, 26)
        Me.cbCategory.TabIndex = 5
        '
        'cbSubcategory
        '
        Me.cbSubcategory.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cbSubcategory.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbSubcategory.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbSubcategory.FormattingEnabled = True
        Me.cbSubcategory.Location = New System.Drawing.Point(219, 0)
        Me.cbSubcategory.Margin = New System.Windows.Forms.Padding(0)
        Me.cbSubcategory.Name = "cbSubcategory"
        Me.cbSubcategory.Size = New System.Drawing.Size(219, 26)
        Me.cbSubcategory.TabIndex = 0
        '
        'cbGenre
        '
        Me.cbGenre.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cbGenre.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbGenre.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbGenre.FormattingEnabled = True
        Me.cbGenre.Location = New System.Drawing.Point(438, 0)
        Me.cbGenre.Margin = New System.Windows.Forms.Padding(0)
        Me.cbGenre.Name = "cbGenre"
        Me.cbGenre.Size = New System.Drawing.Size(219, 26)
        Me.cbGenre.TabIndex = 7
        '
        'tblMonitorDown
        '
        Me.tblMonitorDown.ColumnCount = 10
        Me.tblMonitorDown.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 50.0!))
        Me.tblMonitorDown.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 50.0!))
        Me.tblMonitorDown.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 50.0!))
        Me.tblMonitorDown.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 50.0!))
        Me.tblMonitorDown.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tblMonitorDown.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 50.0!))
        Me.tblMonitorDown.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 50.0!))
        Me.tblMonitorDown.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 50.0!))
        Me.tblMonitorDown.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 50.0!))
        Me.tblMonitorDown.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 50.0!))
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
        Me.tblMonitorDown.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.tblMonitorDown.Location = New System.Drawing.Point(0, 513)
        Me.tblMonitorDown.Name = "tblMonitorDown"
        Me.tblMonitorDown.RowCount = 1
        Me.tblMonitorDown.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tblMonitorDown.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 45.0!))
        Me.tblMonitorDown.Size = New System.Drawing.Size(657, 45)
        Me.tblMonitorDown.TabIndex = 567
        '
        'butEnd
        '
        Me.butEnd.BackColor1 = System.Drawing.Color.FromArgb(CType(CType(87, Byte), Integer), CType(CType(95, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.butEnd.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(52, Byte), Integer), CType(CType(62, Byte), Integer), CType(CType(69, Byte), Integer))
        Me.butEnd.BorderHover = True
        Me.butEnd.BorderHoverColor = System.Drawing.Color.Black
        Me.butEnd.BorderNormal = True
        Me.butEnd.BorderNormalColor = System.Drawing.Color.Black
        Me.butEnd.BorderSelectedColor = System.Drawing.Color.Black
        Me.butEnd.ClickColor1 = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(74, Byte), Integer), CType(CType(81, Byte), Integer))
        Me.butEnd.ClickColor2 = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(69, Byte), Integer))
        Me.butEnd.Cursor = System.Windows.Forms.Cursors.Hand
        Me.butEnd.DialogResult = System.Windows.Forms.DialogResult.None
        Me.butEnd.Dock = System.Windows.Forms.DockStyle.Fill
        Me.butEnd.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.butEnd.ForeColor = System.Drawing.Color.FromArgb(CType(CType(186, Byte), Integer), CType(CType(197, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.butEnd.HoverColor1 = System.Drawing.Color.FromArgb(CType(CType(88, Byte), Integer), CType(CType(96, Byte), Integer), CType(CType(103, Byte), Integer))
        Me.butEnd.HoverColor2 = System.Drawing.Color.FromArgb(CType(CType(98, Byte), Integer), CType(CType(106, Byte), Integer), CType(CType(115, Byte), Integer))
        Me.butEnd.Image = CType(resources.GetObject("butEnd.Image"), System.Drawing.Image)
        Me.butEnd.ImageAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.butEnd.Location = New System.Drawing.Point(457, 0)
        Me.butEnd.Margin = New System.Windows.Forms.Padding(0)
        Me.butEnd.Name = "butEnd"
        Me.butEnd.SelectedColor1 = System.Drawing.Color.OrangeRed
        Me.butEnd.SelectedColor2 = System.Drawing.Color.Coral
        Me.butEnd.SelectedHoverColor1 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.butEnd.SelectedHoverColor2 = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.butEnd.Size = New System.Drawing.Size(50, 45)
        Me.butEnd.TabIndex = 568
        Me.ToolTip1.SetToolTip(Me.butEnd, "Last page")
        '
        'butStart
        '
        Me.butStart.BackColor1 = System.Drawing.Color.FromArgb(CType(CType(87, Byte), Integer), CType(CType(95, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.butStart.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(52, Byte), Integer), CType(CType(62, Byte), Integer), CType(CType(69, Byte), Integer))
        Me.butStart.BorderHover = True
        Me.butStart.BorderHoverColor = System.Drawing.Color.Black
        Me.butStart.BorderNormal = True
        Me.butStart.BorderNormalColor = System.Drawing.Color.Black
        Me.butStart.BorderSelectedColor = System.Drawing.Color.Black
        Me.butStart.ClickColor1 = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(74, Byte), Integer), CType(CType(81, Byte), Integer))
        Me.butStart.ClickColor2 = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(69, Byte), Integer))
        Me.butStart.Cursor = System.Windows.Forms.Cursors.Hand
        Me.butStart.DialogResult = System.Windows.Forms.DialogResult.None
        Me.butStart.Dock = System.Windows.Forms.DockStyle.Fill
        Me.butStart.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.butStart.ForeColor = System.Drawing.Color.FromArgb(CType(CType(186, Byte), Integer), CType(CType(197, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.butStart.HoverColor1 = System.Drawing.Color.FromArgb(CType(CType(88, Byte), Integer), CType(CType(96, Byte), Integer), CType(CType(103, Byte), Integer))
        Me.butStart.HoverColor2 = System.Drawing.Color.FromArgb(CType(CType(98, Byte), Integer), CType(CType(106, Byte), Integer), CType(CType(115, Byte), Integer))
        Me.butStart.Image = CType(resources.GetObject("butStart.Image"), System.Drawing.Image)
        Me.butStart.ImageAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.butStart.Location = New System.Drawing.Point(100, 0)
        Me.butStart.Margin = New System.Windows.Forms.Padding(0)
        Me.butStart.Name = "butStart"
        Me.butStart.SelectedColor1 = System.Drawing.Color.OrangeRed
        Me.butStart.SelectedColor2 = System.Drawing.Color.Coral
        Me.butStart.SelectedHoverColor1 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.butStart.SelectedHoverColor2 = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.butStart.Size = New System.Drawing.Size(50, 45)
        Me.butStart.TabIndex = 567
        Me.ToolTip1.SetToolTip(Me.butStart, "Start page")
        '
        'butAdd
        '
        Me.butAdd.BackColor1 = System.Drawing.Color.FromArgb(CType(CType(87, Byte), Integer), CType(CType(95, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.butAdd.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(52, Byte), Integer), CType(CType(62, Byte), Integer), CType(CType(69, Byte), Integer))
        Me.butAdd.BorderHover = True
        Me.butAdd.BorderHoverColor = System.Drawing.Color.Black
        Me.butAdd.BorderNormal = True
        Me.butAdd.BorderNormalColor = System.Drawing.Color.Black
        Me.butAdd.BorderSelectedColor = System.Drawing.Color.Black
        Me.butAdd.ClickColor1 = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(74, Byte), Integer), CType(CType(81, Byte), Integer))
        Me.butAdd.ClickColor2 = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(69, Byte), Integer))
        Me.butAdd.Cursor = System.Windows.Forms.Cursors.Hand
        Me.butAdd.DialogResult = System.Windows.Forms.DialogResult.None
        Me.butAdd.Dock = System.Windows.Forms.DockStyle.Fill
        Me.butAdd.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.butAdd.ForeColor = System.Drawing.Color.FromArgb(CType(CType(186, Byte), Integer), CType(CType(197, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.butAdd.HoverColor1 = System.Drawing.Color.FromArgb(CType(CType(88, Byte), Integer), CType(CType(96, Byte), Integer), CType(CType(103, Byte), Integer))
        Me.butAdd.HoverColor2 = System.Drawing.Color.FromArgb(CType(CType(98, Byte), Integer), CType(CType(106, Byte), Integer), CType(CType(115, Byte), Integer))
        Me.butAdd.Image = CType(resources.GetObject("butAdd.Image"), System.Drawing.Image)
        Me.butAdd.ImageAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.butAdd.Location = New System.Drawing.Point(0, 0)
        Me.butAdd.Margin = New System.Windows.Forms.Padding(0)
        Me.butAdd.Name = "butAdd"
        Me.butAdd.SelectedColor1 = System.Drawing.Color.OrangeRed
        Me.butAdd.SelectedColor2 = System.Drawing.Color.Coral
        Me.butAdd.SelectedHoverColor1 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.butAdd.SelectedHoverColor2 = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.butAdd.Size = New System.Drawing.Size(50, 45)
        Me.butAdd.TabIndex = 562
        Me.ToolTip1.SetToolTip(Me.butAdd, "Add selected track to playlist")
        '
        'lbStatus
        '
        Me.lbStatus.AutoEllipsis = True
        Me.lbStatus.BackColor = System.Drawing.Color.Transparent
        Me.lbStatus.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lbStatus.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbStatus.ForeColor = System.Drawing.Color.White
        Me.lbStatus.Location = New System.Drawing.Point(200, 0)
        Me.lbStatus.Margin = New System.Windows.Forms.Padding(0)
        Me.lbStatus.Name = "lbStatus"
        Me.lbStatus.Size = New System.Drawing.Size(207, 45)
        Me.lbStatus.TabIndex = 560
        Me.lbStatus.Tag = "Search"
        Me.lbStatus.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbStatus.UseMnemonic = False
        '
        'butNext
        '
        Me.butNext.BackColor1 = System.Drawing.Color.FromArgb(CType(CType(87, Byte), Integer), CType(CType(95, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.butNext.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(52, Byte), Integer), CType(CType(62, Byte), Integer), CType(CType(69, Byte), Integer))
        Me.butNext.BorderHover = True
        Me.butNext.BorderHoverColor = System.Drawing.Color.Black
        Me.butNext.BorderNormal = True
        Me.butNext.BorderNormalColor = System.Drawing.Color.Black
        Me.butNext.BorderSelectedColor = System.Drawing.Color.Black
        Me.butNext.ClickColor1 = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(74, Byte), Integer), CType(CType(81, Byte), Integer))
        Me.butNext.ClickColor2 = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(69, Byte), Integer))
        Me.butNext.Cursor = System.Windows.Forms.Cursors.Hand
        Me.butNext.DialogResult = System.Windows.Forms.DialogResult.None
        Me.butNext.Dock = System.Windows.Forms.DockStyle.Fill
        Me.butNext.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.butNext.ForeColor = System.Drawing.Color.FromArgb(CType(CType(186, Byte), Integer), CType(CType(197, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.butNext.HoverColor1 = System.Drawing.Color.FromArgb(CType(CType(88, Byte), Integer), CType(CType(96, Byte), Integer), CType(CType(103, Byte), Integer))
        Me.butNext.HoverColor2 = System.Drawing.Color.FromArgb(CType(CType(98, Byte), Integer), CType(CType(106, Byte), Integer), CType(CType(115, Byte), Integer))
        Me.butNext.Image = CType(resources.GetObject("butNext.Image"), System.Drawing.Image)
        Me.butNext.ImageAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.butNext.Location = New System.Drawing.Point(407, 0)
        Me.butNext.Margin = New System.Windows.Forms.Padding(0)
        Me.butNext.Name = "butNext"
        Me.butNext.SelectedColor1 = System.Drawing.Color.OrangeRed
        Me.butNext.SelectedColor2 = System.Drawing.Color.Coral
        Me.butNext.SelectedHoverColor1 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.butNext.SelectedHoverColor2 = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.butNext.Size = New System.Drawing.Size(50, 45)
        Me.butNext.TabIndex = 561
        Me.ToolTip1.SetToolTip(Me.butNext, "Next page")
        '
        'butStop
        '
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
        Me.butStop.Dock = System.Windows.Forms.DockStyle.Fill
        Me.butStop.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.butStop.ForeColor = System.Drawing.Color.FromArgb(CType(CType(186, Byte), Integer), CType(CType(197, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.butStop.HoverColor1 = System.Drawing.Color.FromArgb(CType(CType(88, Byte), Integer), CType(CType(96, Byte), Integer), CType(CType(103, Byte), Integer))
        Me.butStop.HoverColor2 = System.Drawing.Color.FromArgb(CType(CType(98, Byte), Integer), CType(CType(106, Byte), Integer), CType(CType(115, Byte), Integer))
        Me.butStop.Image = CType(resources.GetObject("butStop.Image"), System.Drawing.Image)
        Me.butStop.ImageAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.butStop.Location = New System.Drawing.Point(507, 0)
        Me.butStop.Margin = New System.Windows.Forms.Padding(0)
        Me.butStop.Name = "butStop"
        Me.butStop.SelectedColor1 = System.Drawing.Color.OrangeRed
        Me.butStop.SelectedColor2 = System.Drawing.Color.Coral
        Me.butStop.SelectedHoverColor1 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.butStop.SelectedHoverColor2 = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.butStop.Size = New System.Drawing.Size(50, 45)
        Me.butStop.TabIndex = 564
        Me.ToolTip1.SetToolTip(Me.butStop, "Stop monitor player")
        '
        'butFFD
        '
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
        Me.butFFD.Dock = System.Windows.Forms.DockStyle.Fill
        Me.butFFD.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.butFFD.ForeColor = System.Drawing.Color.FromArgb(CType(CType(186, Byte), Integer), CType(CType(197, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.butFFD.HoverColor1 = System.Drawing.Color.FromArgb(CType(CType(88, Byte), Integer), CType(CType(96, Byte), Integer), CType(CType(103, Byte), Integer))
        Me.butFFD.HoverColor2 = System.Drawing.Color.FromArgb(CType(CType(98, Byte), Integer), CType(CType(106, Byte), Integer), CType(CType(115, Byte), Integer))
        Me.butFFD.Image = CType(resources.GetObject("butFFD.Image"), System.Drawing.Image)
        Me.butFFD.ImageAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.butFFD.Location = New System.Drawing.Point(607, 0)
        Me.butFFD.Margin = New System.Windows.Forms.Padding(0)
        Me.butFFD.Name = "butFFD"
        Me.butFFD.SelectedColor1 = System.Drawing.Color.OrangeRed
        Me.butFFD.SelectedColor2 = System.Drawing.Color.Coral
        Me.butFFD.SelectedHoverColor1 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.butFFD.SelectedHoverColor2 = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.butFFD.Size = New System.Drawing.Size(50, 45)
        Me.butFFD.TabIndex = 565
        Me.ToolTip1.SetToolTip(Me.butFFD, "Forward 10 seconds monitor player")
        '
        'butPlay
        '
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
        Me.butPlay.Dock = System.Windows.Forms.DockStyle.Fill
        Me.butPlay.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.butPlay.ForeColor = System.Drawing.Color.FromArgb(CType(CType(186, Byte), Integer), CType(CType(197, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.butPlay.HoverColor1 = System.Drawing.Color.FromArgb(CType(CType(88, Byte), Integer), CType(CType(96, Byte), Integer), CType(CType(103, Byte), Integer))
        Me.butPlay.HoverColor2 = System.Drawing.Color.FromArgb(CType(CType(98, Byte), Integer), CType(CType(106, Byte), Integer), CType(CType(115, Byte), Integer))
        Me.butPlay.Image = CType(resources.GetObject("butPlay.Image"), System.Drawing.Image)
        Me.butPlay.ImageAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.butPlay.Location = New System.Drawing.Point(557, 0)
        Me.butPlay.Margin = New System.Windows.Forms.Padding(0)
        Me.butPlay.Name = "butPlay"
        Me.butPlay.SelectedColor1 = System.Drawing.Color.OrangeRed
        Me.butPlay.SelectedColor2 = System.Drawing.Color.Coral
        Me.butPlay.SelectedHoverColor1 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.butPlay.SelectedHoverColor2 = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.butPlay.Size = New System.Drawing.Size(50, 45)
        Me.butPlay.TabIndex = 563
        Me.ToolTip1.SetToolTip(Me.butPlay, "Start monitor player")
        '
        'butSweeper
        '
        Me.butSweeper.BackColor1 = System.Drawing.Color.FromArgb(CType(CType(87, Byte), Integer), CType(CType(95, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.butSweeper.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(52, Byte), Integer), CType(CType(62, Byte), Integer), CType(CType(69, Byte), Integer))
        Me.butSweeper.BorderHover = True
        Me.butSweeper.BorderHoverColor = System.Drawing.Color.Black
        Me.butSweeper.BorderNormal = True
        Me.butSweeper.BorderNormalColor = System.Drawing.Color.Black
        Me.butSweeper.BorderSelectedColor = System.Drawing.Color.Black
        Me.butSweeper.ButtonType = garraVan.Evritec.Forms.Controls.HoverGradientButton.HoverButtonType.CheckBox
        Me.butSweeper.ClickColor1 = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(74, Byte), Integer), CType(CType(81, Byte), Integer))
        Me.butSweeper.ClickColor2 = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(69, Byte), Integer))
        Me.butSweeper.Cursor = System.Windows.Forms.Cursors.Hand
        Me.butSweeper.DialogResult = System.Windows.Forms.DialogResult.None
        Me.butSweeper.Dock = System.Windows.Forms.DockStyle.Fill
        Me.butSweeper.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.butSweeper.ForeColor = System.Drawing.Color.FromArgb(CType(CType(186, Byte), Integer), CType(CType(197, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.butSweeper.HoverColor1 = System.Drawing.Color.FromArgb(CType(CType(88, Byte), Integer), CType(CType(96, Byte), Integer), CType(CType(103, Byte), Integer))
        Me.butSweeper.HoverColor2 = System.Drawing.Color.FromArgb(CType(CType(98, Byte), Integer), CType(CType(106, Byte), Integer), CType(CType(115, Byte), Integer))
        Me.butSweeper.Image = CType(resources.GetObject("butSweeper.Image"), System.Drawing.Image)
        Me.butSweeper.ImageAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.butSweeper.Location = New System.Drawing.Point(50, 0)
        Me.butSweeper.Margin = New System.Windows.Forms.Padding(0)
        Me.butSweeper.Name = "butSweeper"
        Me.butSweeper.SelectedColor1 = System.Drawing.Color.OrangeRed
        Me.butSweeper.SelectedColor2 = System.Drawing.Color.Coral
        Me.butSweeper.SelectedHoverColor1 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.butSweeper.SelectedHoverColor2 = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.butSweeper.Size = New System.Drawing.Size(50, 45)
        Me.butSweeper.TabIndex = 566
        Me.ToolTip1.SetToolTip(Me.butSweeper, "Add selected track to playlist with a sweeper")
        '
        'butPrevious
        '
        Me.butPrevious.BackColor1 = System.Drawing.Color.FromArgb(CType(CType(87, Byte), Integer), CType(CType(95, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.butPrevious.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(52, Byte), Integer), CType(CType(62, Byte), Integer), CType(CType(69, Byte), Integer))
        Me.butPrevious.BorderHover = True
        Me.butPrevious.BorderHoverColor = System.Drawing.Color.Black
        Me.butPrevious.BorderNormal = True
        Me.butPrevious.BorderNormalColor = System.Drawing.Color.Black
        Me.butPrevious.BorderSelectedColor = System.Drawing.Color.Black
        Me.butPrevious.ClickColor1 = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(74, Byte), Integer), CType(CType(81, Byte), Integer))
        Me.butPrevious.ClickColor2 = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(69, Byte), Integer))
        Me.butPrevious.Cursor = System.Windows.Forms.Cursors.Hand
        Me.butPrevious.DialogResult = System.Windows.Forms.DialogResult.None
        Me.butPrevious.Dock = System.Windows.Forms.DockStyle.Fill
        Me.butPrevious.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.butPrevious.ForeColor = System.Drawing.Color.FromArgb(CType(CType(186, Byte), Integer), CType(CType(197, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.butPrevious.HoverColor1 = System.Drawing.Color.FromArgb(CType(CType(88, Byte), Integer), CType(CType(96, Byte), Integer), CType(CType(103, Byte), Integer))
        Me.butPrevious.HoverColor2 = System.Drawing.Color.FromArgb(CType(CType(98, Byte), Integer), CType(CType(106, Byte), Integer), CType(CType(115, Byte), Integer))
        Me.butPrevious.Image = CType(resources.GetObject("butPrevious.Image"), System.Drawing.Image)
        Me.butPrevious.ImageAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.butPrevious.Location = New System.Drawing.Point(150, 0)
        Me.butPrevious.Margin = New System.Windows.Forms.Padding(0)
        Me.butPrevious.Name = "butPrevious"
        Me.butPrevious.SelectedColor1 = System.Drawing.Color.OrangeRed
        Me.butPrevious.SelectedColor2 = System.Drawing.Color.Coral
        Me.butPrevious.SelectedHoverColor1 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.butPrevious.SelectedHoverColor2 = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.butPrevious.Size = New System.Drawing.Size(50, 45)
        Me.butPrevious.TabIndex = 460
        Me.ToolTip1.SetToolTip(Me.butPrevious, "Previous page")
        '
        'tblSearch
        '
        Me.tblSearch.BackColor = System.Drawing.Color.Transparent
        Me.tblSearch.ColumnCount = 3
        Me.tblSearch.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.tblSearch.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tblSearch.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.tblSearch.Controls.Add(Me.lbSearchIcon, 2, 0)
        Me.tblSearch.Controls.Add(Me.butSearchReset, 0, 0)
        Me.tblSearch.Controls.Add(Me.txSearch, 1, 0)
        Me.tblSearch.Dock = System.Windows.Forms.DockStyle.Top
        Me.tblSearch.Location = New System.Drawing.Point(0, 0)
        Me.tblSearch.Margin = New System.Windows.Forms.Padding(0)
        Me.tblSearch.Name = "tblSearch"
        Me.tblSearch.RowCount = 1
        Me.tblSearch.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tblSearch.Size = New System.Drawing.Size(657, 28)
        Me.tblSearch.TabIndex = 570
        '
        'lbSearchIcon
        '
        Me.lbSearchIcon.BackColor = System.Drawing.Color.Transparent
        Me.lbSearchIcon.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lbSearchIcon.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lbSearchIcon.ForeColor = System.Drawing.Color.Transparent
        Me.lbSearchIcon.Image = CType(resources.GetObject("lbSearchIcon.Image"), System.Drawing.Image)
        Me.lbSearchIcon.Location = New System.Drawing.Point(635, 0)
        Me.lbSearchIcon.Name = "lbSearchIcon"
        Me.lbSearchIcon.Size = New System.Drawing.Size(19, 28)
        Me.lbSearchIcon.TabIndex = 569
        Me.lbSearchIcon.UseMnemonic = False
        '
        'butSearchReset
        '
        Me.butSearchReset.BackColor = System.Drawing.Color.Transparent
        Me.butSearchReset.Cursor = System.Windows.Forms.Cursors.Hand
        Me.butSearchReset.Dock = System.Windows.Forms.DockStyle.Fill
        Me.butSearchReset.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.butSearchReset.FlatAppearance.BorderSize = 0
        Me.butSearchReset.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.butSearchReset.ForeColor = System.Drawing.Color.Transparent
        Me.butSearchReset.Image = CType(resources.GetObject("butSearchReset.Image"), System.Drawing.Image)
        Me.butSearchReset.Location = New System.Drawing.Point(3, 3)
        Me.butSearchReset.Name = "butSearchReset"
        Me.butSearchReset.Size = New System.Drawing.Size(19, 22)
        Me.butSearchReset.TabIndex = 568
        Me.ToolTip1.SetToolTip(Me.butSearchReset, "Clear text from searchbox")
        Me.butSearchReset.UseVisualStyleBackColor = False
        '
        'txSearch
        '
        Me.txSearch.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txSearch.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txSearch.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txSearch.ForeColor = System.Drawing.Color.White
        Me.txSearch.Location = New System.Drawing.Point(25, 0)
        Me.txSearch.Margin = New System.Windows.Forms.Padding(0)
        Me.txSearch.MaxLength = 250
        Me.txSearch.Name = "txSearch"
        Me.txSearch.Size = New System.Drawing.Size(607, 28)
        Me.txSearch.TabIndex = 5
        Me.txSearch.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txSearch, "Enter search term")
        '
        'SearchContextMenu
        '
        Me.SearchContextMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.PlayNextToolStripMenuItem, Me.tlStripAddtoPlaylist, Me.AddToRequestsQueueToolStripMenuItem, Me.ToolStripSeparator2, Me.tlStripEditTrack, Me.tlStripEditCue, Me.ToolStripSeparator1, Me.tlStripDisableTrack, Me.tlStripDeleteTrack})
        Me.SearchContextMenu.Name = "SearchContextMenu"
        Me.SearchContextMenu.Size = New System.Drawing.Size(199, 192)
        '
        'tlStripAddtoPlaylist
        '
        Me.tlStripAddtoPlaylist.Name = "tlStripAddtoPlaylist"
        Me.tlStripAddtoPlaylist.Size = New System.Drawing.Size(198, 22)
        Me.tlStripAddtoPlaylist.Text = "Add to Playlist"
        '
        'PlayNextToolStripMenuItem
        '
        Me.PlayNextToolStripMenuItem.Name = "PlayNextToolStripMenuItem"
        Me.PlayNextToolStripMenuItem.Size = New System.Drawing.Size(198, 22)
        Me.PlayNextToolStripMenuItem.Text = "Play Next"
        '
        'AddToRequestsQueueToolStripMenuItem
        '
        Me.AddToRequestsQueueToolStripMenuItem.Name = "AddToRequestsQueueToolStripMenuItem"
        Me.AddToRequestsQueueToolStripMenuItem.Size = New System.Drawing.Size(198, 22)
        Me.AddToRequestsQueueToolStripMenuItem.Text = "Add to Requests Queue"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(195, 6)
        '
        'tlStripEditTrack
        '
        Me.tlStripEditTrack.Name = "tlStripEditTrack"
        Me.tlStripEditTrack.Size = New System.Drawing.Size(198, 22)
        Me.tlStripEditTrack.Text = "Edit Track"
        '
        'tlStripEditCue
        '
        Me.tlStripEditCue.Name = "tlStripEditCue"
        Me.tlStripEditCue.Size = New System.Drawing.Size(198, 22)
        Me.tlStripEditCue.Text = "Edit CUE"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(195, 6)
        '
        'tlStripDisableTrack
        '
        Me.tlStripDisableTrack.Name = "tlStripDisableTrack"
        Me.tlStripDisableTrack.Size = New System.Drawing.Size(198, 22)
        Me.tlStripDisableTrack.Text = "Disable Track"
        '
        'tlStripDeleteTrack
        '
        Me.tlStripDeleteTrack.Name = "tlStripDeleteTrack"
        Me.tlStripDeleteTrack.Size = New System.Drawing.Size(198, 22)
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
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.panelSearch)
        Me.Name = "SearchControl"
        Me.Size = New System.Drawing.Size(657, 558)
        Me.panelSearch.ResumeLayout(False)
        Me.SplitFilters.Panel1.ResumeLayout(False)
        Me.SplitFilters.Panel2.ResumeLayout(False)
        CType(Me.SplitFilters, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitFilters.ResumeLayout(False)
        Me.treeContextMenu.ResumeLayout(False)
        CType(Me.dtSearch, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tblFilters.ResumeLayout(False)
        Me.tblMonitorDown.ResumeLayout(False)
        Me.tblSearch.ResumeLayout(False)
        Me.tblSearch.PerformLayout()
        Me.SearchContextMenu.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
