Partial Public Class TagEditorForm
    Inherits Form

    Private WithEvents TypeComboBox As ComboBox
    Private WithEvents EndDatePicker As DateTimePicker
    Private WithEvents StartDatePicker As DateTimePicker
    Private WithEvents CategoryComboBox As ComboBox
    Private WithEvents PlayLimitTextBox As TextBox
    Private WithEvents CancelButton As Button
    Private WithEvents TrackNumberTextBox As TextBox
    Private WithEvents YearTextBox As TextBox
    Private WithEvents YearLabel As Label
    Private WithEvents AlbumTextBox As TextBox
    Private WithEvents TitleTextBox As TextBox
    Private WithEvents ArtistTextBox As TextBox
    Private WithEvents DiscTextBox As TextBox
    Private WithEvents BpmTextBox As TextBox
    Private WithEvents PrecisionCheckBox As CheckBox
    Private WithEvents OverlayCheckBox As CheckBox
    Private WithEvents FolderBrowserDialog As FolderBrowserDialog
    Private WithEvents MoodLabel As Label
    Private WithEvents GenderLabel As Label
    Private WithEvents TrackLanguageLabel As Label
    Private WithEvents OthersTabPage As TabPage
    Private WithEvents LanguageComboBox As ComboBox
    Private WithEvents GenderComboBox As ComboBox
    Private WithEvents MoodComboBox As ComboBox
    Private WithEvents BuyLinkTextBox As TextBox
    Private WithEvents BuyLinkLabel As Label
    Private WithEvents IsrcLabel As Label
    Private WithEvents IsrcTextBox As TextBox
    Private WithEvents SaveButton2 As Button
    Private WithEvents ReloadButton As Button
    Private WithEvents CommentsToolStrip As ToolStrip
    Private WithEvents CopyToolStripButton As ToolStripButton
    Private WithEvents CutToolStripButton As ToolStripButton
End Class
