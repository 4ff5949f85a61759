Partial Public Class SettingsForm
    Inherits Form

    ''' <summary>
    ''' The field is typed as the interface, so any IContainer implementation can be assigned to it.
    ''' Nothing is created here, so it stays Nothing until some other code assigns it.
    ''' </summary>
    Private _components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Fields declared Private without WithEvents cannot be named in a Handles clause, so any event
    ''' on these controls has to be wired with AddHandler instead.
    ''' </summary>
    Private _pluginsDescriptionLabel As Label
    Private _pluginsGroup As GroupBox
    Private _pluginsInfoLabel As Label
    Private _pluginsHintLabel As Label
    ''' <summary>
    ''' Friend makes these controls reachable from anywhere in the assembly, not only from this
    ''' form. WithEvents lets methods of this class subscribe through Handles clauses. Assigning a
    ''' new control to one of these fields moves those handlers to the new object, and setting it to
    ''' Nothing detaches them.
    ''' </summary>
    Friend WithEvents _configureButton As Button
    Friend WithEvents _descriptionButton As Button
    Friend WithEvents _aboutButton As Button
    Friend WithEvents _showButton As Button
    ''' <summary>
    ''' The ListBox is declared WithEvents, so selection changes can drive the configure,
    ''' description, about and show buttons through Handles clauses. SelectedIndex is -1 whenever
    ''' nothing is selected, so any code that indexes with it has to allow for the empty case.
    ''' </summary>
    Friend WithEvents _pluginsList As ListBox
    Private _pluginsTab As TabPage
    Private _fadeTwoInputCheckBox As CheckBox
    Friend WithEvents _aux1CardCombo As ComboBox
    Private _cardsTab As TabPage
    Private _cardLabel As Label
    Friend WithEvents _inputCardCombo As ComboBox
    Private _inputGroup As GroupBox
    Private _inputNumeric As NumericUpDown
    Private _inputLabel As Label
    Private _inputChannelLabel As Label
    Friend WithEvents _sweeperCardCombo As ComboBox
    Private _dateFormatBox As TextBox
    Private _sweeperLabel As Label
    Friend WithEvents _helpDateTimeButton As Button
    Private _dateTimeLabel As Label
    Private _dateTimeTextBox As TextBox
    Private _dateTimeFormatLabel As Label
    Private _dateTimeFormatTextBox As TextBox
    ''' <summary>
    ''' A ColorDialog is a component rather than a control. It appears only while ShowDialog runs,
    ''' and its Color property carries the pick back only when that call returns DialogResult.OK.
    ''' </summary>
    Private _colorDialog As ColorDialog
    Private _colorLabel As Label
    Private _colorPreviewLabel As Label
    Private _soundCardGroup As GroupBox
    Private _channelGroup As GroupBox
    Private _mixerGroup As GroupBox
    Private _mixerLabel As Label
    Private _bufferGroup As GroupBox
    Private _bufferLabel As Label
    Private _bufferSizeLabel As Label
    Private _bufferUnitLabel As Label
    Private _bufferNoteLabel As Label
    Private _bufferInfoLabel As Label
    Private _bufferTimeLabel As Label
    Private _bufferCountLabel As Label
    Private _bufferStatusLabel As Label
    Private _bufferMinLabel As Label
    Private _bufferMaxLabel As Label
    Private _bufferDefaultLabel As Label
    Private _bufferHintLabel As Label
    Private _volumeGroup As GroupBox
    Private _fadeGroup As GroupBox
    Private _overlayGroup As GroupBox
    Private _previewGroup As GroupBox
    Private _previewTextBox As TextBox
    Private _overlayTextBox As TextBox
    Private _fadeTextBox As TextBox
    Private _optionsTab As TabPage
    Private _optionsNumeric As NumericUpDown
    Private _optionsSecondNumeric As NumericUpDown
    Private _autoDjStartCheckBox As CheckBox
    Private _autoPlayCheckBox As CheckBox
    Private _advancedTab As TabPage
    Private _advancedNumeric As NumericUpDown
    Private _advancedCheck As CheckBox
    Private _advancedFirstNumeric As NumericUpDown
    Private _advancedSecondNumeric As NumericUpDown
    ''' <summary>
    ''' Main output 1 uses the names _mainCard1Combo and _mainChannel1Combo, while outputs 2 to 8
    ''' use _mainCardNBox and _mainChannelNBox. Code that builds the names in a loop or looks them
    ''' up has to treat output 1 separately.
    ''' </summary>
    Friend WithEvents _mainCard1Combo As ComboBox
    Friend WithEvents _monitorCardCombo As ComboBox
    Private _miscTab As TabPage
    Private _miscLabel As Label
    Private _miscInfoLabel As Label
    Private _miscHintLabel As Label
    Private _miscNoteLabel As Label
    Private _miscGroup As GroupBox
    Private _miscFirstCombo As ComboBox
    Private _languageCombo As ComboBox
    Private _miscOptionsGroup As GroupBox
    Private _minimize2TrayCheckBox As CheckBox
    Private _miscNumeric As NumericUpDown
    Private _miscUnitLabel As Label
    Private _miscValueLabel As Label
    Private _generalTab As TabPage
    Private _alwaysOnTopCheckBox As CheckBox
    Friend WithEvents _saveGenSettingsButton As Button
    Private _mainTabs As TabControl
    Friend WithEvents _mainChannel1Combo As ComboBox
    Friend WithEvents _sweeperChannelCombo As ComboBox
    Friend WithEvents _aux1ChannelCombo As ComboBox
    Friend WithEvents _monitorChannelCombo As ComboBox
    ''' <summary>
    ''' FolderBrowserDialog.SelectedPath is only meaningful after ShowDialog returns
    ''' DialogResult.OK. A cancelled dialog leaves the earlier path in place.
    ''' </summary>
    Friend WithEvents _folderBrowser As FolderBrowserDialog
    ''' <summary>
    ''' NumericUpDown.Value is a Decimal, so it needs an explicit conversion when stored as an
    ''' Integer. Setting Value outside Minimum..Maximum throws ArgumentOutOfRangeException, so a
    ''' loaded setting has to fall within the control's range before it is assigned.
    ''' </summary>
    Friend WithEvents _bufferNumeric As NumericUpDown
    Friend WithEvents _playbackBufferLabel As Label
    Friend WithEvents _mixerBufferNumeric As NumericUpDown
    Friend WithEvents _mixerBufferLabel As Label
    Friend WithEvents _inputBufferNumeric As NumericUpDown
    Friend WithEvents _inputBufferLabel As Label
    Friend WithEvents _enableErrorLogCheck As CheckBox
    Friend WithEvents _keepHistoryDaysLabel As Label
    Friend WithEvents _keepHistoryLabel As Label
    Friend WithEvents _overlayDescriptionLabel As Label
    Friend WithEvents _overlayNumeric As NumericUpDown
    Friend WithEvents _overlayLabel As Label
    Friend WithEvents _setSongVolInfoLabel As Label
    Friend WithEvents _sweeperSongVolumeNumeric As NumericUpDown
    Friend WithEvents _setSongVolLabel As Label
    Friend WithEvents _cartsChannelCombo As ComboBox
    Friend WithEvents _cartsSoundCardLabel As Label
    Friend WithEvents _cartsCardCombo As ComboBox
    Friend WithEvents _vtChannelCombo As ComboBox
    Friend WithEvents _vtSoundCardLabel As Label
    Friend WithEvents _vtCardCombo As ComboBox
    Friend WithEvents _fadeoutInfoLabel As Label
    ''' <summary>
    ''' Like the other NumericUpDown fields, this returns a Decimal. With DecimalPlaces at 0 it
    ''' still holds whole numbers, for example 3D, which CInt turns into 3.
    ''' </summary>
    Friend WithEvents _fadeOutDurNumeric As NumericUpDown
    Friend WithEvents _fadeOutLabel As Label
    Friend WithEvents _vtVolDescriptionLabel As Label
    Friend WithEvents _vtVolumeNumeric As NumericUpDown
    Friend WithEvents _onVtVolLabel As Label
    Friend WithEvents _typeSaveButton As Button
    Friend WithEvents _helpButton As Button
    Friend WithEvents _aux2ChannelCombo As ComboBox
    Friend WithEvents _scAux2Label As Label
    Friend WithEvents _aux2CardCombo As ComboBox
    Friend WithEvents _aux3ChannelCombo As ComboBox
    Friend WithEvents _scAux3Label As Label
    Friend WithEvents _aux3CardCombo As ComboBox
    Friend WithEvents _aux5ChannelCombo As ComboBox
    Friend WithEvents _scAux5Label As Label
    Friend WithEvents _aux5CardCombo As ComboBox
    Friend WithEvents _aux4ChannelCombo As ComboBox
    Friend WithEvents _scAux4Label As Label
    Friend WithEvents _aux4CardCombo As ComboBox
    Friend WithEvents _sweeperFitCheck As CheckBox
    Friend WithEvents _lineInTitleGroup As GroupBox
    Friend WithEvents _lineInTitleTextBox As TextBox
    Friend WithEvents _lineInTitleLabel As Label
    Friend WithEvents _lineInEnableCheck As CheckBox
    ''' <summary>
    ''' The input fade boxes follow the same Value range rule: a stored fade time larger than
    ''' Maximum cannot be assigned without clamping it first.
    ''' </summary>
    Friend WithEvents _inputFadeOutBox As NumericUpDown
    Friend WithEvents _inputFadeOutLabel As Label
    Friend WithEvents _inputFadeInBox As NumericUpDown
    Friend WithEvents _inputFadeInLabel As Label
    Friend WithEvents _preloadBox As NumericUpDown
    Friend WithEvents _preloadTrackLabel As Label
    Friend WithEvents _preloadSecondsLabel As Label
    Friend WithEvents _stopFadeoutMillisecLabel As Label
    Friend WithEvents _stopFadeOutBox As NumericUpDown
    Friend WithEvents _stopFadeOutLabel As Label
    Friend WithEvents _artworkGroup As GroupBox
    Friend WithEvents _artworkCheck As CheckBox
    Friend WithEvents _artBrowseButton As Button
    Friend WithEvents _artworkPathBox As TextBox
    Friend WithEvents _artworkPathLabel As Label
    Friend WithEvents _resetDetailsLabel As Label
    Friend WithEvents _resetSubcategoryCheck As CheckBox
    Friend WithEvents _artistSeparationCheck As CheckBox
    Friend WithEvents _artistSeparationNoteLabel As Label
    Friend WithEvents _oneInstanceCheck As CheckBox
    Friend WithEvents _sameAlbumLabel As Label
    Friend WithEvents _minutes3Label As Label
    Friend WithEvents _albumRepeatBox As NumericUpDown
    Friend WithEvents _outputModeLabel As Label
    Friend WithEvents _audioModeCombo As ComboBox
    ''' <summary>
    ''' A single ToolTip component can carry text for many controls, because SetToolTip keys each
    ''' text by the control it is given.
    ''' </summary>
    Friend WithEvents _buttonHints As ToolTip
    Friend WithEvents _smartEventsSecondsLabel As Label
    Friend WithEvents _smartEventsIntervalBox As NumericUpDown
    Friend WithEvents _smartEventsIntervalLabel As Label
    Friend WithEvents _sameTitleLabel As Label
    Friend WithEvents _minutes4Label As Label
    Friend WithEvents _titleRepeatBox As NumericUpDown
    ''' <summary>
    ''' The grid's columns are declared separately below. The cell values they hold are typed as
    ''' Object, so reading them back needs a conversion, and an empty cell yields Nothing or DBNull
    ''' rather than an empty string.
    ''' </summary>
    Friend WithEvents _buttonsGrid As DataGridView
    Friend WithEvents _removeButton As Button
    Friend WithEvents _addButton As Button
    Friend WithEvents _buttonPluginsList As ListBox
    ''' <summary>
    ''' These DataGridViewTextBoxColumn fields give direct access to each column, so code can find a
    ''' cell by column without relying on display order, which users can change when column
    ''' reordering is allowed.
    ''' </summary>
    Friend WithEvents _noColumn As DataGridViewTextBoxColumn
    Friend WithEvents _nameColumn As DataGridViewTextBoxColumn
    Friend WithEvents _pathColumn As DataGridViewTextBoxColumn
    Friend WithEvents _historyDaysBox As NumericUpDown
    ''' <summary>
    ''' ComboBox.SelectedItem is Nothing when the list is empty or nothing is chosen. Code that
    ''' casts it has to handle that case first.
    ''' </summary>
    Friend WithEvents _trackTypesCombo As ComboBox
    Friend WithEvents _colorsGroup As GroupBox
    Friend WithEvents _colorSchemeLabel2 As Label
    Friend WithEvents _styleCombo As ComboBox
    Friend WithEvents _editStyleButton As Button
    Friend WithEvents _highlightPlayedArtistCheck As CheckBox
    Friend WithEvents _priorityGroup As GroupBox
    Friend WithEvents _defaultPriorityBox As NumericUpDown
    Friend WithEvents _defaultPriorityLabel As Label
    Friend WithEvents _reducePriorityInput As NumericUpDown
    Friend WithEvents _onPlayReduceLabel As Label
    Friend WithEvents _recordingGroup As GroupBox
    Friend WithEvents _recordsPathButton As Button
    Friend WithEvents _recordsPathBox As TextBox
    Friend WithEvents _recordsFolderLabel As Label
    ''' <summary>
    ''' Each main output from 2 to 8 has a card box, a label and a channel box. The channel box's
    ''' valid entries depend on the card that is chosen in the matching card box.
    ''' </summary>
    Friend WithEvents _mainChannel8Box As ComboBox
    Friend WithEvents _mainSoundCard8Label As Label
    Friend WithEvents _mainCard8Box As ComboBox
    Friend WithEvents _mainChannel7Box As ComboBox
    Friend WithEvents _mainSoundCard7Label As Label
    Friend WithEvents _mainCard7Box As ComboBox
    Friend WithEvents _mainChannel6Box As ComboBox
    Friend WithEvents _mainSoundCard6Label As Label
    Friend WithEvents _mainCard6Box As ComboBox
    Friend WithEvents _mainChannel5Box As ComboBox
    Friend WithEvents _mainSoundCard5Label As Label
    Friend WithEvents _mainCard5Box As ComboBox
    Friend WithEvents _mainChannel4Box As ComboBox
    Friend WithEvents _mainSoundCard4Label As Label
    Friend WithEvents _mainCard4Box As ComboBox
    Friend WithEvents _mainChannel3Box As ComboBox
    Friend WithEvents _mainSoundCard3Label As Label
    Friend WithEvents _mainCard3Box As ComboBox
    Friend WithEvents _mainChannel2Box As ComboBox
    Friend WithEvents _mainSoundCard2Label As Label
    Friend WithEvents _mainCard2Box As ComboBox
    Friend WithEvents _preventMultipleStartInfoLabel As Label
    Friend WithEvents _preventDoubleStartCheck As CheckBox
    Friend WithEvents _keepInPlaylistLabel As Label
    Friend WithEvents _tracksToKeepInPlaylistLabel As Label
    Friend WithEvents _keepInPlaylistInput As NumericUpDown
    Friend WithEvents _passiveModeCheck As CheckBox
    Friend WithEvents _eventsButtonGroup As GroupBox
    Friend WithEvents _enableEventsStopButtonCheck As CheckBox
    Friend WithEvents _stopTitleGroup As GroupBox
    Friend WithEvents _stoppedTitleTextBox As TextBox
    Friend WithEvents _stoppedTitleLabel As Label
    Friend WithEvents _stoppedArtistTextBox As TextBox
    Friend WithEvents _stoppedArtistLabel As Label
    Friend WithEvents _mainButtonsGroup As GroupBox

    ''' <summary>
    ''' ReadOnly allows assignment only in an initializer or a constructor of this class. There is
    ''' no initializer here, so the value stays Nothing unless a constructor sets it.
    ''' </summary>
    Private ReadOnly _installPath As String
    ''' <summary>
    ''' A Boolean field starts as False, so this stays False from construction until code sets it.
    ''' </summary>
    Private _isLoaded As Boolean
    ''' <summary>
    ''' One statement declares both fields as Integer, so each starts at 0. Zero is also a valid
    ''' index for the first row or item.
    ''' </summary>
    Private _dragSourceIndex, _dropRowIndex As Integer
    ''' <summary>
    ''' Rectangle is a structure, so the field starts as Rectangle.Empty with all four values at
    ''' zero. Reading it or assigning it always copies the value rather than sharing an object.
    ''' </summary>
    Private _bounds As Rectangle
    ''' <summary>
    ''' Like _isLoaded, this starts as False when the form is constructed.
    ''' </summary>
    Private _isDirty As Boolean
End Class
