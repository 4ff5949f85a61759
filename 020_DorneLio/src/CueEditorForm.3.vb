Imports Un4seen.Bass

Partial Public Class CueEditorForm
    Inherits Form

    Friend WithEvents StartMenuItem2 As ToolStripMenuItem
    Friend WithEvents NextMenuItem2 As ToolStripMenuItem
    Friend WithEvents EndMenuItem2 As ToolStripMenuItem
    Private WithEvents DeleteMarkerButton2 As Button
    Private WithEvents AddMarkerButton2 As Button
    Friend WithEvents HelpTips As ToolTip
    Private WithEvents StartLabel As Label
    Private WithEvents OutroLabel As Label
    Private WithEvents HookOutLabel As Label
    Private WithEvents HookInLabel As Label
    Private WithEvents LoopOutLabel As Label
    Private WithEvents LoopInLabel As Label
    Private WithEvents IntroLabel As Label
    Private WithEvents EndLabel As Label
    Private WithEvents NextLabel As Label
    Private WithEvents MiscGroupBox As GroupBox
    Private WithEvents LoudnessLabel As Label
    Private WithEvents LoudnessNumeric As NumericUpDown
    Private WithEvents LoudnessNoteLabel As Label
    Private WithEvents AddNewMarkerButton As Button
    Private WithEvents DetectedLoudnessLabel2 As Label
    Private WithEvents FileLoudnessNumeric As NumericUpDown
    Friend WithEvents AnalyzerWorker As System.ComponentModel.BackgroundWorker
    Private WithEvents AnalyzingLabel As Label
    ''' <summary>
    ''' Replaced whenever TrackToLoad is set; the previous player is passed to DisposePlayer before
    ''' a new one is assigned.
    ''' </summary>
    Private WithEvents CurrentTrackPlayer As garraVan.TrackPlayer = Nothing

    ''' <summary>
    ''' Updated only when a track with a song id other than -1 is loaded; otherwise it keeps its
    ''' earlier value.
    ''' </summary>
    Private _trackIndex As Integer = 0
    Private SelectionStartIndex As Integer = -1
    Private _startPosition As Long = -1L
    Private SelectionEndIndex As Integer = -1
    ' number of pixels per second
    Private ReadOnly _scaleFactor As Single = 10.0F
    Private IsAlternate As Boolean = False
    ' the (self disposing!) timer for preview
    Private ReadOnly _defaultLoudness As Integer = 50
    Private ReadOnly _settingsPrefix As String = ""
    Private _envelopeChannel As Integer = 0
    Private _playbackOffset As Integer = -1
    ' current time, milliseconds
    Private _lastPosition As Long = -100L
    Private _isAnalyzing As Boolean = False
    Private _isLoaded As Boolean = False
    Private IsLooping As Boolean = False
    ''' <summary>
    ''' Set to True when TrackToLoad adopts a real track.
    ''' </summary>
    Private _isCancelled As Boolean = False
    ''' <summary>
    ''' ReadOnly fixes only the list reference, so markers can still be added and removed.
    ''' </summary>
    Private ReadOnly _markers As New List(Of Marker2)

    ''' <summary>
    ''' _sourcePath is ReadOnly, so the constructor is the only place it can be set; passing Nothing
    ''' leaves it Nothing.
    ''' </summary>
    Public Sub New(Optional path As String = Nothing)
        If path IsNot Nothing Then
            _sourcePath = path
        End If
        InitializeComponent()
        ' This runs after InitializeComponent because it and the next line act on the form and a
        ' check box that InitializeComponent sets up.
        SetTopMost(Me, garraVan.Vars.AlwaysOnTop)
        SetChecked(SaveWaformCheckBox, ToBoolean(GetSettingValue("", "", "")))
    End Sub

    ''' <summary>
    ''' The scheme is read from garraVan.Vars on every call, so calling this again picks up a
    ''' changed scheme. The play and stop buttons and the top label get True, while all cue buttons
    ''' get False.
    ''' </summary>
    Private Sub ApplyColorScheme()
        SetButtonStyle(garraVan.Vars.ColorScheme, PlayHoverButton2, True)
        SetButtonStyle(garraVan.Vars.ColorScheme, StopHoverButton2, True)
        SetLabelStyle(garraVan.Vars.ColorScheme, TopLabel2, True)
        ' Color.FromArgb reads the scheme value as a packed 32-bit ARGB integer.
        SetBackColor(PositionLabel, Color.FromArgb(garraVan.Vars.ColorScheme.MainColor))
        SetForeColor(PositionLabel, Color.FromArgb(garraVan.Vars.ColorScheme.ColorMainText))
        SetBackColor(_durationLabel, Color.FromArgb(garraVan.Vars.ColorScheme.MainColor))
        SetForeColor(_durationLabel, Color.FromArgb(garraVan.Vars.ColorScheme.ColorMainText))
        SetButtonStyle(garraVan.Vars.ColorScheme, CueStartButton2, False)
        SetButtonStyle(garraVan.Vars.ColorScheme, CueIntroButton2, False)
        SetButtonStyle(garraVan.Vars.ColorScheme, CueLinButton, False)
        SetButtonStyle(garraVan.Vars.ColorScheme, CueLoutButton, False)
        SetButtonStyle(garraVan.Vars.ColorScheme, CueHinButton, False)
        SetButtonStyle(garraVan.Vars.ColorScheme, CueHoutButton, False)
        SetButtonStyle(garraVan.Vars.ColorScheme, CueOutroButton2, False)
        SetButtonStyle(garraVan.Vars.ColorScheme, CueNextButton2, False)
        SetButtonStyle(garraVan.Vars.ColorScheme, CueEndButton2, False)
        SetButtonStyle(garraVan.Vars.ColorScheme, AutoCueButton2, False)
    End Sub

    Friend Property Preferences() As TrackEditForm
        Get
            Return _options
        End Get
        Set(value As TrackEditForm)
            _options = value
        End Set
    End Property

    ''' <summary>
    ''' Stays -1 until a caller sets it.
    ''' </summary>
    Friend WriteOnly Property PlaybackOffset() As Integer
        Set(value As Integer)
            _playbackOffset = value
        End Set
    End Property

    ''' <summary>
    ''' Sets up new track
    ''' </summary>
    Friend WriteOnly Property TrackToLoad() As garraVan.TrackPlayer
        Set(value As garraVan.TrackPlayer)
            ' The old player is disposed before any replacement is made.
            If CurrentTrackPlayer IsNot Nothing Then
                DisposePlayer(CurrentTrackPlayer)
                CurrentTrackPlayer = Nothing
            End If

            ' A fresh player is created even when the branch below goes on to replace it.
            CurrentTrackPlayer = CreateTrackPlayer()

            ' value must not be Nothing, because its TrackData is read here unconditionally. With
            ' a song id of -1, the fresh empty player is kept, its song id is set to -1, and value
            ' itself is not adopted.
            If GetSongId(value.TrackData) = -1 Then
                SetSongId(CurrentTrackPlayer.TrackData, -1)
            Else
                ' The index is read from value before the swap on the next line.
                _trackIndex = GetPlayerId(value.TrackData)
                CurrentTrackPlayer = value
                _isCancelled = True
                ' The adopted track is prepared for the mixer card type, passing False for both
                ' flags.
                CreatePlayer(CurrentTrackPlayer, garraVan.SoundCard.CardTypes.MixerCard, False, False)
            End If
        End Set
    End Property

End Class
