Partial Public Class TrackEditForm
    Inherits System.Windows.Forms.Form

    Private Sub InitializeComponent()
        Me._components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(TrackEditForm))
        Me._mainTabControl = New System.Windows.Forms.TabControl()
        Me._playTabPage = New System.Windows.Forms.TabPage()
        Me.IdLabel = New System.Windows.Forms.Label()
        Me.OverlayCheckBox = New System.Windows.Forms.CheckBox()
        Me.PrecisionCheckBox = New System.Windows.Forms.CheckBox()
        Me.CategoryMoveToComboBox = New System.Windows.Forms.ComboBox()
        Me.MoveToSubcategoryLabel = New System.Windows.Forms.Label()
        Me.SubcategoryMoveToComboBox = New System.Windows.Forms.ComboBox()
        Me.MoveToLabel = New System.Windows.Forms.Label()
        Me.OriginalStreamTitleCheckBox = New System.Windows.Forms.CheckBox()
        Me.DpStart = New System.Windows.Forms.DateTimePicker()
        Me._durationCaptionLabel = New System.Windows.Forms.Label()
        Me.DpEnd = New System.Windows.Forms.DateTimePicker()
        Me.CbsType = New System.Windows.Forms.ComboBox()
        Me._playLimitLabel = New System.Windows.Forms.Label()
        Me.PlayActionCombo = New System.Windows.Forms.ComboBox()
        Me._startDateLabel = New System.Windows.Forms.Label()
        Me.PathBox = New System.Windows.Forms.TextBox()
        Me.TxPlayLimit = New System.Windows.Forms.TextBox()
        Me._lyricsLabel = New System.Windows.Forms.Label()
        Me.CbCategory = New System.Windows.Forms.ComboBox()
        Me._nudWeight = New System.Windows.Forms.NumericUpDown()
        Me._composerLabel = New System.Windows.Forms.Label()
        Me._publisherLabel = New System.Windows.Forms.Label()
        Me.SubcategoryCombo = New System.Windows.Forms.ComboBox()
        Me._chkEnabled = New System.Windows.Forms.CheckBox()
        Me._endDateLabel = New System.Windows.Forms.Label()
        Me._typeLabel = New System.Windows.Forms.Label()
        Me.CheckButton = New System.Windows.Forms.Button()
        Me._cueLabel = New System.Windows.Forms.Label()
        Me.GenreCombo = New System.Windows.Forms.ComboBox()
        Me._pathLabel = New System.Windows.Forms.Label()
        Me._timingTabPage = New System.Windows.Forms.TabPage()
        Me.BpmBox = New System.Windows.Forms.TextBox()
        Me.TrackNumberBox = New System.Windows.Forms.TextBox()
        Me._commentBox2 = New System.Windows.Forms.TextBox()
        Me._titleLabel = New System.Windows.Forms.Label()
        Me.ArtistBox = New System.Windows.Forms.TextBox()
        Me._discLabel = New System.Windows.Forms.Label()
        Me._bpmLabel = New System.Windows.Forms.Label()
        Me._trackNumberLabel = New System.Windows.Forms.Label()
        Me._commentLabel = New System.Windows.Forms.Label()
        Me.YearBox = New System.Windows.Forms.TextBox()
        Me.YearLabel = New System.Windows.Forms.Label()
        Me.TitleBox = New System.Windows.Forms.TextBox()
        Me._categoryLabel = New System.Windows.Forms.Label()
        Me._genreLabel = New System.Windows.Forms.Label()
        Me._subcategoryLabel = New System.Windows.Forms.Label()
        Me.AlbumBox = New System.Windows.Forms.TextBox()
        Me._artistBox = New System.Windows.Forms.TextBox()
        Me._albumLabel = New System.Windows.Forms.Label()
        Me._commentTextBox = New System.Windows.Forms.TextBox()
        Me._artistLabel = New System.Windows.Forms.Label()
        Me._albumBox = New System.Windows.Forms.TextBox()
        Me.DiscBox = New System.Windows.Forms.TextBox()
        Me.RatingLabel = New System.Windows.Forms.Label()
        Me.AddedLabel = New System.Windows.Forms.Label()
        Me.RatingComboBox = New System.Windows.Forms.ComboBox()
        Me.LabelNameLabel = New System.Windows.Forms.Label()
        Me.ModifiedLabel = New System.Windows.Forms.Label()
        Me.AssociatedArtistsTextBox = New System.Windows.Forms.TextBox()
        Me.AssociatedArtistsLabel = New System.Windows.Forms.Label()
        Me.MultiTrackButton = New System.Windows.Forms.Button()
        Me.LabelTextBox = New System.Windows.Forms.TextBox()
        Me.AlternateTitleTextBox = New System.Windows.Forms.TextBox()
        Me.AlternativeMetadataLabel = New System.Windows.Forms.Label()
        Me._infoTabPage = New System.Windows.Forms.TabPage()
        Me.AddButton = New System.Windows.Forms.Button()
        Me.RemoveButton = New System.Windows.Forms.Button()
        Me._artGroupBox = New System.Windows.Forms.GroupBox()
        Me.ActiveSweepersList = New System.Windows.Forms.ListBox()
        Me._playerGroupBox = New System.Windows.Forms.GroupBox()
        Me.SweepersList = New System.Windows.Forms.ListBox()
        Me.SweepersCombo = New System.Windows.Forms.ComboBox()
        Me._commentsTabPage = New System.Windows.Forms.TabPage()
        Me._commentBox = New System.Windows.Forms.RichTextBox()
        Me.CommentsToolStrip = New System.Windows.Forms.ToolStrip()
        Me.CopyButton = New System.Windows.Forms.ToolStripButton()
        Me.CutButton = New System.Windows.Forms.ToolStripButton()
        Me.PasteButton = New System.Windows.Forms.ToolStripButton()
        Me._sweepersTabPage = New System.Windows.Forms.TabPage()
        Me.InternetAlbumArtButton = New System.Windows.Forms.Button()
        Me.AlbumArtBox = New System.Windows.Forms.TextBox()
        Me.AlbumArtPicture = New System.Windows.Forms.PictureBox()
        Me.OthersTab = New System.Windows.Forms.TabPage()
        Me.LanguageBox = New System.Windows.Forms.ComboBox()
        Me.MoodLabel = New System.Windows.Forms.Label()
        Me.GenderLabel = New System.Windows.Forms.Label()
        Me.TrackLanguageLabel = New System.Windows.Forms.Label()
        Me.CancelButton = New System.Windows.Forms.Button()
        Me.SaveButton = New System.Windows.Forms.Button()
        Me.GenderBox = New System.Windows.Forms.ComboBox()
        Me.MoodBox = New System.Windows.Forms.ComboBox()
        Me.EndTypeComboBox = New System.Windows.Forms.ComboBox()
        Me.EndTypeLabel = New System.Windows.Forms.Label()
        Me.StartTypeComboBox = New System.Windows.Forms.ComboBox()
        Me.StartTypeLabel = New System.Windows.Forms.Label()
        Me.IsrcLabel = New System.Windows.Forms.Label()
        Me.IsrcBox = New System.Windows.Forms.TextBox()
        Me.BuyLinkBox = New System.Windows.Forms.TextBox()
        Me.BuyLinkLabel = New System.Windows.Forms.Label()
        Me.MixTypeComboBox = New System.Windows.Forms.ComboBox()
        Me.MixTypeLabel = New System.Windows.Forms.Label()
        Me.StartTypesButton = New System.Windows.Forms.Button()
        Me.LanguagesButton = New System.Windows.Forms.Button()
        Me.GendersButton = New System.Windows.Forms.Button()
        Me.MoodsButton = New System.Windows.Forms.Button()
        Me.Url1TextBox = New System.Windows.Forms.TextBox()
        Me.Url1Label = New System.Windows.Forms.Label()
        Me.Url2TextBox = New System.Windows.Forms.TextBox()
        Me.Url2Label = New System.Windows.Forms.Label()
        Me.StartEventComboBox = New System.Windows.Forms.ComboBox()
        Me.EndEventComboBox = New System.Windows.Forms.ComboBox()
        Me.StartEventLabel = New System.Windows.Forms.Label()
        Me.EndEventLabel = New System.Windows.Forms.Label()
        Me.CueButton = New System.Windows.Forms.Button()
        Me.SaveId3Button = New System.Windows.Forms.Button()
        Me.ReloadId3Button = New System.Windows.Forms.Button()
        Me.ErrorProvider = New System.Windows.Forms.ErrorProvider(Me._components)
        Me.HelpToolTip = New System.Windows.Forms.ToolTip(Me._components)
        Me.ForwardButton = New HoverGradientButton()
        Me._gradientLabel = New GradientLabel()
        Me.BrowseButton = New HoverGradientButton()
        Me.PlayButton = New HoverGradientButton()
        Me.StopButton = New HoverGradientButton()
        Me._elapsedLabel = New System.Windows.Forms.Label()
        Me._durationLabel2 = New System.Windows.Forms.Label()
        Me._remainingLabel = New System.Windows.Forms.Label()
        Me._durationLabel = New System.Windows.Forms.Label()
        Me._openFileDialog = New System.Windows.Forms.OpenFileDialog()
        Me.FolderBrowser = New System.Windows.Forms.FolderBrowserDialog()
        Me._mainTabControl.SuspendLayout()
        Me._playTabPage.SuspendLayout()
        CType(Me._nudWeight, System.ComponentModel.ISupportInitialize).BeginInit()
        Me._timingTabPage.SuspendLayout()
        Me._infoTabPage.SuspendLayout()
        Me._artGroupBox.SuspendLayout()
        Me._sweepersTabPage.SuspendLayout()
        CType(Me.AlbumArtPicture, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.OthersTab.SuspendLayout()
        CType(Me.ErrorProvider, System.ComponentModel.ISupportInitialize).BeginInit()
        Me._playerGroupBox.SuspendLayout()
        Me._commentsTabPage.SuspendLayout()
        Me.CommentsToolStrip.SuspendLayout()
        Me._gradientLabel.SuspendLayout()
        Me.SuspendLayout()
        '
        '_mainTabControl
        '
        Me._mainTabControl.Controls.Add(Me._playTabPage)
        Me._mainTabControl.Controls.Add(Me._timingTabPage)
        Me._mainTabControl.Controls.Add(Me._infoTabPage)
        Me._mainTabControl.Controls.Add(Me._commentsTabPage)
        Me._mainTabControl.Controls.Add(Me._sweepersTabPage)
        Me._mainTabControl.Controls.Add(Me.OthersTab)
        Me._mainTabControl.Location = New System.Drawing.Point(12, 72)
        Me._mainTabControl.Name = "TCont"
        Me._mainTabControl.SelectedIndex = 0
        Me._mainTabControl.Size = New System.Drawing.Size(644, 398)
        Me._mainTabControl.TabIndex = 118
        '
        '_playTabPage
        '
        Me._playTabPage.Controls.Add(Me.IdLabel)
        Me._playTabPage.Controls.Add(Me.OverlayCheckBox)
        Me._playTabPage.Controls.Add(Me.CategoryMoveToComboBox)
        Me._playTabPage.Controls.Add(Me.MoveToSubcategoryLabel)
        Me._playTabPage.Controls.Add(Me.SubcategoryMoveToComboBox)
        Me._playTabPage.Controls.Add(Me.MoveToLabel)
        Me._playTabPage.Controls.Add(Me.OriginalStreamTitleCheckBox)
        Me._playTabPage.Controls.Add(Me.DpStart)
        Me._playTabPage.Controls.Add(Me._durationCaptionLabel)
        Me._playTabPage.Controls.Add(Me.DpEnd)
        Me._playTabPage.Controls.Add(Me.CbsType)
        Me._playTabPage.Controls.Add(Me._playLimitLabel)
        Me._playTabPage.Controls.Add(Me.PlayActionCombo)
        Me._playTabPage.Controls.Add(Me._startDateLabel)
        Me._playTabPage.Controls.Add(Me._typeLabel)
        Me._playTabPage.Controls.Add(Me.TxPlayLimit)
        Me._playTabPage.Controls.Add(Me._lyricsLabel)
        Me._playTabPage.Controls.Add(Me.CbCategory)
        Me._playTabPage.Controls.Add(Me._nudWeight)
        Me._playTabPage.Controls.Add(Me._composerLabel)
        Me._playTabPage.Controls.Add(Me._publisherLabel)
        Me._playTabPage.Controls.Add(Me._chkEnabled)
        Me._playTabPage.Controls.Add(Me._endDateLabel)
        Me._playTabPage.Controls.Add(Me.SubcategoryCombo)
        Me._playTabPage.Controls.Add(Me.PrecisionCheckBox)
        Me._playTabPage.Controls.Add(Me.CheckButton)
        Me._playTabPage.Controls.Add(Me._cueLabel)
        Me._playTabPage.Controls.Add(Me.PathBox)
        Me._playTabPage.Controls.Add(Me.GenreCombo)
        Me._playTabPage.Controls.Add(Me._pathLabel)
        Me._playTabPage.Location = New System.Drawing.Point(4, 22)
        Me._playTabPage.Name = ""
        Me._playTabPage.Padding = New System.Windows.Forms.Padding(3)
        Me._playTabPage.Size = New System.Drawing.Size(636, 372)
        Me._playTabPage.TabIndex = 2
        Me._playTabPage.Text = ""
        Me._playTabPage.UseVisualStyleBackColor = True
        '
        'IdLabel
        '
        Me.IdLabel.BackColor = System.Drawing.Color.Transparent
        Me.IdLabel.ForeColor = System.Drawing.Color.Black
        Me.IdLabel.Location = New System.Drawing.Point(435, 295)
        Me.IdLabel.Name = ""
        Me.IdLabel.Size = New System.Drawing.Size(133, 23)
        Me.IdLabel.TabIndex = 229
        Me.IdLabel.Text = ""
        Me.IdLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'CategoryMoveToComboBox
        '
        Me.CategoryMoveToComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CategoryMoveToComboBox.Enabled = False
        Me.CategoryMoveToComboBox.FormattingEnabled = True
        Me.CategoryMoveToComboBox.Location = New System.Drawing.Point(167, 169)
        Me.CategoryMoveToComboBox.Name = ""
        Me.CategoryMoveToComboBox.Size = New System.Drawing.Size(401, 21)
        Me.CategoryMoveToComboBox.TabIndex = 208
        Me.HelpToolTip.SetToolTip(Me.CategoryMoveToComboBox, "")
        '
        'OverlayCheckBox
        '
        Me.OverlayCheckBox.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.OverlayCheckBox.Location = New System.Drawing.Point(327, 250)
        Me.OverlayCheckBox.Name = ""
        Me.OverlayCheckBox.Size = New System.Drawing.Size(241, 18)
        Me.OverlayCheckBox.TabIndex = 205
        Me.OverlayCheckBox.Text = ""
        Me.OverlayCheckBox.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.HelpToolTip.SetToolTip(Me.OverlayCheckBox, "")
        Me.OverlayCheckBox.UseVisualStyleBackColor = True
        '
        'MoveToLabel
        '
        Me.MoveToLabel.Location = New System.Drawing.Point(11, 165)
        Me.MoveToLabel.Name = ""
        Me.MoveToLabel.Size = New System.Drawing.Size(150, 23)
        Me.MoveToLabel.TabIndex = 209
        Me.MoveToLabel.Text = ""
        Me.MoveToLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'MoveToSubcategoryLabel
        '
        Me.MoveToSubcategoryLabel.Location = New System.Drawing.Point(11, 192)
        Me.MoveToSubcategoryLabel.Name = ""
        Me.MoveToSubcategoryLabel.Size = New System.Drawing.Size(150, 23)
        Me.MoveToSubcategoryLabel.TabIndex = 211
        Me.MoveToSubcategoryLabel.Text = ""
        Me.MoveToSubcategoryLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'SubcategoryMoveToComboBox
        '
        Me.SubcategoryMoveToComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.SubcategoryMoveToComboBox.Enabled = False
        Me.SubcategoryMoveToComboBox.FormattingEnabled = True
        Me.SubcategoryMoveToComboBox.Location = New System.Drawing.Point(167, 196)
        Me.SubcategoryMoveToComboBox.Name = "txSubcatType"
        Me.SubcategoryMoveToComboBox.Size = New System.Drawing.Size(401, 21)
        Me.SubcategoryMoveToComboBox.TabIndex = 210
        Me.HelpToolTip.SetToolTip(Me.SubcategoryMoveToComboBox, "")
        '
        'OriginalStreamTitleCheckBox
        '
        Me.OriginalStreamTitleCheckBox.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.OriginalStreamTitleCheckBox.Location = New System.Drawing.Point(327, 274)
        Me.OriginalStreamTitleCheckBox.Name = ""
        Me.OriginalStreamTitleCheckBox.Size = New System.Drawing.Size(241, 18)
        Me.OriginalStreamTitleCheckBox.TabIndex = 212
        Me.OriginalStreamTitleCheckBox.Text = ""
        Me.OriginalStreamTitleCheckBox.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.HelpToolTip.SetToolTip(Me.OriginalStreamTitleCheckBox, "")
        Me.OriginalStreamTitleCheckBox.UseVisualStyleBackColor = True
        '
        'DpStart
        '
        Me.DpStart.Checked = False
        Me.DpStart.CustomFormat = "yyyy-MM-dd HH:mm:ss"
        Me.DpStart.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DpStart.Location = New System.Drawing.Point(167, 224)
        Me.DpStart.Name = "tdate_added"
        Me.DpStart.ShowCheckBox = True
        Me.DpStart.Size = New System.Drawing.Size(154, 20)
        Me.DpStart.TabIndex = 80
        Me.HelpToolTip.SetToolTip(Me.DpStart, "Date Song Was Played")
        '
        '_durationCaptionLabel
        '
        Me._durationCaptionLabel.Location = New System.Drawing.Point(11, 271)
        Me._durationCaptionLabel.Name = ""
        Me._durationCaptionLabel.Size = New System.Drawing.Size(150, 20)
        Me._durationCaptionLabel.TabIndex = 128
        Me._durationCaptionLabel.Text = ""
        Me._durationCaptionLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'DpEnd
        '
        Me.DpEnd.Checked = False
        Me.DpEnd.CustomFormat = ""
        Me.DpEnd.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DpEnd.Location = New System.Drawing.Point(167, 250)
        Me.DpEnd.Name = ""
        Me.DpEnd.ShowCheckBox = True
        Me.DpEnd.Size = New System.Drawing.Size(154, 20)
        Me.DpEnd.TabIndex = 90
        Me.HelpToolTip.SetToolTip(Me.DpEnd, "")
        '
        'CbsType
        '
        Me.CbsType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CbsType.FormattingEnabled = True
        Me.CbsType.Location = New System.Drawing.Point(167, 115)
        Me.CbsType.Name = ""
        Me.CbsType.Size = New System.Drawing.Size(401, 21)
        Me.CbsType.TabIndex = 50
        Me.HelpToolTip.SetToolTip(Me.CbsType, "")
        '
        '_playLimitLabel
        '
        Me._playLimitLabel.Location = New System.Drawing.Point(1, 85)
        Me._playLimitLabel.Name = ""
        Me._playLimitLabel.Size = New System.Drawing.Size(150, 23)
        Me._playLimitLabel.TabIndex = 49
        Me._playLimitLabel.Text = ""
        Me._playLimitLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'PlayActionCombo
        '
        Me.PlayActionCombo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.PlayActionCombo.FormattingEnabled = True
        Me.PlayActionCombo.Items.AddRange(New Object() {"", "", "", ""})
        Me.PlayActionCombo.Location = New System.Drawing.Point(324, 142)
        Me.PlayActionCombo.Name = ""
        Me.PlayActionCombo.Size = New System.Drawing.Size(244, 21)
        Me.PlayActionCombo.TabIndex = 70
        Me.HelpToolTip.SetToolTip(Me.PlayActionCombo, "")
        '
        '_startDateLabel
        '
        Me._startDateLabel.Location = New System.Drawing.Point(11, 220)
        Me._startDateLabel.Name = ""
        Me._startDateLabel.Size = New System.Drawing.Size(150, 23)
        Me._startDateLabel.TabIndex = 119
        Me._startDateLabel.Text = ""
        Me._startDateLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'SubcategoryCombo
        '
        Me.SubcategoryCombo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.SubcategoryCombo.FormattingEnabled = True
        Me.SubcategoryCombo.Location = New System.Drawing.Point(167, 61)
        Me.SubcategoryCombo.Name = ""
        Me.SubcategoryCombo.Size = New System.Drawing.Size(401, 21)
        Me.SubcategoryCombo.TabIndex = 30
        Me.HelpToolTip.SetToolTip(Me.SubcategoryCombo, "")
        '
        '_chkEnabled
        '
        Me._chkEnabled.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me._chkEnabled.Checked = True
        Me._chkEnabled.CheckState = System.Windows.Forms.CheckState.Checked
        Me._chkEnabled.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me._chkEnabled.ForeColor = System.Drawing.Color.Maroon
        Me._chkEnabled.Location = New System.Drawing.Point(9, 302)
        Me._chkEnabled.Name = ""
        Me._chkEnabled.Size = New System.Drawing.Size(199, 18)
        Me._chkEnabled.TabIndex = 110
        Me._chkEnabled.Text = ""
        Me._chkEnabled.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.HelpToolTip.SetToolTip(Me._chkEnabled, "")
        Me._chkEnabled.UseVisualStyleBackColor = True
        '
        '_endDateLabel
        '
        Me._endDateLabel.Location = New System.Drawing.Point(11, 139)
        Me._endDateLabel.Name = ""
        Me._endDateLabel.Size = New System.Drawing.Size(150, 23)
        Me._endDateLabel.TabIndex = 123
        Me._endDateLabel.Text = ""
        Me._endDateLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        '_typeLabel
        '
        Me._typeLabel.Location = New System.Drawing.Point(11, 58)
        Me._typeLabel.Name = ""
        Me._typeLabel.Size = New System.Drawing.Size(150, 23)
        Me._typeLabel.TabIndex = 43
        Me._typeLabel.Text = ""
        Me._typeLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TxPlayLimit
        '
        Me.TxPlayLimit.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxPlayLimit.Location = New System.Drawing.Point(167, 142)
        Me.TxPlayLimit.MaxLength = 11
        Me.TxPlayLimit.Name = ""
        Me.TxPlayLimit.Size = New System.Drawing.Size(51, 20)
        Me.TxPlayLimit.TabIndex = 60
        Me.HelpToolTip.SetToolTip(Me.TxPlayLimit, "")
        '
        '_lyricsLabel
        '
        Me._lyricsLabel.Location = New System.Drawing.Point(11, 31)
        Me._lyricsLabel.Name = ""
        Me._lyricsLabel.Size = New System.Drawing.Size(150, 23)
        Me._lyricsLabel.TabIndex = 41
        Me._lyricsLabel.Text = ""
        Me._lyricsLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'CbCategory
        '
        Me.CbCategory.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CbCategory.FormattingEnabled = True
        Me.CbCategory.Location = New System.Drawing.Point(167, 34)
        Me.CbCategory.Name = ""
        Me.CbCategory.Size = New System.Drawing.Size(401, 21)
        Me.CbCategory.TabIndex = 20
        Me.HelpToolTip.SetToolTip(Me.CbCategory, "")
        '
        '_nudWeight
        '
        Me._nudWeight.DecimalPlaces = 1
        Me._nudWeight.Increment = New Decimal(New Integer() {5, 0, 0, 65536})
        Me._nudWeight.Location = New System.Drawing.Point(167, 276)
        Me._nudWeight.Name = ""
        Me._nudWeight.Size = New System.Drawing.Size(51, 20)
        Me._nudWeight.TabIndex = 100
        Me.HelpToolTip.SetToolTip(Me._nudWeight, "")
        Me._nudWeight.Value = New Decimal(New Integer() {50, 0, 0, 0})
        '
        '_composerLabel
        '
        Me._composerLabel.Location = New System.Drawing.Point(11, 246)
        Me._composerLabel.Name = ""
        Me._composerLabel.Size = New System.Drawing.Size(150, 23)
        Me._composerLabel.TabIndex = 120
        Me._composerLabel.Text = ""
        Me._composerLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        '_publisherLabel
        '
        Me._publisherLabel.Location = New System.Drawing.Point(11, 112)
        Me._publisherLabel.Name = ""
        Me._publisherLabel.Size = New System.Drawing.Size(150, 23)
        Me._publisherLabel.TabIndex = 19
        Me._publisherLabel.Text = ""
        Me._publisherLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'PrecisionCheckBox
        '
        Me.PrecisionCheckBox.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.PrecisionCheckBox.Checked = True
        Me.PrecisionCheckBox.CheckState = System.Windows.Forms.CheckState.Checked
        Me.PrecisionCheckBox.Location = New System.Drawing.Point(327, 224)
        Me.PrecisionCheckBox.Name = ""
        Me.PrecisionCheckBox.Size = New System.Drawing.Size(241, 18)
        Me.PrecisionCheckBox.TabIndex = 204
        Me.PrecisionCheckBox.Text = ""
        Me.PrecisionCheckBox.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.HelpToolTip.SetToolTip(Me.PrecisionCheckBox, "")
        Me.PrecisionCheckBox.UseVisualStyleBackColor = True
        '
        'CheckButton
        '
        Me.CheckButton.Image = Resources.CheckImage
        Me.CheckButton.Location = New System.Drawing.Point(571, 7)
        Me.CheckButton.Margin = New System.Windows.Forms.Padding(0)
        Me.CheckButton.Name = ""
        Me.CheckButton.Size = New System.Drawing.Size(23, 23)
        Me.CheckButton.TabIndex = 203
        Me.HelpToolTip.SetToolTip(Me.CheckButton, "")
        Me.CheckButton.UseVisualStyleBackColor = True
        '
        '_cueLabel
        '
        Me._cueLabel.Location = New System.Drawing.Point(11, 5)
        Me._cueLabel.Name = ""
        Me._cueLabel.Size = New System.Drawing.Size(150, 23)
        Me._cueLabel.TabIndex = 202
        Me._cueLabel.Text = ""
        Me._cueLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'PathBox
        '
        Me.PathBox.BackColor = System.Drawing.SystemColors.ControlLight
        Me.PathBox.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PathBox.Location = New System.Drawing.Point(167, 8)
        Me.PathBox.Name = "tinfoURL"
        Me.PathBox.ReadOnly = True
        Me.PathBox.Size = New System.Drawing.Size(401, 20)
        Me.PathBox.TabIndex = 10
        Me.HelpToolTip.SetToolTip(Me.PathBox, "Track Link or Submission Features")
        '
        'GenreCombo
        '
        Me.GenreCombo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.GenreCombo.FormattingEnabled = True
        Me.GenreCombo.Location = New System.Drawing.Point(167, 88)
        Me.GenreCombo.Name = ""
        Me.GenreCombo.Size = New System.Drawing.Size(401, 21)
        Me.GenreCombo.TabIndex = 40
        Me.HelpToolTip.SetToolTip(Me.GenreCombo, "")
        '
        '_pathLabel
        '
        Me._pathLabel.Location = New System.Drawing.Point(221, 141)
        Me._pathLabel.Margin = New System.Windows.Forms.Padding(0)
        Me._pathLabel.Name = ""
        Me._pathLabel.Size = New System.Drawing.Size(100, 21)
        Me._pathLabel.TabIndex = 124
        Me._pathLabel.Text = ""
        Me._pathLabel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        '_timingTabPage
        '
        Me._timingTabPage.Controls.Add(Me.BpmBox)
        Me._timingTabPage.Controls.Add(Me._subcategoryLabel)
        Me._timingTabPage.Controls.Add(Me._bpmLabel)
        Me._timingTabPage.Controls.Add(Me.ModifiedLabel)
        Me._timingTabPage.Controls.Add(Me.AddedLabel)
        Me._timingTabPage.Controls.Add(Me._albumBox)
        Me._timingTabPage.Controls.Add(Me._commentTextBox)
        Me._timingTabPage.Controls.Add(Me.AssociatedArtistsLabel)
        Me._timingTabPage.Controls.Add(Me.MultiTrackButton)
        Me._timingTabPage.Controls.Add(Me.LabelTextBox)
        Me._timingTabPage.Controls.Add(Me.TitleBox)
        Me._timingTabPage.Controls.Add(Me.YearLabel)
        Me._timingTabPage.Controls.Add(Me.AssociatedArtistsTextBox)
        Me._timingTabPage.Controls.Add(Me.YearBox)
        Me._timingTabPage.Controls.Add(Me._trackNumberLabel)
        Me._timingTabPage.Controls.Add(Me._commentLabel)
        Me._timingTabPage.Controls.Add(Me.ArtistBox)
        Me._timingTabPage.Controls.Add(Me.AlbumBox)
        Me._timingTabPage.Controls.Add(Me._artistBox)
        Me._timingTabPage.Controls.Add(Me._albumLabel)
        Me._timingTabPage.Controls.Add(Me.TrackNumberBox)
        Me._timingTabPage.Controls.Add(Me.DiscBox)
        Me._timingTabPage.Controls.Add(Me._genreLabel)
        Me._timingTabPage.Controls.Add(Me._discLabel)
        Me._timingTabPage.Controls.Add(Me.AlternateTitleTextBox)
        Me._timingTabPage.Controls.Add(Me.AlternativeMetadataLabel)
        Me._timingTabPage.Controls.Add(Me._categoryLabel)
        Me._timingTabPage.Controls.Add(Me._artistLabel)
        Me._timingTabPage.Controls.Add(Me.LabelNameLabel)
        Me._timingTabPage.Controls.Add(Me.RatingComboBox)
        Me._timingTabPage.Controls.Add(Me.RatingLabel)
        Me._timingTabPage.Controls.Add(Me._commentBox2)
        Me._timingTabPage.Controls.Add(Me._titleLabel)
        Me._timingTabPage.Location = New System.Drawing.Point(4, 22)
        Me._timingTabPage.Name = "TMetadata"
        Me._timingTabPage.Size = New System.Drawing.Size(636, 372)
        Me._timingTabPage.TabIndex = 0
        Me._timingTabPage.Text = "Track Details"
        Me._timingTabPage.UseVisualStyleBackColor = True
        '
        'ArtistBox
        '
        Me.ArtistBox.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ArtistBox.Location = New System.Drawing.Point(167, 7)
        Me.ArtistBox.MaxLength = 200
        Me.ArtistBox.Name = "tpArtist"
        Me.ArtistBox.Size = New System.Drawing.Size(350, 20)
        Me.ArtistBox.TabIndex = 10
        '
        'AssociatedArtistsTextBox
        '
        Me.AssociatedArtistsTextBox.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.AssociatedArtistsTextBox.Location = New System.Drawing.Point(167, 33)
        Me.AssociatedArtistsTextBox.MaxLength = 200
        Me.AssociatedArtistsTextBox.Name = "txLabels"
        Me.AssociatedArtistsTextBox.Size = New System.Drawing.Size(350, 20)
        Me.AssociatedArtistsTextBox.TabIndex = 214
        Me.HelpToolTip.SetToolTip(Me.AssociatedArtistsTextBox, "")
        '
        'AssociatedArtistsLabel
        '
        Me.AssociatedArtistsLabel.Location = New System.Drawing.Point(11, 30)
        Me.AssociatedArtistsLabel.Name = "lbLabels"
        Me.AssociatedArtistsLabel.Size = New System.Drawing.Size(150, 23)
        Me.AssociatedArtistsLabel.TabIndex = 213
        Me.AssociatedArtistsLabel.Text = "Labels"
        Me.AssociatedArtistsLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'AlternateTitleTextBox
        '
        Me.AlternateTitleTextBox.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.AlternateTitleTextBox.Location = New System.Drawing.Point(167, 85)
        Me.AlternateTitleTextBox.MaxLength = 250
        Me.AlternateTitleTextBox.Name = ""
        Me.AlternateTitleTextBox.Size = New System.Drawing.Size(350, 20)
        Me.AlternateTitleTextBox.TabIndex = 216
        '
        'AlternativeMetadataLabel
        '
        Me.AlternativeMetadataLabel.Location = New System.Drawing.Point(11, 83)
        Me.AlternativeMetadataLabel.Name = ""
        Me.AlternativeMetadataLabel.Size = New System.Drawing.Size(150, 23)
        Me.AlternativeMetadataLabel.TabIndex = 215
        Me.AlternativeMetadataLabel.Text = ""
        Me.AlternativeMetadataLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TitleBox
        '
        Me.TitleBox.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TitleBox.Location = New System.Drawing.Point(167, 59)
        Me.TitleBox.MaxLength = 200
        Me.TitleBox.Name = ""
        Me.TitleBox.Size = New System.Drawing.Size(350, 20)
        Me.TitleBox.TabIndex = 20
        '
        '_categoryLabel
        '
        Me._categoryLabel.Location = New System.Drawing.Point(11, 133)
        Me._categoryLabel.Name = ""
        Me._categoryLabel.Size = New System.Drawing.Size(150, 23)
        Me._categoryLabel.TabIndex = 101
        Me._categoryLabel.Text = ""
        Me._categoryLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        '_genreLabel
        '
        Me._genreLabel.Location = New System.Drawing.Point(11, 56)
        Me._genreLabel.Name = ""
        Me._genreLabel.Size = New System.Drawing.Size(150, 23)
        Me._genreLabel.TabIndex = 3
        Me._genreLabel.Text = ""
        Me._genreLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        '_subcategoryLabel
        '
        Me._subcategoryLabel.Location = New System.Drawing.Point(11, 108)
        Me._subcategoryLabel.Name = ""
        Me._subcategoryLabel.Size = New System.Drawing.Size(150, 23)
        Me._subcategoryLabel.TabIndex = 13
        Me._subcategoryLabel.Text = ""
        Me._subcategoryLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        '_artistBox
        '
        Me._artistBox.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._artistBox.Location = New System.Drawing.Point(167, 137)
        Me._artistBox.MaxLength = 100
        Me._artistBox.Name = ""
        Me._artistBox.Size = New System.Drawing.Size(350, 20)
        Me._artistBox.TabIndex = 40
        '
        '_albumLabel
        '
        Me._albumLabel.Location = New System.Drawing.Point(11, 241)
        Me._albumLabel.Name = ""
        Me._albumLabel.Size = New System.Drawing.Size(150, 23)
        Me._albumLabel.TabIndex = 114
        Me._albumLabel.Text = ""
        Me._albumLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        '_commentTextBox
        '
        Me._commentTextBox.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._commentTextBox.Location = New System.Drawing.Point(167, 216)
        Me._commentTextBox.MaxLength = 150
        Me._commentTextBox.Name = ""
        Me._commentTextBox.Size = New System.Drawing.Size(350, 20)
        Me._commentTextBox.TabIndex = 60
        '
        '_artistLabel
        '
        Me._artistLabel.Location = New System.Drawing.Point(11, 4)
        Me._artistLabel.Name = "lbArtists"
        Me._artistLabel.Size = New System.Drawing.Size(150, 23)
        Me._artistLabel.TabIndex = 0
        Me._artistLabel.Text = "Artists"
        Me._artistLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LabelNameLabel
        '
        Me.LabelNameLabel.Location = New System.Drawing.Point(11, 159)
        Me.LabelNameLabel.Name = ""
        Me.LabelNameLabel.Size = New System.Drawing.Size(150, 23)
        Me.LabelNameLabel.TabIndex = 211
        Me.LabelNameLabel.Text = ""
        Me.LabelNameLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'MultiTrackButton
        '
        Me.MultiTrackButton.Enabled = False
        Me.MultiTrackButton.Location = New System.Drawing.Point(529, 8)
        Me.MultiTrackButton.Name = ""
        Me.MultiTrackButton.Size = New System.Drawing.Size(94, 72)
        Me.MultiTrackButton.TabIndex = 212
        Me.MultiTrackButton.Text = ""
        Me.MultiTrackButton.UseVisualStyleBackColor = True
        '
        'LabelTextBox
        '
        Me.LabelTextBox.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LabelTextBox.Location = New System.Drawing.Point(167, 163)
        Me.LabelTextBox.MaxLength = 100
        Me.LabelTextBox.Name = ""
        Me.LabelTextBox.Size = New System.Drawing.Size(350, 20)
        Me.LabelTextBox.TabIndex = 210
        '
        'ModifiedLabel
        '
        Me.ModifiedLabel.Location = New System.Drawing.Point(243, 335)
        Me.ModifiedLabel.Name = ""
        Me.ModifiedLabel.Size = New System.Drawing.Size(274, 18)
        Me.ModifiedLabel.TabIndex = 209
        Me.ModifiedLabel.Text = ""
        Me.ModifiedLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'AddedLabel
        '
        Me.AddedLabel.Location = New System.Drawing.Point(240, 317)
        Me.AddedLabel.Name = ""
        Me.AddedLabel.Size = New System.Drawing.Size(277, 18)
        Me.AddedLabel.TabIndex = 208
        Me.AddedLabel.Text = ""
        Me.AddedLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        '_albumBox
        '
        Me._albumBox.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._albumBox.Location = New System.Drawing.Point(167, 242)
        Me._albumBox.MaxLength = 100
        Me._albumBox.Name = ""
        Me._albumBox.Size = New System.Drawing.Size(350, 20)
        Me._albumBox.TabIndex = 70
        '
        '_bpmLabel
        '
        Me._bpmLabel.Location = New System.Drawing.Point(11, 215)
        Me._bpmLabel.Name = ""
        Me._bpmLabel.Size = New System.Drawing.Size(150, 23)
        Me._bpmLabel.TabIndex = 107
        Me._bpmLabel.Text = ""
        Me._bpmLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'YearLabel
        '
        Me.YearLabel.Location = New System.Drawing.Point(344, 268)
        Me.YearLabel.Name = ""
        Me.YearLabel.Size = New System.Drawing.Size(100, 21)
        Me.YearLabel.TabIndex = 103
        Me.YearLabel.Text = ""
        Me.YearLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'YearBox
        '
        Me.YearBox.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.YearBox.Location = New System.Drawing.Point(450, 268)
        Me.YearBox.MaxLength = 4
        Me.YearBox.Name = ""
        Me.YearBox.Size = New System.Drawing.Size(67, 20)
        Me.YearBox.TabIndex = 90
        '
        '_discLabel
        '
        Me._discLabel.Location = New System.Drawing.Point(11, 265)
        Me._discLabel.Name = ""
        Me._discLabel.Size = New System.Drawing.Size(150, 23)
        Me._discLabel.TabIndex = 116
        Me._discLabel.Text = ""
        Me._discLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        '_trackNumberLabel
        '
        Me._trackNumberLabel.Location = New System.Drawing.Point(344, 294)
        Me._trackNumberLabel.Name = ""
        Me._trackNumberLabel.Size = New System.Drawing.Size(100, 21)
        Me._trackNumberLabel.TabIndex = 118
        Me._trackNumberLabel.Text = ""
        Me._trackNumberLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        '_commentLabel
        '
        Me._commentLabel.Location = New System.Drawing.Point(11, 291)
        Me._commentLabel.Name = ""
        Me._commentLabel.Size = New System.Drawing.Size(150, 23)
        Me._commentLabel.TabIndex = 105
        Me._commentLabel.Text = ""
        Me._commentLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'BpmBox
        '
        Me.BpmBox.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.BpmBox.Location = New System.Drawing.Point(450, 294)
        Me.BpmBox.MaxLength = 3
        Me.BpmBox.Name = ""
        Me.BpmBox.Size = New System.Drawing.Size(67, 20)
        Me.BpmBox.TabIndex = 100
        '
        'TrackNumberBox
        '
        Me.TrackNumberBox.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TrackNumberBox.Location = New System.Drawing.Point(167, 268)
        Me.TrackNumberBox.MaxLength = 3
        Me.TrackNumberBox.Name = ""
        Me.TrackNumberBox.Size = New System.Drawing.Size(67, 20)
        Me.TrackNumberBox.TabIndex = 120
        '
        'DiscBox
        '
        Me.DiscBox.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.DiscBox.Location = New System.Drawing.Point(167, 294)
        Me.DiscBox.MaxLength = 3
        Me.DiscBox.Name = ""
        Me.DiscBox.Size = New System.Drawing.Size(67, 20)
        Me.DiscBox.TabIndex = 110
        '
        'RatingComboBox
        '
        Me.RatingComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.RatingComboBox.FormattingEnabled = True
        Me.RatingComboBox.Items.AddRange(New Object() {"", "", "", "", "", "", "", "", "", ""})
        Me.RatingComboBox.Location = New System.Drawing.Point(167, 318)
        Me.RatingComboBox.Name = ""
        Me.RatingComboBox.Size = New System.Drawing.Size(67, 21)
        Me.RatingComboBox.TabIndex = 137
        '
        'RatingLabel
        '
        Me.RatingLabel.Location = New System.Drawing.Point(11, 317)
        Me.RatingLabel.Name = ""
        Me.RatingLabel.Size = New System.Drawing.Size(150, 23)
        Me.RatingLabel.TabIndex = 136
        Me.RatingLabel.Text = ""
        Me.RatingLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        '_commentBox2
        '
        Me._commentBox2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._commentBox2.Location = New System.Drawing.Point(167, 189)
        Me._commentBox2.MaxLength = 100
        Me._commentBox2.Name = ""
        Me._commentBox2.Size = New System.Drawing.Size(350, 20)
        Me._commentBox2.TabIndex = 50
        '
        '_titleLabel
        '
        Me._titleLabel.Location = New System.Drawing.Point(11, 189)
        Me._titleLabel.Name = ""
        Me._titleLabel.Size = New System.Drawing.Size(150, 23)
        Me._titleLabel.TabIndex = 120
        Me._titleLabel.Text = ""
        Me._titleLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'AlbumBox
        '
        Me.AlbumBox.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.AlbumBox.Location = New System.Drawing.Point(167, 111)
        Me.AlbumBox.MaxLength = 100
        Me.AlbumBox.Name = ""
        Me.AlbumBox.Size = New System.Drawing.Size(350, 20)
        Me.AlbumBox.TabIndex = 30
        '
        '_infoTabPage
        '
        Me._infoTabPage.Controls.Add(Me.RemoveButton)
        Me._infoTabPage.Controls.Add(Me.AddButton)
        Me._infoTabPage.Controls.Add(Me._artGroupBox)
        Me._infoTabPage.Controls.Add(Me._playerGroupBox)
        Me._infoTabPage.Location = New System.Drawing.Point(4, 22)
        Me._infoTabPage.Name = "TCoverImages"
        Me._infoTabPage.Padding = New System.Windows.Forms.Padding(3)
        Me._infoTabPage.Size = New System.Drawing.Size(636, 372)
        Me._infoTabPage.TabIndex = 3
        Me._infoTabPage.Text = "Cover Images"
        Me._infoTabPage.UseVisualStyleBackColor = True
        '
        'RemoveButton
        '
        Me.RemoveButton.Image = Resources.RemoveImage
        Me.RemoveButton.Location = New System.Drawing.Point(262, 163)
        Me.RemoveButton.Name = ""
        Me.RemoveButton.Size = New System.Drawing.Size(33, 120)
        Me.RemoveButton.TabIndex = 4
        Me.RemoveButton.UseVisualStyleBackColor = True
        '
        'AddButton
        '
        Me.AddButton.Image = Resources.AddImage
        Me.AddButton.Location = New System.Drawing.Point(262, 37)
        Me.AddButton.Name = "imArt"
        Me.AddButton.Size = New System.Drawing.Size(33, 120)
        Me.AddButton.TabIndex = 3
        Me.AddButton.UseVisualStyleBackColor = True
        '
        '_artGroupBox
        '
        Me._artGroupBox.Controls.Add(Me.ActiveSweepersList)
        Me._artGroupBox.Location = New System.Drawing.Point(301, 6)
        Me._artGroupBox.Name = ""
        Me._artGroupBox.Size = New System.Drawing.Size(261, 310)
        Me._artGroupBox.TabIndex = 2
        Me._artGroupBox.TabStop = False
        Me._artGroupBox.Text = ""
        '
        'ActiveSweepersList
        '
        Me.ActiveSweepersList.FormattingEnabled = True
        Me.ActiveSweepersList.Location = New System.Drawing.Point(6, 20)
        Me.ActiveSweepersList.Name = ""
        Me.ActiveSweepersList.SelectionMode = System.Windows.Forms.SelectionMode.MultiExtended
        Me.ActiveSweepersList.Size = New System.Drawing.Size(249, 277)
        Me.ActiveSweepersList.TabIndex = 1
        '
        '_playerGroupBox
        '
        Me._playerGroupBox.Controls.Add(Me.SweepersList)
        Me._playerGroupBox.Controls.Add(Me.SweepersCombo)
        Me._playerGroupBox.Location = New System.Drawing.Point(6, 6)
        Me._playerGroupBox.Name = ""
        Me._playerGroupBox.Size = New System.Drawing.Size(250, 310)
        Me._playerGroupBox.TabIndex = 0
        Me._playerGroupBox.TabStop = False
        Me._playerGroupBox.Text = ""
        '
        'SweepersList
        '
        Me.SweepersList.FormattingEnabled = True
        Me.SweepersList.Location = New System.Drawing.Point(6, 46)
        Me.SweepersList.Name = ""
        Me.SweepersList.SelectionMode = System.Windows.Forms.SelectionMode.MultiExtended
        Me.SweepersList.Size = New System.Drawing.Size(238, 251)
        Me.SweepersList.TabIndex = 1
        '
        'SweepersCombo
        '
        Me.SweepersCombo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.SweepersCombo.FormattingEnabled = True
        Me.SweepersCombo.Location = New System.Drawing.Point(6, 19)
        Me.SweepersCombo.Name = ""
        Me.SweepersCombo.Size = New System.Drawing.Size(238, 21)
        Me.SweepersCombo.TabIndex = 0
        '
        '_commentsTabPage
        '
        Me._commentsTabPage.Controls.Add(Me._commentBox)
        Me._commentsTabPage.Controls.Add(Me.CommentsToolStrip)
        Me._commentsTabPage.Location = New System.Drawing.Point(4, 22)
        Me._commentsTabPage.Name = ""
        Me._commentsTabPage.Size = New System.Drawing.Size(636, 372)
        Me._commentsTabPage.TabIndex = 1
        Me._commentsTabPage.Text = ""
        Me._commentsTabPage.UseVisualStyleBackColor = True
        '
        '_commentBox
        '
        Me._commentBox.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._commentBox.Dock = System.Windows.Forms.DockStyle.Fill
        Me._commentBox.Location = New System.Drawing.Point(0, 25)
        Me._commentBox.Name = ""
        Me._commentBox.Size = New System.Drawing.Size(636, 347)
        Me._commentBox.TabIndex = 0
        Me._commentBox.Text = ""
        '
        'CommentsToolStrip
        '
        Me.CommentsToolStrip.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.CommentsToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CopyButton, Me.CutButton, Me.PasteButton})
        Me.CommentsToolStrip.Location = New System.Drawing.Point(0, 0)
        Me.CommentsToolStrip.Name = ""
        Me.CommentsToolStrip.Size = New System.Drawing.Size(636, 25)
        Me.CommentsToolStrip.TabIndex = 1
        Me.CommentsToolStrip.Text = ""
        '
        'CopyButton
        '
        Me.CopyButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.CopyButton.Image = CType(resources.GetObject(""), System.Drawing.Image)
        Me.CopyButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.CopyButton.Name = ""
        Me.CopyButton.Size = New System.Drawing.Size(23, 22)
        Me.CopyButton.Text = ""
        '
        'CutButton
        '
        Me.CutButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.CutButton.Image = CType(resources.GetObject(""), System.Drawing.Image)
        Me.CutButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.CutButton.Name = ""
        Me.CutButton.Size = New System.Drawing.Size(23, 22)
        Me.CutButton.Text = ""
        '
        'PasteButton
        '
        Me.PasteButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.PasteButton.Image = CType(resources.GetObject(""), System.Drawing.Image)
        Me.PasteButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.PasteButton.Name = ""
        Me.PasteButton.Size = New System.Drawing.Size(23, 22)
        Me.PasteButton.Text = ""
        '
        '_sweepersTabPage
        '
        Me._sweepersTabPage.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._sweepersTabPage.Controls.Add(Me.InternetAlbumArtButton)
        Me._sweepersTabPage.Controls.Add(Me.AlbumArtBox)
        Me._sweepersTabPage.Controls.Add(Me.AlbumArtPicture)
        Me._sweepersTabPage.Location = New System.Drawing.Point(4, 22)
        Me._sweepersTabPage.Name = ""
        Me._sweepersTabPage.Padding = New System.Windows.Forms.Padding(3)
        Me._sweepersTabPage.Size = New System.Drawing.Size(636, 372)
        Me._sweepersTabPage.TabIndex = 4
        Me._sweepersTabPage.Text = ""
        Me._sweepersTabPage.UseVisualStyleBackColor = True
        '
        'InternetAlbumArtButton
        '
        Me.InternetAlbumArtButton.AccessibleDescription = ""
        Me.InternetAlbumArtButton.AccessibleName = ""
        Me.InternetAlbumArtButton.Image = Resources.InternetImage
        Me.InternetAlbumArtButton.Location = New System.Drawing.Point(537, 293)
        Me.InternetAlbumArtButton.Name = ""
        Me.InternetAlbumArtButton.Size = New System.Drawing.Size(23, 23)
        Me.InternetAlbumArtButton.TabIndex = 2
        Me.HelpToolTip.SetToolTip(Me.InternetAlbumArtButton, "")
        Me.InternetAlbumArtButton.UseVisualStyleBackColor = True
        '
        'AlbumArtBox
        '
        Me.AlbumArtBox.BackColor = System.Drawing.SystemColors.Window
        Me.AlbumArtBox.Location = New System.Drawing.Point(6, 295)
        Me.AlbumArtBox.Name = "txSubcat"
        Me.AlbumArtBox.ReadOnly = True
        Me.AlbumArtBox.Size = New System.Drawing.Size(525, 20)
        Me.AlbumArtBox.TabIndex = 1
        Me.HelpToolTip.SetToolTip(Me.AlbumArtBox, "")
        '
        'AlbumArtPicture
        '
        Me.AlbumArtPicture.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.AlbumArtPicture.Location = New System.Drawing.Point(149, 12)
        Me.AlbumArtPicture.Name = ""
        Me.AlbumArtPicture.Size = New System.Drawing.Size(270, 270)
        Me.AlbumArtPicture.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.AlbumArtPicture.TabIndex = 0
        Me.AlbumArtPicture.TabStop = False
        Me.HelpToolTip.SetToolTip(Me.AlbumArtPicture, "")
        '
        'OthersTab
        '
        Me.OthersTab.Controls.Add(Me.EndEventComboBox)
        Me.OthersTab.Controls.Add(Me.GenderBox)
        Me.OthersTab.Controls.Add(Me.MixTypeComboBox)
        Me.OthersTab.Controls.Add(Me.IsrcBox)
        Me.OthersTab.Controls.Add(Me.EndTypeComboBox)
        Me.OthersTab.Controls.Add(Me.EndTypeLabel)
        Me.OthersTab.Controls.Add(Me.BuyLinkBox)
        Me.OthersTab.Controls.Add(Me.MoodLabel)
        Me.OthersTab.Controls.Add(Me.LanguageBox)
        Me.OthersTab.Controls.Add(Me.Url2TextBox)
        Me.OthersTab.Controls.Add(Me.Url2Label)
        Me.OthersTab.Controls.Add(Me.MixTypeLabel)
        Me.OthersTab.Controls.Add(Me.StartTypesButton)
        Me.OthersTab.Controls.Add(Me.LanguagesButton)
        Me.OthersTab.Controls.Add(Me.GendersButton)
        Me.OthersTab.Controls.Add(Me.MoodsButton)
        Me.OthersTab.Controls.Add(Me.BuyLinkLabel)
        Me.OthersTab.Controls.Add(Me.Url1TextBox)
        Me.OthersTab.Controls.Add(Me.Url1Label)
        Me.OthersTab.Controls.Add(Me.StartEventLabel)
        Me.OthersTab.Controls.Add(Me.EndEventLabel)
        Me.OthersTab.Controls.Add(Me.MoodBox)
        Me.OthersTab.Controls.Add(Me.GenderLabel)
        Me.OthersTab.Controls.Add(Me.TrackLanguageLabel)
        Me.OthersTab.Controls.Add(Me.StartEventComboBox)
        Me.OthersTab.Controls.Add(Me.StartTypeComboBox)
        Me.OthersTab.Controls.Add(Me.StartTypeLabel)
        Me.OthersTab.Controls.Add(Me.IsrcLabel)
        Me.OthersTab.Location = New System.Drawing.Point(4, 22)
        Me.OthersTab.Name = ""
        Me.OthersTab.Padding = New System.Windows.Forms.Padding(3)
        Me.OthersTab.Size = New System.Drawing.Size(636, 372)
        Me.OthersTab.TabIndex = 5
        Me.OthersTab.Text = ""
        Me.OthersTab.UseVisualStyleBackColor = True
        '
        'MoodsButton
        '
        Me.MoodsButton.Image = Resources.EditListImage
        Me.MoodsButton.Location = New System.Drawing.Point(470, 3)
        Me.MoodsButton.Margin = New System.Windows.Forms.Padding(0)
        Me.MoodsButton.Name = ""
        Me.MoodsButton.Size = New System.Drawing.Size(23, 23)
        Me.MoodsButton.TabIndex = 204
        Me.MoodsButton.UseVisualStyleBackColor = True
        Me.MoodsButton.Visible = False
        '
        'GendersButton
        '
        Me.GendersButton.Image = Resources.EditListImage
        Me.GendersButton.Location = New System.Drawing.Point(470, 30)
        Me.GendersButton.Margin = New System.Windows.Forms.Padding(0)
        Me.GendersButton.Name = ""
        Me.GendersButton.Size = New System.Drawing.Size(23, 23)
        Me.GendersButton.TabIndex = 205
        Me.GendersButton.UseVisualStyleBackColor = True
        Me.GendersButton.Visible = False
        '
        'LanguagesButton
        '
        Me.LanguagesButton.Image = Resources.EditListImage
        Me.LanguagesButton.Location = New System.Drawing.Point(470, 57)
        Me.LanguagesButton.Margin = New System.Windows.Forms.Padding(0)
        Me.LanguagesButton.Name = ""
        Me.LanguagesButton.Size = New System.Drawing.Size(23, 23)
        Me.LanguagesButton.TabIndex = 206
        Me.LanguagesButton.UseVisualStyleBackColor = True
        Me.LanguagesButton.Visible = False
        '
        'MixTypeComboBox
        '
        Me.MixTypeComboBox.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.MixTypeComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.MixTypeComboBox.FormattingEnabled = True
        Me.MixTypeComboBox.Items.AddRange(New Object() {"", ""})
        Me.MixTypeComboBox.Location = New System.Drawing.Point(117, 140)
        Me.MixTypeComboBox.Name = ""
        Me.MixTypeComboBox.Size = New System.Drawing.Size(350, 21)
        Me.MixTypeComboBox.TabIndex = 209
        '
        'MixTypeLabel
        '
        Me.MixTypeLabel.Location = New System.Drawing.Point(11, 140)
        Me.MixTypeLabel.Name = ""
        Me.MixTypeLabel.Size = New System.Drawing.Size(100, 18)
        Me.MixTypeLabel.TabIndex = 208
        Me.MixTypeLabel.Text = ""
        Me.MixTypeLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'StartTypesButton
        '
        Me.StartTypesButton.Image = Resources.EditListImage
        Me.StartTypesButton.Location = New System.Drawing.Point(470, 86)
        Me.StartTypesButton.Margin = New System.Windows.Forms.Padding(0)
        Me.StartTypesButton.Name = ""
        Me.StartTypesButton.Size = New System.Drawing.Size(23, 21)
        Me.StartTypesButton.TabIndex = 207
        Me.StartTypesButton.UseVisualStyleBackColor = True
        Me.StartTypesButton.Visible = False
        '
        'BuyLinkLabel
        '
        Me.BuyLinkLabel.Location = New System.Drawing.Point(11, 192)
        Me.BuyLinkLabel.Name = ""
        Me.BuyLinkLabel.Size = New System.Drawing.Size(100, 18)
        Me.BuyLinkLabel.TabIndex = 139
        Me.BuyLinkLabel.Text = ""
        Me.BuyLinkLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'MoodBox
        '
        Me.MoodBox.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.MoodBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.MoodBox.FormattingEnabled = True
        Me.MoodBox.Items.AddRange(New Object() {"", "", "", "", "", "", "", "", "", "", _
            "", "", "", "", "", "", "", "", "", "", _
            "", "", "", "", "", "", "", "", "", "", _
            "", "", "", "", "", "", "", "", "", "", _
            "", "", "", "", "", "", "", "", "", "", _
            "", "", "", "", "", "", "", "", "", "", _
            "", "", "", "", "", "", "", "", "", "", _
            "", "", "", "", "", "", "", "", "", "", _
            "", "", "", "", "", "", "", "", "", "", _
            "", "", "", "", "", "", "", "", "", "", _
            "", "", "", "", "", "", "", "", "", "", _
            "", "", "", "", "", "", "", "", "", "", _
            "", "", "", ""})
        Me.MoodBox.Location = New System.Drawing.Point(117, 5)
        Me.MoodBox.Name = ""
        Me.MoodBox.Size = New System.Drawing.Size(350, 21)
        Me.MoodBox.TabIndex = 138
        '
        'GenderBox
        '
        Me.GenderBox.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.GenderBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.GenderBox.FormattingEnabled = True
        Me.GenderBox.Items.AddRange(New Object() {"", "", "", ""})
        Me.GenderBox.Location = New System.Drawing.Point(117, 32)
        Me.GenderBox.Name = ""
        Me.GenderBox.Size = New System.Drawing.Size(350, 21)
        Me.GenderBox.TabIndex = 137
        '
        'LanguageBox
        '
        Me.LanguageBox.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.LanguageBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.LanguageBox.FormattingEnabled = True
        Me.LanguageBox.Items.AddRange(New Object() {"", "", "", "", "", "", "", "", "", "", _
            "", "", "", "", "", "", "", "", "", "", _
            "", "", "", "", "", "", "", "", "", "", _
            "", "", "", "", "", "", "", "", "", "", _
            "", "", "", "", "", "", "", "", "", "", _
            "", "", "", "", "", "", "", "", "", "", _
            "", "", "", "", "", "", "", "", "", "", _
            "", "", "", "", "", "", "", "", "", "", _
            "", "", "", "", "", "", "", "", "", "", _
            "", "", "", "", "", "", "", "", "", "", _
            "", "", "", "", "", "", "", "", "", "", _
            "", "", "", "", "", "", "", "", "", "", _
            "", "", "", "", "", "", "", "", "", "", _
            "", "", "", "", "", "", "", "", "", "", _
            "", "", "", "", "", "", "", "", "", "", _
            "", "", "", "", "", "", "", "", "", "", _
            "", "", "", "", "", "", "", "", "", "", _
            "", "", "", "", "", "", "", "", "", "", _
            "", "", "", "", ""})
        Me.LanguageBox.Location = New System.Drawing.Point(117, 59)
        Me.LanguageBox.Name = ""
        Me.LanguageBox.Size = New System.Drawing.Size(350, 21)
        Me.LanguageBox.TabIndex = 136
        '
        'MoodLabel
        '
        Me.MoodLabel.Location = New System.Drawing.Point(11, 5)
        Me.MoodLabel.Name = ""
        Me.MoodLabel.Size = New System.Drawing.Size(100, 18)
        Me.MoodLabel.TabIndex = 121
        Me.MoodLabel.Text = ""
        Me.MoodLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'GenderLabel
        '
        Me.GenderLabel.Location = New System.Drawing.Point(11, 32)
        Me.GenderLabel.Name = ""
        Me.GenderLabel.Size = New System.Drawing.Size(100, 18)
        Me.GenderLabel.TabIndex = 122
        Me.GenderLabel.Text = ""
        Me.GenderLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TrackLanguageLabel
        '
        Me.TrackLanguageLabel.Location = New System.Drawing.Point(14, 59)
        Me.TrackLanguageLabel.Name = ""
        Me.TrackLanguageLabel.Size = New System.Drawing.Size(100, 18)
        Me.TrackLanguageLabel.TabIndex = 124
        Me.TrackLanguageLabel.Text = ""
        Me.TrackLanguageLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'EndTypeComboBox
        '
        Me.EndTypeComboBox.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.EndTypeComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.EndTypeComboBox.FormattingEnabled = True
        Me.EndTypeComboBox.Items.AddRange(New Object() {"", "", "", "", ""})
        Me.EndTypeComboBox.Location = New System.Drawing.Point(117, 113)
        Me.EndTypeComboBox.Name = ""
        Me.EndTypeComboBox.Size = New System.Drawing.Size(350, 21)
        Me.EndTypeComboBox.TabIndex = 146
        '
        'EndTypeLabel
        '
        Me.EndTypeLabel.Location = New System.Drawing.Point(11, 113)
        Me.EndTypeLabel.Name = ""
        Me.EndTypeLabel.Size = New System.Drawing.Size(100, 18)
        Me.EndTypeLabel.TabIndex = 145
        Me.EndTypeLabel.Text = ""
        Me.EndTypeLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'StartTypeComboBox
        '
        Me.StartTypeComboBox.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.StartTypeComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.StartTypeComboBox.FormattingEnabled = True
        Me.StartTypeComboBox.Items.AddRange(New Object() {"", "", "", "", ""})
        Me.StartTypeComboBox.Location = New System.Drawing.Point(117, 86)
        Me.StartTypeComboBox.Name = ""
        Me.StartTypeComboBox.Size = New System.Drawing.Size(350, 21)
        Me.StartTypeComboBox.TabIndex = 144
        '
        'StartTypeLabel
        '
        Me.StartTypeLabel.Location = New System.Drawing.Point(11, 86)
        Me.StartTypeLabel.Name = ""
        Me.StartTypeLabel.Size = New System.Drawing.Size(100, 18)
        Me.StartTypeLabel.TabIndex = 143
        Me.StartTypeLabel.Text = ""
        Me.StartTypeLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'IsrcLabel
        '
        Me.IsrcLabel.Location = New System.Drawing.Point(11, 165)
        Me.IsrcLabel.Name = ""
        Me.IsrcLabel.Size = New System.Drawing.Size(103, 20)
        Me.IsrcLabel.TabIndex = 142
        Me.IsrcLabel.Text = ""
        Me.IsrcLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'IsrcBox
        '
        Me.IsrcBox.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.IsrcBox.Location = New System.Drawing.Point(117, 167)
        Me.IsrcBox.MaxLength = 250
        Me.IsrcBox.Name = ""
        Me.IsrcBox.Size = New System.Drawing.Size(350, 20)
        Me.IsrcBox.TabIndex = 141
        '
        'BuyLinkBox
        '
        Me.BuyLinkBox.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.BuyLinkBox.Location = New System.Drawing.Point(117, 193)
        Me.BuyLinkBox.MaxLength = 200
        Me.BuyLinkBox.Name = ""
        Me.BuyLinkBox.Size = New System.Drawing.Size(350, 20)
        Me.BuyLinkBox.TabIndex = 140
        '
        'Url2TextBox
        '
        Me.Url2TextBox.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Url2TextBox.Location = New System.Drawing.Point(117, 245)
        Me.Url2TextBox.MaxLength = 200
        Me.Url2TextBox.Name = ""
        Me.Url2TextBox.Size = New System.Drawing.Size(350, 20)
        Me.Url2TextBox.TabIndex = 213
        '
        'Url2Label
        '
        Me.Url2Label.Location = New System.Drawing.Point(11, 244)
        Me.Url2Label.Name = ""
        Me.Url2Label.Size = New System.Drawing.Size(100, 18)
        Me.Url2Label.TabIndex = 212
        Me.Url2Label.Text = ""
        Me.Url2Label.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Url1TextBox
        '
        Me.Url1TextBox.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Url1TextBox.Location = New System.Drawing.Point(117, 219)
        Me.Url1TextBox.MaxLength = 200
        Me.Url1TextBox.Name = ""
        Me.Url1TextBox.Size = New System.Drawing.Size(350, 20)
        Me.Url1TextBox.TabIndex = 211
        '
        'Url1Label
        '
        Me.Url1Label.Location = New System.Drawing.Point(11, 218)
        Me.Url1Label.Name = ""
        Me.Url1Label.Size = New System.Drawing.Size(100, 18)
        Me.Url1Label.TabIndex = 210
        Me.Url1Label.Text = ""
        Me.Url1Label.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'StartEventComboBox
        '
        Me.StartEventComboBox.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.StartEventComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.StartEventComboBox.FormattingEnabled = True
        Me.StartEventComboBox.Location = New System.Drawing.Point(117, 271)
        Me.StartEventComboBox.Name = ""
        Me.StartEventComboBox.Size = New System.Drawing.Size(350, 21)
        Me.StartEventComboBox.TabIndex = 217
        '
        'StartEventLabel
        '
        Me.StartEventLabel.Location = New System.Drawing.Point(11, 271)
        Me.StartEventLabel.Name = ""
        Me.StartEventLabel.Size = New System.Drawing.Size(100, 18)
        Me.StartEventLabel.TabIndex = 214
        Me.StartEventLabel.Text = ""
        Me.StartEventLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'EndEventComboBox
        '
        Me.EndEventComboBox.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.EndEventComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.EndEventComboBox.FormattingEnabled = True
        Me.EndEventComboBox.Location = New System.Drawing.Point(117, 298)
        Me.EndEventComboBox.Name = ""
        Me.EndEventComboBox.Size = New System.Drawing.Size(350, 21)
        Me.EndEventComboBox.TabIndex = 216
        '
        'EndEventLabel
        '
        Me.EndEventLabel.Location = New System.Drawing.Point(11, 298)
        Me.EndEventLabel.Name = ""
        Me.EndEventLabel.Size = New System.Drawing.Size(100, 18)
        Me.EndEventLabel.TabIndex = 215
        Me.EndEventLabel.Text = ""
        Me.EndEventLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ErrorProvider
        '
        Me.ErrorProvider.ContainerControl = Me
        '
        'ForwardButton
        '
        Me.ForwardButton.BackColor1 = System.Drawing.Color.DimGray
        Me.ForwardButton.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(20, Byte), Integer), CType(CType(20, Byte), Integer), CType(CType(20, Byte), Integer))
        Me.ForwardButton.BorderHover = True
        Me.ForwardButton.BorderHoverColor = System.Drawing.Color.Black
        Me.ForwardButton.BorderNormal = True
        Me.ForwardButton.BorderNormalColor = System.Drawing.Color.Black
        Me.ForwardButton.BorderSelectedColor = System.Drawing.Color.Black
        Me.ForwardButton.ClickColor1 = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(74, Byte), Integer), CType(CType(81, Byte), Integer))
        Me.ForwardButton.ClickColor2 = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(69, Byte), Integer))
        Me.ForwardButton.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ForwardButton.DialogResult = System.Windows.Forms.DialogResult.None
        Me.ForwardButton.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.ForwardButton.ForeColor = System.Drawing.Color.FromArgb(CType(CType(186, Byte), Integer), CType(CType(197, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.ForwardButton.HoverColor1 = System.Drawing.Color.Gray
        Me.ForwardButton.HoverColor2 = System.Drawing.Color.Black
        Me.ForwardButton.HoverForeColor = System.Drawing.Color.White
        Me.ForwardButton.Image = Resources.bt_import
        Me.ForwardButton.ImageAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ForwardButton.Location = New System.Drawing.Point(44, 0)
        Me.ForwardButton.Margin = New System.Windows.Forms.Padding(0)
        Me.ForwardButton.Name = "btnImpID3"
        Me.ForwardButton.SelectedColor1 = System.Drawing.Color.Blue
        Me.ForwardButton.SelectedColor2 = System.Drawing.Color.Blue
        Me.ForwardButton.SelectedHoverColor1 = System.Drawing.Color.Blue
        Me.ForwardButton.SelectedHoverColor2 = System.Drawing.Color.Blue
        Me.ForwardButton.Size = New System.Drawing.Size(45, 60)
        Me.ForwardButton.TabIndex = 226
        Me.HelpToolTip.SetToolTip(Me.ForwardButton, "")
        Me.ForwardButton.ToolTipActive = True
        Me.ForwardButton.ToolTipText = "Import Metadata From ID3 Tags"
        '
        'BrowseButton
        '
        Me.BrowseButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BrowseButton.BackColor1 = System.Drawing.Color.DimGray
        Me.BrowseButton.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(20, Byte), Integer), CType(CType(20, Byte), Integer), CType(CType(20, Byte), Integer))
        Me.BrowseButton.BorderHover = True
        Me.BrowseButton.BorderHoverColor = System.Drawing.Color.Black
        Me.BrowseButton.BorderNormal = True
        Me.BrowseButton.BorderNormalColor = System.Drawing.Color.Black
        Me.BrowseButton.BorderSelectedColor = System.Drawing.Color.Black
        Me.BrowseButton.ClickColor1 = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(74, Byte), Integer), CType(CType(81, Byte), Integer))
        Me.BrowseButton.ClickColor2 = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(69, Byte), Integer))
        Me.BrowseButton.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BrowseButton.DialogResult = System.Windows.Forms.DialogResult.None
        Me.BrowseButton.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.BrowseButton.ForeColor = System.Drawing.Color.FromArgb(CType(CType(186, Byte), Integer), CType(CType(197, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.BrowseButton.HoverColor1 = System.Drawing.Color.Gray
        Me.BrowseButton.HoverColor2 = System.Drawing.Color.Black
        Me.BrowseButton.HoverForeColor = System.Drawing.Color.White
        Me.BrowseButton.Image = Resources.BrowseImage
        Me.BrowseButton.ImageAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.BrowseButton.Location = New System.Drawing.Point(622, -1)
        Me.BrowseButton.Margin = New System.Windows.Forms.Padding(0)
        Me.BrowseButton.Name = "btnOK"
        Me.BrowseButton.SelectedColor1 = System.Drawing.Color.Blue
        Me.BrowseButton.SelectedColor2 = System.Drawing.Color.Blue
        Me.BrowseButton.SelectedHoverColor1 = System.Drawing.Color.Blue
        Me.BrowseButton.SelectedHoverColor2 = System.Drawing.Color.Blue
        Me.BrowseButton.Size = New System.Drawing.Size(45, 60)
        Me.BrowseButton.TabIndex = 30
        Me.HelpToolTip.SetToolTip(Me.BrowseButton, "")
        Me.BrowseButton.ToolTipActive = True
        Me.BrowseButton.ToolTipText = ""
        '
        'PlayButton
        '
        Me.PlayButton.BackColor1 = System.Drawing.Color.DimGray
        Me.PlayButton.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(20, Byte), Integer), CType(CType(20, Byte), Integer), CType(CType(20, Byte), Integer))
        Me.PlayButton.BorderHover = True
        Me.PlayButton.BorderHoverColor = System.Drawing.Color.Black
        Me.PlayButton.BorderNormal = True
        Me.PlayButton.BorderNormalColor = System.Drawing.Color.Black
        Me.PlayButton.BorderSelectedColor = System.Drawing.Color.Black
        Me.PlayButton.ClickColor1 = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(74, Byte), Integer), CType(CType(81, Byte), Integer))
        Me.PlayButton.ClickColor2 = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(69, Byte), Integer))
        Me.PlayButton.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PlayButton.DialogResult = System.Windows.Forms.DialogResult.None
        Me.PlayButton.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.PlayButton.ForeColor = System.Drawing.Color.FromArgb(CType(CType(186, Byte), Integer), CType(CType(197, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.PlayButton.HoverColor1 = System.Drawing.Color.Gray
        Me.PlayButton.HoverColor2 = System.Drawing.Color.Black
        Me.PlayButton.HoverForeColor = System.Drawing.Color.White
        Me.PlayButton.Image = Resources.PlayImage
        Me.PlayButton.ImageAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.PlayButton.Location = New System.Drawing.Point(-1, -1)
        Me.PlayButton.Margin = New System.Windows.Forms.Padding(0)
        Me.PlayButton.Name = ""
        Me.PlayButton.SelectedColor1 = System.Drawing.Color.Blue
        Me.PlayButton.SelectedColor2 = System.Drawing.Color.Blue
        Me.PlayButton.SelectedHoverColor1 = System.Drawing.Color.Blue
        Me.PlayButton.SelectedHoverColor2 = System.Drawing.Color.Blue
        Me.PlayButton.Size = New System.Drawing.Size(45, 60)
        Me.PlayButton.TabIndex = 10
        Me.HelpToolTip.SetToolTip(Me.PlayButton, "")
        Me.PlayButton.ToolTipActive = True
        Me.PlayButton.ToolTipText = ""
        '
        'StopButton
        '
        Me.StopButton.BackColor1 = System.Drawing.Color.DimGray
        Me.StopButton.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(20, Byte), Integer), CType(CType(20, Byte), Integer), CType(CType(20, Byte), Integer))
        Me.StopButton.BorderHover = True
        Me.StopButton.BorderHoverColor = System.Drawing.Color.Black
        Me.StopButton.BorderNormal = True
        Me.StopButton.BorderNormalColor = System.Drawing.Color.Black
        Me.StopButton.BorderSelectedColor = System.Drawing.Color.Black
        Me.StopButton.ClickColor1 = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(74, Byte), Integer), CType(CType(81, Byte), Integer))
        Me.StopButton.ClickColor2 = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(69, Byte), Integer))
        Me.StopButton.Cursor = System.Windows.Forms.Cursors.Hand
        Me.StopButton.DialogResult = System.Windows.Forms.DialogResult.None
        Me.StopButton.Font = New System.Drawing.Font("", 8.25!)
        Me.StopButton.ForeColor = System.Drawing.Color.FromArgb(CType(CType(186, Byte), Integer), CType(CType(197, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.StopButton.HoverColor1 = System.Drawing.Color.Gray
        Me.StopButton.HoverColor2 = System.Drawing.Color.Black
        Me.StopButton.HoverForeColor = System.Drawing.Color.White
        Me.StopButton.Image = Resources.StopImage
        Me.StopButton.ImageAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.StopButton.Location = New System.Drawing.Point(87, -1)
        Me.StopButton.Margin = New System.Windows.Forms.Padding(0)
        Me.StopButton.Name = ""
        Me.StopButton.SelectedColor1 = System.Drawing.Color.Blue
        Me.StopButton.SelectedColor2 = System.Drawing.Color.Blue
        Me.StopButton.SelectedHoverColor1 = System.Drawing.Color.Blue
        Me.StopButton.SelectedHoverColor2 = System.Drawing.Color.Blue
        Me.StopButton.Size = New System.Drawing.Size(45, 60)
        Me.StopButton.TabIndex = 20
        Me.HelpToolTip.SetToolTip(Me.StopButton, "")
        Me.StopButton.ToolTipActive = True
        Me.StopButton.ToolTipText = ""
        '
        'CueButton
        '
        Me.CueButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.CueButton.BackColor = System.Drawing.SystemColors.Control
        Me.CueButton.Enabled = False
        Me.CueButton.Location = New System.Drawing.Point(12, 481)
        Me.CueButton.Margin = New System.Windows.Forms.Padding(1)
        Me.CueButton.Name = ""
        Me.CueButton.Size = New System.Drawing.Size(110, 30)
        Me.CueButton.TabIndex = 40
        Me.CueButton.Text = ""
        Me.HelpToolTip.SetToolTip(Me.CueButton, "")
        Me.CueButton.UseVisualStyleBackColor = True
        '
        'SaveId3Button
        '
        Me.SaveId3Button.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.SaveId3Button.BackColor = System.Drawing.SystemColors.Control
        Me.SaveId3Button.Enabled = False
        Me.SaveId3Button.Location = New System.Drawing.Point(124, 481)
        Me.SaveId3Button.Margin = New System.Windows.Forms.Padding(1)
        Me.SaveId3Button.Name = ""
        Me.SaveId3Button.Size = New System.Drawing.Size(110, 30)
        Me.SaveId3Button.TabIndex = 227
        Me.SaveId3Button.Text = ""
        Me.HelpToolTip.SetToolTip(Me.SaveId3Button, "")
        Me.SaveId3Button.UseVisualStyleBackColor = True
        '
        'ReloadId3Button
        '
        Me.ReloadId3Button.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ReloadId3Button.BackColor = System.Drawing.SystemColors.Control
        Me.ReloadId3Button.Enabled = False
        Me.ReloadId3Button.Location = New System.Drawing.Point(236, 481)
        Me.ReloadId3Button.Margin = New System.Windows.Forms.Padding(1)
        Me.ReloadId3Button.Name = ""
        Me.ReloadId3Button.Size = New System.Drawing.Size(110, 30)
        Me.ReloadId3Button.TabIndex = 228
        Me.ReloadId3Button.Text = ""
        Me.HelpToolTip.SetToolTip(Me.ReloadId3Button, "")
        Me.ReloadId3Button.UseVisualStyleBackColor = True
        '
        'CancelButton
        '
        Me.CancelButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CancelButton.BackColor = System.Drawing.SystemColors.Control
        Me.CancelButton.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.CancelButton.Location = New System.Drawing.Point(555, 481)
        Me.CancelButton.Margin = New System.Windows.Forms.Padding(1)
        Me.CancelButton.Name = ""
        Me.CancelButton.Size = New System.Drawing.Size(100, 30)
        Me.CancelButton.TabIndex = 60
        Me.CancelButton.Text = ""
        Me.HelpToolTip.SetToolTip(Me.CancelButton, "")
        Me.CancelButton.UseVisualStyleBackColor = True
        '
        'SaveButton
        '
        Me.SaveButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SaveButton.BackColor = System.Drawing.SystemColors.Control
        Me.SaveButton.Location = New System.Drawing.Point(453, 481)
        Me.SaveButton.Margin = New System.Windows.Forms.Padding(1)
        Me.SaveButton.Name = ""
        Me.SaveButton.Size = New System.Drawing.Size(100, 30)
        Me.SaveButton.TabIndex = 50
        Me.SaveButton.Text = ""
        Me.HelpToolTip.SetToolTip(Me.SaveButton, "")
        Me.SaveButton.UseVisualStyleBackColor = True
        '
        '_durationLabel
        '
        Me._durationLabel.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me._durationLabel.BackColor = System.Drawing.Color.DimGray
        Me._durationLabel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._durationLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me._durationLabel.ForeColor = System.Drawing.Color.GreenYellow
        Me._durationLabel.Location = New System.Drawing.Point(518, 29)
        Me._durationLabel.Name = "btnOpen"
        Me._durationLabel.Size = New System.Drawing.Size(103, 23)
        Me._durationLabel.TabIndex = 225
        Me._durationLabel.Text = ""
        Me._durationLabel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        '_openFileDialog
        '
        Me._openFileDialog.Title = ""
        '
        '_gradientLabel
        '
        Me._gradientLabel.BackColor = System.Drawing.SystemColors.Control
        Me._gradientLabel.BackColour1 = System.Drawing.Color.DimGray
        Me._gradientLabel.BackColour2 = System.Drawing.Color.FromArgb(CType(CType(20, Byte), Integer), CType(CType(20, Byte), Integer), CType(CType(20, Byte), Integer))
        Me._gradientLabel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._gradientLabel.Controls.Add(Me._elapsedLabel)
        Me._gradientLabel.Controls.Add(Me._durationLabel2)
        Me._gradientLabel.Controls.Add(Me._remainingLabel)
        Me._gradientLabel.Controls.Add(Me.PlayButton)
        Me._gradientLabel.Controls.Add(Me.StopButton)
        Me._gradientLabel.Controls.Add(Me.BrowseButton)
        Me._gradientLabel.Dock = System.Windows.Forms.DockStyle.Top
        Me._gradientLabel.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me._gradientLabel.Location = New System.Drawing.Point(0, 0)
        Me._gradientLabel.Name = ""
        Me._gradientLabel.Size = New System.Drawing.Size(668, 60)
        Me._gradientLabel.TabIndex = 224
        '
        '_elapsedLabel
        '
        Me._elapsedLabel.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me._elapsedLabel.AutoEllipsis = True
        Me._elapsedLabel.BackColor = System.Drawing.Color.Transparent
        Me._elapsedLabel.Font = New System.Drawing.Font("", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me._elapsedLabel.ForeColor = System.Drawing.Color.White
        Me._elapsedLabel.Location = New System.Drawing.Point(135, 7)
        Me._elapsedLabel.Name = ""
        Me._elapsedLabel.Size = New System.Drawing.Size(377, 16)
        Me._elapsedLabel.TabIndex = 54
        Me._elapsedLabel.Text = ""
        Me._elapsedLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me._elapsedLabel.UseMnemonic = False
        '
        '_durationLabel2
        '
        Me._durationLabel2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me._durationLabel2.AutoEllipsis = True
        Me._durationLabel2.BackColor = System.Drawing.Color.Transparent
        Me._durationLabel2.Font = New System.Drawing.Font("", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me._durationLabel2.ForeColor = System.Drawing.Color.GreenYellow
        Me._durationLabel2.Location = New System.Drawing.Point(135, 26)
        Me._durationLabel2.Name = ""
        Me._durationLabel2.Size = New System.Drawing.Size(377, 20)
        Me._durationLabel2.TabIndex = 49
        Me._durationLabel2.Text = ""
        Me._durationLabel2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me._durationLabel2.UseMnemonic = False
        '
        '_remainingLabel
        '
        Me._remainingLabel.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me._remainingLabel.BackColor = System.Drawing.Color.DimGray
        Me._remainingLabel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._remainingLabel.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me._remainingLabel.ForeColor = System.Drawing.Color.Silver
        Me._remainingLabel.Location = New System.Drawing.Point(517, 3)
        Me._remainingLabel.Name = "lbTopBar"
        Me._remainingLabel.Size = New System.Drawing.Size(103, 23)
        Me._remainingLabel.TabIndex = 48
        Me._remainingLabel.Text = "Title"
        Me._remainingLabel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TrackEditForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        MyBase.CancelButton = Me.CancelButton
        Me.ClientSize = New System.Drawing.Size(668, 520)
        Me.Controls.Add(Me.CueButton)
        Me.Controls.Add(Me.SaveButton)
        Me.Controls.Add(Me.CancelButton)
        Me.Controls.Add(Me.ReloadId3Button)
        Me.Controls.Add(Me.SaveId3Button)
        Me.Controls.Add(Me.ForwardButton)
        Me.Controls.Add(Me._gradientLabel)
        Me.Controls.Add(Me._durationLabel)
        Me.Controls.Add(Me._mainTabControl)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.HelpButton = True
        Me.Icon = Resources.AppIcon
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.Name = "frmPowerGold"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Track Information"
        Me._mainTabControl.ResumeLayout(False)
        Me._playTabPage.ResumeLayout(False)
        Me._playTabPage.PerformLayout()
        CType(Me._nudWeight, System.ComponentModel.ISupportInitialize).EndInit()
        Me._timingTabPage.ResumeLayout(False)
        Me._timingTabPage.PerformLayout()
        Me._infoTabPage.ResumeLayout(False)
        Me._artGroupBox.ResumeLayout(False)
        Me._sweepersTabPage.ResumeLayout(False)
        Me._sweepersTabPage.PerformLayout()
        CType(Me.AlbumArtPicture, System.ComponentModel.ISupportInitialize).EndInit()
        Me.OthersTab.ResumeLayout(False)
        Me.OthersTab.PerformLayout()
        CType(Me.ErrorProvider, System.ComponentModel.ISupportInitialize).EndInit()
        Me._playerGroupBox.ResumeLayout(False)
        Me._commentsTabPage.ResumeLayout(False)
        Me._commentsTabPage.PerformLayout()
        Me.CommentsToolStrip.ResumeLayout(False)
        Me.CommentsToolStrip.PerformLayout()
        Me._gradientLabel.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
