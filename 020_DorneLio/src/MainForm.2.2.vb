' Part of a form that works with a track's cue points. Its fields hold the loaded player, cue and
' marker positions, and editing flags. The constructor records an optional song path before
' building the controls. Assigning SelectedTrack swaps the player: any earlier one is disposed
' first. The form then either keeps a fresh player tagged with song id -1, or adopts the given
' one, creates its track on the cue sound card and marks the form as changed.
Imports System.ComponentModel
Imports Un4seen.Bass

Partial Public Class MainForm
    Inherits System.Windows.Forms.Form

    Friend WithEvents HintTips As ToolTip
    Private WithEvents LoudnessLabel2 As Label
    Private WithEvents LoudnessInput As NumericUpDown
    Private WithEvents DetectedLoudnessLabel2 As Label
    Private WithEvents FileLoudnessInput As NumericUpDown
    Private WithEvents CurrentSong As garraVan.TrackPlayer = Nothing

    Private CueIndex As Integer = 0
    Private StartPosition As Integer = -1
    Private _startPosition As Long = -1L
    Private MarkerIndex As Integer = -1
    Private ReadOnly TargetLoudness As Single = 10.0F
    Private IsAnalyzing As Boolean = False
    Private ReadOnly UpdateInterval As Integer = 50
    Private ReadOnly CueFilePath As String = ""
    Private FadeOutPosition As Integer = 0
    Private LoopCount As Integer = -1
    Private ElapsedBytes As Long = -100L
    Private IsSaving As Boolean = False
    Private IsLoopEnabled As Boolean = False
    Private IsCueMode As Boolean = False
    Private IsDirty As Boolean = False
    Private ReadOnly Markers As New List(Of Marker2)

    Public Sub New(Optional filePath As String = Nothing)
        If filePath IsNot Nothing Then
            ' SongPath is set before InitializeComponent, so the path is already in place while
            ' the controls are being built.
            SongPath = filePath
        End If
        InitializeComponent()
        SetTopMost(Me, garraVan.Vars.AlwaysOnTop)
        SetChecked(SaveWaveformCheckBox, ToBooleanValue(GetSettingValue("", "", "")))
    End Sub

    Private Sub ApplyColorScheme()
        ' All styling comes from the same current color scheme. The hover buttons and top label
        ' pass True, the cue buttons pass False, and the cue and status labels take the scheme's
        ' main and main-text colors directly.
        ApplyButtonStyle(garraVan.Vars.ColorScheme, HoverPlayButton, True)
        ApplyButtonStyle(garraVan.Vars.ColorScheme, HoverStopButton, True)
        ApplyLabelStyle(garraVan.Vars.ColorScheme, TopLabel2, True)
        SetBackColor(CueLabel, Color.FromArgb(garraVan.Vars.ColorScheme.MainColor))
        SetForeColor(CueLabel, Color.FromArgb(garraVan.Vars.ColorScheme.ColorMainText))
        SetBackColor(StatusLabel, Color.FromArgb(garraVan.Vars.ColorScheme.MainColor))
        SetForeColor(StatusLabel, Color.FromArgb(garraVan.Vars.ColorScheme.ColorMainText))
        ApplyButtonStyle(garraVan.Vars.ColorScheme, StartCueButton, False)
        ApplyButtonStyle(garraVan.Vars.ColorScheme, IntroCueButton, False)
        ApplyButtonStyle(garraVan.Vars.ColorScheme, LoopInCueButton, False)
        ApplyButtonStyle(garraVan.Vars.ColorScheme, LoopOutCueButton, False)
        ApplyButtonStyle(garraVan.Vars.ColorScheme, HookInCueButton, False)
        ApplyButtonStyle(garraVan.Vars.ColorScheme, HookOutCueButton, False)
        ApplyButtonStyle(garraVan.Vars.ColorScheme, OutroCueButton, False)
        ApplyButtonStyle(garraVan.Vars.ColorScheme, NextCueButton, False)
        ApplyButtonStyle(garraVan.Vars.ColorScheme, EndCueButton, False)
        ApplyButtonStyle(garraVan.Vars.ColorScheme, AutoCueButton2, False)
    End Sub

    ''' <summary>
    ''' Both the getter and the setter go through PlaybackStateHolder, so Session and that field
    ''' always refer to the same object.
    ''' </summary>
    Friend Property Session As AnalysisSession
        Get
            Return PlaybackStateHolder
        End Get
        Set(value As AnalysisSession)
            PlaybackStateHolder = value
        End Set
    End Property

    ''' <summary>
    ''' Writing MarkerIndex2 stores the value in LoopCount; MarkerIndex is not touched.
    ''' </summary>
    Friend WriteOnly Property MarkerIndex2 As Integer
        Set(value As Integer)
            LoopCount = value
        End Set
    End Property

    Friend WriteOnly Property SelectedTrack As garraVan.TrackPlayer
        Set(value As garraVan.TrackPlayer)
            ' value must not be Nothing, because its TrackData is read below.
            If CurrentSong IsNot Nothing Then
                DisposePlayer(CurrentSong)
                CurrentSong = Nothing
            End If

            CurrentSong = CreateTrackPlayer()

            ' With a song id of -1, the fresh player is kept and also tagged -1. Otherwise value
            ' replaces it, CueIndex takes value's player id, and IsDirty is set before the track
            ' is created.
            If GetSongId(value.TrackData) = -1 Then
                SetSongId(CurrentSong.TrackData, -1)
            Else
                CueIndex = GetPlayerId(value.TrackData)
                CurrentSong = value
                IsDirty = True
                CreateTrack(CurrentSong, garraVan.SoundCard.CardTypes.Cue, False, False)
            End If
        End Set
    End Property
End Class
