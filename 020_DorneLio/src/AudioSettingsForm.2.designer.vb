Partial Class AudioSettingsForm
    Inherits System.Windows.Forms.Form

    Private WithEvents SetSongVolLabel As System.Windows.Forms.Label
    Private WithEvents CartsChannelCombo As System.Windows.Forms.ComboBox
    Private WithEvents CartsSoundCardLabel As System.Windows.Forms.Label
    Private WithEvents CartsCardCombo As System.Windows.Forms.ComboBox
    Private WithEvents VtChannelCombo As System.Windows.Forms.ComboBox
    Private WithEvents VtSoundCardLabel As System.Windows.Forms.Label
    Private WithEvents VtCardCombo As System.Windows.Forms.ComboBox
    Private WithEvents FadeoutInfoLabel As System.Windows.Forms.Label
    Private WithEvents FadeOutDurationSelector As System.Windows.Forms.NumericUpDown
    Private WithEvents FadeOutLabel As System.Windows.Forms.Label
    Private WithEvents VtVolDescriptionLabel As System.Windows.Forms.Label
    Private WithEvents VtVolumeNumeric As System.Windows.Forms.NumericUpDown
    Private WithEvents OnVtVolLabel As System.Windows.Forms.Label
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
    Private WithEvents SweeperFitCheck As System.Windows.Forms.CheckBox
    Private WithEvents LineInTitleGroup As System.Windows.Forms.GroupBox
    Private WithEvents LineInTitleText As System.Windows.Forms.TextBox
    Private WithEvents LineInTitleLabel As System.Windows.Forms.Label
    Private WithEvents LineInEnableCheck As System.Windows.Forms.CheckBox
    Private WithEvents InputFadeOutNumeric As System.Windows.Forms.NumericUpDown
    Private WithEvents InputFadeOutLabel As System.Windows.Forms.Label
    Private WithEvents InputFadeInNumeric As System.Windows.Forms.NumericUpDown
End Class
