Imports garraVan
Imports Un4seen.Bass

Partial Public Class TrackEditForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' WithEvents lets methods in this partial class attach to these controls with Handles clauses;
    ''' every control stays Nothing until InitializeComponent assigns it.
    ''' </summary>
    Private WithEvents PasteButton As ToolStripButton
    Private WithEvents EndTypeComboBox As ComboBox
    Private WithEvents EndTypeLabel As Label
    Private WithEvents StartTypeComboBox As ComboBox
    Private WithEvents StartTypeLabel As Label
    Private WithEvents MoodsButton As Button
    Private WithEvents StartTypesButton As Button
    Private WithEvents LanguagesButton As Button
    Private WithEvents GendersButton As Button
    Private WithEvents MixTypeComboBox As ComboBox
    Private WithEvents MixTypeLabel As Label
    Private WithEvents ErrorProvider As System.Windows.Forms.ErrorProvider
    ''' <summary>
    ''' Unlike the other controls, this one is Friend, so other code in the same assembly can reach
    ''' it.
    ''' </summary>
    Friend WithEvents HelpToolTip As ToolTip
    Private WithEvents InternetAlbumArtButton As Button
    Private WithEvents Url1TextBox As TextBox
    Private WithEvents Url1Label As Label
    Private WithEvents RatingComboBox As ComboBox
    Private WithEvents RatingLabel As Label
    Private WithEvents Url2TextBox As TextBox
    Private WithEvents Url2Label As Label
    Private WithEvents MoveToSubcategoryLabel As Label
    Private WithEvents SubcategoryMoveToComboBox As ComboBox
    Private WithEvents MoveToLabel As Label
    Private WithEvents CategoryMoveToComboBox As ComboBox
    Private WithEvents ModifiedLabel As Label
    Private WithEvents AddedLabel As Label
    Private WithEvents StartEventComboBox As ComboBox
    Private WithEvents EndEventComboBox As ComboBox
    Private WithEvents StartEventLabel As Label
    Private WithEvents EndEventLabel As Label
    Private WithEvents OriginalStreamTitleCheckBox As CheckBox
    Private WithEvents LabelTextBox As TextBox
    Private WithEvents LabelNameLabel As Label
    Private WithEvents MultiTrackButton As Button
    Private WithEvents AssociatedArtistsTextBox As TextBox
    Private WithEvents AssociatedArtistsLabel As Label
    Private WithEvents IdLabel As Label
    Private WithEvents AlternateTitleTextBox As TextBox
    Private WithEvents AlternativeMetadataLabel As Label

    ''' <summary>
    ''' Read from Vars.AppDir when the form is created; ReadOnly keeps it fixed afterwards.
    ''' </summary>
    Private ReadOnly _lookupText As String = Vars.AppDir
    ''' <summary>
    ''' Created by a field initializer, so it exists before the constructor body and
    ''' InitializeComponent run.
    ''' </summary>
    Private WithEvents Player As TrackPlayer = New TrackPlayer()
    ''' <summary>
    ''' ReadOnly fixes only the reference; the object's own fields can still be written.
    ''' </summary>
    Private ReadOnly _channelInfo As BASS_CHANNELINFO = New BASS_CHANNELINFO()
    Private ReadOnly _pendingValue As String = ""
    Private _categoriesLoaded As Boolean = False

    ''' <summary>
    ''' InitializeComponent must run first, because the next lines use MultiTrackButton, which is
    ''' Nothing until then.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
        ' The setting is read once, so the form keeps the value it had when it was opened.
        Me.TopMost = Vars.AlwaysOnTop
        ' The button is shown only when CheckLicenseStatus returns True.
        MultiTrackButton.Visible = CheckLicenseStatus()
    End Sub
End Class
