Partial Public Class TrackEditForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' WithEvents lets Handles clauses in this class subscribe to the control, and assigning a new
    ''' control to the field moves those handlers to it.
    ''' </summary>
    Private WithEvents CbsType As ComboBox
    Private WithEvents DpEnd As DateTimePicker
    Private WithEvents DpStart As DateTimePicker
    Private WithEvents CbCategory As ComboBox
    ''' <summary>
    ''' Held as a TextBox, so the play limit arrives as free text and must be parsed wherever it is
    ''' read.
    ''' </summary>
    Private WithEvents TxPlayLimit As TextBox
    ''' <summary>
    ''' Shadows hides the inherited Form.CancelButton property, so inside this class the name means
    ''' this Button, and assigning it does not set the form's own cancel button.
    ''' </summary>
    Private Shadows WithEvents CancelButton As Button
    Private WithEvents TrackNumberBox As TextBox
    Private WithEvents YearBox As TextBox
    Private WithEvents YearLabel As Label
    Private WithEvents AlbumBox As TextBox
    Private WithEvents TitleBox As TextBox
    Private WithEvents ArtistBox As TextBox
    Private WithEvents DiscBox As TextBox
    Private WithEvents BpmBox As TextBox
    Private WithEvents PrecisionCheckBox As CheckBox
    Private WithEvents OverlayCheckBox As CheckBox
    Private WithEvents FolderBrowser As FolderBrowserDialog
    Private WithEvents MoodLabel As Label
    Private WithEvents GenderLabel As Label
    Private WithEvents TrackLanguageLabel As Label
    Private WithEvents OthersTab As TabPage
    Private WithEvents LanguageBox As ComboBox
    Private WithEvents GenderBox As ComboBox
    Private WithEvents MoodBox As ComboBox
    Private WithEvents BuyLinkBox As TextBox
    Private WithEvents BuyLinkLabel As Label
    Private WithEvents IsrcLabel As Label
    Private WithEvents IsrcBox As TextBox
    Private WithEvents SaveId3Button As Button
    Private WithEvents ReloadId3Button As Button
    Private WithEvents CommentsToolStrip As ToolStrip
    Private WithEvents CopyButton As ToolStripButton
    Private WithEvents CutButton As ToolStripButton
End Class
