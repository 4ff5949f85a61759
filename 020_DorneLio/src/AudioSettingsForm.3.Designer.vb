Partial Class AudioSettingsForm
    Inherits System.Windows.Forms.Form

    Private WithEvents InputFadeInLabel As Label
    Private WithEvents PreloadSecondsBox As NumericUpDown
    Private WithEvents PreloadTrackLabel As Label
    Private WithEvents PreloadSecondsLabel As Label
    Private WithEvents StopFadeoutMillisecLabel As Label
    Private WithEvents StopFadeOutBox As NumericUpDown
    Private WithEvents StopFadeOutLabel As Label
    Private WithEvents ArtworkGroup As GroupBox
    Private WithEvents ArtworkCheck As CheckBox
    Private WithEvents ArtworkBrowseButton As Button
    Private WithEvents ArtworkPathBox As TextBox
    Private WithEvents ArtworkPathLabel As Label
    Private WithEvents ResetDetailsLabel As Label
    Private WithEvents ResetSubcategoryCheck As CheckBox
    Private WithEvents ArtistSeparationCheck As CheckBox
    Private WithEvents ArtistSeparationNoteLabel As Label
    Private WithEvents OneInstanceCheck As CheckBox
    Private WithEvents SameAlbumLabel As Label
    Private WithEvents Minutes3Label As Label
    Private WithEvents AlbumRepeatBox As NumericUpDown
    Private WithEvents OutputModeLabel As Label
    Private WithEvents AudioModeCombo As ComboBox
    Friend WithEvents HintTooltip As ToolTip

    Private WithEvents SmartEventsSecondsLabel As Label
    Private WithEvents SmartEventsIntervalBox As NumericUpDown
    Private WithEvents SmartEventsIntervalLabel As Label

    Private WithEvents SameTitleLabel As Label
    Private WithEvents Minutes4Label As Label
    Private WithEvents TitleRepeatBox As NumericUpDown
    Private WithEvents ButtonsGrid As DataGridView
    Private WithEvents RemoveButton As Button
    Private WithEvents AddButton As Button
    Private WithEvents ButtonPluginsList As ListBox
    Friend WithEvents NumberColumn As DataGridViewTextBoxColumn
    Friend WithEvents NameColumn As DataGridViewTextBoxColumn
    Friend WithEvents PathColumn As DataGridViewTextBoxColumn
    Private WithEvents HistoryDaysBox As NumericUpDown
    Private WithEvents TrackTypesList As ComboBox
    Private WithEvents ColorsGroup As GroupBox
    Private WithEvents ColorSchemeLabel As Label
    Private WithEvents StyleCombo As ComboBox
    Friend WithEvents EditStyleButton As Button
    Private WithEvents HighlightPlayedArtistCheck As CheckBox
    Private WithEvents PriorityGroup As GroupBox
    Private WithEvents DefaultPriorityBox As NumericUpDown
    Private WithEvents DefaultPriorityLabel As Label
    Private WithEvents ReducePriorityBox As NumericUpDown
End Class
