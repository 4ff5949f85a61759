Partial Class SettingsForm
    Inherits System.Windows.Forms.Form

    Private WithEvents OverlayNumeric As System.Windows.Forms.NumericUpDown
    Private WithEvents OverlayLabel As System.Windows.Forms.Label
    Private WithEvents SongVolumeInfoLabel As System.Windows.Forms.Label
    Private WithEvents SweeperSongVolumeNumeric As System.Windows.Forms.NumericUpDown
    Private WithEvents SongVolumeLabel As System.Windows.Forms.Label
    Private WithEvents CartsChannelCombo As System.Windows.Forms.ComboBox
    Private WithEvents CartsSoundCardLabel As System.Windows.Forms.Label
    Private WithEvents CartsCardCombo As System.Windows.Forms.ComboBox
    Private WithEvents VtChannelCombo As System.Windows.Forms.ComboBox
    Private WithEvents VtSoundCardLabel As System.Windows.Forms.Label
    Private WithEvents VtCardCombo As System.Windows.Forms.ComboBox
    Private WithEvents FadeoutInfoLabel As System.Windows.Forms.Label
    Private WithEvents FadeOutDurationNumeric As System.Windows.Forms.NumericUpDown
    Private WithEvents FadeOutLabel As System.Windows.Forms.Label
    Private WithEvents VtVolumeDescriptionLabel As System.Windows.Forms.Label
    Private WithEvents VtVolumeNumeric As System.Windows.Forms.NumericUpDown
    Private WithEvents OnVtVolumeLabel As System.Windows.Forms.Label
    Private WithEvents TypeSaveButton As System.Windows.Forms.Button
    Private WithEvents HelpButton As System.Windows.Forms.Button
    Private WithEvents Aux2ChannelCombo As System.Windows.Forms.ComboBox
    Private WithEvents ScAux2Label As System.Windows.Forms.Label
    Private WithEvents Aux2CardCombo As System.Windows.Forms.ComboBox
    Private WithEvents Aux3ChannelCombo As System.Windows.Forms.ComboBox
    Private WithEvents ScAux3Label As System.Windows.Forms.Label
    Private WithEvents Aux3CardCombo As System.Windows.Forms.ComboBox
    Private WithEvents Aux5ChannelCombo As System.Windows.Forms.ComboBox
    Private WithEvents ScAux5Label As System.Windows.Forms.Label
    Private WithEvents Aux5CardCombo As System.Windows.Forms.ComboBox
    Private WithEvents Aux4ChannelCombo As System.Windows.Forms.ComboBox
    Private WithEvents ScAux4Label As System.Windows.Forms.Label
    Private WithEvents Aux4CardCombo As System.Windows.Forms.ComboBox
    Private WithEvents SweeperFitCheckBox As System.Windows.Forms.CheckBox
    Private WithEvents LineInTitleGroup As System.Windows.Forms.GroupBox
    Private WithEvents LineInTitleTextBox As System.Windows.Forms.TextBox
    Private WithEvents LineInTitleLabel As System.Windows.Forms.Label
    Private WithEvents LineInEnableCheckBox As System.Windows.Forms.CheckBox
End Class
