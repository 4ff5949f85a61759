Imports System.ComponentModel
Imports garraVan.Evritec.Forms.Controls

Partial Class FormMain
    Inherits Form

    'NOTA: la procedura che segue è necessaria per Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla nell'editor del codice.
    Private Sub InitializeComponent()
        components = New System.ComponentModel.Container()
        Dim DataGridViewCellStyle1 As DataGridViewCellStyle = New DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As DataGridViewCellStyle = New DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As DataGridViewCellStyle = New DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As DataGridViewCellStyle = New DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As DataGridViewCellStyle = New DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As DataGridViewCellStyle = New DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As DataGridViewCellStyle = New DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As DataGridViewCellStyle = New DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As DataGridViewCellStyle = New DataGridViewCellStyle()
        Dim DataGridViewCellStyle10 As DataGridViewCellStyle = New DataGridViewCellStyle()
        Dim DataGridViewCellStyle11 As DataGridViewCellStyle = New DataGridViewCellStyle()
        Dim DataGridViewCellStyle12 As DataGridViewCellStyle = New DataGridViewCellStyle()
        Dim resources As ComponentResourceManager = New ComponentResourceManager(GetType(FormMain))
        Me.dtPlayList = New DataGridView()
        Me.colNo = New DataGridViewTextBoxColumn()
        Me.colTime = New DataGridViewTextBoxColumn()
        Me.colArtist = New DataGridViewTextBoxColumn()
        Me.colTitle = New DataGridViewTextBoxColumn()
        Me.colIntro = New DataGridViewTextBoxColumn()
        Me.colDuration = New DataGridViewTextBoxColumn()
        Me.colSW = New DataGridViewTextBoxColumn()
        Me.colSwTrigger = New DataGridViewTextBoxColumn()
        Me.colVT = New DataGridViewTextBoxColumn()
        Me.colVtTrigg = New DataGridViewTextBoxColumn()
        Me.cxPlaylist = New ContextMenuStrip(Me.components)
        Me.tlTempEdit = New ToolStripMenuItem()
        Me.ToolStripSeparator1 = New ToolStripSeparator()
        Me.tlShufflePlaylist = New ToolStripMenuItem()
        Me.ToolStripSeparator7 = New ToolStripSeparator()
        Me.statusStrip1 = New StatusStrip()
        Me.lbStatus = New ToolStripStatusLabel()
        Me.LbStatusPlaylist = New ToolStripStatusLabel()
        Me.splitContainer1 = New SplitContainer()
        Me.dtSearch = New DataGridView()
        Me.colArtist2 = New DataGridViewTextBoxColumn()
        Me.colTitle2 = New DataGridViewTextBoxColumn()
        Me.colIntro2 = New DataGridViewTextBoxColumn()
        Me.ColDuration2 = New DataGridViewTextBoxColumn()
        Me.colID = New DataGridViewTextBoxColumn()
        Me.colPath2 = New DataGridViewTextBoxColumn()
        Me.panelSearchBottom = New Panel()
        Me.lbResults = New Label()
        Me.panelTracks = New Panel()
        Me.TableLayoutPanel1 = New TableLayoutPanel()
        Me.cbGenre = New ComboBox()
        Me.cbSubcategory = New ComboBox()
        Me.txSearch = New TextBox()
        Me.cbCategory = New ComboBox()
        Me.panelPlaylistBottom = New Panel()
        Me.lbSelOver = New Label()
        Me.butEnd = New HoverGradientButton()
        Me.butIntro = New HoverGradientButton()
        Me.butStart = New HoverGradientButton()
        Me.cxSongs = New ContextMenuStrip(Me.components)
        Me.ToolStripSeparator2 = New ToolStripSeparator()
        Me.SaveFileDialog1 = New SaveFileDialog()
        Me.tsFile = New ToolStripMenuItem()
        Me.ToolStripSeparator5 = New ToolStripSeparator()
        Me.ToolStripSeparator6 = New ToolStripSeparator()
        Me.ToolStripSeparator3 = New ToolStripSeparator()
        Me.tsExportHtml = New ToolStripMenuItem()
        Me.ToolStripSeparator4 = New ToolStripSeparator()
        Me.tsExit = New ToolStripMenuItem()
        Me.tsEdit = New ToolStripMenuItem()
        Me.ToolStripSeparator8 = New ToolStripSeparator()
        Me.tsImport = New ToolStripMenuItem()
        Me.MenuStrip1 = New MenuStrip()
        Me.tsEvents = New ToolStripMenuItem()
        Me.tsAddEvent = New ToolStripMenuItem()
        Me.tsOptions = New ToolStripMenuItem()
        Me.tsOrientation = New ToolStripMenuItem()
        Me.tsSidebySide = New ToolStripMenuItem()
        Me.tsTopBottom = New ToolStripMenuItem()
        Me.BackgroundWorker1 = New System.ComponentModel.BackgroundWorker()
        Me.topPanel = New GradientPanel()
        Me.lbPlaylistName = New Label()
        Me.TopLabel = New Label()
        Me.GenerateFromRotationToolStripMenuItem = New ToolStripMenuItem()
        Me.DataGridViewImageColumn1 = New DataGridViewImageColumn()
        Me.butRecord = New HoverGradientButton()
        Me.butFFD = New HoverGradientButton()
        Me.butStop = New HoverGradientButton()
        Me.butPlay = New HoverGradientButton()
        Me.butAddTrack = New HoverGradientButton()
        Me.butNext = New HoverGradientButton()
        Me.butPrevious = New HoverGradientButton()
        Me.cCUE = New DataGridViewImageColumn()
        Me.tlEdit = New ToolStripMenuItem()
        Me.tlReloadTrack = New ToolStripMenuItem()
        Me.tlDelete = New ToolStripMenuItem()
        Me.tlClearPlaylist = New ToolStripMenuItem()
        Me.butRemoveTrack = New HoverGradientButton()
        Me.tsNewPlaylist = New ToolStripMenuItem()
        Me.tsOpenPlaylist = New ToolStripMenuItem()
        Me.tsSavePlaylist = New ToolStripMenuItem()
        Me.tsShuffle = New ToolStripMenuItem()
        Me.tsTempEdit = New ToolStripMenuItem()
        Me.tsReload = New ToolStripMenuItem()
        Me.tsAddToPlaylist = New ToolStripMenuItem()
        Me.tsDeleteFromPlaylist = New ToolStripMenuItem()
        Me.tsClearPlaylist = New ToolStripMenuItem()
        Me.tsImportFile = New ToolStripMenuItem()
        Me.tsImportFolder = New ToolStripMenuItem()
        Me.tlEdit2 = New ToolStripMenuItem()
        Me.tlDelete2 = New ToolStripMenuItem()
        CType(Me.dtPlayList, ComponentModel.ISupportInitialize).BeginInit()
        Me.cxPlaylist.SuspendLayout()
        Me.statusStrip1.SuspendLayout()
        CType(Me.splitContainer1, ComponentModel.ISupportInitialize).BeginInit()
        Me.splitContainer1.Panel1.SuspendLayout()
        Me.splitContainer1.Panel2.SuspendLayout()
        Me.splitContainer1.SuspendLayout()
        CType(Me.dtSearch, ComponentModel.ISupportInitialize).BeginInit()
        Me.panelSearchBottom.SuspendLayout()
        Me.panelTracks.SuspendLayout()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.panelPlaylistBottom.SuspendLayout()
        Me.cxSongs.SuspendLayout()
        Me.MenuStrip1.SuspendLayout()
        Me.topPanel.SuspendLayout()
        Me.SuspendLayout()
        '
        'dtPlayList
        '
        Me.dtPlayList.AccessibleName = "playlist panel"
        Me.dtPlayList.AllowDrop = True
        Me.dtPlayList.AllowUserToAddRows = False
        Me.dtPlayList.AllowUserToDeleteRows = False
        Me.dtPlayList.AllowUserToResizeRows = False
        DataGridViewCellStyle1.BackColor = Color.LightCyan
        Me.dtPlayList.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.dtPlayList.BackgroundColor = SystemColors.Window
        Me.dtPlayList.CellBorderStyle = DataGridViewCellBorderStyle.SingleHorizontal
        Me.dtPlayList.ColumnHeadersBorderStyle = DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle2.Alignment = DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle2.BackColor = SystemColors.Control
        DataGridViewCellStyle2.Font = New Font("Microsoft Sans Serif", 8.25!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = DataGridViewTriState.[True]
        Me.dtPlayList.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.dtPlayList.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dtPlayList.Columns.AddRange(New DataGridViewColumn() {Me.colNo, Me.colTime, Me.colArtist, Me.colTitle, Me.colIntro, Me.colDuration, Me.colSW, Me.colSwTrigger, Me.colVT, Me.colVtTrigg, Me.cCUE})
        Me.dtPlayList.ContextMenuStrip = Me.cxPlaylist
        DataGridViewCellStyle3.Alignment = DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = SystemColors.Window
        DataGridViewCellStyle3.Font = New Font("Microsoft Sans Serif", 9.0!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = SystemColors.ControlText
        DataGridViewCellStyle3.Padding = New Padding(3)
        DataGridViewCellStyle3.SelectionBackColor = Color.OliveDrab
        DataGridViewCellStyle3.SelectionForeColor = SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = DataGridViewTriState.[False]
        Me.dtPlayList.DefaultCellStyle = DataGridViewCellStyle3
        Me.dtPlayList.Dock = DockStyle.Fill
        Me.dtPlayList.EnableHeadersVisualStyles = False
        Me.dtPlayList.Location = New Point(0, 0)
        Me.dtPlayList.Margin = New Padding(0)
        Me.dtPlayList.Name = "dtPlayList"
        Me.dtPlayList.RowHeadersVisible = False
        Me.dtPlayList.RowHeadersWidthSizeMode = DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.dtPlayList.RowTemplate.Height = 25
        Me.dtPlayList.RowTemplate.Resizable = DataGridViewTriState.[False]
        Me.dtPlayList.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        Me.dtPlayList.ShowEditingIcon = False
        Me.dtPlayList.Size = New Size(504, 593)
        Me.dtPlayList.TabIndex = 11
        '
        'colNo
        '
        Me.colNo.AutoSizeMode = DataGridViewAutoSizeColumnMode.AllCells
        DataGridViewCellStyle4.Alignment = DataGridViewContentAlignment.MiddleCenter
        Me.colNo.DefaultCellStyle = DataGridViewCellStyle4
        Me.colNo.HeaderText = "#"
        Me.colNo.Name = "colNo"
        Me.colNo.ReadOnly = True
        Me.colNo.SortMode = DataGridViewColumnSortMode.NotSortable
        Me.colNo.Width = 25
        '
        'colTime
        '
        Me.colTime.AutoSizeMode = DataGridViewAutoSizeColumnMode.ColumnHeader
        DataGridViewCellStyle5.Alignment = DataGridViewContentAlignment.MiddleCenter
        Me.colTime.DefaultCellStyle = DataGridViewCellStyle5
        Me.colTime.HeaderText = "Time"
        Me.colTime.Name = "colTime"
        Me.colTime.ReadOnly = True
        Me.colTime.Width = 60
        '
        'colArtist
        '
        Me.colArtist.AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
        Me.colArtist.HeaderText = "Artist"
        Me.colArtist.Name = "colArtist"
        Me.colArtist.ReadOnly = True
        Me.colArtist.SortMode = DataGridViewColumnSortMode.NotSortable
        '
        'colTitle
        '
        Me.colTitle.AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
        Me.colTitle.HeaderText = "Title"
        Me.colTitle.Name = "colTitle"
        Me.colTitle.ReadOnly = True
        Me.colTitle.SortMode = DataGridViewColumnSortMode.NotSortable
        '
        'colIntro
        '
        Me.colIntro.AutoSizeMode = DataGridViewAutoSizeColumnMode.AllCells
        DataGridViewCellStyle6.Alignment = DataGridViewContentAlignment.MiddleCenter
        Me.colIntro.DefaultCellStyle = DataGridViewCellStyle6
        Me.colIntro.HeaderText = "Intro"
        Me.colIntro.Name = "colIntro"
        Me.colIntro.ReadOnly = True
        Me.colIntro.SortMode = DataGridViewColumnSortMode.NotSortable
        Me.colIntro.Width = 39
        '
        'colDuration
        '
        Me.colDuration.AutoSizeMode = DataGridViewAutoSizeColumnMode.ColumnHeader
        DataGridViewCellStyle7.Alignment = DataGridViewContentAlignment.MiddleCenter
        Me.colDuration.DefaultCellStyle = DataGridViewCellStyle7
        Me.colDuration.HeaderText = "Duration"
        Me.colDuration.MinimumWidth = 65
        Me.colDuration.Name = "colDuration"
        Me.colDuration.ReadOnly = True
        Me.colDuration.SortMode = DataGridViewColumnSortMode.NotSortable
        Me.colDuration.Width = 65
        '
        'colSW
        '
        Me.colSW.AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
        Me.colSW.HeaderText = "Sweeper"
        Me.colSW.Name = "colSW"
        Me.colSW.ReadOnly = True
        Me.colSW.SortMode = DataGridViewColumnSortMode.NotSortable
        '
        'colSwTrigger
        '
        Me.colSwTrigger.AutoSizeMode = DataGridViewAutoSizeColumnMode.DisplayedCells
        Me.colSwTrigger.HeaderText = "Trigger"
        Me.colSwTrigger.Name = "colSwTrigger"
        Me.colSwTrigger.ReadOnly = True
        Me.colSwTrigger.SortMode = DataGridViewColumnSortMode.NotSortable
        Me.colSwTrigger.Width = 51
        '
        'colVT
        '
        Me.colVT.AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
        Me.colVT.HeaderText = "VT"
        Me.colVT.Name = "colVT"
        Me.colVT.ReadOnly = True
        Me.colVT.SortMode = DataGridViewColumnSortMode.NotSortable
        '
        'colVtTrigg
        '
        Me.colVtTrigg.AutoSizeMode = DataGridViewAutoSizeColumnMode.DisplayedCells
        Me.colVtTrigg.HeaderText = "Trigger"
        Me.colVtTrigg.Name = "colVtTrigg"
        Me.colVtTrigg.ReadOnly = True
        Me.colVtTrigg.SortMode = DataGridViewColumnSortMode.NotSortable
        Me.colVtTrigg.Width = 51
        '
        'cxPlaylist
        '
        Me.cxPlaylist.Items.AddRange(New ToolStripItem() {Me.tlEdit, Me.tlTempEdit, Me.tlReloadTrack, Me.ToolStripSeparator1, Me.tlShufflePlaylist, Me.ToolStripSeparator7, Me.tlDelete, Me.tlClearPlaylist})
        Me.cxPlaylist.Name = "cxPlaylist"
        Me.cxPlaylist.Size = New Size(154, 148)
        '
        'tlTempEdit
        '
        Me.tlTempEdit.Name = "tlTempEdit"
        Me.tlTempEdit.Size = New Size(153, 22)
        Me.tlTempEdit.Text = "Temporary Edit"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New Size(150, 6)
        '
        'tlShufflePlaylist
        '
        Me.tlShufflePlaylist.Name = "tlShufflePlaylist"
        Me.tlShufflePlaylist.Size = New Size(153, 22)
        Me.tlShufflePlaylist.Text = "Shuffle Playlist"
        '
        'ToolStripSeparator7
        '
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        Me.ToolStripSeparator7.Size = New Size(150, 6)
        '
        'statusStrip1
        '
        Me.statusStrip1.Items.AddRange(New ToolStripItem() {Me.lbStatus, Me.LbStatusPlaylist})
        Me.statusStrip1.Location = New Point(0, 708)
        Me.statusStrip1.Name = "statusStrip1"
        Me.statusStrip1.Size = New Size(1008, 22)
        Me.statusStrip1.TabIndex = 13
        Me.statusStrip1.Text = "statusStrip1"
        '
        'lbStatus
        '
        Me.lbStatus.Name = "lbStatus"
        Me.lbStatus.Size = New Size(101, 17)
        Me.lbStatus.Text = "Duration: 00:00:00"
        '
        'LbStatusPlaylist
        '
        Me.LbStatusPlaylist.Name = "LbStatusPlaylist"
        Me.LbStatusPlaylist.Size = New Size(892, 17)
        Me.LbStatusPlaylist.Spring = True
        Me.LbStatusPlaylist.Text = "---"
        Me.LbStatusPlaylist.TextAlign = ContentAlignment.MiddleRight
        '
        'splitContainer1
        '
        Me.splitContainer1.Dock = DockStyle.Fill
        Me.splitContainer1.Location = New Point(0, 74)
        Me.splitContainer1.Name = "splitContainer1"
        '
        'splitContainer1.Panel1
        '
        Me.splitContainer1.Panel1.Controls.Add(Me.dtSearch)
        Me.splitContainer1.Panel1.Controls.Add(Me.panelSearchBottom)
        Me.splitContainer1.Panel1.Controls.Add(Me.panelTracks)
        '
        'splitContainer1.Panel2
        '
        Me.splitContainer1.Panel2.Controls.Add(Me.dtPlayList)
        Me.splitContainer1.Panel2.Controls.Add(Me.panelPlaylistBottom)
        Me.splitContainer1.Size = New Size(1008, 634)
        Me.splitContainer1.SplitterDistance = 499
        Me.splitContainer1.SplitterWidth = 5
        Me.splitContainer1.TabIndex = 16
        '
        'dtSearch
        '
        Me.dtSearch.AccessibleName = "search results"
        Me.dtSearch.AllowUserToAddRows = False
        Me.dtSearch.AllowUserToDeleteRows = False
        Me.dtSearch.AllowUserToResizeRows = False
        DataGridViewCellStyle8.BackColor = Color.LightCyan
        Me.dtSearch.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle8
        Me.dtSearch.BackgroundColor = SystemColors.Window
        Me.dtSearch.CellBorderStyle = DataGridViewCellBorderStyle.SingleHorizontal
        Me.dtSearch.ColumnHeadersBorderStyle = DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle9.Alignment = DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle9.BackColor = SystemColors.Control
        DataGridViewCellStyle9.Font = New Font("Microsoft Sans Serif", 8.25!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle9.ForeColor = SystemColors.WindowText
        DataGridViewCellStyle9.SelectionBackColor = SystemColors.Highlight
        DataGridViewCellStyle9.SelectionForeColor = SystemColors.HighlightText
        DataGridViewCellStyle9.WrapMode = DataGridViewTriState.[True]
        Me.dtSearch.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle9
        Me.dtSearch.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dtSearch.Columns.AddRange(New DataGridViewColumn() {Me.colArtist2, Me.colTitle2, Me.colIntro2, Me.ColDuration2, Me.colID, Me.colPath2})
        DataGridViewCellStyle10.Alignment = DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle10.BackColor = SystemColors.Window
        DataGridViewCellStyle10.Font = New Font("Microsoft Sans Serif", 9.0!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle10.ForeColor = SystemColors.ControlText
        DataGridViewCellStyle10.Padding = New Padding(3)
        DataGridViewCellStyle10.SelectionBackColor = Color.OliveDrab
        DataGridViewCellStyle10.SelectionForeColor = SystemColors.HighlightText
        DataGridViewCellStyle10.WrapMode = DataGridViewTriState.[False]
        Me.dtSearch.DefaultCellStyle = DataGridViewCellStyle10
        Me.dtSearch.Dock = DockStyle.Fill
        Me.dtSearch.EditMode = DataGridViewEditMode.EditOnEnter
        Me.dtSearch.EnableHeadersVisualStyles = False
        Me.dtSearch.Location = New Point(0, 24)
        Me.dtSearch.Margin = New Padding(0)
        Me.dtSearch.Name = "dtSearch"
        Me.dtSearch.RowHeadersVisible = False
        Me.dtSearch.RowHeadersWidthSizeMode = DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.dtSearch.RowTemplate.Height = 25
        Me.dtSearch.RowTemplate.Resizable = DataGridViewTriState.[False]
        Me.dtSearch.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        Me.dtSearch.ShowEditingIcon = False
        Me.dtSearch.Size = New Size(499, 569)
        Me.dtSearch.TabIndex = 12
        '
        'colArtist2
        '
        Me.colArtist2.AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
        Me.colArtist2.HeaderText = "Artist"
        Me.colArtist2.Name = "colArtist2"
        Me.colArtist2.ReadOnly = True
        '
        'colTitle2
        '
        Me.colTitle2.AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
        Me.colTitle2.HeaderText = "Title"
        Me.colTitle2.Name = "colTitle2"
        Me.colTitle2.ReadOnly = True
        '
        'colIntro2
        '
        Me.colIntro2.AutoSizeMode = DataGridViewAutoSizeColumnMode.AllCells
        DataGridViewCellStyle11.Alignment = DataGridViewContentAlignment.MiddleCenter
        Me.colIntro2.DefaultCellStyle = DataGridViewCellStyle11
        Me.colIntro2.HeaderText = "Intro"
        Me.colIntro2.Name = "colIntro2"
        Me.colIntro2.ReadOnly = True
        Me.colIntro2.Width = 58
        '
        'ColDuration2
        '
        Me.ColDuration2.AutoSizeMode = DataGridViewAutoSizeColumnMode.ColumnHeader
        DataGridViewCellStyle12.Alignment = DataGridViewContentAlignment.MiddleCenter
        Me.ColDuration2.DefaultCellStyle = DataGridViewCellStyle12
        Me.ColDuration2.HeaderText = "Duration"
        Me.ColDuration2.MinimumWidth = 65
        Me.ColDuration2.Name = "ColDuration2"
        Me.ColDuration2.ReadOnly = True
        Me.ColDuration2.Width = 77
        '
        'colID
        '
        Me.colID.HeaderText = "ID"
        Me.colID.Name = "colID"
        Me.colID.ReadOnly = True
        Me.colID.Visible = False
        '
        'colPath2
        '
        Me.colPath2.HeaderText = "Path"
        Me.colPath2.Name = "colPath2"
        Me.colPath2.ReadOnly = True
        Me.colPath2.Visible = False
        '
        'panelSearchBottom
        '
        Me.panelSearchBottom.BackColor = Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(41, Byte), Integer), CType(CType(47, Byte), Integer))
        Me.panelSearchBottom.Controls.Add(Me.butRecord)
        Me.panelSearchBottom.Controls.Add(Me.butFFD)
        Me.panelSearchBottom.Controls.Add(Me.butStop)
        Me.panelSearchBottom.Controls.Add(Me.butPlay)
        Me.panelSearchBottom.Controls.Add(Me.lbResults)
        Me.panelSearchBottom.Controls.Add(Me.butAddTrack)
        Me.panelSearchBottom.Controls.Add(Me.butNext)
        Me.panelSearchBottom.Controls.Add(Me.butPrevious)
        Me.panelSearchBottom.Dock = DockStyle.Bottom
        Me.panelSearchBottom.Location = New Point(0, 593)
        Me.panelSearchBottom.Name = "panelSearchBottom"
        Me.panelSearchBottom.Size = New Size(499, 41)
        Me.panelSearchBottom.TabIndex = 14
        '
        'lbResults
        '
        Me.lbResults.Anchor = AnchorStyles.Top Or AnchorStyles.Right
        Me.lbResults.AutoEllipsis = True
        Me.lbResults.Font = New Font("Tahoma", 8.25!, FontStyle.Regular, GraphicsUnit.Point, CType(238, Byte))
        Me.lbResults.ForeColor = Color.White
        Me.lbResults.Location = New Point(316, 0)
        Me.lbResults.Margin = New Padding(0)
        Me.lbResults.Name = "lbResults"
        Me.lbResults.Size = New Size(134, 40)
        Me.lbResults.TabIndex = 563
        Me.lbResults.Tag = "Search"
        Me.lbResults.TextAlign = ContentAlignment.MiddleCenter
        Me.lbResults.UseMnemonic = False
        '
        'panelTracks
        '
        Me.panelTracks.Controls.Add(Me.TableLayoutPanel1)
        Me.panelTracks.Dock = DockStyle.Top
        Me.panelTracks.Location = New Point(0, 0)
        Me.panelTracks.Margin = New Padding(0)
        Me.panelTracks.Name = "panelTracks"
        Me.panelTracks.Size = New Size(499, 24)
        Me.panelTracks.TabIndex = 13
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 4
        Me.TableLayoutPanel1.ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 25.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 25.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 25.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 25.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.cbGenre, 3, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.cbSubcategory, 2, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.txSearch, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.cbCategory, 1, 0)
        Me.TableLayoutPanel1.Dock = DockStyle.Fill
        Me.TableLayoutPanel1.Location = New Point(0, 0)
        Me.TableLayoutPanel1.Margin = New Padding(0)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New RowStyle(SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Size = New Size(499, 24)
        Me.TableLayoutPanel1.TabIndex = 0
        '
        'cbGenre
        '
        Me.cbGenre.AccessibleName = "genre"
        Me.cbGenre.Dock = DockStyle.Fill
        Me.cbGenre.DropDownStyle = ComboBoxStyle.DropDownList
        Me.cbGenre.FormattingEnabled = True
        Me.cbGenre.Location = New Point(373, 1)
        Me.cbGenre.Margin = New Padding(1)
        Me.cbGenre.Name = "cbGenre"
        Me.cbGenre.Size = New Size(125, 21)
        Me.cbGenre.TabIndex = 3
        '
        'cbSubcategory
        '
        Me.cbSubcategory.AccessibleName = "subcategory"
        Me.cbSubcategory.Dock = DockStyle.Fill
        Me.cbSubcategory.DropDownStyle = ComboBoxStyle.DropDownList
        Me.cbSubcategory.FormattingEnabled = True
        Me.cbSubcategory.Location = New Point(249, 1)
        Me.cbSubcategory.Margin = New Padding(1)
        Me.cbSubcategory.Name = "cbSubcategory"
        Me.cbSubcategory.Size = New Size(122, 21)
        Me.cbSubcategory.TabIndex = 2
        '
        'txSearch
        '
        Me.txSearch.AccessibleName = "search field"
        Me.txSearch.BorderStyle = BorderStyle.FixedSingle
        Me.txSearch.Dock = DockStyle.Fill
        Me.txSearch.Font = New Font("Microsoft Sans Serif", 9.0!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        Me.txSearch.Location = New Point(1, 1)
        Me.txSearch.Margin = New Padding(1)
        Me.txSearch.Name = "txSearch"
        Me.txSearch.Size = New Size(122, 21)
        Me.txSearch.TabIndex = 0
        Me.txSearch.TextAlign = HorizontalAlignment.Center
        '
        'cbCategory
        '
        Me.cbCategory.AccessibleName = "category"
        Me.cbCategory.Dock = DockStyle.Fill
        Me.cbCategory.DropDownStyle = ComboBoxStyle.DropDownList
        Me.cbCategory.FormattingEnabled = True
        Me.cbCategory.Location = New Point(125, 1)
        Me.cbCategory.Margin = New Padding(1)
        Me.cbCategory.Name = "cbCategory"
        Me.cbCategory.Size = New Size(122, 21)
        Me.cbCategory.TabIndex = 1
        '
        'panelPlaylistBottom
        '
        Me.panelPlaylistBottom.BackColor = Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(41, Byte), Integer), CType(CType(47, Byte), Integer))
        Me.panelPlaylistBottom.Controls.Add(Me.lbSelOver)
        Me.panelPlaylistBottom.Controls.Add(Me.butEnd)
        Me.panelPlaylistBottom.Controls.Add(Me.butIntro)
        Me.panelPlaylistBottom.Controls.Add(Me.butStart)
        Me.panelPlaylistBottom.Controls.Add(Me.butRemoveTrack)
        Me.panelPlaylistBottom.Dock = DockStyle.Bottom
        Me.panelPlaylistBottom.Location = New Point(0, 593)
        Me.panelPlaylistBottom.Name = "panelPlaylistBottom"
        Me.panelPlaylistBottom.Size = New Size(504, 41)
        Me.panelPlaylistBottom.TabIndex = 15
        '
        'lbSelOver
        '
        Me.lbSelOver.BackColor = Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lbSelOver.BorderStyle = BorderStyle.FixedSingle
        Me.lbSelOver.Font = New Font("Microsoft Sans Serif", 14.25!, FontStyle.Bold, GraphicsUnit.Point, CType(0, Byte))
        Me.lbSelOver.ForeColor = Color.GreenYellow
        Me.lbSelOver.Location = New Point(0, 0)
        Me.lbSelOver.Margin = New Padding(0)
        Me.lbSelOver.Name = "lbSelOver"
        Me.lbSelOver.Size = New Size(50, 40)
        Me.lbSelOver.TabIndex = 567
        Me.lbSelOver.Text = "--"
        Me.lbSelOver.TextAlign = ContentAlignment.MiddleCenter
        '
        'butEnd
        '
        Me.butEnd.AccessibleName = "set on end"
        Me.butEnd.Anchor = AnchorStyles.Bottom Or AnchorStyles.Left
        Me.butEnd.BackColor1 = Color.FromArgb(CType(CType(87, Byte), Integer), CType(CType(95, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.butEnd.BackColor2 = Color.FromArgb(CType(CType(52, Byte), Integer), CType(CType(62, Byte), Integer), CType(CType(69, Byte), Integer))
        Me.butEnd.BorderHover = True
        Me.butEnd.BorderHoverColor = Color.Black
        Me.butEnd.BorderNormal = True
        Me.butEnd.BorderNormalColor = Color.Black
        Me.butEnd.BorderSelectedColor = Color.Black
        Me.butEnd.ButtonType = HoverGradientButton.HoverButtonType.SelectableButton
        Me.butEnd.ClickColor1 = Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(74, Byte), Integer), CType(CType(81, Byte), Integer))
        Me.butEnd.ClickColor2 = Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(69, Byte), Integer))
        Me.butEnd.Cursor = Cursors.Hand
        Me.butEnd.DialogResult = DialogResult.None
        Me.butEnd.Enabled = False
        Me.butEnd.Font = New Font("Tahoma", 9.0!, FontStyle.Regular, GraphicsUnit.Point, CType(238, Byte))
        Me.butEnd.ForeColor = Color.FromArgb(CType(CType(186, Byte), Integer), CType(CType(197, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.butEnd.HoverColor1 = Color.FromArgb(CType(CType(88, Byte), Integer), CType(CType(96, Byte), Integer), CType(CType(103, Byte), Integer))
        Me.butEnd.HoverColor2 = Color.FromArgb(CType(CType(98, Byte), Integer), CType(CType(106, Byte), Integer), CType(CType(115, Byte), Integer))
        Me.butEnd.ImageAlign = ContentAlignment.MiddleCenter
        Me.butEnd.Location = New Point(209, 0)
        Me.butEnd.Margin = New Padding(1)
        Me.butEnd.Name = "butEnd"
        Me.butEnd.OptionGroup = 500
        Me.butEnd.SelectedColor1 = Color.OrangeRed
        Me.butEnd.SelectedColor2 = Color.Coral
        Me.butEnd.SelectedHoverColor1 = Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.butEnd.SelectedHoverColor2 = Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.butEnd.Size = New Size(80, 40)
        Me.butEnd.TabIndex = 566
        Me.butEnd.Text = "END"
        Me.butEnd.ToolTipActive = True
        Me.butEnd.ToolTipText = "End"
        '
        'butIntro
        '
        Me.butIntro.AccessibleName = "set on intro"
        Me.butIntro.Anchor = AnchorStyles.Bottom Or AnchorStyles.Left
        Me.butIntro.BackColor1 = Color.FromArgb(CType(CType(87, Byte), Integer), CType(CType(95, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.butIntro.BackColor2 = Color.FromArgb(CType(CType(52, Byte), Integer), CType(CType(62, Byte), Integer), CType(CType(69, Byte), Integer))
        Me.butIntro.BorderHover = True
        Me.butIntro.BorderHoverColor = Color.Black
        Me.butIntro.BorderNormal = True
        Me.butIntro.BorderNormalColor = Color.Black
        Me.butIntro.BorderSelectedColor = Color.Black
        Me.butIntro.ButtonType = HoverGradientButton.HoverButtonType.SelectableButton
        Me.butIntro.ClickColor1 = Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(74, Byte), Integer), CType(CType(81, Byte), Integer))
        Me.butIntro.ClickColor2 = Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(69, Byte), Integer))
        Me.butIntro.Cursor = Cursors.Hand
        Me.butIntro.DialogResult = DialogResult.None
        Me.butIntro.Enabled = False
        Me.butIntro.Font = New Font("Tahoma", 9.0!, FontStyle.Regular, GraphicsUnit.Point, CType(238, Byte))
        Me.butIntro.ForeColor = Color.FromArgb(CType(CType(186, Byte), Integer), CType(CType(197, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.butIntro.HoverColor1 = Color.FromArgb(CType(CType(88, Byte), Integer), CType(CType(96, Byte), Integer), CType(CType(103, Byte), Integer))
        Me.butIntro.HoverColor2 = Color.FromArgb(CType(CType(98, Byte), Integer), CType(CType(106, Byte), Integer), CType(CType(115, Byte), Integer))
        Me.butIntro.ImageAlign = ContentAlignment.MiddleCenter
        Me.butIntro.Location = New Point(130, 0)
        Me.butIntro.Margin = New Padding(1)
        Me.butIntro.Name = "butIntro"
        Me.butIntro.OptionGroup = 500
        Me.butIntro.Selected = True
        Me.butIntro.SelectedColor1 = Color.OrangeRed
        Me.butIntro.SelectedColor2 = Color.Coral
        Me.butIntro.SelectedHoverColor1 = Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.butIntro.SelectedHoverColor2 = Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.butIntro.Size = New Size(80, 40)
        Me.butIntro.TabIndex = 565
        Me.butIntro.Text = "INTRO"
        Me.butIntro.ToolTipActive = True
        Me.butIntro.ToolTipText = "Intro"
        '
        'butStart
        '
        Me.butStart.AccessibleName = "set on start"
        Me.butStart.Anchor = AnchorStyles.Bottom Or AnchorStyles.Left
        Me.butStart.BackColor1 = Color.FromArgb(CType(CType(87, Byte), Integer), CType(CType(95, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.butStart.BackColor2 = Color.FromArgb(CType(CType(52, Byte), Integer), CType(CType(62, Byte), Integer), CType(CType(69, Byte), Integer))
        Me.butStart.BorderHover = True
        Me.butStart.BorderHoverColor = Color.Black
        Me.butStart.BorderNormal = True
        Me.butStart.BorderNormalColor = Color.Black
        Me.butStart.BorderSelectedColor = Color.Black
        Me.butStart.ButtonType = HoverGradientButton.HoverButtonType.SelectableButton
        Me.butStart.ClickColor1 = Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(74, Byte), Integer), CType(CType(81, Byte), Integer))
        Me.butStart.ClickColor2 = Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(69, Byte), Integer))
        Me.butStart.Cursor = Cursors.Hand
        Me.butStart.DialogResult = DialogResult.None
        Me.butStart.Enabled = False
        Me.butStart.Font = New Font("Tahoma", 9.0!, FontStyle.Regular, GraphicsUnit.Point, CType(238, Byte))
        Me.butStart.ForeColor = Color.FromArgb(CType(CType(186, Byte), Integer), CType(CType(197, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.butStart.HoverColor1 = Color.FromArgb(CType(CType(88, Byte), Integer), CType(CType(96, Byte), Integer), CType(CType(103, Byte), Integer))
        Me.butStart.HoverColor2 = Color.FromArgb(CType(CType(98, Byte), Integer), CType(CType(106, Byte), Integer), CType(CType(115, Byte), Integer))
        Me.butStart.ImageAlign = ContentAlignment.MiddleCenter
        Me.butStart.Location = New Point(50, 0)
        Me.butStart.Margin = New Padding(1)
        Me.butStart.Name = "butStart"
        Me.butStart.OptionGroup = 500
        Me.butStart.SelectedColor1 = Color.OrangeRed
        Me.butStart.SelectedColor2 = Color.Coral
        Me.butStart.SelectedHoverColor1 = Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.butStart.SelectedHoverColor2 = Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.butStart.Size = New Size(80, 40)
        Me.butStart.TabIndex = 564
        Me.butStart.Text = "START"
        Me.butStart.ToolTipActive = True
        Me.butStart.ToolTipText = "Start"
        '
        'cxSongs
        '
        Me.cxSongs.Items.AddRange(New ToolStripItem() {Me.tlEdit2, Me.ToolStripSeparator2, Me.tlDelete2})
        Me.cxSongs.Name = "cxPlaylist"
        Me.cxSongs.Size = New Size(108, 54)
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New Size(104, 6)
        '
        'SaveFileDialog1
        '
        Me.SaveFileDialog1.DefaultExt = "m3u"
        '
        'tsFile
        '
        Me.tsFile.AccessibleName = "file"
        Me.tsFile.DropDownItems.AddRange(New ToolStripItem() {Me.tsNewPlaylist, Me.ToolStripSeparator5, Me.tsOpenPlaylist, Me.GenerateFromRotationToolStripMenuItem, Me.ToolStripSeparator6, Me.tsSavePlaylist, Me.ToolStripSeparator3, Me.tsExportHtml, Me.ToolStripSeparator4, Me.tsExit})
        Me.tsFile.Name = "tsFile"
        Me.tsFile.Size = New Size(37, 20)
        Me.tsFile.Text = "File"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New Size(237, 6)
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New Size(237, 6)
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New Size(237, 6)
        '
        'tsExportHtml
        '
        Me.tsExportHtml.AccessibleName = "html export"
        Me.tsExportHtml.Image = My.Resources.Resources.file_down
        Me.tsExportHtml.Name = "tsExportHtml"
        Me.tsExportHtml.Size = New Size(240, 22)
        Me.tsExportHtml.Text = "HTML Export"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New Size(237, 6)
        '
        'tsExit
        '
        Me.tsExit.AccessibleName = "exit"
        Me.tsExit.Image = My.Resources.Resources._16x16Close
        Me.tsExit.Name = "tsExit"
        Me.tsExit.Size = New Size(240, 22)
        Me.tsExit.Text = "Exit"
        '
        'tsEdit
        '
        Me.tsEdit.AccessibleName = "edit"
        Me.tsEdit.DropDownItems.AddRange(New ToolStripItem() {Me.tsShuffle, Me.tsTempEdit, Me.tsReload, Me.ToolStripSeparator8, Me.tsAddToPlaylist, Me.tsDeleteFromPlaylist, Me.tsClearPlaylist})
        Me.tsEdit.Name = "tsEdit"
        Me.tsEdit.Size = New Size(39, 20)
        Me.tsEdit.Text = "Edit"
        '
        'ToolStripSeparator8
        '
        Me.ToolStripSeparator8.Name = "ToolStripSeparator8"
        Me.ToolStripSeparator8.Size = New Size(180, 6)
        '
        'tsImport
        '
        Me.tsImport.AccessibleName = "import"
        Me.tsImport.DropDownItems.AddRange(New ToolStripItem() {Me.tsImportFile, Me.tsImportFolder})
        Me.tsImport.Name = "tsImport"
        Me.tsImport.Size = New Size(55, 20)
        Me.tsImport.Text = "Import"
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New ToolStripItem() {Me.tsFile, Me.tsEdit, Me.tsImport, Me.tsEvents, Me.tsOptions})
        Me.MenuStrip1.Location = New Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New Size(1008, 24)
        Me.MenuStrip1.TabIndex = 469
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'tsEvents
        '
        Me.tsEvents.AccessibleName = "events"
        Me.tsEvents.DropDownItems.AddRange(New ToolStripItem() {Me.tsAddEvent})
        Me.tsEvents.Name = "tsEvents"
        Me.tsEvents.Size = New Size(53, 20)
        Me.tsEvents.Text = "Events"
        '
        'tsAddEvent
        '
        Me.tsAddEvent.AccessibleName = "add event"
        Me.tsAddEvent.Name = "tsAddEvent"
        Me.tsAddEvent.Size = New Size(128, 22)
        Me.tsAddEvent.Text = "Add Event"
        '
        'tsOptions
        '
        Me.tsOptions.AccessibleName = "options"
        Me.tsOptions.DropDownItems.AddRange(New ToolStripItem() {Me.tsOrientation})
        Me.tsOptions.Name = "tsOptions"
        Me.tsOptions.Size = New Size(61, 20)
        Me.tsOptions.Text = "Options"
        '
        'tsOrientation
        '
        Me.tsOrientation.DropDownItems.AddRange(New ToolStripItem() {Me.tsSidebySide, Me.tsTopBottom})
        Me.tsOrientation.Name = "tsOrientation"
        Me.tsOrientation.Size = New Size(134, 22)
        Me.tsOrientation.Text = "Orientation"
        '
        'tsSidebySide
        '
        Me.tsSidebySide.Name = "tsSidebySide"
        Me.tsSidebySide.Size = New Size(137, 22)
        Me.tsSidebySide.Text = "Side by Side"
        '
        'tsTopBottom
        '
        Me.tsTopBottom.Name = "tsTopBottom"
        Me.tsTopBottom.Size = New Size(137, 22)
        Me.tsTopBottom.Text = "Top Bottom"
        '
        'BackgroundWorker1
        '
        Me.BackgroundWorker1.WorkerReportsProgress = True
        Me.BackgroundWorker1.WorkerSupportsCancellation = True
        '
        'topPanel
        '
        Me.topPanel.BackColor = SystemColors.Control
        Me.topPanel.BackColour1 = Color.DimGray
        Me.topPanel.BackColour2 = Color.Black
        Me.topPanel.Controls.Add(Me.lbPlaylistName)
        Me.topPanel.Controls.Add(Me.TopLabel)
        Me.topPanel.Dock = DockStyle.Top
        Me.topPanel.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.topPanel.Location = New Point(0, 24)
        Me.topPanel.Name = "topPanel"
        Me.topPanel.Size = New Size(1008, 50)
        Me.topPanel.TabIndex = 17
        '
        'lbPlaylistName
        '
        Me.lbPlaylistName.AutoEllipsis = True
        Me.lbPlaylistName.BackColor = Color.Transparent
        Me.lbPlaylistName.Dock = DockStyle.Left
        Me.lbPlaylistName.Font = New Font("Microsoft Sans Serif", 18.0!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        Me.lbPlaylistName.ForeColor = Color.LightSteelBlue
        Me.lbPlaylistName.Location = New Point(0, 0)
        Me.lbPlaylistName.Name = "lbPlaylistName"
        Me.lbPlaylistName.Size = New Size(496, 50)
        Me.lbPlaylistName.TabIndex = 466
        Me.lbPlaylistName.Text = "New Playlist"
        Me.lbPlaylistName.TextAlign = ContentAlignment.MiddleLeft
        Me.lbPlaylistName.UseMnemonic = False
        '
        'TopLabel
        '
        Me.TopLabel.AutoEllipsis = True
        Me.TopLabel.BackColor = Color.Transparent
        Me.TopLabel.Dock = DockStyle.Right
        Me.TopLabel.Font = New Font("Microsoft Sans Serif", 18.0!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        Me.TopLabel.ForeColor = Color.LightSteelBlue
        Me.TopLabel.Location = New Point(633, 0)
        Me.TopLabel.Name = "TopLabel"
        Me.TopLabel.Size = New Size(375, 50)
        Me.TopLabel.TabIndex = 465
        Me.TopLabel.Text = "Playlist Builder"
        Me.TopLabel.TextAlign = ContentAlignment.MiddleRight
        Me.TopLabel.UseMnemonic = False
        '
        'GenerateFromRotationToolStripMenuItem
        '
        Me.GenerateFromRotationToolStripMenuItem.Image = My.Resources.Resources.Folder__Add_
        Me.GenerateFromRotationToolStripMenuItem.Name = "GenerateFromRotationToolStripMenuItem"
        Me.GenerateFromRotationToolStripMenuItem.Size = New Size(240, 22)
        Me.GenerateFromRotationToolStripMenuItem.Text = "Generate Playlist From Rotation"
        '
        'DataGridViewImageColumn1
        '
        Me.DataGridViewImageColumn1.HeaderText = "CUE"
        Me.DataGridViewImageColumn1.Image = My.Resources.Resources._16x16Information
        Me.DataGridViewImageColumn1.Name = "DataGridViewImageColumn1"
        Me.DataGridViewImageColumn1.ReadOnly = True
        Me.DataGridViewImageColumn1.Resizable = DataGridViewTriState.[False]
        Me.DataGridViewImageColumn1.ToolTipText = "EDIT CUE"
        Me.DataGridViewImageColumn1.Width = 35
        '
        'butRecord
        '
        Me.butRecord.AccessibleName = "record"
        Me.butRecord.Anchor = AnchorStyles.Top Or AnchorStyles.Right
        Me.butRecord.BackColor1 = Color.FromArgb(CType(CType(87, Byte), Integer), CType(CType(95, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.butRecord.BackColor2 = Color.FromArgb(CType(CType(52, Byte), Integer), CType(CType(62, Byte), Integer), CType(CType(69, Byte), Integer))
        Me.butRecord.BorderHover = True
        Me.butRecord.BorderHoverColor = Color.Black
        Me.butRecord.BorderNormal = True
        Me.butRecord.BorderNormalColor = Color.Black
        Me.butRecord.BorderSelectedColor = Color.Black
        Me.butRecord.ClickColor1 = Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(74, Byte), Integer), CType(CType(81, Byte), Integer))
        Me.butRecord.ClickColor2 = Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(69, Byte), Integer))
        Me.butRecord.Cursor = Cursors.Hand
        Me.butRecord.DialogResult = DialogResult.None
        Me.butRecord.Font = New Font("Tahoma", 9.0!, FontStyle.Regular, GraphicsUnit.Point, CType(238, Byte))
        Me.butRecord.ForeColor = Color.FromArgb(CType(CType(186, Byte), Integer), CType(CType(197, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.butRecord.HoverColor1 = Color.FromArgb(CType(CType(88, Byte), Integer), CType(CType(96, Byte), Integer), CType(CType(103, Byte), Integer))
        Me.butRecord.HoverColor2 = Color.FromArgb(CType(CType(98, Byte), Integer), CType(CType(106, Byte), Integer), CType(CType(115, Byte), Integer))
        Me.butRecord.Image = CType(resources.GetObject("butRecord.Image"), Image)
        Me.butRecord.ImageAlign = ContentAlignment.MiddleCenter
        Me.butRecord.Location = New Point(167, 0)
        Me.butRecord.Margin = New Padding(0)
        Me.butRecord.Name = "butRecord"
        Me.butRecord.SelectedColor1 = Color.OrangeRed
        Me.butRecord.SelectedColor2 = Color.Coral
        Me.butRecord.SelectedHoverColor1 = Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.butRecord.SelectedHoverColor2 = Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.butRecord.Size = New Size(50, 40)
        Me.butRecord.TabIndex = 569
        Me.butRecord.ToolTipActive = True
        Me.butRecord.ToolTipText = "Record"
        '
        'butFFD
        '
        Me.butFFD.AccessibleName = "fast forward in monitor"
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
        Me.butFFD.Font = New Font("Tahoma", 9.0!, FontStyle.Regular, GraphicsUnit.Point, CType(238, Byte))
        Me.butFFD.ForeColor = Color.FromArgb(CType(CType(186, Byte), Integer), CType(CType(197, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.butFFD.HoverColor1 = Color.FromArgb(CType(CType(88, Byte), Integer), CType(CType(96, Byte), Integer), CType(CType(103, Byte), Integer))
        Me.butFFD.HoverColor2 = Color.FromArgb(CType(CType(98, Byte), Integer), CType(CType(106, Byte), Integer), CType(CType(115, Byte), Integer))
        Me.butFFD.Image = CType(resources.GetObject("butFFD.Image"), Image)
        Me.butFFD.ImageAlign = ContentAlignment.MiddleCenter
        Me.butFFD.Location = New Point(100, 0)
        Me.butFFD.Margin = New Padding(0)
        Me.butFFD.Name = "butFFD"
        Me.butFFD.SelectedColor1 = Color.OrangeRed
        Me.butFFD.SelectedColor2 = Color.Coral
        Me.butFFD.SelectedHoverColor1 = Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.butFFD.SelectedHoverColor2 = Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.butFFD.Size = New Size(50, 40)
        Me.butFFD.TabIndex = 568
        Me.butFFD.ToolTipActive = True
        Me.butFFD.ToolTipText = "Fast Forward Monitor"
        '
        'butStop
        '
        Me.butStop.AccessibleName = "stop monitor"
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
        Me.butStop.Font = New Font("Tahoma", 9.0!, FontStyle.Regular, GraphicsUnit.Point, CType(238, Byte))
        Me.butStop.ForeColor = Color.FromArgb(CType(CType(186, Byte), Integer), CType(CType(197, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.butStop.HoverColor1 = Color.FromArgb(CType(CType(88, Byte), Integer), CType(CType(96, Byte), Integer), CType(CType(103, Byte), Integer))
        Me.butStop.HoverColor2 = Color.FromArgb(CType(CType(98, Byte), Integer), CType(CType(106, Byte), Integer), CType(CType(115, Byte), Integer))
        Me.butStop.Image = CType(resources.GetObject("butStop.Image"), Image)
        Me.butStop.ImageAlign = ContentAlignment.MiddleCenter
        Me.butStop.Location = New Point(0, 0)
        Me.butStop.Margin = New Padding(0)
        Me.butStop.Name = "butStop"
        Me.butStop.SelectedColor1 = Color.OrangeRed
        Me.butStop.SelectedColor2 = Color.Coral
        Me.butStop.SelectedHoverColor1 = Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.butStop.SelectedHoverColor2 = Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.butStop.Size = New Size(50, 40)
        Me.butStop.TabIndex = 567
        Me.butStop.ToolTipActive = True
        Me.butStop.ToolTipText = "Stop Monitor"
        '
        'butPlay
        '
        Me.butPlay.AccessibleName = "play in monitor"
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
        Me.butPlay.Font = New Font("Tahoma", 9.0!, FontStyle.Regular, GraphicsUnit.Point, CType(238, Byte))
        Me.butPlay.ForeColor = Color.FromArgb(CType(CType(186, Byte), Integer), CType(CType(197, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.butPlay.HoverColor1 = Color.FromArgb(CType(CType(88, Byte), Integer), CType(CType(96, Byte), Integer), CType(CType(103, Byte), Integer))
        Me.butPlay.HoverColor2 = Color.FromArgb(CType(CType(98, Byte), Integer), CType(CType(106, Byte), Integer), CType(CType(115, Byte), Integer))
        Me.butPlay.Image = CType(resources.GetObject("butPlay.Image"), Image)
        Me.butPlay.ImageAlign = ContentAlignment.MiddleCenter
        Me.butPlay.Location = New Point(50, 0)
        Me.butPlay.Margin = New Padding(0)
        Me.butPlay.Name = "butPlay"
        Me.butPlay.SelectedColor1 = Color.OrangeRed
        Me.butPlay.SelectedColor2 = Color.Coral
        Me.butPlay.SelectedHoverColor1 = Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.butPlay.SelectedHoverColor2 = Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.butPlay.Size = New Size(50, 40)
        Me.butPlay.TabIndex = 566
        Me.butPlay.ToolTipActive = True
        Me.butPlay.ToolTipText = "Start Monitor"
        '
        'butAddTrack
        '
        Me.butAddTrack.AccessibleName = "add"
        Me.butAddTrack.Anchor = AnchorStyles.Top Or AnchorStyles.Right
        Me.butAddTrack.BackColor1 = Color.FromArgb(CType(CType(87, Byte), Integer), CType(CType(95, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.butAddTrack.BackColor2 = Color.FromArgb(CType(CType(52, Byte), Integer), CType(CType(62, Byte), Integer), CType(CType(69, Byte), Integer))
        Me.butAddTrack.BorderHover = True
        Me.butAddTrack.BorderHoverColor = Color.Black
        Me.butAddTrack.BorderNormal = True
        Me.butAddTrack.BorderNormalColor = Color.Black
        Me.butAddTrack.BorderSelectedColor = Color.Black
        Me.butAddTrack.ClickColor1 = Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(74, Byte), Integer), CType(CType(81, Byte), Integer))
        Me.butAddTrack.ClickColor2 = Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(69, Byte), Integer))
        Me.butAddTrack.Cursor = Cursors.Hand
        Me.butAddTrack.DialogResult = DialogResult.None
        Me.butAddTrack.Font = New Font("Tahoma", 9.0!, FontStyle.Regular, GraphicsUnit.Point, CType(238, Byte))
        Me.butAddTrack.ForeColor = Color.FromArgb(CType(CType(186, Byte), Integer), CType(CType(197, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.butAddTrack.HoverColor1 = Color.FromArgb(CType(CType(88, Byte), Integer), CType(CType(96, Byte), Integer), CType(CType(103, Byte), Integer))
        Me.butAddTrack.HoverColor2 = Color.FromArgb(CType(CType(98, Byte), Integer), CType(CType(106, Byte), Integer), CType(CType(115, Byte), Integer))
        Me.butAddTrack.Image = CType(resources.GetObject("butAddTrack.Image"), Image)
        Me.butAddTrack.ImageAlign = ContentAlignment.MiddleCenter
        Me.butAddTrack.Location = New Point(216, 0)
        Me.butAddTrack.Margin = New Padding(0)
        Me.butAddTrack.Name = "butAddTrack"
        Me.butAddTrack.SelectedColor1 = Color.OrangeRed
        Me.butAddTrack.SelectedColor2 = Color.Coral
        Me.butAddTrack.SelectedHoverColor1 = Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.butAddTrack.SelectedHoverColor2 = Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.butAddTrack.Size = New Size(50, 40)
        Me.butAddTrack.TabIndex = 562
        Me.butAddTrack.ToolTipActive = True
        Me.butAddTrack.ToolTipText = "Add file"
        '
        'butNext
        '
        Me.butNext.AccessibleName = "next"
        Me.butNext.Anchor = AnchorStyles.Top Or AnchorStyles.Right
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
        Me.butNext.Font = New Font("Tahoma", 9.0!, FontStyle.Regular, GraphicsUnit.Point, CType(238, Byte))
        Me.butNext.ForeColor = Color.FromArgb(CType(CType(186, Byte), Integer), CType(CType(197, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.butNext.HoverColor1 = Color.FromArgb(CType(CType(88, Byte), Integer), CType(CType(96, Byte), Integer), CType(CType(103, Byte), Integer))
        Me.butNext.HoverColor2 = Color.FromArgb(CType(CType(98, Byte), Integer), CType(CType(106, Byte), Integer), CType(CType(115, Byte), Integer))
        Me.butNext.Image = CType(resources.GetObject("butNext.Image"), Image)
        Me.butNext.ImageAlign = ContentAlignment.MiddleCenter
        Me.butNext.Location = New Point(450, 0)
        Me.butNext.Margin = New Padding(0)
        Me.butNext.Name = "butNext"
        Me.butNext.SelectedColor1 = Color.OrangeRed
        Me.butNext.SelectedColor2 = Color.Coral
        Me.butNext.SelectedHoverColor1 = Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.butNext.SelectedHoverColor2 = Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.butNext.Size = New Size(50, 40)
        Me.butNext.TabIndex = 562
        Me.butNext.ToolTipActive = True
        Me.butNext.ToolTipText = "Next Page"
        '
        'butPrevious
        '
        Me.butPrevious.AccessibleName = "previous"
        Me.butPrevious.Anchor = AnchorStyles.Top Or AnchorStyles.Right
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
        Me.butPrevious.Font = New Font("Tahoma", 9.0!, FontStyle.Regular, GraphicsUnit.Point, CType(238, Byte))
        Me.butPrevious.ForeColor = Color.FromArgb(CType(CType(186, Byte), Integer), CType(CType(197, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.butPrevious.HoverColor1 = Color.FromArgb(CType(CType(88, Byte), Integer), CType(CType(96, Byte), Integer), CType(CType(103, Byte), Integer))
        Me.butPrevious.HoverColor2 = Color.FromArgb(CType(CType(98, Byte), Integer), CType(CType(106, Byte), Integer), CType(CType(115, Byte), Integer))
        Me.butPrevious.Image = CType(resources.GetObject("butPrevious.Image"), Image)
        Me.butPrevious.ImageAlign = ContentAlignment.MiddleCenter
        Me.butPrevious.Location = New Point(265, 0)
        Me.butPrevious.Margin = New Padding(0)
        Me.butPrevious.Name = "butPrevious"
        Me.butPrevious.SelectedColor1 = Color.OrangeRed
        Me.butPrevious.SelectedColor2 = Color.Coral
        Me.butPrevious.SelectedHoverColor1 = Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.butPrevious.SelectedHoverColor2 = Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.butPrevious.Size = New Size(50, 40)
        Me.butPrevious.TabIndex = 461
        Me.butPrevious.ToolTipActive = True
        Me.butPrevious.ToolTipText = "Previous Page"
        '
        'cCUE
        '
        Me.cCUE.HeaderText = "CUE"
        Me.cCUE.Image = My.Resources.Resources._16x16Information
        Me.cCUE.Name = "cCUE"
        Me.cCUE.ReadOnly = True
        Me.cCUE.Resizable = DataGridViewTriState.[False]
        Me.cCUE.ToolTipText = "EDIT CUE"
        Me.cCUE.Width = 35
        '
        'tlEdit
        '
        Me.tlEdit.Image = My.Resources.Resources.edit
        Me.tlEdit.Name = "tlEdit"
        Me.tlEdit.Size = New Size(153, 22)
        Me.tlEdit.Text = "Edit"
        Me.tlEdit.Visible = False
        '
        'tlReloadTrack
        '
        Me.tlReloadTrack.Image = My.Resources.Resources.reload
        Me.tlReloadTrack.Name = "tlReloadTrack"
        Me.tlReloadTrack.Size = New Size(153, 22)
        Me.tlReloadTrack.Text = "Reload Track"
        '
        'tlDelete
        '
        Me.tlDelete.Image = My.Resources.Resources._16x16Close
        Me.tlDelete.Name = "tlDelete"
        Me.tlDelete.Size = New Size(153, 22)
        Me.tlDelete.Text = "Delete"
        '
        'tlClearPlaylist
        '
        Me.tlClearPlaylist.Image = My.Resources.Resources._16x16fileclose
        Me.tlClearPlaylist.Name = "tlClearPlaylist"
        Me.tlClearPlaylist.Size = New Size(153, 22)
        Me.tlClearPlaylist.Text = "Clear Playlist"
        '
        'butRemoveTrack
        '
        Me.butRemoveTrack.AccessibleName = "delete"
        Me.butRemoveTrack.Anchor = AnchorStyles.Top Or AnchorStyles.Right
        Me.butRemoveTrack.BackColor1 = Color.FromArgb(CType(CType(87, Byte), Integer), CType(CType(95, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.butRemoveTrack.BackColor2 = Color.FromArgb(CType(CType(52, Byte), Integer), CType(CType(62, Byte), Integer), CType(CType(69, Byte), Integer))
        Me.butRemoveTrack.BorderHover = True
        Me.butRemoveTrack.BorderHoverColor = Color.Black
        Me.butRemoveTrack.BorderNormal = True
        Me.butRemoveTrack.BorderNormalColor = Color.Black
        Me.butRemoveTrack.BorderSelectedColor = Color.Black
        Me.butRemoveTrack.ClickColor1 = Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(74, Byte), Integer), CType(CType(81, Byte), Integer))
        Me.butRemoveTrack.ClickColor2 = Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(69, Byte), Integer))
        Me.butRemoveTrack.Cursor = Cursors.Hand
        Me.butRemoveTrack.DialogResult = DialogResult.None
        Me.butRemoveTrack.Font = New Font("Tahoma", 9.0!, FontStyle.Regular, GraphicsUnit.Point, CType(238, Byte))
        Me.butRemoveTrack.ForeColor = Color.FromArgb(CType(CType(186, Byte), Integer), CType(CType(197, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.butRemoveTrack.HoverColor1 = Color.FromArgb(CType(CType(88, Byte), Integer), CType(CType(96, Byte), Integer), CType(CType(103, Byte), Integer))
        Me.butRemoveTrack.HoverColor2 = Color.FromArgb(CType(CType(98, Byte), Integer), CType(CType(106, Byte), Integer), CType(CType(115, Byte), Integer))
        Me.butRemoveTrack.Image = CType(resources.GetObject("butRemoveTrack.Image"), Image)
        Me.butRemoveTrack.ImageAlign = ContentAlignment.MiddleCenter
        Me.butRemoveTrack.Location = New Point(453, 0)
        Me.butRemoveTrack.Margin = New Padding(0)
        Me.butRemoveTrack.Name = "butRemoveTrack"
        Me.butRemoveTrack.SelectedColor1 = Color.OrangeRed
        Me.butRemoveTrack.SelectedColor2 = Color.Coral
        Me.butRemoveTrack.SelectedHoverColor1 = Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.butRemoveTrack.SelectedHoverColor2 = Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.butRemoveTrack.Size = New Size(50, 40)
        Me.butRemoveTrack.TabIndex = 461
        Me.butRemoveTrack.ToolTipActive = True
        Me.butRemoveTrack.ToolTipText = "Remove file"
        '
        'tsNewPlaylist
        '
        Me.tsNewPlaylist.AccessibleName = "new playlist"
        Me.tsNewPlaylist.Image = My.Resources.Resources.file
        Me.tsNewPlaylist.Name = "tsNewPlaylist"
        Me.tsNewPlaylist.Size = New Size(240, 22)
        Me.tsNewPlaylist.Text = "New Playlist"
        '
        'tsOpenPlaylist
        '
        Me.tsOpenPlaylist.AccessibleName = "open playlist"
        Me.tsOpenPlaylist.Image = My.Resources.Resources.Folder
        Me.tsOpenPlaylist.Name = "tsOpenPlaylist"
        Me.tsOpenPlaylist.Size = New Size(240, 22)
        Me.tsOpenPlaylist.Text = "Open Playlist"
        '
        'tsSavePlaylist
        '
        Me.tsSavePlaylist.AccessibleName = "save playlist"
        Me.tsSavePlaylist.Image = My.Resources.Resources._16x16save_alt
        Me.tsSavePlaylist.Name = "tsSavePlaylist"
        Me.tsSavePlaylist.Size = New Size(240, 22)
        Me.tsSavePlaylist.Text = "Save Playlist"
        '
        'tsShuffle
        '
        Me.tsShuffle.AccessibleName = "shuffle playlist"
        Me.tsShuffle.Image = My.Resources.Resources.shuffle_16
        Me.tsShuffle.Name = "tsShuffle"
        Me.tsShuffle.Size = New Size(183, 22)
        Me.tsShuffle.Text = "Shuffle Playlist"
        '
        'tsTempEdit
        '
        Me.tsTempEdit.AccessibleName = "temporary edit track"
        Me.tsTempEdit.Image = My.Resources.Resources.edit
        Me.tsTempEdit.Name = "tsTempEdit"
        Me.tsTempEdit.Size = New Size(183, 22)
        Me.tsTempEdit.Text = "Temporary Edit Track"
        '
        'tsReload
        '
        Me.tsReload.AccessibleName = "reload track"
        Me.tsReload.Image = My.Resources.Resources.reload
        Me.tsReload.Name = "tsReload"
        Me.tsReload.Size = New Size(183, 22)
        Me.tsReload.Text = "Reload Track"
        '
        'tsAddToPlaylist
        '
        Me.tsAddToPlaylist.AccessibleName = "add to playlist"
        Me.tsAddToPlaylist.Image = My.Resources.Resources._16x16Add
        Me.tsAddToPlaylist.Name = "tsAddToPlaylist"
        Me.tsAddToPlaylist.Size = New Size(183, 22)
        Me.tsAddToPlaylist.Text = "Add to Playlist"
        '
        'tsDeleteFromPlaylist
        '
        Me.tsDeleteFromPlaylist.AccessibleName = "delete from playlist"
        Me.tsDeleteFromPlaylist.Image = My.Resources.Resources._16x16Close
        Me.tsDeleteFromPlaylist.Name = "tsDeleteFromPlaylist"
        Me.tsDeleteFromPlaylist.Size = New Size(183, 22)
        Me.tsDeleteFromPlaylist.Text = "Delete From Playlist"
        '
        'tsClearPlaylist
        '
        Me.tsClearPlaylist.AccessibleName = "clear playlist"
        Me.tsClearPlaylist.Image = My.Resources.Resources._16x16fileclose
        Me.tsClearPlaylist.Name = "tsClearPlaylist"
        Me.tsClearPlaylist.Size = New Size(183, 22)
        Me.tsClearPlaylist.Text = "Clear Playlist"
        '
        'tsImportFile
        '
        Me.tsImportFile.AccessibleName = "import file"
        Me.tsImportFile.Image = My.Resources.Resources.file_down
        Me.tsImportFile.Name = "tsImportFile"
        Me.tsImportFile.Size = New Size(107, 22)
        Me.tsImportFile.Text = "File"
        '
        'tsImportFolder
        '
        Me.tsImportFolder.AccessibleName = "import folder"
        Me.tsImportFolder.Image = My.Resources.Resources.folder_blue_down
        Me.tsImportFolder.Name = "tsImportFolder"
        Me.tsImportFolder.Size = New Size(107, 22)
        Me.tsImportFolder.Text = "Folder"
        '
        'tlEdit2
        '
        Me.tlEdit2.Image = My.Resources.Resources.edit
        Me.tlEdit2.Name = "tlEdit2"
        Me.tlEdit2.Size = New Size(107, 22)
        Me.tlEdit2.Text = "Edit"
        '
        'tlDelete2
        '
        Me.tlDelete2.Image = My.Resources.Resources._16x16Close
        Me.tlDelete2.Name = "tlDelete2"
        Me.tlDelete2.Size = New Size(107, 22)
        Me.tlDelete2.Text = "Delete"
        '
        'FormMain
        '
        Me.AccessibleName = "playlist builder"
        Me.AutoScaleDimensions = New SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = AutoScaleMode.Font
        Me.ClientSize = New Size(1008, 730)
        Me.Controls.Add(Me.splitContainer1)
        Me.Controls.Add(Me.topPanel)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Controls.Add(Me.statusStrip1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), Icon)
        Me.KeyPreview = True
        Me.Name = "FormMain"
        Me.StartPosition = FormStartPosition.CenterScreen
        Me.Text = "Playlist Builder"
        Me.WindowState = FormWindowState.Maximized
        CType(Me.dtPlayList, ComponentModel.ISupportInitialize).EndInit()
        Me.cxPlaylist.ResumeLayout(False)
        Me.statusStrip1.ResumeLayout(False)
        Me.statusStrip1.PerformLayout()
        Me.splitContainer1.Panel1.ResumeLayout(False)
        Me.splitContainer1.Panel2.ResumeLayout(False)
        CType(Me.splitContainer1, ComponentModel.ISupportInitialize).EndInit()
        Me.splitContainer1.ResumeLayout(False)
        CType(Me.dtSearch, ComponentModel.ISupportInitialize).EndInit()
        Me.panelSearchBottom.ResumeLayout(False)
        Me.panelTracks.ResumeLayout(False)
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel1.PerformLayout()
        Me.panelPlaylistBottom.ResumeLayout(False)
        Me.cxSongs.ResumeLayout(False)
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.topPanel.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
