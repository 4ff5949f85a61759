Partial Class SettingsForm
    Inherits System.Windows.Forms.Form

    Private WithEvents DefaultPriorityLabel As Label
    Private WithEvents ReducePriorityInput As NumericUpDown
    Private WithEvents OnPlayReduceLabel As Label
    Private WithEvents RecordingGroup As GroupBox
    Private WithEvents RecordsPathButton As Button
    Private WithEvents RecordsPathBox As TextBox
    Private WithEvents RecordsFolderLabel As Label
    Private WithEvents MainChannel8Box As ComboBox
    Private WithEvents MainSoundCard8Label As Label
    Private WithEvents MainCard8Box As ComboBox
    Private WithEvents MainChannel7Box As ComboBox
    Private WithEvents MainSoundCard7Label As Label
    Private WithEvents MainCard7Box As ComboBox
    Private WithEvents MainChannel6Box As ComboBox
    Private WithEvents MainSoundCard6Label As Label
    Private WithEvents MainCard6Box As ComboBox
    Private WithEvents MainChannel5Box As ComboBox
    Private WithEvents MainSoundCard5Label As Label
    Private WithEvents MainCard5Box As ComboBox
    Private WithEvents MainChannel4Box As ComboBox
    Private WithEvents MainSoundCard4Label As Label
    Private WithEvents MainCard4Box As ComboBox
    Private WithEvents MainChannel3Box As ComboBox
    Private WithEvents MainSoundCard3Label As Label
    Private WithEvents MainCard3Box As ComboBox
    Private WithEvents MainChannel2Box As ComboBox
    Private WithEvents MainSoundCard2Label As Label
    Private WithEvents MainCard2Box As ComboBox
    Private WithEvents PreventMultipleStartLabel As Label
    Private WithEvents PreventDoubleStartCheckBox As CheckBox
    Private WithEvents KeepInPlaylistLabel As Label
    Private WithEvents TracksToKeepLabel As Label
    Private WithEvents KeepInPlaylistInput As NumericUpDown
    Private WithEvents PassiveModeCheckBox As CheckBox
End Class
