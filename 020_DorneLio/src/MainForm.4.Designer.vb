Imports garraVan

Partial Class MainForm
    Inherits System.Windows.Forms.Form

    Private TitleLabel As Label
    Private SubtitleLabel As Label
    Private WithEvents AutoCueButton2 As Evritec.Forms.Controls.HoverGradientButton
    Friend WithEvents StartMenuItem2 As ToolStripMenuItem
    Friend WithEvents NextMenuItem2 As ToolStripMenuItem
    Friend WithEvents EndMenuItem2 As ToolStripMenuItem
    Private WithEvents DeleteMarkerButton2 As Button
    Private WithEvents AddMarkerButton2 As Button
    Friend WithEvents Tooltip2 As ToolTip
    Private WithEvents StartLabel2 As Label
    Private WithEvents OutroLabel2 As Label
    Private WithEvents HookOutLabel2 As Label
    Private WithEvents HookInLabel2 As Label
    Private WithEvents LoopOutLabel2 As Label
    Private WithEvents LoopInLabel2 As Label
    Private WithEvents IntroLabel2 As Label
    Private WithEvents EndLabel2 As Label
    Private WithEvents NextLabel2 As Label
    Private WithEvents MiscGroup2 As GroupBox
    Private WithEvents LoudnessLabel As Label
    Private WithEvents LoudnessNumeric2 As NumericUpDown
    Private WithEvents LoudnessNoteLabel2 As Label
    Private WithEvents AddNewMarkerButton2 As Button
    Private WithEvents DetectedLoudnessLabel As Label
    Private WithEvents FileLoudnessNumeric2 As NumericUpDown
    Friend WithEvents AnalysisWorker2 As ComponentModel.BackgroundWorker
    Private WithEvents AnalyzingLabel2 As Label
    Private WithEvents CurrentPlayer2 As TrackPlayer = Nothing

    Private _activeIndex As Integer = 0
    Private ReadOnly _filePath As String = Nothing
    Private _lastCueMs As Integer = -1
    Private _lastPositionMs As Long = -1L
    Private _channelCount As Integer = -1
    Private ReadOnly _sampleRate As Single = 10.0F
    Private _analysisDone As Boolean = False
    Private _playbackTimer As Un4seen.Bass.BASSTimer = Nothing
    Private ReadOnly _sampleLength As Integer = 50
    Private ReadOnly _caption As String = ""
    Private _fxHandle As Integer = 0
    Private _fadeOutLength As Integer = -1
    Private _elapsedBytes As Long = -100L
    Private _isAnalyzed As Boolean = False
    Private _currentStatus As String = Nothing
    Private _isPlaying As Boolean = False
    Private _isDirty As Boolean = False
    Private _fallbackMode As Boolean = False
    Private ReadOnly _markers As List(Of CuePoint) = New List(Of CuePoint)()
    Private _timeline As TagEditorForm

    Public Sub New(Optional fileName As String = Nothing)
        If fileName IsNot Nothing Then
            _filePath = fileName
        End If
        InitializeComponent()
        Me.TopMost = Vars.AlwaysOnTop
        SaveWaformCheckBox.Checked = CBool(ReadSetting("", "", ""))
    End Sub

    Private Sub ApplyColorScheme()
        SetControlColors(Vars.ColorScheme, PlayGradientButton, True)
        SetControlColors(Vars.ColorScheme, StopGradientButton, True)
        SetControlColors(Vars.ColorScheme, TopLabel, True)
        SubtitleLabel.BackColor = Color.FromArgb(Vars.ColorScheme.MainColor)
        SubtitleLabel.ForeColor = Color.FromArgb(Vars.ColorScheme.ColorMainText)
        TitleLabel.BackColor = Color.FromArgb(Vars.ColorScheme.MainColor)
        TitleLabel.ForeColor = Color.FromArgb(Vars.ColorScheme.ColorMainText)
        SetControlColors(Vars.ColorScheme, CueStartButton, False)
        SetControlColors(Vars.ColorScheme, CueIntroButton, False)
        SetControlColors(Vars.ColorScheme, CueLinButton, False)
        SetControlColors(Vars.ColorScheme, CueLoutButton, False)
        SetControlColors(Vars.ColorScheme, CueHinButton, False)
        SetControlColors(Vars.ColorScheme, CueHoutButton, False)
        SetControlColors(Vars.ColorScheme, CueOutroButton, False)
        SetControlColors(Vars.ColorScheme, CueNextButton, False)
        SetControlColors(Vars.ColorScheme, CueEndButton, False)
        SetControlColors(Vars.ColorScheme, AutoCueButton2, False)
    End Sub

    Friend Property Timeline As TagEditorForm
        Get
            Return _timeline
        End Get
        Set(value As TagEditorForm)
            _timeline = value
        End Set
    End Property

    Friend WriteOnly Property SelectedMarker As Integer
        Set(value As Integer)
            _fadeOutLength = value
        End Set
    End Property
End Class
