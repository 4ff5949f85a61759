Partial Class AudioSettingsForm
    Inherits System.Windows.Forms.Form

    Friend WithEvents EnableEventsStopButtonCheckBox As CheckBox
    Private WithEvents OnPlayReduceLabel As Label
    Private WithEvents RecordingGroup As GroupBox
    Private WithEvents RecordsPathButton As Button
    Private WithEvents RecordsPathTextBox As TextBox
    Private WithEvents RecordsFolderLabel As Label
    Private WithEvents MainChannel8ComboBox As ComboBox
    Private WithEvents MainSoundCard8Label As Label
    Private WithEvents MainCard8ComboBox As ComboBox
    Private WithEvents MainChannel7ComboBox As ComboBox
    Private WithEvents MainSoundCard7Label As Label
    Private WithEvents MainCard7ComboBox As ComboBox
    Private WithEvents MainChannel6ComboBox As ComboBox
    Private WithEvents MainSoundCard6Label As Label
    Private WithEvents MainCard6ComboBox As ComboBox
    Private WithEvents MainChannel5ComboBox As ComboBox
    Private WithEvents MainSoundCard5Label As Label
    Private WithEvents MainCard5ComboBox As ComboBox
    Private WithEvents MainChannel4ComboBox As ComboBox
    Private WithEvents MainSoundCard4Label As Label
    Private WithEvents MainCard4ComboBox As ComboBox
    Private WithEvents MainChannel3ComboBox As ComboBox
    Private WithEvents MainSoundCard3Label As Label
    Private WithEvents MainCard3ComboBox As ComboBox
    Private WithEvents MainChannel2ComboBox As ComboBox
    Private WithEvents MainSoundCard2Label As Label
    Private WithEvents MainCard2ComboBox As ComboBox
    Private WithEvents PreventMultipleStartInfoLabel As Label
    Private WithEvents PreventDoubleStartCheckBox As CheckBox
    Private WithEvents KeepInPlaylistLabel As Label
    Private WithEvents TracksToKeepInPlaylistLabel As Label
    Private WithEvents KeepInPlaylistUpDown As NumericUpDown
    Private WithEvents PassiveModeCheckBox As CheckBox
    Private WithEvents EventsButtonGroup As GroupBox
End Class
