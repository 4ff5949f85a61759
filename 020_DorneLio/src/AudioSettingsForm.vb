' Holds every control of a tabbed audio and application settings window as a field, plus two
' Integer fields and a Rectangle that track a drag within a list or grid. The controls sit on tab
' pages and in group boxes. Seventeen outputs are each routed by a card combo paired with a
' channel combo, while input has a card combo only. Fields declared Friend WithEvents can be bound
' with Handles clauses and reached from anywhere in the assembly, while the Private ones are
' reachable only inside this class. _dragSourceIndex, _buttonIndex and _dragBounds are plain
' shared state with no synchronization, and like the controls they belong to the thread that
' created the form.
Partial Public Class AudioSettingsForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fields declared without WithEvents cannot appear in a Handles clause. Their events need
    ''' AddHandler. If such a field is later given a new control, those handlers stay attached to
    ''' the old instance.
    ''' </summary>
    Private _titleLabel As System.Windows.Forms.Label
    ''' <summary>
    ''' A GroupBox is a container: disabling or hiding it makes each child report Enabled or Visible
    ''' as False too, while the child's own setting is kept and takes effect again once the group is
    ''' enabled or shown.
    ''' </summary>
    Private _generalGroup As System.Windows.Forms.GroupBox
    Private _pluginsLabel As System.Windows.Forms.Label
    ''' <summary>
    ''' UseMnemonic is True by default on a Label, so an ampersand in text assigned at run time
    ''' marks the next character as an access key and is not drawn unless it is doubled.
    ''' </summary>
    Private _descriptionLabel As System.Windows.Forms.Label
    ''' <summary>
    ''' Friend WithEvents lets methods in this class bind with Handles clauses. If the field is
    ''' assigned a new control, Visual Basic detaches those handlers from the old one and attaches
    ''' them to the new one. Friend also exposes the control to any code in the same assembly.
    ''' </summary>
    Friend WithEvents _configureButton As System.Windows.Forms.Button
    Friend WithEvents _descriptionButton As System.Windows.Forms.Button
    Friend WithEvents _aboutButton As System.Windows.Forms.Button
    Friend WithEvents _showButton As System.Windows.Forms.Button
    ''' <summary>
    ''' SelectedIndex is -1 while nothing is selected. Code reading the selection must allow for
    ''' that, including when the list is empty.
    ''' </summary>
    Friend WithEvents _pluginsList As System.Windows.Forms.ListBox
    ''' <summary>
    ''' A TabPage keeps its child controls and their values while another page is selected, so
    ''' settings on any page can be read no matter which tab is showing.
    ''' </summary>
    Private _pluginsTab As System.Windows.Forms.TabPage
    ''' <summary>
    ''' Checked is also True when CheckState is Indeterminate, which a ThreeState check box can
    ''' reach, so code that must tell the two apart has to read CheckState instead.
    ''' </summary>
    Private _enablePluginCheck As System.Windows.Forms.CheckBox
    ''' <summary>
    ''' Each output has one card combo and one channel combo. SelectedIndex is -1 until an item is
    ''' chosen. Setting it above Items.Count - 1 throws ArgumentOutOfRangeException, so a stored
    ''' index must be checked against the current item count before it is restored.
    ''' </summary>
    Friend WithEvents _aux1CardCombo As System.Windows.Forms.ComboBox
    Private _cardsTab As System.Windows.Forms.TabPage
    Private _inputCardLabel As System.Windows.Forms.Label
    ''' <summary>
    ''' Unlike every output, the input has a card combo with no channel combo beside it, so code
    ''' that walks card-and-channel pairs cannot include it unchanged.
    ''' </summary>
    Friend WithEvents _inputCardCombo As System.Windows.Forms.ComboBox
    Private _outputGroup As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' NumericUpDown.Value is a Decimal that stays between Minimum and Maximum. Assigning a value
    ''' outside that range throws ArgumentOutOfRangeException, so a stored number has to be within
    ''' range before it is assigned. Reading it into an Integer needs a conversion, for example
    ''' CInt(2.5D) rounds to 2.
    ''' </summary>
    Private _thresholdNextBox As System.Windows.Forms.NumericUpDown
    Private _sweeperLabel As System.Windows.Forms.Label
    Private _sweeperCardLabel As System.Windows.Forms.Label
    Friend WithEvents _sweeperCardCombo As System.Windows.Forms.ComboBox
    Private _dateFormatBox As System.Windows.Forms.TextBox
    Private _sweeperNameLabel As System.Windows.Forms.Label
    Friend WithEvents _dateTimeHelpButton As System.Windows.Forms.Button
    Private _timeLabel As System.Windows.Forms.Label
    Private _timeTextBox As System.Windows.Forms.TextBox
    Private _dateLabel As System.Windows.Forms.Label
    Private _dateTextBox As System.Windows.Forms.TextBox
    ''' <summary>
    ''' ShowDialog returns DialogResult.OK only when the user confirms, and only then is the pick in
    ''' Color; otherwise Color keeps the value it held before.
    ''' </summary>
    Private _colorDialog As System.Windows.Forms.ColorDialog
    Private _colorLabel As System.Windows.Forms.Label
    Private _colorHintLabel As System.Windows.Forms.Label
    Private _styleLabel As System.Windows.Forms.Label
    Private _generalOptionsGroup As System.Windows.Forms.GroupBox
    Private _auxGroup As System.Windows.Forms.GroupBox
    Private _fadeOptionsGroup As System.Windows.Forms.GroupBox
    Private _monitorLabel As System.Windows.Forms.Label
    Private _cartsGroup As System.Windows.Forms.GroupBox
    Private _cartsLabel As System.Windows.Forms.Label
    Private _vtLabel As System.Windows.Forms.Label
    Private _fadeLabel As System.Windows.Forms.Label
    Private _volumeLabel As System.Windows.Forms.Label
    Private _volumeInfoLabel As System.Windows.Forms.Label
    Private _bufferLabel As System.Windows.Forms.Label
    Private _bufferInfoLabel As System.Windows.Forms.Label
    Private _channelLabel As System.Windows.Forms.Label
    Private _channelInfoLabel As System.Windows.Forms.Label
    Private _cardLabel As System.Windows.Forms.Label
    Private _cardInfoLabel As System.Windows.Forms.Label
    Private _trackLabel As System.Windows.Forms.Label
    Private _repeatGroup As System.Windows.Forms.GroupBox
    Private _artistGroup As System.Windows.Forms.GroupBox
    Private _artistGroup2 As System.Windows.Forms.GroupBox
    Private _albumGroup As System.Windows.Forms.GroupBox
    Private _artistTextBox As System.Windows.Forms.TextBox
    Private _stationNameBox As System.Windows.Forms.TextBox
    Private _stationSloganBox As System.Windows.Forms.TextBox
    Private _generalTab As System.Windows.Forms.TabPage
    Private _fadeInValue As System.Windows.Forms.NumericUpDown
    Private _fadeOutValue As System.Windows.Forms.NumericUpDown
    Private _autoDjCheck As System.Windows.Forms.CheckBox
    Private _autoPlayCheck As System.Windows.Forms.CheckBox
    Private _optionsTab As System.Windows.Forms.TabPage
    Private _sweeperIntroBox As System.Windows.Forms.NumericUpDown
    Private _removeSilenceCheck As System.Windows.Forms.CheckBox
    Private _thresholdStartBox As System.Windows.Forms.NumericUpDown
    Private _thresholdEndBox As System.Windows.Forms.NumericUpDown
    ''' <summary>
    ''' This is the first of eight main output pairs, matched with _mainChannel1Combo; pairs 2 to 8
    ''' use the same naming and are declared further down in reverse order.
    ''' </summary>
    Friend WithEvents _mainCard1Combo As System.Windows.Forms.ComboBox
    ''' <summary>
    ''' Assigning SelectedIndex or SelectedItem in code raises SelectedIndexChanged just as a user's
    ''' choice does, so any handler bound to a combo here also runs while stored settings are loaded
    ''' into it.
    ''' </summary>
    Friend WithEvents _monitorCardCombo As System.Windows.Forms.ComboBox
    Private _monitorTab As System.Windows.Forms.TabPage
    Private _monitorInfoLabel As System.Windows.Forms.Label
    Private _monitorChannelLabel As System.Windows.Forms.Label
    Private _monitorCardLabel As System.Windows.Forms.Label
    Private _monitorNameLabel As System.Windows.Forms.Label
    Private _languageGroup As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' With the DropDown style a ComboBox can hold typed Text that matches no entry in Items,
    ''' leaving SelectedIndex at -1, so Text and SelectedItem can disagree.
    ''' </summary>
    Private _monitorOptionCombo As System.Windows.Forms.ComboBox
    ''' <summary>
    ''' Items and SelectedItem are typed Object; SelectedItem is Nothing while no entry is chosen,
    ''' so calling ToString on it without a check throws NullReferenceException.
    ''' </summary>
    Private _applicationLanguageCombo As System.Windows.Forms.ComboBox
    Private _lineInGroup As System.Windows.Forms.GroupBox
    Private _minimizeToTrayCheck As System.Windows.Forms.CheckBox
    Private _searchResultBox As System.Windows.Forms.NumericUpDown
    Private _monitorLevelLabel As System.Windows.Forms.Label
    Private _monitorUnitLabel As System.Windows.Forms.Label
    Private _advancedTab As System.Windows.Forms.TabPage
    Private _alwaysOnTopCheck As System.Windows.Forms.CheckBox
    Friend WithEvents _saveGenSettingsButton As System.Windows.Forms.Button
    ''' <summary>
    ''' TabControl.SelectedIndex counts pages from 0 in TabPages order, so inserting, removing or
    ''' reordering a page shifts the index of every page after it.
    ''' </summary>
    Private _settingsTabs As System.Windows.Forms.TabControl
    Friend WithEvents _mainChannel1Combo As System.Windows.Forms.ComboBox
    Friend WithEvents _sweeperChannelCombo As System.Windows.Forms.ComboBox
    Friend WithEvents _aux1ChannelCombo As System.Windows.Forms.ComboBox
    Friend WithEvents _monitorChannelCombo As System.Windows.Forms.ComboBox
    ''' <summary>
    ''' ShowDialog returns DialogResult.OK when a folder is confirmed; after a cancel SelectedPath
    ''' still holds its previous value, so the result must be checked before that path is copied
    ''' anywhere.
    ''' </summary>
    Friend WithEvents _folderBrowserDialog1 As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents _bufferNumericUpDown As System.Windows.Forms.NumericUpDown
    Friend WithEvents _playbackBufferLabel As System.Windows.Forms.Label
    Friend WithEvents _mixerBufferNumericUpDown As System.Windows.Forms.NumericUpDown
    Friend WithEvents _mixerBufferLabel As System.Windows.Forms.Label
    Friend WithEvents _inputBufferNumericUpDown As System.Windows.Forms.NumericUpDown
    Friend WithEvents _inputBufferLabel As System.Windows.Forms.Label
    Friend WithEvents _enableErrorLogCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents _keepHistoryDaysLabel As System.Windows.Forms.Label
    Friend WithEvents _keepHistoryLabel As System.Windows.Forms.Label
    Friend WithEvents _overlayDescriptionLabel As System.Windows.Forms.Label
    Friend WithEvents _overlayNumericUpDown As System.Windows.Forms.NumericUpDown
    Friend WithEvents _overlayLabel As System.Windows.Forms.Label
    Friend WithEvents _setSongVolInfoLabel As System.Windows.Forms.Label
    Friend WithEvents _sweeperSongVolumeNumericUpDown As System.Windows.Forms.NumericUpDown
    Friend WithEvents _setSongVolLabel As System.Windows.Forms.Label
    ''' <summary>
    ''' The carts output and the vt output below each use one channel combo, one label and one card
    ''' combo, the same three-part shape as the sweeper, monitor and aux outputs.
    ''' </summary>
    Friend WithEvents _cartsChannelCombo As System.Windows.Forms.ComboBox
    Friend WithEvents _cartsSoundCardLabel As System.Windows.Forms.Label
    Friend WithEvents _cartsCardCombo As System.Windows.Forms.ComboBox
    Friend WithEvents _vtChannelCombo As System.Windows.Forms.ComboBox
    Friend WithEvents _vtSoundCardLabel As System.Windows.Forms.Label
    Friend WithEvents _vtCardCombo As System.Windows.Forms.ComboBox
    Friend WithEvents _fadeoutInfoLabel As System.Windows.Forms.Label
    Friend WithEvents _fadeOutDurationSelector As System.Windows.Forms.NumericUpDown
    Friend WithEvents _fadeOutLabel As System.Windows.Forms.Label
    Friend WithEvents _vtVolDescriptionLabel As System.Windows.Forms.Label
    Friend WithEvents _vtVolumeNumeric As System.Windows.Forms.NumericUpDown
    Friend WithEvents _onVtVolLabel As System.Windows.Forms.Label
    Friend WithEvents _typeSaveButton As System.Windows.Forms.Button
    Friend WithEvents _helpButton As System.Windows.Forms.Button
    ''' <summary>
    ''' The aux outputs 2 to 5 are not declared in numeric order (2, 3, 5, 4), so code that walks
    ''' them by declaration order would visit 5 before 4; only the names give the true order.
    ''' </summary>
    Friend WithEvents _aux2ChannelCombo As System.Windows.Forms.ComboBox
    Friend WithEvents _scAux2Label As System.Windows.Forms.Label
    Friend WithEvents _aux2CardCombo As System.Windows.Forms.ComboBox
    Friend WithEvents _aux3ChannelCombo As System.Windows.Forms.ComboBox
    Friend WithEvents _scAux3Label As System.Windows.Forms.Label
    Friend WithEvents _aux3CardCombo As System.Windows.Forms.ComboBox
    Friend WithEvents _aux5ChannelCombo As System.Windows.Forms.ComboBox
    Friend WithEvents _scAux5Label As System.Windows.Forms.Label
    Friend WithEvents _aux5CardCombo As System.Windows.Forms.ComboBox
    Friend WithEvents _aux4ChannelCombo As System.Windows.Forms.ComboBox
    Friend WithEvents _scAux4Label As System.Windows.Forms.Label
    Friend WithEvents _aux4CardCombo As System.Windows.Forms.ComboBox
    ''' <summary>
    ''' Like every CheckBox here, this one exposes only a Boolean through Checked unless ThreeState
    ''' is set, and CheckedChanged fires both for user clicks and for assignments in code.
    ''' </summary>
    Friend WithEvents _sweeperFitCheck As System.Windows.Forms.CheckBox
    Friend WithEvents _lineInTitleGroup As System.Windows.Forms.GroupBox
    Friend WithEvents _lineInTitleText As System.Windows.Forms.TextBox
    Friend WithEvents _lineInTitleLabel As System.Windows.Forms.Label
    Friend WithEvents _lineInEnableCheck As System.Windows.Forms.CheckBox
    Friend WithEvents _inputFadeOutNumeric As System.Windows.Forms.NumericUpDown
    Friend WithEvents _inputFadeOutLabel As System.Windows.Forms.Label
    Friend WithEvents _inputFadeInNumeric As System.Windows.Forms.NumericUpDown
    Friend WithEvents _inputFadeInLabel As System.Windows.Forms.Label
    Friend WithEvents _preloadSecondsBox As System.Windows.Forms.NumericUpDown
    Friend WithEvents _preloadTrackLabel As System.Windows.Forms.Label
    Friend WithEvents _preloadSecondsLabel As System.Windows.Forms.Label
    Friend WithEvents _stopFadeoutMillisecLabel As System.Windows.Forms.Label
    Friend WithEvents _stopFadeOutBox As System.Windows.Forms.NumericUpDown
    Friend WithEvents _stopFadeOutLabel As System.Windows.Forms.Label
    Friend WithEvents _artworkGroup As System.Windows.Forms.GroupBox
    Friend WithEvents _artworkCheck As System.Windows.Forms.CheckBox
    Friend WithEvents _artBrowseButton As System.Windows.Forms.Button
    Friend WithEvents _artworkPathBox As System.Windows.Forms.TextBox
    Friend WithEvents _artworkPathLabel As System.Windows.Forms.Label
    Friend WithEvents _resetDetailsLabel As System.Windows.Forms.Label
    Friend WithEvents _resetSubcategoryCheck As System.Windows.Forms.CheckBox
    Friend WithEvents _artistSeparationCheck As System.Windows.Forms.CheckBox
    Friend WithEvents _artistSeparationNoteLabel As System.Windows.Forms.Label
    Friend WithEvents _oneInstanceCheck As System.Windows.Forms.CheckBox
    Friend WithEvents _sameAlbumLabel As System.Windows.Forms.Label
    Friend WithEvents _minutes3Label As System.Windows.Forms.Label
    Friend WithEvents _albumRepeatBox As System.Windows.Forms.NumericUpDown
    Friend WithEvents _outputModeLabel As System.Windows.Forms.Label
    Friend WithEvents _audioModeCombo As System.Windows.Forms.ComboBox
    ''' <summary>
    ''' One ToolTip component serves any number of controls: SetToolTip stores text per control, and
    ''' passing Nothing removes that control's tip.
    ''' </summary>
    Friend WithEvents _hintTooltip As System.Windows.Forms.ToolTip
    Friend WithEvents _smartEventsSecondsLabel As System.Windows.Forms.Label
    Friend WithEvents _smartEventsIntervalBox As System.Windows.Forms.NumericUpDown
    Friend WithEvents _smartEventsIntervalLabel As System.Windows.Forms.Label
    Friend WithEvents _sameTitleLabel As System.Windows.Forms.Label
    Friend WithEvents _minutes4Label As System.Windows.Forms.Label
    Friend WithEvents _titleRepeatBox As System.Windows.Forms.NumericUpDown
    ''' <summary>
    ''' When AllowUserToAddRows is on, Rows.Count includes the blank row for new entries. Loops that
    ''' save rows need to skip the row whose IsNewRow is True.
    ''' </summary>
    Friend WithEvents _buttonsGrid As System.Windows.Forms.DataGridView
    Friend WithEvents _removeButton As System.Windows.Forms.Button
    Friend WithEvents _addButton As System.Windows.Forms.Button
    ''' <summary>
    ''' Like the other ListBox, this one returns Nothing from SelectedItem while SelectedIndex is
    ''' -1, and removing the selected item moves the selection, which raises SelectedIndexChanged.
    ''' </summary>
    Friend WithEvents _buttonPluginsList As System.Windows.Forms.ListBox
    ''' <summary>
    ''' A cell in a DataGridViewTextBoxColumn that has never been edited holds Nothing as its Value,
    ''' so reading Value.ToString on a blank number, name or path cell throws
    ''' NullReferenceException.
    ''' </summary>
    Friend WithEvents _numberColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents _nameColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents _pathColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents _historyDaysBox As System.Windows.Forms.NumericUpDown
    Friend WithEvents _trackTypesCombo As System.Windows.Forms.ComboBox
    Friend WithEvents _colorsGroup As System.Windows.Forms.GroupBox
    Friend WithEvents _colorSchemeLabel As System.Windows.Forms.Label
    ''' <summary>
    ''' Like every ComboBox here, this one raises SelectedIndexChanged when its selection is set in
    ''' code, so any handler bound to it also runs while values are loaded.
    ''' </summary>
    Friend WithEvents _styleCombo As System.Windows.Forms.ComboBox
    Friend WithEvents _editStyleButton As System.Windows.Forms.Button
    Friend WithEvents _highlightPlayedArtistCheck As System.Windows.Forms.CheckBox
    Friend WithEvents _priorityGroup As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' This box and the reduce box below return Decimal values; each must stay within its own
    ''' Minimum and Maximum when a stored number is put back into it.
    ''' </summary>
    Friend WithEvents _defaultPriorityBox As System.Windows.Forms.NumericUpDown
    Friend WithEvents _defaultPriorityLabel As System.Windows.Forms.Label
    Friend WithEvents _reducePriorityBox As System.Windows.Forms.NumericUpDown
    Friend WithEvents _onPlayReduceLabel As System.Windows.Forms.Label
    Friend WithEvents _recordingGroup As System.Windows.Forms.GroupBox
    Friend WithEvents _recordsPathButton As System.Windows.Forms.Button
    Friend WithEvents _recordsPathTextBox As System.Windows.Forms.TextBox
    Friend WithEvents _recordsFolderLabel As System.Windows.Forms.Label
    ''' <summary>
    ''' Main outputs 8 down to 2 repeat one pattern of channel combo, label and card combo, and the
    ''' first pair is declared apart from them, so code that treats the main outputs alike has to
    ''' reach eight pairs spread over two places.
    ''' </summary>
    Friend WithEvents _mainChannel8Combo As System.Windows.Forms.ComboBox
    Friend WithEvents _mainSoundCard8Label As System.Windows.Forms.Label
    Friend WithEvents _mainCard8Combo As System.Windows.Forms.ComboBox
    Friend WithEvents _mainChannel7Combo As System.Windows.Forms.ComboBox
    Friend WithEvents _mainSoundCard7Label As System.Windows.Forms.Label
    Friend WithEvents _mainCard7Combo As System.Windows.Forms.ComboBox
    Friend WithEvents _mainChannel6Combo As System.Windows.Forms.ComboBox
    Friend WithEvents _mainSoundCard6Label As System.Windows.Forms.Label
    Friend WithEvents _mainCard6Combo As System.Windows.Forms.ComboBox
    Friend WithEvents _mainChannel5Combo As System.Windows.Forms.ComboBox
    Friend WithEvents _mainSoundCard5Label As System.Windows.Forms.Label
    Friend WithEvents _mainCard5Combo As System.Windows.Forms.ComboBox
    Friend WithEvents _mainChannel4Combo As System.Windows.Forms.ComboBox
    Friend WithEvents _mainSoundCard4Label As System.Windows.Forms.Label
    Friend WithEvents _mainCard4Combo As System.Windows.Forms.ComboBox
    Friend WithEvents _mainChannel3Combo As System.Windows.Forms.ComboBox
    Friend WithEvents _mainSoundCard3Label As System.Windows.Forms.Label
    Friend WithEvents _mainCard3Combo As System.Windows.Forms.ComboBox
    Friend WithEvents _mainChannel2Combo As System.Windows.Forms.ComboBox
    Friend WithEvents _mainSoundCard2Label As System.Windows.Forms.Label
    Friend WithEvents _mainCard2Combo As System.Windows.Forms.ComboBox
    Friend WithEvents _preventMultipleStartInfoLabel As System.Windows.Forms.Label
    Friend WithEvents _preventDoubleStartCheck As System.Windows.Forms.CheckBox
    Friend WithEvents _keepInPlaylistLabel As System.Windows.Forms.Label
    Friend WithEvents _tracksToKeepInPlaylistLabel As System.Windows.Forms.Label
    ''' <summary>
    ''' Setting Value here, as on any NumericUpDown, raises ValueChanged only when the new value
    ''' differs from the current one, so assigning the same number again fires no event.
    ''' </summary>
    Friend WithEvents _keepInPlaylistUpDown As System.Windows.Forms.NumericUpDown
    Friend WithEvents _passiveModeCheck As System.Windows.Forms.CheckBox
    Friend WithEvents _eventsButtonGroup As System.Windows.Forms.GroupBox
    Friend WithEvents _enableEventsStopButtonCheck As System.Windows.Forms.CheckBox
    ''' <summary>
    ''' These five fields carry no leading underscore, unlike the rest, so code has to use the names
    ''' exactly as declared; StopTitleGroup, StoppedTitleBox, StoppedTitleLabel, StoppedArtistBox
    ''' and StoppedArtistLabel belong together by name.
    ''' </summary>
    Friend WithEvents StopTitleGroup As System.Windows.Forms.GroupBox
    Friend WithEvents StoppedTitleBox As System.Windows.Forms.TextBox
    Friend WithEvents StoppedTitleLabel As System.Windows.Forms.Label
    Friend WithEvents StoppedArtistBox As System.Windows.Forms.TextBox
    Friend WithEvents StoppedArtistLabel As System.Windows.Forms.Label
    Friend WithEvents MainButtonsGroup As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' Integer fields start at 0, which is also the first valid index in a list or grid. The
    ''' default value alone cannot tell "nothing dragged" from "first item".
    ''' </summary>
    Private _dragSourceIndex As Integer
    ''' <summary>
    ''' Like _dragSourceIndex, it starts at 0, which is a valid index, and any value read from it
    ''' must still be checked against the current row or item count, because rows or items can be
    ''' removed after it was stored; with three rows, an index of 3 is out of range.
    ''' </summary>
    Private _buttonIndex As Integer
    ''' <summary>
    ''' Rectangle is a structure, so this starts as Rectangle.Empty (0, 0, 0, 0) and assignment
    ''' copies it. With zero width and height, Contains is False for every point until real bounds
    ''' are stored.
    ''' </summary>
    Private _dragBounds As Rectangle

End Class
