Partial Class SettingsForm
    Inherits System.Windows.Forms.Form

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
    Private WithEvents FolderBrowserDialog As FolderBrowserDialog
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
End Class
