Partial Class TagEditorForm
    Inherits System.Windows.Forms.Form

    'Requise par le Concepteur Windows Form
    Private _components As System.ComponentModel.IContainer

    Private _generalGroup As System.Windows.Forms.GroupBox
    Private _artGroup As System.Windows.Forms.GroupBox
    Friend WithEvents _albumArtText As System.Windows.Forms.TextBox
    Friend WithEvents _albumArtBox As System.Windows.Forms.PictureBox
    Private _sweepersTab As System.Windows.Forms.TabPage
    Friend WithEvents _addButton As System.Windows.Forms.Button
    Friend WithEvents _removeButton As System.Windows.Forms.Button
    Friend WithEvents _activeSweepersList As System.Windows.Forms.ListBox
    Friend WithEvents _sweepersCombo As System.Windows.Forms.ComboBox
    Friend WithEvents _sweepersList As System.Windows.Forms.ListBox
    Private _labelsTab As System.Windows.Forms.TabPage
    Private _titleCaption As System.Windows.Forms.Label
    Private _artistCaption As System.Windows.Forms.Label
    Private _albumCaption As System.Windows.Forms.Label
    Private _trackCaption As System.Windows.Forms.Label
    Private _discCaption As System.Windows.Forms.Label
    Private _genreLabel As System.Windows.Forms.Label
    Private _subcategoryLabel As System.Windows.Forms.Label
    Private _categoryLabel As System.Windows.Forms.Label
    Private _playLimitLabel As System.Windows.Forms.Label
    Private _pathLabel As System.Windows.Forms.Label
    Private _cueLabel As System.Windows.Forms.Label
    Private _bpmLabel As System.Windows.Forms.Label
    Private _commentLabel As System.Windows.Forms.Label
    Private _precisionLabel As System.Windows.Forms.Label
    Private _overlayLabel As System.Windows.Forms.Label
    Private _trackNoLabel As System.Windows.Forms.Label
    Private _languageLabel As System.Windows.Forms.Label
    Private _durationLabel As System.Windows.Forms.Label
    Private _bitrateLabel As System.Windows.Forms.Label
    Private _sourceLabel As System.Windows.Forms.Label
    Friend WithEvents _checkButton As System.Windows.Forms.Button
    Friend WithEvents _forwardButton As garraVan.Evritec.Forms.Controls.HoverGradientButton
    Private StatusLabel As System.Windows.Forms.Label
    Private _openFileDialog As System.Windows.Forms.OpenFileDialog
    Private _artistLabel As System.Windows.Forms.Label
    Private _playingLabel As System.Windows.Forms.Label
    Private _statusLabel As System.Windows.Forms.Label
    Friend WithEvents _stopButton As garraVan.Evritec.Forms.Controls.HoverGradientButton
    Friend WithEvents _playButton As garraVan.Evritec.Forms.Controls.HoverGradientButton
    Friend WithEvents _browseButton As garraVan.Evritec.Forms.Controls.HoverGradientButton
    Private _gradientTitleLabel As garraVan.Evritec.Forms.Controls.GradientLabel
    Friend WithEvents _pathText As System.Windows.Forms.TextBox
    Friend WithEvents _cueButton As System.Windows.Forms.Button
    Friend WithEvents _saveButton As System.Windows.Forms.Button
    Friend WithEvents _genreCombo As System.Windows.Forms.ComboBox
    Private ApplyAllCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents _subcategoryCombo As System.Windows.Forms.ComboBox
    Friend WithEvents _playActionCombo As System.Windows.Forms.ComboBox
    Friend WithEvents _typeCombo As System.Windows.Forms.ComboBox
    Friend WithEvents _endDatePicker As System.Windows.Forms.DateTimePicker
    Friend WithEvents _startDatePicker As System.Windows.Forms.DateTimePicker
    Private PriorityInput As System.Windows.Forms.NumericUpDown
    Friend WithEvents _categoryCombo As System.Windows.Forms.ComboBox
    Friend WithEvents _playLimitText As System.Windows.Forms.TextBox
    Private _playTab As System.Windows.Forms.TabPage
    Private _infoTab As System.Windows.Forms.TabPage
    Private _detailsTab As System.Windows.Forms.TabPage
    Friend WithEvents _cancelButton As System.Windows.Forms.Button
    Private CommentsBox As System.Windows.Forms.RichTextBox
    Private _mainTabs As System.Windows.Forms.TabControl
    Friend WithEvents _trackNoText As System.Windows.Forms.TextBox
    Friend WithEvents _yearText As System.Windows.Forms.TextBox
    Friend WithEvents _yearLabel As System.Windows.Forms.Label
    Private PublisherBox As System.Windows.Forms.TextBox
    Private ArtistBox As System.Windows.Forms.TextBox
    Friend WithEvents _albumText As System.Windows.Forms.TextBox
    Friend WithEvents _titleText As System.Windows.Forms.TextBox
    Private AlbumBox As System.Windows.Forms.TextBox
    Friend WithEvents _artistText As System.Windows.Forms.TextBox
    Friend WithEvents _discText As System.Windows.Forms.TextBox
    Friend WithEvents _bpmText As System.Windows.Forms.TextBox
    Private CommentBox As System.Windows.Forms.TextBox
    Friend WithEvents _precisionCheck As System.Windows.Forms.CheckBox
    Friend WithEvents _overlayCheck As System.Windows.Forms.CheckBox
    Friend WithEvents _folderBrowserDialog As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents _moodLabel As System.Windows.Forms.Label
    Friend WithEvents _genderLabel As System.Windows.Forms.Label
    Friend WithEvents _trackLanguageLabel As System.Windows.Forms.Label
    Friend WithEvents _othersTab As System.Windows.Forms.TabPage
    Friend WithEvents _languageCombo As System.Windows.Forms.ComboBox
    Friend WithEvents _genderCombo As System.Windows.Forms.ComboBox
    Friend WithEvents _moodCombo As System.Windows.Forms.ComboBox
    Friend WithEvents _buyLinkText As System.Windows.Forms.TextBox
    Friend WithEvents _buyLinkLabel As System.Windows.Forms.Label
    Friend WithEvents _isrcLabel As System.Windows.Forms.Label
    Friend WithEvents _isrcText As System.Windows.Forms.TextBox
    Friend WithEvents _saveButton2 As System.Windows.Forms.Button
    Friend WithEvents _reloadButton As System.Windows.Forms.Button
    Friend WithEvents _commentsToolStrip As System.Windows.Forms.ToolStrip
    Friend WithEvents _copyItem As System.Windows.Forms.ToolStripButton
    Friend WithEvents _cutItem As System.Windows.Forms.ToolStripButton
    Friend WithEvents _pasteButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents _endTypeBox As System.Windows.Forms.ComboBox
    Friend WithEvents _endTypeLabel As System.Windows.Forms.Label
    Friend WithEvents _startTypeBox As System.Windows.Forms.ComboBox
    Friend WithEvents _startTypeLabel As System.Windows.Forms.Label
    Friend WithEvents _moodsButton As System.Windows.Forms.Button
    Friend WithEvents _startTypesButton As System.Windows.Forms.Button
    Friend WithEvents _languagesButton As System.Windows.Forms.Button
    Friend WithEvents _gendersButton As System.Windows.Forms.Button
    Friend WithEvents _mixTypeBox As System.Windows.Forms.ComboBox
    Friend WithEvents _mixTypeLabel As System.Windows.Forms.Label
    Friend WithEvents _validationErrors As System.Windows.Forms.ErrorProvider
    Friend WithEvents _hintToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents _internetAlbumArtButton As System.Windows.Forms.Button
    Friend WithEvents _url1Box As System.Windows.Forms.TextBox
    Friend WithEvents _url1Label As System.Windows.Forms.Label
    Friend WithEvents _ratingBox As System.Windows.Forms.ComboBox
    Friend WithEvents _ratingLabel As System.Windows.Forms.Label
    Friend WithEvents _url2Box As System.Windows.Forms.TextBox
    Friend WithEvents _url2Label As System.Windows.Forms.Label
    Friend WithEvents _moveSubcategoryLabel As System.Windows.Forms.Label
    Friend WithEvents _moveSubcategoryCombo As System.Windows.Forms.ComboBox
    Friend WithEvents _moveToLabel As System.Windows.Forms.Label
    Friend WithEvents _catMoveToBox As System.Windows.Forms.ComboBox
    Friend WithEvents _modifiedLabel As System.Windows.Forms.Label
    Friend WithEvents _addedLabel As System.Windows.Forms.Label
    Friend WithEvents _startEventBox As System.Windows.Forms.ComboBox
    Friend WithEvents _endEventBox As System.Windows.Forms.ComboBox
    Friend WithEvents _startEventLabel As System.Windows.Forms.Label
    Friend WithEvents _endEventLabel As System.Windows.Forms.Label
    Friend WithEvents _originalStreamTitleCheck As System.Windows.Forms.CheckBox
    Friend WithEvents _labelBox As System.Windows.Forms.TextBox
    Friend WithEvents _labelCaption As System.Windows.Forms.Label
    Friend WithEvents _multiTrackButton As System.Windows.Forms.Button
    Friend WithEvents _associatedArtistsBox As System.Windows.Forms.TextBox
    Friend WithEvents _associatedArtistsLabel As System.Windows.Forms.Label
    Friend WithEvents _idLabel As System.Windows.Forms.Label

    Friend WithEvents _currentTrackPlayer As garraVan.TrackPlayer
    Private _playPosition As Integer
    Private _isNewTrack As Boolean
    Private _isLoading As Boolean

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso _components IsNot Nothing Then
            DisposeResource(_components)
        End If
        MyBase.Dispose(disposing)
    End Sub

End Class
