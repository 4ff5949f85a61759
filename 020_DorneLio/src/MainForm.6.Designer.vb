Partial Class MainForm
    Inherits System.Windows.Forms.Form

    'REQUIRED BY THE WINDOWS FORM DESIGNER

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If _components IsNot Nothing Then
                DisposeTimer(_playbackTimer)
                DisposeObject(_components)
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private TimeLabel As Label
    Private LevelLabel As Label
    Private DbLabel As Label
    Private DbOutLabel As Label
    Private FadeLabel As Label
    Private FadeSpeed As NumericUpDown
    Private FadeInLabel As Label
    Private FadeOutLabel As Label
    Private SetupGroup As GroupBox
    Private OutputGroup As GroupBox
    Private ContentPanel As Panel
    Private TransportGroup As GroupBox
    Private StatusLabel As Label
    Private CueLabel As Label
    Friend WithEvents AddMarkerItem As ToolStripMenuItem
    Friend WithEvents IntroItem As ToolStripMenuItem
    Friend WithEvents LoopInItem As ToolStripMenuItem
    Friend WithEvents LoopOutItem As ToolStripMenuItem
    Friend WithEvents HookInItem As ToolStripMenuItem
    Friend WithEvents HookOutItem As ToolStripMenuItem
    Friend WithEvents OutroItem As ToolStripMenuItem
    Friend WithEvents RemoveMarkerItem As ToolStripMenuItem
    Friend WithEvents SaveWaveFormCheck As CheckBox
    Friend WithEvents CueHookOutButton As garraVan.Evritec.Forms.Controls.HoverGradientButton
    Friend WithEvents CueHookInButton As garraVan.Evritec.Forms.Controls.HoverGradientButton
    Friend WithEvents CueLoopOutButton As garraVan.Evritec.Forms.Controls.HoverGradientButton
    Friend WithEvents CueLoopInButton As garraVan.Evritec.Forms.Controls.HoverGradientButton
    Friend WithEvents StartItem As ToolStripMenuItem
    Friend WithEvents NextItem As ToolStripMenuItem
    Friend WithEvents EndItem As ToolStripMenuItem
    Friend WithEvents HintToolTip As ToolTip
    Friend WithEvents LoudnessBox As NumericUpDown
    Friend WithEvents butAddNewMarker As Button
    Friend WithEvents FileLoudnessBox As NumericUpDown
    Friend WithEvents LBanalyzing As Label
    Friend WithEvents CurrentSongPlayer As garraVan.TrackPlayer

    Private ReadOnly SongPath As String
    Private IsWaveLoaded As Boolean
    Private HookInPosition As Integer
    Private _statusText As String
    Private PlaybackStateHolder As AnalysisSession
End Class
