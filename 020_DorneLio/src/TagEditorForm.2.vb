' Declares the tag editor form's control fields and startup state, and its constructor builds the
' designer controls before applying the always-on-top setting and the multi-track button's
' visibility.
Imports Un4seen.Bass

Partial Public Class TagEditorForm
    Inherits Form

    ''' <summary>
    ''' Because these controls are declared WithEvents, any Handles-clause handlers in the class
    ''' attach when a control is assigned to its field and detach when it is replaced.
    ''' </summary>
    Private WithEvents PasteButton As ToolStripButton
    Private WithEvents EndTypeBox As ComboBox
    Private WithEvents EndTypeLabel As Label
    Private WithEvents StartTypeBox As ComboBox
    Private WithEvents StartTypeLabel As Label
    Private WithEvents MoodsButton As Button
    Private WithEvents StartTypesButton As Button
    Private WithEvents LanguagesButton As Button
    Private WithEvents GendersButton As Button
    Private WithEvents MixTypeBox As ComboBox
    Private WithEvents MixTypeLabel As Label
    Private WithEvents ValidationErrors As ErrorProvider
    Friend WithEvents ToolTips As ToolTip
    Private WithEvents InternetAlbumArtButton As Button
    Private WithEvents Url1Box As TextBox
    Private WithEvents Url1Label As Label
    Private WithEvents RatingBox As ComboBox
    Private WithEvents RatingLabel As Label
    Private WithEvents Url2Box As TextBox
    Private WithEvents Url2Label As Label
    Private WithEvents MoveToSubcategoryLabel As Label
    Private WithEvents SubcatMoveToBox As ComboBox
    Private WithEvents MoveToLabel As Label
    Private WithEvents CatMoveToBox As ComboBox
    Private WithEvents ModifiedLabel As Label
    Private WithEvents AddedLabel As Label
    Private WithEvents StartEventBox As ComboBox
    Private WithEvents EndEventBox As ComboBox
    Private WithEvents StartEventLabel As Label
    Private WithEvents EndEventLabel As Label
    Private WithEvents OriginalStreamTitleCheck As CheckBox
    Private WithEvents LabelBox As TextBox
    Private WithEvents LabelCaption As Label
    Private WithEvents MultiTrackButton As Button
    Private WithEvents AssociatedArtistsBox As TextBox
    Private WithEvents AssociatedArtistsLabel As Label
    Private WithEvents LbidLabel As Label

    ''' <summary>
    ''' The value comes from [Module].GetString with a fixed numeric key and is read once for each
    ''' form instance.
    ''' </summary>
    Private ReadOnly _configText As String = [Module].GetString(Of String)(2469428036UI)
    ''' <summary>
    ''' Field initializers run before the constructor body, so the track player exists before
    ''' InitializeComponent creates any controls.
    ''' </summary>
    Private WithEvents CurrentTrackPlayer As garraVan.TrackPlayer = CreateTrackPlayer()

    Private ReadOnly _channelInfo As BASS_CHANNELINFO = CreateChannelInfo()
    Private ReadOnly _currentPath As String = ""

    Private CtrlDown As Boolean = False

    ''' <summary>
    ''' InitializeComponent must run first, since WithEvents control fields such as MultiTrackButton
    ''' hold Nothing until it assigns them.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
        SetTopMost(Me, garraVan.Vars.AlwaysOnTop)
        SetVisible(MultiTrackButton, ReadVarsFlag())
    End Sub

End Class
