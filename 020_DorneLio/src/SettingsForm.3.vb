Partial Public Class SettingsForm
    Inherits System.Windows.Forms.Form

#Region " Fields "
    ''' <summary>
    ''' WithEvents lets any method of SettingsForm bind to these controls' events with a Handles
    ''' clause; Private fields stay inside the form, while the Friend ones (ButtonHints, the grid
    ''' columns, EditStyleButton) are visible to the whole assembly.
    ''' </summary>
    Private WithEvents InputFadeOutBox As NumericUpDown
    Private WithEvents InputFadeOutLabel As Label
    Private WithEvents InputFadeInBox As NumericUpDown
    Private WithEvents InputFadeInLabel As Label
    Private WithEvents PreloadBox As NumericUpDown
    Private WithEvents PreloadTrackLabel As Label
    Private WithEvents PreloadSecondsLabel As Label
    ''' <summary>
    ''' Fully qualified System.Windows.Forms names and short names refer to the same types, so the
    ''' short forms depend on System.Windows.Forms being imported.
    ''' </summary>
    Private WithEvents StopFadeoutMillisecLabel As System.Windows.Forms.Label
    Private WithEvents StopFadeOutBox As System.Windows.Forms.NumericUpDown
    Private WithEvents StopFadeOutLabel As System.Windows.Forms.Label
    Private WithEvents ArtworkGroup As System.Windows.Forms.GroupBox
    Private WithEvents ArtworkCheck As System.Windows.Forms.CheckBox
    Private WithEvents ArtBrowseButton As System.Windows.Forms.Button
    Private WithEvents ArtworkPathBox As System.Windows.Forms.TextBox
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
    ''' <summary>
    ''' A ToolTip shows hint text only for controls registered with it through SetToolTip.
    ''' </summary>
    Friend WithEvents ButtonHints As ToolTip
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
    ''' <summary>
    ''' These are text-box columns, so their cells are edited and held as text.
    ''' </summary>
    Friend WithEvents NoColumn As DataGridViewTextBoxColumn
    Friend WithEvents NameColumn As DataGridViewTextBoxColumn
    Friend WithEvents PathColumn As DataGridViewTextBoxColumn
    ''' <summary>
    ''' NumericUpDown.Value is a Decimal, so reading these boxes as whole numbers needs a
    ''' conversion.
    ''' </summary>
    Private WithEvents HistoryDaysBox As NumericUpDown
    Private WithEvents TrackTypesCombo As ComboBox
    Private WithEvents ColorsGroup As GroupBox
    Private WithEvents ColorSchemeLabel As Label
    Private WithEvents StyleCombo As ComboBox
    Friend WithEvents EditStyleButton As Button
    Private WithEvents HighlightPlayedArtistCheck As CheckBox
    Private WithEvents PriorityGroup As GroupBox
    ''' <summary>
    ''' Setting Value outside Minimum to Maximum throws ArgumentOutOfRangeException, so any stored
    ''' default priority must fit the box's range before it is assigned.
    ''' </summary>
    Private WithEvents DefaultPriorityBox As NumericUpDown
#End Region

End Class
