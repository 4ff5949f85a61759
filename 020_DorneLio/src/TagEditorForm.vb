Imports JCS

Partial Public Class TagEditorForm
    Inherits System.Windows.Forms.Form

    Private Sub InitializeComponent()
        Me._components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(TagEditorForm))
        Me._mainTabs = New System.Windows.Forms.TabControl()
        Me._playTab = New System.Windows.Forms.TabPage()
        Me.LbidLabel = New System.Windows.Forms.Label()
        Me.OriginalStreamTitleCheck = New System.Windows.Forms.CheckBox()
        Me.MoveToSubcategoryLabel = New System.Windows.Forms.Label()
        Me.SubcatMoveToBox = New System.Windows.Forms.ComboBox()
        Me.MoveToLabel = New System.Windows.Forms.Label()
        Me.CatMoveToBox = New System.Windows.Forms.ComboBox()
        Me.OverlayCheckBox = New System.Windows.Forms.CheckBox()
        Me.PrecisionCheckBox = New System.Windows.Forms.CheckBox()
        Me.PriorityInput = New System.Windows.Forms.NumericUpDown()
        Me._bpmLabel = New System.Windows.Forms.Label()
        Me.CheckButton = New System.Windows.Forms.Button()
        Me._sourceLabel = New System.Windows.Forms.Label()
        Me.PathTextBox = New System.Windows.Forms.TextBox()
        Me.PlayLimitTextBox = New System.Windows.Forms.TextBox()
        Me._cueLabel = New System.Windows.Forms.Label()
        Me.CategoryComboBox = New System.Windows.Forms.ComboBox()
        Me.TypeComboBox = New System.Windows.Forms.ComboBox()
        Me._overlayLabel = New System.Windows.Forms.Label()
        Me.PlayActionComboBox = New System.Windows.Forms.ComboBox()
        Me._trackNoLabel = New System.Windows.Forms.Label()
        Me.SubcategoryComboBox = New System.Windows.Forms.ComboBox()
        Me.ApplyAllCheckBox = New System.Windows.Forms.CheckBox()
        Me._languageLabel = New System.Windows.Forms.Label()
        Me._durationLabel = New System.Windows.Forms.Label()
        Me.GenreComboBox = New System.Windows.Forms.ComboBox()
        Me._precisionLabel = New System.Windows.Forms.Label()
        Me.EndDatePicker = New System.Windows.Forms.DateTimePicker()
        Me._commentLabel = New System.Windows.Forms.Label()
        Me.StartDatePicker = New System.Windows.Forms.DateTimePicker()
        Me._bitrateLabel = New System.Windows.Forms.Label()
        Me._infoTab = New System.Windows.Forms.TabPage()
        Me.AssociatedArtistsBox = New System.Windows.Forms.TextBox()
        Me.AssociatedArtistsLabel = New System.Windows.Forms.Label()
        Me.MultiTrackButton = New System.Windows.Forms.Button()
        Me.LabelBox = New System.Windows.Forms.TextBox()
        Me.LabelCaption = New System.Windows.Forms.Label()
        Me.ModifiedLabel = New System.Windows.Forms.Label()
        Me.AddedLabel = New System.Windows.Forms.Label()
        Me.RatingLabel = New System.Windows.Forms.Label()
        Me.CommentBox = New System.Windows.Forms.TextBox()
        Me._titleCaption = New System.Windows.Forms.Label()
        Me.ArtistTextBox = New System.Windows.Forms.TextBox()
        Me._artistCaption = New System.Windows.Forms.Label()
        Me.PublisherBox = New System.Windows.Forms.TextBox()
        Me._trackCaption = New System.Windows.Forms.Label()
        Me.YearTextBox = New System.Windows.Forms.TextBox()
        Me._albumCaption = New System.Windows.Forms.Label()
        Me._playLimitLabel = New System.Windows.Forms.Label()
        Me.YearLabel = New System.Windows.Forms.Label()
        Me.BpmTextBox = New System.Windows.Forms.TextBox()
        Me.TrackNumberTextBox = New System.Windows.Forms.TextBox()
        Me._pathLabel = New System.Windows.Forms.Label()
        Me.AlbumBox = New System.Windows.Forms.TextBox()
        Me.RatingBox = New System.Windows.Forms.ComboBox()
        Me._categoryLabel = New System.Windows.Forms.Label()
        Me._genreLabel = New System.Windows.Forms.Label()
        Me.ArtistBox = New System.Windows.Forms.TextBox()
        Me._subcategoryLabel = New System.Windows.Forms.Label()
        Me._discCaption = New System.Windows.Forms.Label()
        Me.TitleTextBox = New System.Windows.Forms.TextBox()
        Me.DiscTextBox = New System.Windows.Forms.TextBox()
        Me.AlbumTextBox = New System.Windows.Forms.TextBox()
        Me._labelsTab = New System.Windows.Forms.TabPage()
        Me.RemoveButton = New System.Windows.Forms.Button()
        Me.AddButton = New System.Windows.Forms.Button()
        Me._artGroup = New System.Windows.Forms.GroupBox()
        Me.ActiveSweepersListBox = New System.Windows.Forms.ListBox()
        Me._generalGroup = New System.Windows.Forms.GroupBox()
        Me.SweepersListBox = New System.Windows.Forms.ListBox()
        Me.SweepersComboBox = New System.Windows.Forms.ComboBox()
        Me._detailsTab = New System.Windows.Forms.TabPage()
        Me.CommentsBox = New System.Windows.Forms.RichTextBox()
        Me.CommentsToolStrip = New System.Windows.Forms.ToolStrip()
        Me.CopyToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.CutToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.PasteButton = New System.Windows.Forms.ToolStripButton()
        Me._sweepersTab = New System.Windows.Forms.TabPage()
        Me.InternetAlbumArtButton = New System.Windows.Forms.Button()
        Me.AlbumArtTextBox = New System.Windows.Forms.TextBox()
        Me.AlbumArtPictureBox = New System.Windows.Forms.PictureBox()
        Me.OthersTabPage = New System.Windows.Forms.TabPage()
        Me.StartEventBox = New System.Windows.Forms.ComboBox()
        Me.EndEventBox = New System.Windows.Forms.ComboBox()
        Me.StartEventLabel = New System.Windows.Forms.Label()
        Me.EndEventLabel = New System.Windows.Forms.Label()
        Me.StartTypeLabel = New System.Windows.Forms.Label()
        Me.EndTypeLabel = New System.Windows.Forms.Label()
        Me.StartTypeBox = New System.Windows.Forms.ComboBox()
        Me.MoodsButton = New System.Windows.Forms.Button()
        Me.EndTypeBox = New System.Windows.Forms.ComboBox()
        Me.Url2Box = New System.Windows.Forms.TextBox()
        Me.Url2Label = New System.Windows.Forms.Label()
        Me.Url1Box = New System.Windows.Forms.TextBox()
        Me.Url1Label = New System.Windows.Forms.Label()
        Me.MixTypeBox = New System.Windows.Forms.ComboBox()
        Me.MixTypeLabel = New System.Windows.Forms.Label()
        Me.IsrcLabel = New System.Windows.Forms.Label()
        Me.IsrcTextBox = New System.Windows.Forms.TextBox()
        Me.BuyLinkTextBox = New System.Windows.Forms.TextBox()
        Me.BuyLinkLabel = New System.Windows.Forms.Label()
        Me.StartTypesButton = New System.Windows.Forms.Button()
        Me.LanguagesButton = New System.Windows.Forms.Button()
        Me.GendersButton = New System.Windows.Forms.Button()
        Me.MoodComboBox = New System.Windows.Forms.ComboBox()
        Me.GenderComboBox = New System.Windows.Forms.ComboBox()
        Me.LanguageComboBox = New System.Windows.Forms.ComboBox()
        Me.MoodLabel = New System.Windows.Forms.Label()
        Me.GenderLabel = New System.Windows.Forms.Label()
        Me.TrackLanguageLabel = New System.Windows.Forms.Label()
        Me.CancelButton = New System.Windows.Forms.Button()
        Me.SaveButton = New System.Windows.Forms.Button()
        Me.CueButton = New System.Windows.Forms.Button()
        Me._openFileDialog = New System.Windows.Forms.OpenFileDialog()
        Me.FolderBrowserDialog = New System.Windows.Forms.FolderBrowserDialog()
        Me.BrowseButton = New HoverGradientButton()
        Me.PlayButton = New HoverGradientButton()
        Me.StopButton = New HoverGradientButton()
        Me._gradientTitleLabel = New GradientLabel()
        Me._playingLabel = New System.Windows.Forms.Label()
        Me._artistLabel = New System.Windows.Forms.Label()
        Me._statusLabel = New System.Windows.Forms.Label()
        Me.ForwardButton = New HoverGradientButton()
        Me.StatusLabel = New System.Windows.Forms.Label()
        Me.SaveButton2 = New System.Windows.Forms.Button()
        Me.ReloadButton = New System.Windows.Forms.Button()
        Me.ToolTips = New System.Windows.Forms.ToolTip(Me._components)
        Me.ValidationErrors = New System.Windows.Forms.ErrorProvider(Me._components)
        Me._mainTabs.SuspendLayout()
        Me._playTab.SuspendLayout()
        CType(Me.PriorityInput, System.ComponentModel.ISupportInitialize).BeginInit()
        Me._infoTab.SuspendLayout()
        Me._labelsTab.SuspendLayout()
        Me._artGroup.SuspendLayout()
        Me._generalGroup.SuspendLayout()
        Me._detailsTab.SuspendLayout()
        Me.CommentsToolStrip.SuspendLayout()
        Me._sweepersTab.SuspendLayout()
        CType(Me.AlbumArtPictureBox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.OthersTabPage.SuspendLayout()
        CType(Me.ValidationErrors, System.ComponentModel.ISupportInitialize).BeginInit()
        Me._gradientTitleLabel.SuspendLayout()
        Me.SuspendLayout()
        '
        '_mainTabs
        '
        Me._mainTabs.Controls.Add(Me._playTab)
        Me._mainTabs.Controls.Add(Me._infoTab)
        Me._mainTabs.Controls.Add(Me._labelsTab)
        Me._mainTabs.Controls.Add(Me._detailsTab)
        Me._mainTabs.Controls.Add(Me._sweepersTab)
        Me._mainTabs.Controls.Add(Me.OthersTabPage)
        Me._mainTabs.Location = New System.Drawing.Point(12, 72)
        Me._mainTabs.Name = "_mainTabs"
        Me._mainTabs.SelectedIndex = 0
        Me._mainTabs.Size = New System.Drawing.Size(576, 356)
        Me._mainTabs.TabIndex = 118
        '
        '_playTab
        '
        Me._playTab.Controls.Add(Me.LbidLabel)
        Me._playTab.Controls.Add(Me.OriginalStreamTitleCheck)
        Me._playTab.Controls.Add(Me.MoveToSubcategoryLabel)
        Me._playTab.Controls.Add(Me.SubcatMoveToBox)
        Me._playTab.Controls.Add(Me.MoveToLabel)
        Me._playTab.Controls.Add(Me.CatMoveToBox)
        Me._playTab.Controls.Add(Me.OverlayCheckBox)
        Me._playTab.Controls.Add(Me.PrecisionCheckBox)
        Me._playTab.Controls.Add(Me.PriorityInput)
        Me._playTab.Controls.Add(Me._bpmLabel)
        Me._playTab.Controls.Add(Me.CheckButton)
        Me._playTab.Controls.Add(Me._sourceLabel)
        Me._playTab.Controls.Add(Me.PathTextBox)
        Me._playTab.Controls.Add(Me.PlayLimitTextBox)
        Me._playTab.Controls.Add(Me._cueLabel)
        Me._playTab.Controls.Add(Me.CategoryComboBox)
        Me._playTab.Controls.Add(Me._precisionLabel)
        Me._playTab.Controls.Add(Me.EndDatePicker)
        Me._playTab.Controls.Add(Me.TypeComboBox)
        Me._playTab.Controls.Add(Me._overlayLabel)
        Me._playTab.Controls.Add(Me.PlayActionComboBox)
        Me._playTab.Controls.Add(Me._trackNoLabel)
        Me._playTab.Controls.Add(Me.SubcategoryComboBox)
        Me._playTab.Controls.Add(Me.ApplyAllCheckBox)
        Me._playTab.Controls.Add(Me._languageLabel)
        Me._playTab.Controls.Add(Me._durationLabel)
        Me._playTab.Controls.Add(Me.GenreComboBox)
        Me._playTab.Controls.Add(Me._commentLabel)
        Me._playTab.Controls.Add(Me.StartDatePicker)
        Me._playTab.Controls.Add(Me._bitrateLabel)
        Me._playTab.Location = New System.Drawing.Point(4, 22)
        Me._playTab.Name = "_playTab"
        Me._playTab.Padding = New System.Windows.Forms.Padding(3)
        Me._playTab.Size = New System.Drawing.Size(568, 330)
        Me._playTab.TabIndex = 2
        Me._playTab.Text = ""
        Me._playTab.UseVisualStyleBackColor = True
        '
        'LbidLabel
        '
        Me.LbidLabel.BackColor = System.Drawing.Color.Transparent
        Me.LbidLabel.ForeColor = System.Drawing.Color.Black
        Me.LbidLabel.Location = New System.Drawing.Point(385, 294)
        Me.LbidLabel.Name = "LbidLabel"
        Me.LbidLabel.Size = New System.Drawing.Size(133, 23)
        Me.LbidLabel.TabIndex = 229
        Me.LbidLabel.Text = ""
        Me.LbidLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'OriginalStreamTitleCheck
        '
        Me.OriginalStreamTitleCheck.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.OriginalStreamTitleCheck.Location = New System.Drawing.Point(277, 273)
        Me.OriginalStreamTitleCheck.Name = "OriginalStreamTitleCheck"
        Me.OriginalStreamTitleCheck.Size = New System.Drawing.Size(241, 18)
        Me.OriginalStreamTitleCheck.TabIndex = 212
        Me.OriginalStreamTitleCheck.Text = ""
        Me.OriginalStreamTitleCheck.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTips.SetToolTip(Me.OriginalStreamTitleCheck, "")
        Me.OriginalStreamTitleCheck.UseVisualStyleBackColor = True
        '
        'MoveToSubcategoryLabel
        '
        Me.MoveToSubcategoryLabel.Location = New System.Drawing.Point(6, 192)
        Me.MoveToSubcategoryLabel.Name = "MoveToSubcategoryLabel"
        Me.MoveToSubcategoryLabel.Size = New System.Drawing.Size(105, 23)
        Me.MoveToSubcategoryLabel.TabIndex = 211
        Me.MoveToSubcategoryLabel.Text = ""
        Me.MoveToSubcategoryLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'SubcatMoveToBox
        '
        Me.SubcatMoveToBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.SubcatMoveToBox.Enabled = False
        Me.SubcatMoveToBox.FormattingEnabled = True
        Me.SubcatMoveToBox.Location = New System.Drawing.Point(117, 194)
        Me.SubcatMoveToBox.Name = "SubcatMoveToBox"
        Me.SubcatMoveToBox.Size = New System.Drawing.Size(401, 21)
        Me.SubcatMoveToBox.TabIndex = 210
        Me.ToolTips.SetToolTip(Me.SubcatMoveToBox, "")
        '
        'MoveToLabel
        '
        Me.MoveToLabel.Location = New System.Drawing.Point(6, 165)
        Me.MoveToLabel.Name = "MoveToLabel"
        Me.MoveToLabel.Size = New System.Drawing.Size(105, 23)
        Me.MoveToLabel.TabIndex = 209
        Me.MoveToLabel.Text = ""
        Me.MoveToLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'CatMoveToBox
        '
        Me.CatMoveToBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CatMoveToBox.Enabled = False
        Me.CatMoveToBox.FormattingEnabled = True
        Me.CatMoveToBox.Location = New System.Drawing.Point(117, 167)
        Me.CatMoveToBox.Name = "CatMoveToBox"
        Me.CatMoveToBox.Size = New System.Drawing.Size(401, 21)
        Me.CatMoveToBox.TabIndex = 208
        Me.ToolTips.SetToolTip(Me.CatMoveToBox, "")
        '
        'OverlayCheckBox
        '
        Me.OverlayCheckBox.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.OverlayCheckBox.Location = New System.Drawing.Point(277, 249)
        Me.OverlayCheckBox.Name = "OverlayCheckBox"
        Me.OverlayCheckBox.Size = New System.Drawing.Size(241, 18)
        Me.OverlayCheckBox.TabIndex = 205
        Me.OverlayCheckBox.Text = ""
        Me.OverlayCheckBox.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTips.SetToolTip(Me.OverlayCheckBox, "")
        Me.OverlayCheckBox.UseVisualStyleBackColor = True
        '
        'PrecisionCheckBox
        '
        Me.PrecisionCheckBox.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.PrecisionCheckBox.Checked = True
        Me.PrecisionCheckBox.CheckState = System.Windows.Forms.CheckState.Checked
        Me.PrecisionCheckBox.Location = New System.Drawing.Point(277, 223)
        Me.PrecisionCheckBox.Name = "PrecisionCheckBox"
        Me.PrecisionCheckBox.Size = New System.Drawing.Size(241, 18)
        Me.PrecisionCheckBox.TabIndex = 204
        Me.PrecisionCheckBox.Text = ""
        Me.PrecisionCheckBox.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTips.SetToolTip(Me.PrecisionCheckBox, "")
        Me.PrecisionCheckBox.UseVisualStyleBackColor = True
        '
        'PriorityInput
        '
        Me.PriorityInput.DecimalPlaces = 1
        Me.PriorityInput.Increment = New Decimal(New Integer() {5, 0, 0, 65536})
        Me.PriorityInput.Location = New System.Drawing.Point(117, 273)
        Me.PriorityInput.Name = "PriorityInput"
        Me.PriorityInput.Size = New System.Drawing.Size(51, 20)
        Me.PriorityInput.TabIndex = 100
        Me.ToolTips.SetToolTip(Me.PriorityInput, "")
        Me.PriorityInput.Value = New Decimal(New Integer() {50, 0, 0, 0})
        '
        '_bpmLabel
        '
        Me._bpmLabel.Location = New System.Drawing.Point(19, 246)
        Me._bpmLabel.Name = "_bpmLabel"
        Me._bpmLabel.Size = New System.Drawing.Size(92, 23)
        Me._bpmLabel.TabIndex = 120
        Me._bpmLabel.Text = ""
        Me._bpmLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'CheckButton
        '
        Me.CheckButton.Image = CType(ImageResources.Bitmap05, System.Drawing.Image)
        Me.CheckButton.Location = New System.Drawing.Point(539, 5)
        Me.CheckButton.Margin = New System.Windows.Forms.Padding(0)
        Me.CheckButton.Name = "CheckButton"
        Me.CheckButton.Size = New System.Drawing.Size(23, 23)
        Me.CheckButton.TabIndex = 203
        Me.ToolTips.SetToolTip(Me.CheckButton, "")
        Me.CheckButton.UseVisualStyleBackColor = True
        '
        '_sourceLabel
        '
        Me._sourceLabel.Location = New System.Drawing.Point(38, 5)
        Me._sourceLabel.Name = "_sourceLabel"
        Me._sourceLabel.Size = New System.Drawing.Size(73, 23)
        Me._sourceLabel.TabIndex = 202
        Me._sourceLabel.Text = ""
        Me._sourceLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'PathTextBox
        '
        Me.PathTextBox.BackColor = System.Drawing.SystemColors.ControlLight
        Me.PathTextBox.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PathTextBox.Location = New System.Drawing.Point(117, 7)
        Me.PathTextBox.Name = "PathTextBox"
        Me.PathTextBox.ReadOnly = True
        Me.PathTextBox.Size = New System.Drawing.Size(401, 20)
        Me.PathTextBox.TabIndex = 10
        Me.ToolTips.SetToolTip(Me.PathTextBox, "")
        '
        'PlayLimitTextBox
        '
        Me.PlayLimitTextBox.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PlayLimitTextBox.Location = New System.Drawing.Point(117, 141)
        Me.PlayLimitTextBox.MaxLength = 11
        Me.PlayLimitTextBox.Name = "PlayLimitTextBox"
        Me.PlayLimitTextBox.Size = New System.Drawing.Size(51, 20)
        Me.PlayLimitTextBox.TabIndex = 60
        Me.ToolTips.SetToolTip(Me.PlayLimitTextBox, "")
        '
        '_cueLabel
        '
        Me._cueLabel.Location = New System.Drawing.Point(6, 31)
        Me._cueLabel.Name = "_cueLabel"
        Me._cueLabel.Size = New System.Drawing.Size(105, 23)
        Me._cueLabel.TabIndex = 41
        Me._cueLabel.Text = ""
        Me._cueLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'CategoryComboBox
        '
        Me.CategoryComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CategoryComboBox.FormattingEnabled = True
        Me.CategoryComboBox.Location = New System.Drawing.Point(117, 33)
        Me.CategoryComboBox.Name = "CategoryComboBox"
        Me.CategoryComboBox.Size = New System.Drawing.Size(401, 21)
        Me.CategoryComboBox.TabIndex = 20
        Me.ToolTips.SetToolTip(Me.CategoryComboBox, "")
        '
        'TypeComboBox
        '
        Me.TypeComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.TypeComboBox.FormattingEnabled = True
        Me.TypeComboBox.Location = New System.Drawing.Point(117, 114)
        Me.TypeComboBox.Name = "TypeComboBox"
        Me.TypeComboBox.Size = New System.Drawing.Size(401, 21)
        Me.TypeComboBox.TabIndex = 50
        Me.ToolTips.SetToolTip(Me.TypeComboBox, "")
        '
        '_overlayLabel
        '
        Me._overlayLabel.Location = New System.Drawing.Point(6, 85)
        Me._overlayLabel.Name = "_overlayLabel"
        Me._overlayLabel.Size = New System.Drawing.Size(105, 23)
        Me._overlayLabel.TabIndex = 49
        Me._overlayLabel.Text = "Play Once"
        Me._overlayLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'PlayActionComboBox
        '
        Me.PlayActionComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.PlayActionComboBox.FormattingEnabled = True
        Me.PlayActionComboBox.Items.AddRange(New Object() {"", "", "", ""})
        Me.PlayActionComboBox.Location = New System.Drawing.Point(274, 141)
        Me.PlayActionComboBox.Name = "PlayActionComboBox"
        Me.PlayActionComboBox.Size = New System.Drawing.Size(244, 21)
        Me.PlayActionComboBox.TabIndex = 70
        Me.ToolTips.SetToolTip(Me.PlayActionComboBox, "")
        '
        '_trackNoLabel
        '
        Me._trackNoLabel.Location = New System.Drawing.Point(6, 220)
        Me._trackNoLabel.Name = "_trackNoLabel"
        Me._trackNoLabel.Size = New System.Drawing.Size(105, 23)
        Me._trackNoLabel.TabIndex = 119
        Me._trackNoLabel.Text = ""
        Me._trackNoLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'SubcategoryComboBox
        '
        Me.SubcategoryComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.SubcategoryComboBox.FormattingEnabled = True
        Me.SubcategoryComboBox.Location = New System.Drawing.Point(117, 60)
        Me.SubcategoryComboBox.Name = "SubcategoryComboBox"
        Me.SubcategoryComboBox.Size = New System.Drawing.Size(401, 21)
        Me.SubcategoryComboBox.TabIndex = 30
        Me.ToolTips.SetToolTip(Me.SubcategoryComboBox, "")
        '
        'ApplyAllCheckBox
        '
        Me.ApplyAllCheckBox.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ApplyAllCheckBox.Checked = True
        Me.ApplyAllCheckBox.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ApplyAllCheckBox.Font = New System.Drawing.Font("", 8.25!, System.Drawing.FontStyle.Bold)
        Me.ApplyAllCheckBox.ForeColor = System.Drawing.Color.Maroon
        Me.ApplyAllCheckBox.Location = New System.Drawing.Point(6, 299)
        Me.ApplyAllCheckBox.Name = "ApplyAllCheckBox"
        Me.ApplyAllCheckBox.Size = New System.Drawing.Size(125, 18)
        Me.ApplyAllCheckBox.TabIndex = 110
        Me.ApplyAllCheckBox.Text = ""
        Me.ApplyAllCheckBox.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTips.SetToolTip(Me.ApplyAllCheckBox, "")
        Me.ApplyAllCheckBox.UseVisualStyleBackColor = True
        '
        '_languageLabel
        '
        Me._languageLabel.Location = New System.Drawing.Point(6, 139)
        Me._languageLabel.Name = "_languageLabel"
        Me._languageLabel.Size = New System.Drawing.Size(105, 23)
        Me._languageLabel.TabIndex = 123
        Me._languageLabel.Text = ""
        Me._languageLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        '_durationLabel
        '
        Me._durationLabel.Location = New System.Drawing.Point(6, 58)
        Me._durationLabel.Name = "_durationLabel"
        Me._durationLabel.Size = New System.Drawing.Size(105, 23)
        Me._durationLabel.TabIndex = 43
        Me._durationLabel.Text = ""
        Me._durationLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'GenreComboBox
        '
        Me.GenreComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.GenreComboBox.FormattingEnabled = True
        Me.GenreComboBox.Location = New System.Drawing.Point(117, 87)
        Me.GenreComboBox.Name = "GenreComboBox"
        Me.GenreComboBox.Size = New System.Drawing.Size(401, 21)
        Me.GenreComboBox.TabIndex = 40
        Me.ToolTips.SetToolTip(Me.GenreComboBox, "")
        '
        '_precisionLabel
        '
        Me._precisionLabel.Location = New System.Drawing.Point(6, 271)
        Me._precisionLabel.Name = "_precisionLabel"
        Me._precisionLabel.Size = New System.Drawing.Size(105, 20)
        Me._precisionLabel.TabIndex = 128
        Me._precisionLabel.Text = ""
        Me._precisionLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'EndDatePicker
        '
        Me.EndDatePicker.Checked = False
        Me.EndDatePicker.CustomFormat = ""
        Me.EndDatePicker.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.EndDatePicker.Location = New System.Drawing.Point(117, 247)
        Me.EndDatePicker.Name = "EndDatePicker"
        Me.EndDatePicker.ShowCheckBox = True
        Me.EndDatePicker.Size = New System.Drawing.Size(154, 20)
        Me.EndDatePicker.TabIndex = 90
        Me.ToolTips.SetToolTip(Me.EndDatePicker, "")
        '
        '_commentLabel
        '
        Me._commentLabel.Location = New System.Drawing.Point(6, 112)
        Me._commentLabel.Name = "_commentLabel"
        Me._commentLabel.Size = New System.Drawing.Size(105, 23)
        Me._commentLabel.TabIndex = 19
        Me._commentLabel.Text = ""
        Me._commentLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'StartDatePicker
        '
        Me.StartDatePicker.Checked = False
        Me.StartDatePicker.CustomFormat = ""
        Me.StartDatePicker.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.StartDatePicker.Location = New System.Drawing.Point(117, 221)
        Me.StartDatePicker.Name = "StartDatePicker"
        Me.StartDatePicker.ShowCheckBox = True
        Me.StartDatePicker.Size = New System.Drawing.Size(154, 20)
        Me.StartDatePicker.TabIndex = 80
        Me.ToolTips.SetToolTip(Me.StartDatePicker, "")
        '
        '_bitrateLabel
        '
        Me._bitrateLabel.Location = New System.Drawing.Point(171, 141)
        Me._bitrateLabel.Margin = New System.Windows.Forms.Padding(0)
        Me._bitrateLabel.Name = "_bitrateLabel"
        Me._bitrateLabel.Size = New System.Drawing.Size(100, 21)
        Me._bitrateLabel.TabIndex = 124
        Me._bitrateLabel.Text = ""
        Me._bitrateLabel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        '_infoTab
        '
        Me._infoTab.Controls.Add(Me.AssociatedArtistsBox)
        Me._infoTab.Controls.Add(Me.AssociatedArtistsLabel)
        Me._infoTab.Controls.Add(Me.MultiTrackButton)
        Me._infoTab.Controls.Add(Me.LabelBox)
        Me._infoTab.Controls.Add(Me.LabelCaption)
        Me._infoTab.Controls.Add(Me.ModifiedLabel)
        Me._infoTab.Controls.Add(Me.AddedLabel)
        Me._infoTab.Controls.Add(Me.RatingLabel)
        Me._infoTab.Controls.Add(Me.CommentBox)
        Me._infoTab.Controls.Add(Me._titleCaption)
        Me._infoTab.Controls.Add(Me.ArtistTextBox)
        Me._infoTab.Controls.Add(Me._artistCaption)
        Me._infoTab.Controls.Add(Me.PublisherBox)
        Me._infoTab.Controls.Add(Me._trackCaption)
        Me._infoTab.Controls.Add(Me.DiscTextBox)
        Me._infoTab.Controls.Add(Me.YearTextBox)
        Me._infoTab.Controls.Add(Me._albumCaption)
        Me._infoTab.Controls.Add(Me._playLimitLabel)
        Me._infoTab.Controls.Add(Me.YearLabel)
        Me._infoTab.Controls.Add(Me.AlbumBox)
        Me._infoTab.Controls.Add(Me._pathLabel)
        Me._infoTab.Controls.Add(Me.BpmTextBox)
        Me._infoTab.Controls.Add(Me.TrackNumberTextBox)
        Me._infoTab.Controls.Add(Me.RatingBox)
        Me._infoTab.Controls.Add(Me._categoryLabel)
        Me._infoTab.Controls.Add(Me._genreLabel)
        Me._infoTab.Controls.Add(Me.ArtistBox)
        Me._infoTab.Controls.Add(Me._subcategoryLabel)
        Me._infoTab.Controls.Add(Me.AlbumTextBox)
        Me._infoTab.Controls.Add(Me._discCaption)
        Me._infoTab.Controls.Add(Me.TitleTextBox)
        Me._infoTab.Location = New System.Drawing.Point(4, 22)
        Me._infoTab.Name = "_infoTab"
        Me._infoTab.Size = New System.Drawing.Size(568, 330)
        Me._infoTab.TabIndex = 0
        Me._infoTab.Text = ""
        Me._infoTab.UseVisualStyleBackColor = True
        '
        'AssociatedArtistsBox
        '
        Me.AssociatedArtistsBox.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.AssociatedArtistsBox.Location = New System.Drawing.Point(117, 32)
        Me.AssociatedArtistsBox.MaxLength = 200
        Me.AssociatedArtistsBox.Name = "AssociatedArtistsBox"
        Me.AssociatedArtistsBox.Size = New System.Drawing.Size(350, 20)
        Me.AssociatedArtistsBox.TabIndex = 214
        Me.ToolTips.SetToolTip(Me.AssociatedArtistsBox, "")
        '
        'AssociatedArtistsLabel
        '
        Me.AssociatedArtistsLabel.Location = New System.Drawing.Point(11, 30)
        Me.AssociatedArtistsLabel.Name = "AssociatedArtistsLabel"
        Me.AssociatedArtistsLabel.Size = New System.Drawing.Size(100, 23)
        Me.AssociatedArtistsLabel.TabIndex = 213
        Me.AssociatedArtistsLabel.Text = ""
        Me.AssociatedArtistsLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'MultiTrackButton
        '
        Me.MultiTrackButton.Enabled = False
        Me.MultiTrackButton.Location = New System.Drawing.Point(470, 6)
        Me.MultiTrackButton.Name = "MultiTrackButton"
        Me.MultiTrackButton.Size = New System.Drawing.Size(94, 72)
        Me.MultiTrackButton.TabIndex = 212
        Me.MultiTrackButton.Text = ""
        Me.MultiTrackButton.UseVisualStyleBackColor = True
        '
        'LabelBox
        '
        Me.LabelBox.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LabelBox.Location = New System.Drawing.Point(117, 136)
        Me.LabelBox.MaxLength = 100
        Me.LabelBox.Name = "LabelBox"
        Me.LabelBox.Size = New System.Drawing.Size(350, 20)
        Me.LabelBox.TabIndex = 210
        '
        'LabelCaption
        '
        Me.LabelCaption.Location = New System.Drawing.Point(11, 133)
        Me.LabelCaption.Name = "LabelCaption"
        Me.LabelCaption.Size = New System.Drawing.Size(100, 23)
        Me.LabelCaption.TabIndex = 211
        Me.LabelCaption.Text = ""
        Me.LabelCaption.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ModifiedLabel
        '
        Me.ModifiedLabel.Location = New System.Drawing.Point(193, 308)
        Me.ModifiedLabel.Name = "ModifiedLabel"
        Me.ModifiedLabel.Size = New System.Drawing.Size(274, 18)
        Me.ModifiedLabel.TabIndex = 209
        Me.ModifiedLabel.Text = ""
        Me.ModifiedLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'AddedLabel
        '
        Me.AddedLabel.Location = New System.Drawing.Point(190, 290)
        Me.AddedLabel.Name = "AddedLabel"
        Me.AddedLabel.Size = New System.Drawing.Size(277, 18)
        Me.AddedLabel.TabIndex = 208
        Me.AddedLabel.Text = ""
        Me.AddedLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'RatingLabel
        '
        Me.RatingLabel.Location = New System.Drawing.Point(11, 291)
        Me.RatingLabel.Name = "RatingLabel"
        Me.RatingLabel.Size = New System.Drawing.Size(100, 18)
        Me.RatingLabel.TabIndex = 136
        Me.RatingLabel.Text = ""
        Me.RatingLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'CommentBox
        '
        Me.CommentBox.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CommentBox.Location = New System.Drawing.Point(117, 162)
        Me.CommentBox.MaxLength = 100
        Me.CommentBox.Name = "CommentBox"
        Me.CommentBox.Size = New System.Drawing.Size(350, 20)
        Me.CommentBox.TabIndex = 50
        '
        '_titleCaption
        '
        Me._titleCaption.Location = New System.Drawing.Point(11, 163)
        Me._titleCaption.Name = "_titleCaption"
        Me._titleCaption.Size = New System.Drawing.Size(100, 20)
        Me._titleCaption.TabIndex = 120
        Me._titleCaption.Text = ""
        Me._titleCaption.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ArtistTextBox
        '
        Me.ArtistTextBox.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ArtistTextBox.Location = New System.Drawing.Point(117, 6)
        Me.ArtistTextBox.MaxLength = 200
        Me.ArtistTextBox.Name = "ArtistTextBox"
        Me.ArtistTextBox.Size = New System.Drawing.Size(350, 20)
        Me.ArtistTextBox.TabIndex = 10
        '
        '_artistCaption
        '
        Me._artistCaption.Location = New System.Drawing.Point(294, 267)
        Me._artistCaption.Name = "_artistCaption"
        Me._artistCaption.Size = New System.Drawing.Size(100, 21)
        Me._artistCaption.TabIndex = 118
        Me._artistCaption.Text = ""
        Me._artistCaption.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'PublisherBox
        '
        Me.PublisherBox.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PublisherBox.Location = New System.Drawing.Point(117, 189)
        Me.PublisherBox.MaxLength = 150
        Me.PublisherBox.Name = "PublisherBox"
        Me.PublisherBox.Size = New System.Drawing.Size(350, 20)
        Me.PublisherBox.TabIndex = 60
        '
        '_trackCaption
        '
        Me._trackCaption.Location = New System.Drawing.Point(11, 4)
        Me._trackCaption.Name = "_trackCaption"
        Me._trackCaption.Size = New System.Drawing.Size(100, 23)
        Me._trackCaption.TabIndex = 0
        Me._trackCaption.Text = ""
        Me._trackCaption.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'YearTextBox
        '
        Me.YearTextBox.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.YearTextBox.Location = New System.Drawing.Point(400, 241)
        Me.YearTextBox.MaxLength = 4
        Me.YearTextBox.Name = "YearTextBox"
        Me.YearTextBox.Size = New System.Drawing.Size(67, 20)
        Me.YearTextBox.TabIndex = 90
        '
        '_albumCaption
        '
        Me._albumCaption.Location = New System.Drawing.Point(11, 239)
        Me._albumCaption.Name = "_albumCaption"
        Me._albumCaption.Size = New System.Drawing.Size(100, 21)
        Me._albumCaption.TabIndex = 116
        Me._albumCaption.Text = ""
        Me._albumCaption.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        '_playLimitLabel
        '
        Me._playLimitLabel.Location = New System.Drawing.Point(11, 189)
        Me._playLimitLabel.Name = "_playLimitLabel"
        Me._playLimitLabel.Size = New System.Drawing.Size(100, 20)
        Me._playLimitLabel.TabIndex = 107
        Me._playLimitLabel.Text = ""
        Me._playLimitLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'YearLabel
        '
        Me.YearLabel.Location = New System.Drawing.Point(294, 241)
        Me.YearLabel.Name = "YearLabel"
        Me.YearLabel.Size = New System.Drawing.Size(100, 21)
        Me.YearLabel.TabIndex = 103
        Me.YearLabel.Text = ""
        Me.YearLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'BpmTextBox
        '
        Me.BpmTextBox.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.BpmTextBox.Location = New System.Drawing.Point(400, 267)
        Me.BpmTextBox.MaxLength = 3
        Me.BpmTextBox.Name = "BpmTextBox"
        Me.BpmTextBox.Size = New System.Drawing.Size(67, 20)
        Me.BpmTextBox.TabIndex = 100
        '
        'TrackNumberTextBox
        '
        Me.TrackNumberTextBox.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TrackNumberTextBox.Location = New System.Drawing.Point(117, 241)
        Me.TrackNumberTextBox.MaxLength = 3
        Me.TrackNumberTextBox.Name = "TrackNumberTextBox"
        Me.TrackNumberTextBox.Size = New System.Drawing.Size(67, 20)
        Me.TrackNumberTextBox.TabIndex = 120
        '
        '_pathLabel
        '
        Me._pathLabel.Location = New System.Drawing.Point(11, 265)
        Me._pathLabel.Name = "_pathLabel"
        Me._pathLabel.Size = New System.Drawing.Size(100, 21)
        Me._pathLabel.TabIndex = 105
        Me._pathLabel.Text = ""
        Me._pathLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'AlbumBox
        '
        Me.AlbumBox.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.AlbumBox.Location = New System.Drawing.Point(117, 215)
        Me.AlbumBox.MaxLength = 100
        Me.AlbumBox.Name = "AlbumBox"
        Me.AlbumBox.Size = New System.Drawing.Size(350, 20)
        Me.AlbumBox.TabIndex = 70
        '
        'RatingBox
        '
        Me.RatingBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.RatingBox.FormattingEnabled = True
        Me.RatingBox.Items.AddRange(New Object() {"", "", "", "", "", "", "", "", "", ""})
        Me.RatingBox.Location = New System.Drawing.Point(117, 291)
        Me.RatingBox.Name = "RatingBox"
        Me.RatingBox.Size = New System.Drawing.Size(67, 21)
        Me.RatingBox.TabIndex = 137
        '
        '_categoryLabel
        '
        Me._categoryLabel.Location = New System.Drawing.Point(11, 107)
        Me._categoryLabel.Name = "_categoryLabel"
        Me._categoryLabel.Size = New System.Drawing.Size(100, 23)
        Me._categoryLabel.TabIndex = 101
        Me._categoryLabel.Text = ""
        Me._categoryLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        '_genreLabel
        '
        Me._genreLabel.Location = New System.Drawing.Point(11, 56)
        Me._genreLabel.Name = "_genreLabel"
        Me._genreLabel.Size = New System.Drawing.Size(100, 23)
        Me._genreLabel.TabIndex = 3
        Me._genreLabel.Text = ""
        Me._genreLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ArtistBox
        '
        Me.ArtistBox.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ArtistBox.Location = New System.Drawing.Point(117, 110)
        Me.ArtistBox.MaxLength = 100
        Me.ArtistBox.Name = "ArtistBox"
        Me.ArtistBox.Size = New System.Drawing.Size(350, 20)
        Me.ArtistBox.TabIndex = 40
        '
        '_subcategoryLabel
        '
        Me._subcategoryLabel.Location = New System.Drawing.Point(11, 82)
        Me._subcategoryLabel.Name = "_subcategoryLabel"
        Me._subcategoryLabel.Size = New System.Drawing.Size(100, 23)
        Me._subcategoryLabel.TabIndex = 13
        Me._subcategoryLabel.Text = ""
        Me._subcategoryLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        '_discCaption
        '
        Me._discCaption.Location = New System.Drawing.Point(11, 215)
        Me._discCaption.Name = "_discCaption"
        Me._discCaption.Size = New System.Drawing.Size(100, 20)
        Me._discCaption.TabIndex = 114
        Me._discCaption.Text = ""
        Me._discCaption.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TitleTextBox
        '
        Me.TitleTextBox.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TitleTextBox.Location = New System.Drawing.Point(117, 58)
        Me.TitleTextBox.MaxLength = 200
        Me.TitleTextBox.Name = "TitleTextBox"
        Me.TitleTextBox.Size = New System.Drawing.Size(350, 20)
        Me.TitleTextBox.TabIndex = 20
        '
        'DiscTextBox
        '
        Me.DiscTextBox.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.DiscTextBox.Location = New System.Drawing.Point(117, 267)
        Me.DiscTextBox.MaxLength = 3
        Me.DiscTextBox.Name = "DiscTextBox"
        Me.DiscTextBox.Size = New System.Drawing.Size(67, 20)
        Me.DiscTextBox.TabIndex = 110
        '
        'AlbumTextBox
        '
        Me.AlbumTextBox.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.AlbumTextBox.Location = New System.Drawing.Point(117, 84)
        Me.AlbumTextBox.MaxLength = 100
        Me.AlbumTextBox.Name = "AlbumTextBox"
        Me.AlbumTextBox.Size = New System.Drawing.Size(350, 20)
        Me.AlbumTextBox.TabIndex = 30
        '
        '_labelsTab
        '
        Me._labelsTab.Controls.Add(Me.RemoveButton)
        Me._labelsTab.Controls.Add(Me.AddButton)
        Me._labelsTab.Controls.Add(Me._artGroup)
        Me._labelsTab.Controls.Add(Me._generalGroup)
        Me._labelsTab.Location = New System.Drawing.Point(4, 22)
        Me._labelsTab.Name = "_labelsTab"
        Me._labelsTab.Padding = New System.Windows.Forms.Padding(3)
        Me._labelsTab.Size = New System.Drawing.Size(568, 330)
        Me._labelsTab.TabIndex = 3
        Me._labelsTab.Text = ""
        Me._labelsTab.UseVisualStyleBackColor = True
        '
        'RemoveButton
        '
        Me.RemoveButton.Image = CType(ImageResources.Bitmap32, System.Drawing.Image)
        Me.RemoveButton.Location = New System.Drawing.Point(262, 163)
        Me.RemoveButton.Name = "RemoveButton"
        Me.RemoveButton.Size = New System.Drawing.Size(33, 120)
        Me.RemoveButton.TabIndex = 4
        Me.RemoveButton.UseVisualStyleBackColor = True
        '
        'AddButton
        '
        Me.AddButton.Image = CType(ImageResources.Bitmap01, System.Drawing.Image)
        Me.AddButton.Location = New System.Drawing.Point(262, 37)
        Me.AddButton.Name = "AddButton"
        Me.AddButton.Size = New System.Drawing.Size(33, 120)
        Me.AddButton.TabIndex = 3
        Me.AddButton.UseVisualStyleBackColor = True
        '
        '_artGroup
        '
        Me._artGroup.Controls.Add(Me.ActiveSweepersListBox)
        Me._artGroup.Location = New System.Drawing.Point(301, 6)
        Me._artGroup.Name = "_artGroup"
        Me._artGroup.Size = New System.Drawing.Size(261, 310)
        Me._artGroup.TabIndex = 2
        Me._artGroup.TabStop = False
        Me._artGroup.Text = ""
        '
        'ActiveSweepersListBox
        '
        Me.ActiveSweepersListBox.FormattingEnabled = True
        Me.ActiveSweepersListBox.Location = New System.Drawing.Point(6, 20)
        Me.ActiveSweepersListBox.Name = "ActiveSweepersListBox"
        Me.ActiveSweepersListBox.SelectionMode = System.Windows.Forms.SelectionMode.MultiExtended
        Me.ActiveSweepersListBox.Size = New System.Drawing.Size(249, 277)
        Me.ActiveSweepersListBox.TabIndex = 1
        '
        '_generalGroup
        '
        Me._generalGroup.Controls.Add(Me.SweepersListBox)
        Me._generalGroup.Controls.Add(Me.SweepersComboBox)
        Me._generalGroup.Location = New System.Drawing.Point(6, 6)
        Me._generalGroup.Name = "_generalGroup"
        Me._generalGroup.Size = New System.Drawing.Size(250, 310)
        Me._generalGroup.TabIndex = 0
        Me._generalGroup.TabStop = False
        Me._generalGroup.Text = ""
        '
        'SweepersListBox
        '
        Me.SweepersListBox.FormattingEnabled = True
        Me.SweepersListBox.Location = New System.Drawing.Point(6, 46)
        Me.SweepersListBox.Name = "SweepersListBox"
        Me.SweepersListBox.SelectionMode = System.Windows.Forms.SelectionMode.MultiExtended
        Me.SweepersListBox.Size = New System.Drawing.Size(238, 251)
        Me.SweepersListBox.TabIndex = 1
        '
        'SweepersComboBox
        '
        Me.SweepersComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.SweepersComboBox.FormattingEnabled = True
        Me.SweepersComboBox.Location = New System.Drawing.Point(6, 19)
        Me.SweepersComboBox.Name = "SweepersComboBox"
        Me.SweepersComboBox.Size = New System.Drawing.Size(238, 21)
        Me.SweepersComboBox.TabIndex = 0
        '
        '_detailsTab
        '
        Me._detailsTab.Controls.Add(Me.CommentsBox)
        Me._detailsTab.Controls.Add(Me.CommentsToolStrip)
        Me._detailsTab.Location = New System.Drawing.Point(4, 22)
        Me._detailsTab.Name = "_detailsTab"
        Me._detailsTab.Size = New System.Drawing.Size(568, 330)
        Me._detailsTab.TabIndex = 1
        Me._detailsTab.Text = ""
        Me._detailsTab.UseVisualStyleBackColor = True
        '
        'CommentsBox
        '
        Me.CommentsBox.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CommentsBox.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CommentsBox.Location = New System.Drawing.Point(0, 25)
        Me.CommentsBox.Name = "CommentsBox"
        Me.CommentsBox.Size = New System.Drawing.Size(568, 305)
        Me.CommentsBox.TabIndex = 0
        Me.CommentsBox.Text = ""
        '
        'CommentsToolStrip
        '
        Me.CommentsToolStrip.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.CommentsToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CopyToolStripButton, Me.CutToolStripButton, Me.PasteButton})
        Me.CommentsToolStrip.Location = New System.Drawing.Point(0, 0)
        Me.CommentsToolStrip.Name = "CommentsToolStrip"
        Me.CommentsToolStrip.Size = New System.Drawing.Size(568, 25)
        Me.CommentsToolStrip.TabIndex = 1
        Me.CommentsToolStrip.Text = ""
        '
        'CopyToolStripButton
        '
        Me.CopyToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.CopyToolStripButton.Image = CType(resources.GetObject("CopyToolStripButton.Image"), System.Drawing.Image)
        Me.CopyToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.CopyToolStripButton.Name = "CopyToolStripButton"
        Me.CopyToolStripButton.Size = New System.Drawing.Size(23, 22)
        Me.CopyToolStripButton.Text = ""
        '
        'CutToolStripButton
        '
        Me.CutToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.CutToolStripButton.Image = CType(resources.GetObject("CutToolStripButton.Image"), System.Drawing.Image)
        Me.CutToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.CutToolStripButton.Name = "CutToolStripButton"
        Me.CutToolStripButton.Size = New System.Drawing.Size(23, 22)
        Me.CutToolStripButton.Text = ""
        '
        'PasteButton
        '
        Me.PasteButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.PasteButton.Image = CType(resources.GetObject("PasteButton.Image"), System.Drawing.Image)
        Me.PasteButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.PasteButton.Name = "PasteButton"
        Me.PasteButton.Size = New System.Drawing.Size(23, 22)
        Me.PasteButton.Text = ""
        '
        '_sweepersTab
        '
        Me._sweepersTab.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._sweepersTab.Controls.Add(Me.InternetAlbumArtButton)
        Me._sweepersTab.Controls.Add(Me.AlbumArtTextBox)
        Me._sweepersTab.Controls.Add(Me.AlbumArtPictureBox)
        Me._sweepersTab.Location = New System.Drawing.Point(4, 22)
        Me._sweepersTab.Name = "_sweepersTab"
        Me._sweepersTab.Padding = New System.Windows.Forms.Padding(3)
        Me._sweepersTab.Size = New System.Drawing.Size(568, 330)
        Me._sweepersTab.TabIndex = 4
        Me._sweepersTab.Text = ""
        Me._sweepersTab.UseVisualStyleBackColor = True
        '
        'InternetAlbumArtButton
        '
        Me.InternetAlbumArtButton.AccessibleDescription = ""
        Me.InternetAlbumArtButton.AccessibleName = ""
        Me.InternetAlbumArtButton.Image = CType(ImageResources.Bitmap18, System.Drawing.Image)
        Me.InternetAlbumArtButton.Location = New System.Drawing.Point(537, 293)
        Me.InternetAlbumArtButton.Name = "InternetAlbumArtButton"
        Me.InternetAlbumArtButton.Size = New System.Drawing.Size(23, 23)
        Me.InternetAlbumArtButton.TabIndex = 2
        Me.ToolTips.SetToolTip(Me.InternetAlbumArtButton, "")
        Me.InternetAlbumArtButton.UseVisualStyleBackColor = True
        '
        'AlbumArtTextBox
        '
        Me.AlbumArtTextBox.BackColor = System.Drawing.SystemColors.Window
        Me.AlbumArtTextBox.Location = New System.Drawing.Point(6, 295)
        Me.AlbumArtTextBox.Name = "AlbumArtTextBox"
        Me.AlbumArtTextBox.ReadOnly = True
        Me.AlbumArtTextBox.Size = New System.Drawing.Size(525, 20)
        Me.AlbumArtTextBox.TabIndex = 1
        Me.ToolTips.SetToolTip(Me.AlbumArtTextBox, "")
        '
        'AlbumArtPictureBox
        '
        Me.AlbumArtPictureBox.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.AlbumArtPictureBox.Location = New System.Drawing.Point(149, 12)
        Me.AlbumArtPictureBox.Name = "AlbumArtPictureBox"
        Me.AlbumArtPictureBox.Size = New System.Drawing.Size(270, 270)
        Me.AlbumArtPictureBox.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.AlbumArtPictureBox.TabIndex = 0
        Me.AlbumArtPictureBox.TabStop = False
        Me.ToolTips.SetToolTip(Me.AlbumArtPictureBox, "")
        '
        'OthersTabPage
        '
        Me.OthersTabPage.Controls.Add(Me.StartEventBox)
        Me.OthersTabPage.Controls.Add(Me.EndEventBox)
        Me.OthersTabPage.Controls.Add(Me.EndEventLabel)
        Me.OthersTabPage.Controls.Add(Me.StartEventLabel)
        Me.OthersTabPage.Controls.Add(Me.MixTypeLabel)
        Me.OthersTabPage.Controls.Add(Me.MixTypeBox)
        Me.OthersTabPage.Controls.Add(Me.Url1Label)
        Me.OthersTabPage.Controls.Add(Me.Url2Box)
        Me.OthersTabPage.Controls.Add(Me.Url2Label)
        Me.OthersTabPage.Controls.Add(Me.Url1Box)
        Me.OthersTabPage.Controls.Add(Me.StartTypeLabel)
        Me.OthersTabPage.Controls.Add(Me.IsrcLabel)
        Me.OthersTabPage.Controls.Add(Me.IsrcTextBox)
        Me.OthersTabPage.Controls.Add(Me.BuyLinkTextBox)
        Me.OthersTabPage.Controls.Add(Me.StartTypeBox)
        Me.OthersTabPage.Controls.Add(Me.EndTypeBox)
        Me.OthersTabPage.Controls.Add(Me.EndTypeLabel)
        Me.OthersTabPage.Controls.Add(Me.BuyLinkLabel)
        Me.OthersTabPage.Controls.Add(Me.MoodsButton)
        Me.OthersTabPage.Controls.Add(Me.StartTypesButton)
        Me.OthersTabPage.Controls.Add(Me.LanguagesButton)
        Me.OthersTabPage.Controls.Add(Me.GendersButton)
        Me.OthersTabPage.Controls.Add(Me.MoodComboBox)
        Me.OthersTabPage.Controls.Add(Me.GenderComboBox)
        Me.OthersTabPage.Controls.Add(Me.LanguageComboBox)
        Me.OthersTabPage.Controls.Add(Me.MoodLabel)
        Me.OthersTabPage.Controls.Add(Me.GenderLabel)
        Me.OthersTabPage.Controls.Add(Me.TrackLanguageLabel)
        Me.OthersTabPage.Location = New System.Drawing.Point(4, 22)
        Me.OthersTabPage.Name = "OthersTabPage"
        Me.OthersTabPage.Padding = New System.Windows.Forms.Padding(3)
        Me.OthersTabPage.Size = New System.Drawing.Size(568, 330)
        Me.OthersTabPage.TabIndex = 5
        Me.OthersTabPage.Text = ""
        Me.OthersTabPage.UseVisualStyleBackColor = True
        '
        'StartEventBox
        '
        Me.StartEventBox.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.StartEventBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.StartEventBox.FormattingEnabled = True
        Me.StartEventBox.Location = New System.Drawing.Point(117, 271)
        Me.StartEventBox.Name = "StartEventBox"
        Me.StartEventBox.Size = New System.Drawing.Size(350, 21)
        Me.StartEventBox.TabIndex = 217
        '
        'EndEventBox
        '
        Me.EndEventBox.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.EndEventBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.EndEventBox.FormattingEnabled = True
        Me.EndEventBox.Location = New System.Drawing.Point(117, 298)
        Me.EndEventBox.Name = "EndEventBox"
        Me.EndEventBox.Size = New System.Drawing.Size(350, 21)
        Me.EndEventBox.TabIndex = 216
        '
        'StartEventLabel
        '
        Me.StartEventLabel.Location = New System.Drawing.Point(11, 271)
        Me.StartEventLabel.Name = "StartEventLabel"
        Me.StartEventLabel.Size = New System.Drawing.Size(100, 18)
        Me.StartEventLabel.TabIndex = 214
        Me.StartEventLabel.Text = ""
        Me.StartEventLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'EndEventLabel
        '
        Me.EndEventLabel.Location = New System.Drawing.Point(11, 298)
        Me.EndEventLabel.Name = "EndEventLabel"
        Me.EndEventLabel.Size = New System.Drawing.Size(100, 18)
        Me.EndEventLabel.TabIndex = 215
        Me.EndEventLabel.Text = ""
        Me.EndEventLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'StartTypeLabel
        '
        Me.StartTypeLabel.Location = New System.Drawing.Point(11, 86)
        Me.StartTypeLabel.Name = "StartTypeLabel"
        Me.StartTypeLabel.Size = New System.Drawing.Size(100, 18)
        Me.StartTypeLabel.TabIndex = 143
        Me.StartTypeLabel.Text = ""
        Me.StartTypeLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'EndTypeLabel
        '
        Me.EndTypeLabel.Location = New System.Drawing.Point(11, 113)
        Me.EndTypeLabel.Name = "EndTypeLabel"
        Me.EndTypeLabel.Size = New System.Drawing.Size(100, 18)
        Me.EndTypeLabel.TabIndex = 145
        Me.EndTypeLabel.Text = ""
        Me.EndTypeLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'StartTypeBox
        '
        Me.StartTypeBox.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.StartTypeBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.StartTypeBox.FormattingEnabled = True
        Me.StartTypeBox.Items.AddRange(New Object() {"", "", "", "", ""})
        Me.StartTypeBox.Location = New System.Drawing.Point(117, 86)
        Me.StartTypeBox.Name = "StartTypeBox"
        Me.StartTypeBox.Size = New System.Drawing.Size(350, 21)
        Me.StartTypeBox.TabIndex = 144
        '
        'MoodsButton
        '
        Me.MoodsButton.Image = CType(ImageResources.Bitmap25, System.Drawing.Image)
        Me.MoodsButton.Location = New System.Drawing.Point(470, 3)
        Me.MoodsButton.Margin = New System.Windows.Forms.Padding(0)
        Me.MoodsButton.Name = "MoodsButton"
        Me.MoodsButton.Size = New System.Drawing.Size(23, 23)
        Me.MoodsButton.TabIndex = 204
        Me.MoodsButton.UseVisualStyleBackColor = True
        Me.MoodsButton.Visible = False
        '
        'EndTypeBox
        '
        Me.EndTypeBox.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.EndTypeBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.EndTypeBox.FormattingEnabled = True
        Me.EndTypeBox.Items.AddRange(New Object() {"", "", "", "", ""})
        Me.EndTypeBox.Location = New System.Drawing.Point(117, 113)
        Me.EndTypeBox.Name = "EndTypeBox"
        Me.EndTypeBox.Size = New System.Drawing.Size(350, 21)
        Me.EndTypeBox.TabIndex = 146
        '
        'Url2Box
        '
        Me.Url2Box.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Url2Box.Location = New System.Drawing.Point(117, 245)
        Me.Url2Box.MaxLength = 200
        Me.Url2Box.Name = "Url2Box"
        Me.Url2Box.Size = New System.Drawing.Size(350, 20)
        Me.Url2Box.TabIndex = 213
        '
        'Url2Label
        '
        Me.Url2Label.Location = New System.Drawing.Point(11, 244)
        Me.Url2Label.Name = "Url2Label"
        Me.Url2Label.Size = New System.Drawing.Size(100, 18)
        Me.Url2Label.TabIndex = 212
        Me.Url2Label.Text = ""
        Me.Url2Label.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Url1Box
        '
        Me.Url1Box.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Url1Box.Location = New System.Drawing.Point(117, 219)
        Me.Url1Box.MaxLength = 200
        Me.Url1Box.Name = "Url1Box"
        Me.Url1Box.Size = New System.Drawing.Size(350, 20)
        Me.Url1Box.TabIndex = 211
        '
        'Url1Label
        '
        Me.Url1Label.Location = New System.Drawing.Point(11, 218)
        Me.Url1Label.Name = "Url1Label"
        Me.Url1Label.Size = New System.Drawing.Size(100, 18)
        Me.Url1Label.TabIndex = 210
        Me.Url1Label.Text = ""
        Me.Url1Label.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'MixTypeBox
        '
        Me.MixTypeBox.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.MixTypeBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.MixTypeBox.FormattingEnabled = True
        Me.MixTypeBox.Items.AddRange(New Object() {"", ""})
        Me.MixTypeBox.Location = New System.Drawing.Point(117, 140)
        Me.MixTypeBox.Name = "MixTypeBox"
        Me.MixTypeBox.Size = New System.Drawing.Size(350, 21)
        Me.MixTypeBox.TabIndex = 209
        '
        'MixTypeLabel
        '
        Me.MixTypeLabel.Location = New System.Drawing.Point(11, 140)
        Me.MixTypeLabel.Name = "MixTypeLabel"
        Me.MixTypeLabel.Size = New System.Drawing.Size(100, 18)
        Me.MixTypeLabel.TabIndex = 208
        Me.MixTypeLabel.Text = ""
        Me.MixTypeLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'IsrcLabel
        '
        Me.IsrcLabel.Location = New System.Drawing.Point(11, 165)
        Me.IsrcLabel.Name = "IsrcLabel"
        Me.IsrcLabel.Size = New System.Drawing.Size(103, 20)
        Me.IsrcLabel.TabIndex = 142
        Me.IsrcLabel.Text = ""
        Me.IsrcLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'IsrcTextBox
        '
        Me.IsrcTextBox.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.IsrcTextBox.Location = New System.Drawing.Point(117, 167)
        Me.IsrcTextBox.MaxLength = 250
        Me.IsrcTextBox.Name = "IsrcTextBox"
        Me.IsrcTextBox.Size = New System.Drawing.Size(350, 20)
        Me.IsrcTextBox.TabIndex = 141
        '
        'BuyLinkTextBox
        '
        Me.BuyLinkTextBox.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.BuyLinkTextBox.Location = New System.Drawing.Point(117, 193)
        Me.BuyLinkTextBox.MaxLength = 200
        Me.BuyLinkTextBox.Name = "BuyLinkTextBox"
        Me.BuyLinkTextBox.Size = New System.Drawing.Size(350, 20)
        Me.BuyLinkTextBox.TabIndex = 140
        '
        'BuyLinkLabel
        '
        Me.BuyLinkLabel.Location = New System.Drawing.Point(11, 192)
        Me.BuyLinkLabel.Name = "BuyLinkLabel"
        Me.BuyLinkLabel.Size = New System.Drawing.Size(100, 18)
        Me.BuyLinkLabel.TabIndex = 139
        Me.BuyLinkLabel.Text = ""
        Me.BuyLinkLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'StartTypesButton
        '
        Me.StartTypesButton.Image = CType(ImageResources.Bitmap25, System.Drawing.Image)
        Me.StartTypesButton.Location = New System.Drawing.Point(470, 86)
        Me.StartTypesButton.Margin = New System.Windows.Forms.Padding(0)
        Me.StartTypesButton.Name = "StartTypesButton"
        Me.StartTypesButton.Size = New System.Drawing.Size(23, 21)
        Me.StartTypesButton.TabIndex = 207
        Me.StartTypesButton.UseVisualStyleBackColor = True
        Me.StartTypesButton.Visible = False
        '
        'LanguagesButton
        '
        Me.LanguagesButton.Image = CType(ImageResources.Bitmap25, System.Drawing.Image)
        Me.LanguagesButton.Location = New System.Drawing.Point(470, 57)
        Me.LanguagesButton.Margin = New System.Windows.Forms.Padding(0)
        Me.LanguagesButton.Name = "LanguagesButton"
        Me.LanguagesButton.Size = New System.Drawing.Size(23, 23)
        Me.LanguagesButton.TabIndex = 206
        Me.LanguagesButton.UseVisualStyleBackColor = True
        Me.LanguagesButton.Visible = False
        '
        'GendersButton
        '
        Me.GendersButton.Image = CType(ImageResources.Bitmap25, System.Drawing.Image)
        Me.GendersButton.Location = New System.Drawing.Point(470, 30)
        Me.GendersButton.Margin = New System.Windows.Forms.Padding(0)
        Me.GendersButton.Name = "GendersButton"
        Me.GendersButton.Size = New System.Drawing.Size(23, 23)
        Me.GendersButton.TabIndex = 205
        Me.GendersButton.UseVisualStyleBackColor = True
        Me.GendersButton.Visible = False
        '
        'MoodComboBox
        '
        Me.MoodComboBox.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.MoodComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.MoodComboBox.FormattingEnabled = True
        Me.MoodComboBox.Items.AddRange(New Object() {"", "", "", "", "", "", "", "", "", "",
            "", "", "", "", "", "", "", "", "", "",
            "", "", "", "", "", "", "", "", "", "",
            "", "", "", "", "", "", "", "", "", "",
            "", "", "", "", "", "", "", "", "", "",
            "", "", "", "", "", "", "", "", "", "",
            "", "", "", "", "", "", "", "", "", "",
            "", "", "", "", "", "", "", "", "", "",
            "", "", "", "", "", "", "", "", "", "",
            "", "", "", "", "", "", "", "", "", "",
            "", "", "", "", "", "", "", "", "", "",
            "", "", "", "", "", "", "", "", "", "",
            "", "", "", ""})
        Me.MoodComboBox.Location = New System.Drawing.Point(117, 5)
        Me.MoodComboBox.Name = "MoodComboBox"
        Me.MoodComboBox.Size = New System.Drawing.Size(350, 21)
        Me.MoodComboBox.TabIndex = 138
        '
        'GenderComboBox
        '
        Me.GenderComboBox.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.GenderComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.GenderComboBox.FormattingEnabled = True
        Me.GenderComboBox.Items.AddRange(New Object() {"", "", "", ""})
        Me.GenderComboBox.Location = New System.Drawing.Point(117, 32)
        Me.GenderComboBox.Name = "GenderComboBox"
        Me.GenderComboBox.Size = New System.Drawing.Size(350, 21)
        Me.GenderComboBox.TabIndex = 137
        '
        'LanguageComboBox
        '
        Me.LanguageComboBox.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.LanguageComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.LanguageComboBox.FormattingEnabled = True
        Me.LanguageComboBox.Items.AddRange(New Object() {"", "", "", "", "", "", "", "", "", "",
            "", "", "", "", "", "", "", "", "", "",
            "", "", "", "", "", "", "", "", "", "",
            "", "", "", "", "", "", "", "", "", "",
            "", "", "", "", "", "", "", "", "", "",
            "", "", "", "", "", "", "", "", "", "",
            "", "", "", "", "", "", "", "", "", "",
            "", "", "", "", "", "", "", "", "", "",
            "", "", "", "", "", "", "", "", "", "",
            "", "", "", "", "", "", "", "", "", "",
            "", "", "", "", "", "", "", "", "", "",
            "", "", "", "", "", "", "", "", "", "",
            "", "", "", "", "", "", "", "", "", "",
            "", "", "", "", "", "", "", "", "", "",
            "", "", "", "", "", "", "", "", "", "",
            "", "", "", "", "", "", "", "", "", "",
            "", "", "", "", "", "", "", "", "", "",
            "", "", "", "", "", "", "", "", "", "",
            "", "", "", "", ""})
        Me.LanguageComboBox.Location = New System.Drawing.Point(117, 59)
        Me.LanguageComboBox.Name = "LanguageComboBox"
        Me.LanguageComboBox.Size = New System.Drawing.Size(350, 21)
        Me.LanguageComboBox.TabIndex = 136
        '
        'MoodLabel
        '
        Me.MoodLabel.Location = New System.Drawing.Point(11, 5)
        Me.MoodLabel.Name = "MoodLabel"
        Me.MoodLabel.Size = New System.Drawing.Size(100, 18)
        Me.MoodLabel.TabIndex = 121
        Me.MoodLabel.Text = ""
        Me.MoodLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'GenderLabel
        '
        Me.GenderLabel.Location = New System.Drawing.Point(11, 32)
        Me.GenderLabel.Name = "GenderLabel"
        Me.GenderLabel.Size = New System.Drawing.Size(100, 18)
        Me.GenderLabel.TabIndex = 122
        Me.GenderLabel.Text = ""
        Me.GenderLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TrackLanguageLabel
        '
        Me.TrackLanguageLabel.Location = New System.Drawing.Point(14, 59)
        Me.TrackLanguageLabel.Name = "TrackLanguageLabel"
        Me.TrackLanguageLabel.Size = New System.Drawing.Size(100, 18)
        Me.TrackLanguageLabel.TabIndex = 124
        Me.TrackLanguageLabel.Text = ""
        Me.TrackLanguageLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'CancelButton
        '
        Me.CancelButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CancelButton.BackColor = System.Drawing.SystemColors.Control
        Me.CancelButton.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.CancelButton.Location = New System.Drawing.Point(487, 432)
        Me.CancelButton.Margin = New System.Windows.Forms.Padding(1)
        Me.CancelButton.Name = "CancelButton"
        Me.CancelButton.Size = New System.Drawing.Size(100, 30)
        Me.CancelButton.TabIndex = 60
        Me.CancelButton.Text = ""
        Me.ToolTips.SetToolTip(Me.CancelButton, "")
        Me.CancelButton.UseVisualStyleBackColor = True
        '
        'SaveButton
        '
        Me.SaveButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SaveButton.BackColor = System.Drawing.SystemColors.Control
        Me.SaveButton.Location = New System.Drawing.Point(385, 432)
        Me.SaveButton.Margin = New System.Windows.Forms.Padding(1)
        Me.SaveButton.Name = "SaveButton"
        Me.SaveButton.Size = New System.Drawing.Size(100, 30)
        Me.SaveButton.TabIndex = 50
        Me.SaveButton.Text = ""
        Me.ToolTips.SetToolTip(Me.SaveButton, "")
        Me.SaveButton.UseVisualStyleBackColor = True
        '
        'CueButton
        '
        Me.CueButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.CueButton.BackColor = System.Drawing.SystemColors.Control
        Me.CueButton.Enabled = False
        Me.CueButton.Location = New System.Drawing.Point(12, 432)
        Me.CueButton.Margin = New System.Windows.Forms.Padding(1)
        Me.CueButton.Name = "CueButton"
        Me.CueButton.Size = New System.Drawing.Size(110, 30)
        Me.CueButton.TabIndex = 40
        Me.CueButton.Text = ""
        Me.ToolTips.SetToolTip(Me.CueButton, "")
        Me.CueButton.UseVisualStyleBackColor = True
        '
        '_openFileDialog
        '
        Me._openFileDialog.Title = ""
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
        Me.BrowseButton.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.BrowseButton.ForeColor = System.Drawing.Color.FromArgb(CType(CType(186, Byte), Integer), CType(CType(197, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.BrowseButton.HoverColor1 = System.Drawing.Color.Gray
        Me.BrowseButton.HoverColor2 = System.Drawing.Color.Black
        Me.BrowseButton.HoverForeColor = System.Drawing.Color.White
        Me.BrowseButton.Image = CType(ImageResources.Bitmap52, System.Drawing.Image)
        Me.BrowseButton.ImageAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.BrowseButton.Location = New System.Drawing.Point(554, -1)
        Me.BrowseButton.Margin = New System.Windows.Forms.Padding(0)
        Me.BrowseButton.Name = "BrowseButton"
        Me.BrowseButton.SelectedColor1 = System.Drawing.Color.Blue
        Me.BrowseButton.SelectedColor2 = System.Drawing.Color.Blue
        Me.BrowseButton.SelectedHoverColor1 = System.Drawing.Color.Blue
        Me.BrowseButton.SelectedHoverColor2 = System.Drawing.Color.Blue
        Me.BrowseButton.Size = New System.Drawing.Size(45, 60)
        Me.BrowseButton.TabIndex = 30
        Me.ToolTips.SetToolTip(Me.BrowseButton, "")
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
        Me.PlayButton.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.PlayButton.ForeColor = System.Drawing.Color.FromArgb(CType(CType(186, Byte), Integer), CType(CType(197, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.PlayButton.HoverColor1 = System.Drawing.Color.Gray
        Me.PlayButton.HoverColor2 = System.Drawing.Color.Black
        Me.PlayButton.HoverForeColor = System.Drawing.Color.White
        Me.PlayButton.Image = CType(ImageResources.Bitmap58, System.Drawing.Image)
        Me.PlayButton.ImageAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.PlayButton.Location = New System.Drawing.Point(-1, -1)
        Me.PlayButton.Margin = New System.Windows.Forms.Padding(0)
        Me.PlayButton.Name = "PlayButton"
        Me.PlayButton.SelectedColor1 = System.Drawing.Color.Blue
        Me.PlayButton.SelectedColor2 = System.Drawing.Color.Blue
        Me.PlayButton.SelectedHoverColor1 = System.Drawing.Color.Blue
        Me.PlayButton.SelectedHoverColor2 = System.Drawing.Color.Blue
        Me.PlayButton.Size = New System.Drawing.Size(45, 60)
        Me.PlayButton.TabIndex = 10
        Me.ToolTips.SetToolTip(Me.PlayButton, "")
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
        Me.StopButton.Image = CType(ImageResources.Bitmap59, System.Drawing.Image)
        Me.StopButton.ImageAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.StopButton.Location = New System.Drawing.Point(87, -1)
        Me.StopButton.Margin = New System.Windows.Forms.Padding(0)
        Me.StopButton.Name = "StopButton"
        Me.StopButton.SelectedColor1 = System.Drawing.Color.Blue
        Me.StopButton.SelectedColor2 = System.Drawing.Color.Blue
        Me.StopButton.SelectedHoverColor1 = System.Drawing.Color.Blue
        Me.StopButton.SelectedHoverColor2 = System.Drawing.Color.Blue
        Me.StopButton.Size = New System.Drawing.Size(45, 60)
        Me.StopButton.TabIndex = 20
        Me.ToolTips.SetToolTip(Me.StopButton, "")
        Me.StopButton.ToolTipActive = True
        Me.StopButton.ToolTipText = ""
        '
        '_gradientTitleLabel
        '
        Me._gradientTitleLabel.BackColor = System.Drawing.SystemColors.Control
        Me._gradientTitleLabel.BackColour1 = System.Drawing.Color.DimGray
        Me._gradientTitleLabel.BackColour2 = System.Drawing.Color.FromArgb(CType(CType(20, Byte), Integer), CType(CType(20, Byte), Integer), CType(CType(20, Byte), Integer))
        Me._gradientTitleLabel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._gradientTitleLabel.Controls.Add(Me._statusLabel)
        Me._gradientTitleLabel.Controls.Add(Me._playingLabel)
        Me._gradientTitleLabel.Controls.Add(Me._artistLabel)
        Me._gradientTitleLabel.Controls.Add(Me.BrowseButton)
        Me._gradientTitleLabel.Controls.Add(Me.PlayButton)
        Me._gradientTitleLabel.Controls.Add(Me.StopButton)
        Me._gradientTitleLabel.Dock = System.Windows.Forms.DockStyle.Top
        Me._gradientTitleLabel.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me._gradientTitleLabel.Location = New System.Drawing.Point(0, 0)
        Me._gradientTitleLabel.Name = "_gradientTitleLabel"
        Me._gradientTitleLabel.Size = New System.Drawing.Size(600, 60)
        Me._gradientTitleLabel.TabIndex = 224
        '
        '_playingLabel
        '
        Me._playingLabel.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me._playingLabel.AutoEllipsis = True
        Me._playingLabel.BackColor = System.Drawing.Color.Transparent
        Me._playingLabel.Font = New System.Drawing.Font("", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me._playingLabel.ForeColor = System.Drawing.Color.White
        Me._playingLabel.Location = New System.Drawing.Point(135, 7)
        Me._playingLabel.Name = "_playingLabel"
        Me._playingLabel.Size = New System.Drawing.Size(309, 16)
        Me._playingLabel.TabIndex = 54
        Me._playingLabel.Text = ""
        Me._playingLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me._playingLabel.UseMnemonic = False
        '
        '_artistLabel
        '
        Me._artistLabel.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me._artistLabel.AutoEllipsis = True
        Me._artistLabel.BackColor = System.Drawing.Color.Transparent
        Me._artistLabel.Font = New System.Drawing.Font("", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me._artistLabel.ForeColor = System.Drawing.Color.GreenYellow
        Me._artistLabel.Location = New System.Drawing.Point(135, 26)
        Me._artistLabel.Name = "_artistLabel"
        Me._artistLabel.Size = New System.Drawing.Size(309, 20)
        Me._artistLabel.TabIndex = 49
        Me._artistLabel.Text = ""
        Me._artistLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me._artistLabel.UseMnemonic = False
        '
        '_statusLabel
        '
        Me._statusLabel.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me._statusLabel.BackColor = System.Drawing.Color.DimGray
        Me._statusLabel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._statusLabel.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me._statusLabel.ForeColor = System.Drawing.Color.Silver
        Me._statusLabel.Location = New System.Drawing.Point(449, 3)
        Me._statusLabel.Name = "_statusLabel"
        Me._statusLabel.Size = New System.Drawing.Size(103, 23)
        Me._statusLabel.TabIndex = 48
        Me._statusLabel.Text = ""
        Me._statusLabel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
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
        Me.ForwardButton.Font = New System.Drawing.Font("", 8.25!)
        Me.ForwardButton.ForeColor = System.Drawing.Color.FromArgb(CType(CType(186, Byte), Integer), CType(CType(197, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.ForwardButton.HoverColor1 = System.Drawing.Color.Gray
        Me.ForwardButton.HoverColor2 = System.Drawing.Color.Black
        Me.ForwardButton.HoverForeColor = System.Drawing.Color.White
        Me.ForwardButton.Image = CType(ImageResources.Bitmap56, System.Drawing.Image)
        Me.ForwardButton.ImageAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ForwardButton.Location = New System.Drawing.Point(44, 0)
        Me.ForwardButton.Margin = New System.Windows.Forms.Padding(0)
        Me.ForwardButton.Name = "ForwardButton"
        Me.ForwardButton.SelectedColor1 = System.Drawing.Color.Blue
        Me.ForwardButton.SelectedColor2 = System.Drawing.Color.Blue
        Me.ForwardButton.SelectedHoverColor1 = System.Drawing.Color.Blue
        Me.ForwardButton.SelectedHoverColor2 = System.Drawing.Color.Blue
        Me.ForwardButton.Size = New System.Drawing.Size(45, 60)
        Me.ForwardButton.TabIndex = 226
        Me.ToolTips.SetToolTip(Me.ForwardButton, "")
        Me.ForwardButton.ToolTipActive = True
        Me.ForwardButton.ToolTipText = ""
        '
        'StatusLabel
        '
        Me.StatusLabel.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.StatusLabel.BackColor = System.Drawing.Color.DimGray
        Me.StatusLabel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.StatusLabel.Font = New System.Drawing.Font("", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.StatusLabel.ForeColor = System.Drawing.Color.GreenYellow
        Me.StatusLabel.Location = New System.Drawing.Point(450, 29)
        Me.StatusLabel.Name = "StatusLabel"
        Me.StatusLabel.Size = New System.Drawing.Size(103, 23)
        Me.StatusLabel.TabIndex = 225
        Me.StatusLabel.Text = ""
        Me.StatusLabel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'SaveButton2
        '
        Me.SaveButton2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.SaveButton2.BackColor = System.Drawing.SystemColors.Control
        Me.SaveButton2.Enabled = False
        Me.SaveButton2.Location = New System.Drawing.Point(124, 432)
        Me.SaveButton2.Margin = New System.Windows.Forms.Padding(1)
        Me.SaveButton2.Name = "SaveButton2"
        Me.SaveButton2.Size = New System.Drawing.Size(110, 30)
        Me.SaveButton2.TabIndex = 227
        Me.SaveButton2.Text = ""
        Me.ToolTips.SetToolTip(Me.SaveButton2, "")
        Me.SaveButton2.UseVisualStyleBackColor = True
        '
        'ReloadButton
        '
        Me.ReloadButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ReloadButton.BackColor = System.Drawing.SystemColors.Control
        Me.ReloadButton.Enabled = False
        Me.ReloadButton.Location = New System.Drawing.Point(236, 432)
        Me.ReloadButton.Margin = New System.Windows.Forms.Padding(1)
        Me.ReloadButton.Name = "ReloadButton"
        Me.ReloadButton.Size = New System.Drawing.Size(110, 30)
        Me.ReloadButton.TabIndex = 228
        Me.ReloadButton.Text = ""
        Me.ToolTips.SetToolTip(Me.ReloadButton, "")
        Me.ReloadButton.UseVisualStyleBackColor = True
        '
        'ValidationErrors
        '
        Me.ValidationErrors.ContainerControl = Me
        '
        'TagEditorForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        MyBase.CancelButton = Me.CancelButton
        Me.ClientSize = New System.Drawing.Size(600, 471)
        Me.Controls.Add(Me.ForwardButton)
        Me.Controls.Add(Me.StatusLabel)
        Me.Controls.Add(Me._gradientTitleLabel)
        Me.Controls.Add(Me.CueButton)
        Me.Controls.Add(Me.ReloadButton)
        Me.Controls.Add(Me.SaveButton2)
        Me.Controls.Add(Me.SaveButton)
        Me.Controls.Add(Me.CancelButton)
        Me.Controls.Add(Me._mainTabs)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.HelpButton = True
        Me.Icon = ImageResources.Icon06
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.Name = "TagEditorForm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = ""
        Me._mainTabs.ResumeLayout(False)
        Me._playTab.ResumeLayout(False)
        Me._playTab.PerformLayout()
        CType(Me.PriorityInput, System.ComponentModel.ISupportInitialize).EndInit()
        Me._infoTab.ResumeLayout(False)
        Me._infoTab.PerformLayout()
        Me._labelsTab.ResumeLayout(False)
        Me._artGroup.ResumeLayout(False)
        Me._generalGroup.ResumeLayout(False)
        Me._detailsTab.ResumeLayout(False)
        Me._detailsTab.PerformLayout()
        Me.CommentsToolStrip.ResumeLayout(False)
        Me.CommentsToolStrip.PerformLayout()
        Me._sweepersTab.ResumeLayout(False)
        Me._sweepersTab.PerformLayout()
        CType(Me.AlbumArtPictureBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.OthersTabPage.ResumeLayout(False)
        Me.OthersTabPage.PerformLayout()
        CType(Me.ValidationErrors, System.ComponentModel.ISupportInitialize).EndInit()
        Me._gradientTitleLabel.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
