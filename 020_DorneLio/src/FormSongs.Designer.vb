Partial Class FormSongs
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal e As Boolean)
        If e Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(e)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Private LBdbTitle As System.Windows.Forms.Label
    Private WithEvents butCancelTrack As garraVan.Evritec.Forms.Controls.HoverGradientButton
    Private WithEvents butEnd As garraVan.Evritec.Forms.Controls.HoverGradientButton
    Private WithEvents butIntro As garraVan.Evritec.Forms.Controls.HoverGradientButton
    Private WithEvents butStart As garraVan.Evritec.Forms.Controls.HoverGradientButton
    Private LBstatus As System.Windows.Forms.ToolStripStatusLabel
    Private StatusBox As System.Windows.Forms.StatusStrip
    Private ResultsBox As System.Windows.Forms.Panel
    Private WithEvents butMonFFD As garraVan.Evritec.Forms.Controls.HoverGradientButton
    Private WithEvents butMonPlay As garraVan.Evritec.Forms.Controls.HoverGradientButton
    Private WithEvents butMonStop As garraVan.Evritec.Forms.Controls.HoverGradientButton
    Private WithEvents btForward As garraVan.Evritec.Forms.Controls.HoverGradientButton
    Private WithEvents btBack As garraVan.Evritec.Forms.Controls.HoverGradientButton
    Private WithEvents dtResults As System.Windows.Forms.DataGridView
    Private WithEvents bAddSelFile As garraVan.Evritec.Forms.Controls.HoverGradientButton
    Private WithEvents bClose As garraVan.Evritec.Forms.Controls.HoverGradientButton
    Private WithEvents cbCategory As System.Windows.Forms.ComboBox
    Private WithEvents cbSubcategory As System.Windows.Forms.ComboBox
    Private WithEvents txSearch As System.Windows.Forms.TextBox
    Private WithEvents cbGenre As System.Windows.Forms.ComboBox
    Friend WithEvents PathColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents IdColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ArtistColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TitleColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents AlbumColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents IntroColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DurationColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents LastPlayedColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Private WithEvents Timer1 As System.Windows.Forms.Timer

    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.cbGenre = New System.Windows.Forms.ComboBox()
        Me.btBack = New garraVan.Evritec.Forms.Controls.HoverGradientButton()
        Me.btForward = New garraVan.Evritec.Forms.Controls.HoverGradientButton()
        Me.butEnd = New garraVan.Evritec.Forms.Controls.HoverGradientButton()
        Me.butMonFFD = New garraVan.Evritec.Forms.Controls.HoverGradientButton()
        Me.txSearch = New System.Windows.Forms.TextBox()
        Me.cbSubcategory = New System.Windows.Forms.ComboBox()
        Me.cbCategory = New System.Windows.Forms.ComboBox()
        Me.dtResults = New System.Windows.Forms.DataGridView()
        Me.PathColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.IdColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ArtistColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TitleColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.AlbumColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.IntroColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DurationColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.LastPlayedColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.butMonStop = New garraVan.Evritec.Forms.Controls.HoverGradientButton()
        Me.butMonPlay = New garraVan.Evritec.Forms.Controls.HoverGradientButton()
        Me.bClose = New garraVan.Evritec.Forms.Controls.HoverGradientButton()
        Me.butCancelTrack = New garraVan.Evritec.Forms.Controls.HoverGradientButton()
        Me.LBdbTitle = New System.Windows.Forms.Label()
        Me.StatusBox = New System.Windows.Forms.StatusStrip()
        Me.LBstatus = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ResultsBox = New System.Windows.Forms.Panel()
        Me.butStart = New garraVan.Evritec.Forms.Controls.HoverGradientButton()
        Me.butIntro = New garraVan.Evritec.Forms.Controls.HoverGradientButton()
        Me.bAddSelFile = New garraVan.Evritec.Forms.Controls.HoverGradientButton()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        CType(Me.dtResults, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ResultsBox.SuspendLayout()
        Me.StatusBox.SuspendLayout()
        Me.SuspendLayout()
        '
        'cbGenre
        '
        Me.cbGenre.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cbGenre.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cbGenre.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbGenre.FormattingEnabled = True
        Me.cbGenre.ItemHeight = 13
        Me.cbGenre.Location = New System.Drawing.Point(864, 45)
        Me.cbGenre.Margin = New System.Windows.Forms.Padding(2)
        Me.cbGenre.MaxDropDownItems = 10
        Me.cbGenre.Name = "cbGenre"
        Me.cbGenre.Size = New System.Drawing.Size(150, 21)
        Me.cbGenre.TabIndex = 4
        '
        'btBack
        '
        Me.btBack.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btBack.BackColor1 = System.Drawing.Color.FromArgb(CType(CType(87, Byte), Integer), CType(CType(95, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.btBack.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(52, Byte), Integer), CType(CType(62, Byte), Integer), CType(CType(69, Byte), Integer))
        Me.btBack.BorderHover = True
        Me.btBack.BorderHoverColor = System.Drawing.Color.Black
        Me.btBack.BorderNormal = True
        Me.btBack.BorderNormalColor = System.Drawing.Color.Black
        Me.btBack.BorderSelectedColor = System.Drawing.Color.Black
        Me.btBack.ClickColor1 = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(74, Byte), Integer), CType(CType(81, Byte), Integer))
        Me.btBack.ClickColor2 = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(69, Byte), Integer))
        Me.btBack.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btBack.DialogResult = System.Windows.Forms.DialogResult.None
        Me.btBack.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.btBack.ForeColor = System.Drawing.Color.FromArgb(CType(CType(186, Byte), Integer), CType(CType(197, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.btBack.HoverColor1 = System.Drawing.Color.FromArgb(CType(CType(88, Byte), Integer), CType(CType(96, Byte), Integer), CType(CType(103, Byte), Integer))
        Me.btBack.HoverColor2 = System.Drawing.Color.FromArgb(CType(CType(98, Byte), Integer), CType(CType(106, Byte), Integer), CType(CType(115, Byte), Integer))
        Me.btBack.ImageAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.btBack.Location = New System.Drawing.Point(448, 673)
        Me.btBack.Margin = New System.Windows.Forms.Padding(1)
        Me.btBack.Name = "btBack"
        Me.btBack.OptionGroup = 500
        Me.btBack.SelectedColor1 = System.Drawing.Color.OrangeRed
        Me.btBack.SelectedColor2 = System.Drawing.Color.Coral
        Me.btBack.SelectedHoverColor1 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btBack.SelectedHoverColor2 = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btBack.Size = New System.Drawing.Size(80, 37)
        Me.btBack.TabIndex = 12
        Me.btBack.Text = "Back"
        '
        'btForward
        '
        Me.btForward.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btForward.BackColor1 = System.Drawing.Color.FromArgb(CType(CType(87, Byte), Integer), CType(CType(95, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.btForward.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(52, Byte), Integer), CType(CType(62, Byte), Integer), CType(CType(69, Byte), Integer))
        Me.btForward.BorderHover = True
        Me.btForward.BorderHoverColor = System.Drawing.Color.Black
        Me.btForward.BorderNormal = True
        Me.btForward.BorderNormalColor = System.Drawing.Color.Black
        Me.btForward.BorderSelectedColor = System.Drawing.Color.Black
        Me.btForward.ClickColor1 = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(74, Byte), Integer), CType(CType(81, Byte), Integer))
        Me.btForward.ClickColor2 = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(69, Byte), Integer))
        Me.btForward.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btForward.DialogResult = System.Windows.Forms.DialogResult.None
        Me.btForward.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.btForward.ForeColor = System.Drawing.Color.FromArgb(CType(CType(186, Byte), Integer), CType(CType(197, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.btForward.HoverColor1 = System.Drawing.Color.FromArgb(CType(CType(88, Byte), Integer), CType(CType(96, Byte), Integer), CType(CType(103, Byte), Integer))
        Me.btForward.HoverColor2 = System.Drawing.Color.FromArgb(CType(CType(98, Byte), Integer), CType(CType(106, Byte), Integer), CType(CType(115, Byte), Integer))
        Me.btForward.ImageAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.btForward.Location = New System.Drawing.Point(528, 673)
        Me.btForward.Margin = New System.Windows.Forms.Padding(1)
        Me.btForward.Name = "btForward"
        Me.btForward.OptionGroup = 500
        Me.btForward.SelectedColor1 = System.Drawing.Color.OrangeRed
        Me.btForward.SelectedColor2 = System.Drawing.Color.Coral
        Me.btForward.SelectedHoverColor1 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btForward.SelectedHoverColor2 = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btForward.Size = New System.Drawing.Size(80, 37)
        Me.btForward.TabIndex = 13
        Me.btForward.Text = "Next"
        '
        'butEnd
        '
        Me.butEnd.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.butEnd.BackColor1 = System.Drawing.Color.FromArgb(CType(CType(87, Byte), Integer), CType(CType(95, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.butEnd.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(52, Byte), Integer), CType(CType(62, Byte), Integer), CType(CType(69, Byte), Integer))
        Me.butEnd.BorderHover = True
        Me.butEnd.BorderHoverColor = System.Drawing.Color.Black
        Me.butEnd.BorderNormal = True
        Me.butEnd.BorderNormalColor = System.Drawing.Color.Black
        Me.butEnd.BorderSelectedColor = System.Drawing.Color.Black
        Me.butEnd.ButtonType = garraVan.Evritec.Forms.Controls.HoverGradientButton.HoverButtonType.OptionButton
        Me.butEnd.ClickColor1 = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(74, Byte), Integer), CType(CType(81, Byte), Integer))
        Me.butEnd.ClickColor2 = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(69, Byte), Integer))
        Me.butEnd.Cursor = System.Windows.Forms.Cursors.Hand
        Me.butEnd.DialogResult = System.Windows.Forms.DialogResult.None
        Me.butEnd.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.butEnd.ForeColor = System.Drawing.Color.FromArgb(CType(CType(186, Byte), Integer), CType(CType(197, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.butEnd.HoverColor1 = System.Drawing.Color.FromArgb(CType(CType(88, Byte), Integer), CType(CType(96, Byte), Integer), CType(CType(103, Byte), Integer))
        Me.butEnd.HoverColor2 = System.Drawing.Color.FromArgb(CType(CType(98, Byte), Integer), CType(CType(106, Byte), Integer), CType(CType(115, Byte), Integer))
        Me.butEnd.ImageAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.butEnd.Location = New System.Drawing.Point(363, 673)
        Me.butEnd.Margin = New System.Windows.Forms.Padding(1)
        Me.butEnd.Name = "butEnd"
        Me.butEnd.OptionGroup = 500
        Me.butEnd.SelectedColor1 = System.Drawing.Color.OrangeRed
        Me.butEnd.SelectedColor2 = System.Drawing.Color.Coral
        Me.butEnd.SelectedHoverColor1 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.butEnd.SelectedHoverColor2 = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.butEnd.Size = New System.Drawing.Size(80, 37)
        Me.butEnd.TabIndex = 11
        Me.butEnd.Text = "End"
        '
        'butMonFFD
        '
        Me.butMonFFD.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.butMonFFD.BackColor1 = System.Drawing.Color.FromArgb(CType(CType(87, Byte), Integer), CType(CType(95, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.butMonFFD.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(52, Byte), Integer), CType(CType(62, Byte), Integer), CType(CType(69, Byte), Integer))
        Me.butMonFFD.BorderHover = True
        Me.butMonFFD.BorderHoverColor = System.Drawing.Color.Black
        Me.butMonFFD.BorderNormal = True
        Me.butMonFFD.BorderNormalColor = System.Drawing.Color.Black
        Me.butMonFFD.BorderSelectedColor = System.Drawing.Color.Black
        Me.butMonFFD.ClickColor1 = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(74, Byte), Integer), CType(CType(81, Byte), Integer))
        Me.butMonFFD.ClickColor2 = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(69, Byte), Integer))
        Me.butMonFFD.Cursor = System.Windows.Forms.Cursors.Hand
        Me.butMonFFD.DialogResult = System.Windows.Forms.DialogResult.None
        Me.butMonFFD.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.butMonFFD.ForeColor = System.Drawing.Color.FromArgb(CType(CType(186, Byte), Integer), CType(CType(197, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.butMonFFD.HoverColor1 = System.Drawing.Color.FromArgb(CType(CType(88, Byte), Integer), CType(CType(96, Byte), Integer), CType(CType(103, Byte), Integer))
        Me.butMonFFD.HoverColor2 = System.Drawing.Color.FromArgb(CType(CType(98, Byte), Integer), CType(CType(106, Byte), Integer), CType(CType(115, Byte), Integer))
        Me.butMonFFD.Image = Global.DorneLio.My.Resources.Resources.hms
        Me.butMonFFD.ImageAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.butMonFFD.Location = New System.Drawing.Point(129, 1)
        Me.butMonFFD.Margin = New System.Windows.Forms.Padding(1)
        Me.butMonFFD.Name = "butMonFFD"
        Me.butMonFFD.OptionGroup = 50
        Me.butMonFFD.SelectedColor1 = System.Drawing.Color.OrangeRed
        Me.butMonFFD.SelectedColor2 = System.Drawing.Color.Coral
        Me.butMonFFD.SelectedHoverColor1 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.butMonFFD.SelectedHoverColor2 = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.butMonFFD.Size = New System.Drawing.Size(64, 33)
        Me.butMonFFD.TabIndex = 8
        '
        'txSearch
        '
        Me.txSearch.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txSearch.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txSearch.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txSearch.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txSearch.Location = New System.Drawing.Point(4, 45)
        Me.txSearch.Margin = New System.Windows.Forms.Padding(2)
        Me.txSearch.Name = "txSearch"
        Me.txSearch.Size = New System.Drawing.Size(548, 21)
        Me.txSearch.TabIndex = 1
        Me.txSearch.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'cbSubcategory
        '
        Me.cbSubcategory.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cbSubcategory.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cbSubcategory.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbSubcategory.FormattingEnabled = True
        Me.cbSubcategory.Location = New System.Drawing.Point(710, 45)
        Me.cbSubcategory.Margin = New System.Windows.Forms.Padding(2)
        Me.cbSubcategory.MaxDropDownItems = 10
        Me.cbSubcategory.Name = "cbSubcategory"
        Me.cbSubcategory.Size = New System.Drawing.Size(150, 21)
        Me.cbSubcategory.TabIndex = 3
        '
        'cbCategory
        '
        Me.cbCategory.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cbCategory.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cbCategory.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbCategory.FormattingEnabled = True
        Me.cbCategory.Location = New System.Drawing.Point(556, 45)
        Me.cbCategory.Margin = New System.Windows.Forms.Padding(2)
        Me.cbCategory.Name = "cbCategory"
        Me.cbCategory.Size = New System.Drawing.Size(150, 21)
        Me.cbCategory.TabIndex = 2
        '
        'dtResults
        '
        Me.dtResults.AllowUserToAddRows = False
        Me.dtResults.AllowUserToDeleteRows = False
        Me.dtResults.AllowUserToResizeRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.LightCyan
        Me.dtResults.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.dtResults.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dtResults.BackgroundColor = System.Drawing.SystemColors.Window
        Me.dtResults.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.dtResults.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.SingleHorizontal
        Me.dtResults.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.Padding = New System.Windows.Forms.Padding(2)
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dtResults.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.dtResults.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dtResults.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.PathColumn, Me.IdColumn, Me.ArtistColumn, Me.TitleColumn, Me.AlbumColumn, Me.IntroColumn, Me.DurationColumn, Me.LastPlayedColumn})
        Me.dtResults.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.dtResults.Location = New System.Drawing.Point(4, 70)
        Me.dtResults.Margin = New System.Windows.Forms.Padding(2)
        Me.dtResults.Name = "dtResults"
        Me.dtResults.RowHeadersVisible = False
        Me.dtResults.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.dtResults.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dtResults.ShowEditingIcon = False
        Me.dtResults.Size = New System.Drawing.Size(1010, 598)
        Me.dtResults.TabIndex = 5
        '
        'PathColumn
        '
        Me.PathColumn.HeaderText = "Path"
        Me.PathColumn.Name = "cPath"
        Me.PathColumn.ReadOnly = True
        Me.PathColumn.Visible = False
        '
        'IdColumn
        '
        Me.IdColumn.HeaderText = "ID"
        Me.IdColumn.Name = "cID"
        Me.IdColumn.ReadOnly = True
        Me.IdColumn.Visible = False
        '
        'ArtistColumn
        '
        Me.ArtistColumn.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.ArtistColumn.HeaderText = "Artist"
        Me.ArtistColumn.Name = "cArtist"
        Me.ArtistColumn.ReadOnly = True
        '
        'TitleColumn
        '
        Me.TitleColumn.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.TitleColumn.HeaderText = "Title"
        Me.TitleColumn.Name = "cTitle"
        Me.TitleColumn.ReadOnly = True
        '
        'AlbumColumn
        '
        Me.AlbumColumn.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.AlbumColumn.HeaderText = "Album"
        Me.AlbumColumn.Name = "cAlbum"
        Me.AlbumColumn.ReadOnly = True
        '
        'IntroColumn
        '
        Me.IntroColumn.HeaderText = "PlayOut"
        Me.IntroColumn.Name = "cIntro"
        Me.IntroColumn.ReadOnly = True
        Me.IntroColumn.Width = 90
        '
        'DurationColumn
        '
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.DurationColumn.DefaultCellStyle = DataGridViewCellStyle3
        Me.DurationColumn.HeaderText = "Duration"
        Me.DurationColumn.Name = "cDuration"
        Me.DurationColumn.ReadOnly = True
        Me.DurationColumn.Width = 90
        '
        'LastPlayedColumn
        '
        Me.LastPlayedColumn.HeaderText = "Last Played"
        Me.LastPlayedColumn.Name = "cLastPlayed"
        Me.LastPlayedColumn.ReadOnly = True
        Me.LastPlayedColumn.Width = 150
        '
        'butMonStop
        '
        Me.butMonStop.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.butMonStop.BackColor1 = System.Drawing.Color.FromArgb(CType(CType(87, Byte), Integer), CType(CType(95, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.butMonStop.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(52, Byte), Integer), CType(CType(62, Byte), Integer), CType(CType(69, Byte), Integer))
        Me.butMonStop.BorderHover = True
        Me.butMonStop.BorderHoverColor = System.Drawing.Color.Black
        Me.butMonStop.BorderNormal = True
        Me.butMonStop.BorderNormalColor = System.Drawing.Color.Black
        Me.butMonStop.BorderSelectedColor = System.Drawing.Color.Black
        Me.butMonStop.ClickColor1 = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(74, Byte), Integer), CType(CType(81, Byte), Integer))
        Me.butMonStop.ClickColor2 = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(69, Byte), Integer))
        Me.butMonStop.Cursor = System.Windows.Forms.Cursors.Hand
        Me.butMonStop.DialogResult = System.Windows.Forms.DialogResult.None
        Me.butMonStop.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.butMonStop.ForeColor = System.Drawing.Color.FromArgb(CType(CType(186, Byte), Integer), CType(CType(197, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.butMonStop.HoverColor1 = System.Drawing.Color.FromArgb(CType(CType(88, Byte), Integer), CType(CType(96, Byte), Integer), CType(CType(103, Byte), Integer))
        Me.butMonStop.HoverColor2 = System.Drawing.Color.FromArgb(CType(CType(98, Byte), Integer), CType(CType(106, Byte), Integer), CType(CType(115, Byte), Integer))
        Me.butMonStop.Image = Global.DorneLio.My.Resources.Resources.hmt
        Me.butMonStop.ImageAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.butMonStop.Location = New System.Drawing.Point(1, 1)
        Me.butMonStop.Margin = New System.Windows.Forms.Padding(1)
        Me.butMonStop.Name = "butMonStop"
        Me.butMonStop.OptionGroup = 50
        Me.butMonStop.SelectedColor1 = System.Drawing.Color.OrangeRed
        Me.butMonStop.SelectedColor2 = System.Drawing.Color.Coral
        Me.butMonStop.SelectedHoverColor1 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.butMonStop.SelectedHoverColor2 = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.butMonStop.Size = New System.Drawing.Size(64, 33)
        Me.butMonStop.TabIndex = 6
        '
        'butMonPlay
        '
        Me.butMonPlay.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.butMonPlay.BackColor1 = System.Drawing.Color.FromArgb(CType(CType(87, Byte), Integer), CType(CType(95, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.butMonPlay.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(52, Byte), Integer), CType(CType(62, Byte), Integer), CType(CType(69, Byte), Integer))
        Me.butMonPlay.BorderHover = True
        Me.butMonPlay.BorderHoverColor = System.Drawing.Color.Black
        Me.butMonPlay.BorderNormal = True
        Me.butMonPlay.BorderNormalColor = System.Drawing.Color.Black
        Me.butMonPlay.BorderSelectedColor = System.Drawing.Color.Black
        Me.butMonPlay.ClickColor1 = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(74, Byte), Integer), CType(CType(81, Byte), Integer))
        Me.butMonPlay.ClickColor2 = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(69, Byte), Integer))
        Me.butMonPlay.Cursor = System.Windows.Forms.Cursors.Hand
        Me.butMonPlay.DialogResult = System.Windows.Forms.DialogResult.None
        Me.butMonPlay.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.butMonPlay.ForeColor = System.Drawing.Color.FromArgb(CType(CType(186, Byte), Integer), CType(CType(197, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.butMonPlay.HoverColor1 = System.Drawing.Color.FromArgb(CType(CType(88, Byte), Integer), CType(CType(96, Byte), Integer), CType(CType(103, Byte), Integer))
        Me.butMonPlay.HoverColor2 = System.Drawing.Color.FromArgb(CType(CType(98, Byte), Integer), CType(CType(106, Byte), Integer), CType(CType(115, Byte), Integer))
        Me.butMonPlay.Image = Global.DorneLio.My.Resources.Resources.hnn
        Me.butMonPlay.ImageAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.butMonPlay.Location = New System.Drawing.Point(65, 1)
        Me.butMonPlay.Margin = New System.Windows.Forms.Padding(1)
        Me.butMonPlay.Name = "butMonPlay"
        Me.butMonPlay.OptionGroup = 50
        Me.butMonPlay.SelectedColor1 = System.Drawing.Color.OrangeRed
        Me.butMonPlay.SelectedColor2 = System.Drawing.Color.Coral
        Me.butMonPlay.SelectedHoverColor1 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.butMonPlay.SelectedHoverColor2 = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.butMonPlay.Size = New System.Drawing.Size(64, 33)
        Me.butMonPlay.TabIndex = 7
        '
        'bClose
        '
        Me.bClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bClose.BackColor1 = System.Drawing.Color.FromArgb(CType(CType(87, Byte), Integer), CType(CType(95, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.bClose.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(52, Byte), Integer), CType(CType(62, Byte), Integer), CType(CType(69, Byte), Integer))
        Me.bClose.BorderHover = True
        Me.bClose.BorderHoverColor = System.Drawing.Color.Black
        Me.bClose.BorderNormal = True
        Me.bClose.BorderNormalColor = System.Drawing.Color.Black
        Me.bClose.BorderSelectedColor = System.Drawing.Color.Black
        Me.bClose.ClickColor1 = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(74, Byte), Integer), CType(CType(81, Byte), Integer))
        Me.bClose.ClickColor2 = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(69, Byte), Integer))
        Me.bClose.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.bClose.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.bClose.ForeColor = System.Drawing.Color.FromArgb(CType(CType(186, Byte), Integer), CType(CType(197, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.bClose.HoverColor1 = System.Drawing.Color.FromArgb(CType(CType(88, Byte), Integer), CType(CType(96, Byte), Integer), CType(CType(103, Byte), Integer))
        Me.bClose.HoverColor2 = System.Drawing.Color.FromArgb(CType(CType(98, Byte), Integer), CType(CType(106, Byte), Integer), CType(CType(115, Byte), Integer))
        Me.bClose.ImageAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.bClose.Location = New System.Drawing.Point(913, 673)
        Me.bClose.Margin = New System.Windows.Forms.Padding(1)
        Me.bClose.Name = "bClose"
        Me.bClose.OptionGroup = 500
        Me.bClose.SelectedColor1 = System.Drawing.Color.OrangeRed
        Me.bClose.SelectedColor2 = System.Drawing.Color.Coral
        Me.bClose.SelectedHoverColor1 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.bClose.SelectedHoverColor2 = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.bClose.Size = New System.Drawing.Size(100, 37)
        Me.bClose.TabIndex = 16
        Me.bClose.Text = "Close"
        '
        'butCancelTrack
        '
        Me.butCancelTrack.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.butCancelTrack.BackColor1 = System.Drawing.Color.FromArgb(CType(CType(87, Byte), Integer), CType(CType(95, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.butCancelTrack.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(52, Byte), Integer), CType(CType(62, Byte), Integer), CType(CType(69, Byte), Integer))
        Me.butCancelTrack.BorderHover = True
        Me.butCancelTrack.BorderHoverColor = System.Drawing.Color.Black
        Me.butCancelTrack.BorderNormal = True
        Me.butCancelTrack.BorderNormalColor = System.Drawing.Color.Black
        Me.butCancelTrack.BorderSelectedColor = System.Drawing.Color.Black
        Me.butCancelTrack.ClickColor1 = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(74, Byte), Integer), CType(CType(81, Byte), Integer))
        Me.butCancelTrack.ClickColor2 = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(69, Byte), Integer))
        Me.butCancelTrack.Cursor = System.Windows.Forms.Cursors.Hand
        Me.butCancelTrack.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.butCancelTrack.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.butCancelTrack.ForeColor = System.Drawing.Color.FromArgb(CType(CType(186, Byte), Integer), CType(CType(197, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.butCancelTrack.HoverColor1 = System.Drawing.Color.FromArgb(CType(CType(88, Byte), Integer), CType(CType(96, Byte), Integer), CType(CType(103, Byte), Integer))
        Me.butCancelTrack.HoverColor2 = System.Drawing.Color.FromArgb(CType(CType(98, Byte), Integer), CType(CType(106, Byte), Integer), CType(CType(115, Byte), Integer))
        Me.butCancelTrack.ImageAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.butCancelTrack.Location = New System.Drawing.Point(762, 673)
        Me.butCancelTrack.Margin = New System.Windows.Forms.Padding(1)
        Me.butCancelTrack.Name = "butCancelTrack"
        Me.butCancelTrack.OptionGroup = 500
        Me.butCancelTrack.SelectedColor1 = System.Drawing.Color.OrangeRed
        Me.butCancelTrack.SelectedColor2 = System.Drawing.Color.Coral
        Me.butCancelTrack.SelectedHoverColor1 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.butCancelTrack.SelectedHoverColor2 = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.butCancelTrack.Size = New System.Drawing.Size(150, 37)
        Me.butCancelTrack.TabIndex = 15
        Me.butCancelTrack.Text = "Cancel"
        '
        'LBdbTitle
        '
        Me.LBdbTitle.BackColor = System.Drawing.Color.Black
        Me.LBdbTitle.Dock = System.Windows.Forms.DockStyle.Top
        Me.LBdbTitle.Font = New System.Drawing.Font("Verdana", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.LBdbTitle.ForeColor = System.Drawing.Color.LightSteelBlue
        Me.LBdbTitle.Location = New System.Drawing.Point(0, 0)
        Me.LBdbTitle.Name = "LBdbTitle"
        Me.LBdbTitle.Padding = New System.Windows.Forms.Padding(3, 0, 0, 0)
        Me.LBdbTitle.Size = New System.Drawing.Size(1018, 40)
        Me.LBdbTitle.TabIndex = 25
        Me.LBdbTitle.Text = "Database"
        Me.LBdbTitle.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.LBdbTitle.UseMnemonic = False
        '
        'StatusBox
        '
        Me.StatusBox.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.LBstatus})
        Me.StatusBox.Location = New System.Drawing.Point(0, 715)
        Me.StatusBox.Name = "StatusBox"
        Me.StatusBox.Size = New System.Drawing.Size(1018, 22)
        Me.StatusBox.TabIndex = 562
        Me.StatusBox.Text = "StatusStrip1"
        '
        'LBstatus
        '
        Me.LBstatus.Name = "LBstatus"
        Me.LBstatus.Size = New System.Drawing.Size(36, 17)
        Me.LBstatus.Text = "Status"
        '
        'ResultsBox
        '
        Me.ResultsBox.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ResultsBox.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ResultsBox.Controls.Add(Me.butMonStop)
        Me.ResultsBox.Controls.Add(Me.butMonPlay)
        Me.ResultsBox.Controls.Add(Me.butMonFFD)
        Me.ResultsBox.Location = New System.Drawing.Point(4, 673)
        Me.ResultsBox.Name = "ResultsBox"
        Me.ResultsBox.Size = New System.Drawing.Size(196, 37)
        Me.ResultsBox.TabIndex = 561
        '
        'butStart
        '
        Me.butStart.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.butStart.BackColor1 = System.Drawing.Color.FromArgb(CType(CType(87, Byte), Integer), CType(CType(95, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.butStart.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(52, Byte), Integer), CType(CType(62, Byte), Integer), CType(CType(69, Byte), Integer))
        Me.butStart.BorderHover = True
        Me.butStart.BorderHoverColor = System.Drawing.Color.Black
        Me.butStart.BorderNormal = True
        Me.butStart.BorderNormalColor = System.Drawing.Color.Black
        Me.butStart.BorderSelectedColor = System.Drawing.Color.Black
        Me.butStart.ButtonType = garraVan.Evritec.Forms.Controls.HoverGradientButton.HoverButtonType.OptionButton
        Me.butStart.ClickColor1 = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(74, Byte), Integer), CType(CType(81, Byte), Integer))
        Me.butStart.ClickColor2 = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(69, Byte), Integer))
        Me.butStart.Cursor = System.Windows.Forms.Cursors.Hand
        Me.butStart.DialogResult = System.Windows.Forms.DialogResult.None
        Me.butStart.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.butStart.ForeColor = System.Drawing.Color.FromArgb(CType(CType(186, Byte), Integer), CType(CType(197, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.butStart.HoverColor1 = System.Drawing.Color.FromArgb(CType(CType(88, Byte), Integer), CType(CType(96, Byte), Integer), CType(CType(103, Byte), Integer))
        Me.butStart.HoverColor2 = System.Drawing.Color.FromArgb(CType(CType(98, Byte), Integer), CType(CType(106, Byte), Integer), CType(CType(115, Byte), Integer))
        Me.butStart.ImageAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.butStart.Location = New System.Drawing.Point(203, 673)
        Me.butStart.Margin = New System.Windows.Forms.Padding(1)
        Me.butStart.Name = "butStart"
        Me.butStart.OptionGroup = 500
        Me.butStart.SelectedColor1 = System.Drawing.Color.OrangeRed
        Me.butStart.SelectedColor2 = System.Drawing.Color.Coral
        Me.butStart.SelectedHoverColor1 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.butStart.SelectedHoverColor2 = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.butStart.Size = New System.Drawing.Size(80, 37)
        Me.butStart.TabIndex = 9
        Me.butStart.Text = "Start"
        '
        'butIntro
        '
        Me.butIntro.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.butIntro.BackColor1 = System.Drawing.Color.FromArgb(CType(CType(87, Byte), Integer), CType(CType(95, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.butIntro.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(52, Byte), Integer), CType(CType(62, Byte), Integer), CType(CType(69, Byte), Integer))
        Me.butIntro.BorderHover = True
        Me.butIntro.BorderHoverColor = System.Drawing.Color.Black
        Me.butIntro.BorderNormal = True
        Me.butIntro.BorderNormalColor = System.Drawing.Color.Black
        Me.butIntro.BorderSelectedColor = System.Drawing.Color.Black
        Me.butIntro.ButtonType = garraVan.Evritec.Forms.Controls.HoverGradientButton.HoverButtonType.OptionButton
        Me.butIntro.ClickColor1 = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(74, Byte), Integer), CType(CType(81, Byte), Integer))
        Me.butIntro.ClickColor2 = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(69, Byte), Integer))
        Me.butIntro.Cursor = System.Windows.Forms.Cursors.Hand
        Me.butIntro.DialogResult = System.Windows.Forms.DialogResult.None
        Me.butIntro.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.butIntro.ForeColor = System.Drawing.Color.FromArgb(CType(CType(186, Byte), Integer), CType(CType(197, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.butIntro.HoverColor1 = System.Drawing.Color.FromArgb(CType(CType(88, Byte), Integer), CType(CType(96, Byte), Integer), CType(CType(103, Byte), Integer))
        Me.butIntro.HoverColor2 = System.Drawing.Color.FromArgb(CType(CType(98, Byte), Integer), CType(CType(106, Byte), Integer), CType(CType(115, Byte), Integer))
        Me.butIntro.ImageAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.butIntro.Location = New System.Drawing.Point(283, 673)
        Me.butIntro.Margin = New System.Windows.Forms.Padding(1)
        Me.butIntro.Name = "butIntro"
        Me.butIntro.OptionGroup = 500
        Me.butIntro.Selected = True
        Me.butIntro.SelectedColor1 = System.Drawing.Color.OrangeRed
        Me.butIntro.SelectedColor2 = System.Drawing.Color.Coral
        Me.butIntro.SelectedHoverColor1 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.butIntro.SelectedHoverColor2 = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.butIntro.Size = New System.Drawing.Size(80, 37)
        Me.butIntro.TabIndex = 10
        Me.butIntro.Text = "Intro"
        '
        'bAddSelFile
        '
        Me.bAddSelFile.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bAddSelFile.BackColor1 = System.Drawing.Color.FromArgb(CType(CType(87, Byte), Integer), CType(CType(95, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.bAddSelFile.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(52, Byte), Integer), CType(CType(62, Byte), Integer), CType(CType(69, Byte), Integer))
        Me.bAddSelFile.BorderHover = True
        Me.bAddSelFile.BorderHoverColor = System.Drawing.Color.Black
        Me.bAddSelFile.BorderNormal = True
        Me.bAddSelFile.BorderNormalColor = System.Drawing.Color.Black
        Me.bAddSelFile.BorderSelectedColor = System.Drawing.Color.Black
        Me.bAddSelFile.ClickColor1 = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(74, Byte), Integer), CType(CType(81, Byte), Integer))
        Me.bAddSelFile.ClickColor2 = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(69, Byte), Integer))
        Me.bAddSelFile.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bAddSelFile.DialogResult = System.Windows.Forms.DialogResult.None
        Me.bAddSelFile.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.bAddSelFile.ForeColor = System.Drawing.Color.FromArgb(CType(CType(186, Byte), Integer), CType(CType(197, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.bAddSelFile.HoverColor1 = System.Drawing.Color.FromArgb(CType(CType(88, Byte), Integer), CType(CType(96, Byte), Integer), CType(CType(103, Byte), Integer))
        Me.bAddSelFile.HoverColor2 = System.Drawing.Color.FromArgb(CType(CType(98, Byte), Integer), CType(CType(106, Byte), Integer), CType(CType(115, Byte), Integer))
        Me.bAddSelFile.ImageAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.bAddSelFile.Location = New System.Drawing.Point(611, 673)
        Me.bAddSelFile.Margin = New System.Windows.Forms.Padding(1)
        Me.bAddSelFile.Name = "bAddSelFile"
        Me.bAddSelFile.OptionGroup = 500
        Me.bAddSelFile.SelectedColor1 = System.Drawing.Color.OrangeRed
        Me.bAddSelFile.SelectedColor2 = System.Drawing.Color.Coral
        Me.bAddSelFile.SelectedHoverColor1 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.bAddSelFile.SelectedHoverColor2 = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.bAddSelFile.Size = New System.Drawing.Size(150, 37)
        Me.bAddSelFile.TabIndex = 14
        Me.bAddSelFile.Text = "Add"
        '
        'Timer1
        '
        Me.Timer1.Interval = 300
        '
        'FormSongs
        '
        Me.AcceptButton = Me.bAddSelFile
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.bClose
        Me.ClientSize = New System.Drawing.Size(1018, 737)
        Me.Controls.Add(Me.cbGenre)
        Me.Controls.Add(Me.txSearch)
        Me.Controls.Add(Me.dtResults)
        Me.Controls.Add(Me.ResultsBox)
        Me.Controls.Add(Me.cbSubcategory)
        Me.Controls.Add(Me.cbCategory)
        Me.Controls.Add(Me.butCancelTrack)
        Me.Controls.Add(Me.bClose)
        Me.Controls.Add(Me.LBdbTitle)
        Me.Controls.Add(Me.butEnd)
        Me.Controls.Add(Me.butIntro)
        Me.Controls.Add(Me.btForward)
        Me.Controls.Add(Me.btBack)
        Me.Controls.Add(Me.butStart)
        Me.Controls.Add(Me.StatusBox)
        Me.Controls.Add(Me.bAddSelFile)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = Global.DorneLio.My.Resources.Resources.hpm
        Me.Name = "FormSongs"
        Me.ShowInTaskbar = False
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Database"
        Me.TopMost = True
        CType(Me.dtResults, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResultsBox.ResumeLayout(False)
        Me.StatusBox.ResumeLayout(False)
        Me.StatusBox.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
