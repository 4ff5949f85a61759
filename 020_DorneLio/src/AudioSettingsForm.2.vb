' Declares the settings form's buttons, list, combo boxes, labels, check box, folder dialog and
' numeric spinners as private WithEvents fields; none is given a value here, so each stays Nothing
' until assigned.
Partial Public Class AudioSettingsForm
    Inherits Form
    ''' <summary>
    ''' Because these fields are WithEvents, assigning a new control to one moves any Handles-clause
    ''' handlers from the old control to the new one.
    ''' </summary>
    Private WithEvents ConfigureButton As Button
    Private WithEvents DescriptionButton As Button
    Private WithEvents AboutButton As Button
    Private WithEvents ShowButton As Button
    Private WithEvents PluginsListBox As ListBox
    Private WithEvents Aux1CardComboBox As ComboBox
    Private WithEvents InputCardComboBox As ComboBox
    Private WithEvents SweeperCardComboBox As ComboBox
    Private WithEvents HelpDateTimeButton As Button
    Private WithEvents MainCard1ComboBox As ComboBox
    Private WithEvents MonitorCardComboBox As ComboBox
    Private WithEvents SaveGenSettingsButton As Button

    Private WithEvents MainChannel1ComboBox As ComboBox
    Private WithEvents SweeperChannelComboBox As ComboBox
    Private WithEvents Aux1ChannelComboBox As ComboBox
    Private WithEvents MonitorChannelComboBox As ComboBox
    Private WithEvents FolderBrowserDialog1 As FolderBrowserDialog
    ''' <summary>
    ''' A NumericUpDown reports its Value as a Decimal, so code that reads these buffer and volume
    ''' settings as integers must convert them.
    ''' </summary>
    Private WithEvents BufferNumericUpDown As NumericUpDown
    Private WithEvents PlaybackBufferLabel As Label
    Private WithEvents MixerBufferNumericUpDown As NumericUpDown
    Private WithEvents MixerBufferLabel As Label
    Private WithEvents InputBufferNumericUpDown As NumericUpDown
    Private WithEvents InputBufferLabel As Label
    Private WithEvents EnableErrorLogCheckBox As CheckBox
    Private WithEvents KeepHistoryDaysLabel As Label
    Private WithEvents KeepHistoryLabel As Label
    Private WithEvents OverlayDescriptionLabel As Label
    Private WithEvents OverlayNumericUpDown As NumericUpDown
    Private WithEvents OverlayLabel As Label
    Private WithEvents SetSongVolInfoLabel As Label
    Private WithEvents SweeperSongVolumeNumericUpDown As NumericUpDown
End Class
