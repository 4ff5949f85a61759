' Holds the controls and components of the marker and cue editing form, and disposes of them. The
' fields cover labels, dB, fade and loudness number boxes, a position track bar, a waveform
' picture box, play, stop, cue and marker buttons, a marker context menu, a background analysis
' worker and a track player. Fields declared WithEvents can be bound by Handles clauses in other
' parts of the partial class. Dispose releases the component container and the playback timer only
' on an explicit dispose, then always runs the base Form cleanup.
Partial Public Class MainForm
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private _components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Fields declared without WithEvents cannot appear in Handles clauses, so these labels and
    ''' groups are only read or updated, never listened to.
    ''' </summary>
    Private _titleLabel As System.Windows.Forms.Label
    Private _statusLabel As System.Windows.Forms.Label
    ''' <summary>
    ''' With WithEvents, handlers declared with Handles follow whichever instance is in the field,
    ''' so assigning a new control rewires them without AddHandler calls.
    ''' </summary>
    Friend WithEvents _stopButton As System.Windows.Forms.Button
    Friend WithEvents _defaultButton As System.Windows.Forms.Button
    Friend WithEvents _customSetButton As System.Windows.Forms.Button
    Friend WithEvents _defaultSetButton As System.Windows.Forms.Button
    Private _rateLabel As System.Windows.Forms.Label
    ''' <summary>
    ''' NumericUpDown holds a Decimal value clamped to its Minimum and Maximum, so any dB value read
    ''' here already lies in the configured range.
    ''' </summary>
    Friend WithEvents _inputDbBox As System.Windows.Forms.NumericUpDown
    Friend WithEvents _outputDbBox As System.Windows.Forms.NumericUpDown
    Private _inputDbLabel As System.Windows.Forms.Label
    Private _outputDbLabel As System.Windows.Forms.Label
    Private _gainLabel As System.Windows.Forms.Label
    Private _volumeLabel As System.Windows.Forms.Label
    Private _balanceLabel As System.Windows.Forms.Label
    Private _fadeGroup As System.Windows.Forms.GroupBox
    Private _markerGroup As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' TrackBar.Value is an Integer that stays between Minimum and Maximum; positions have to be
    ''' scaled into that integer range before assignment.
    ''' </summary>
    Friend WithEvents _positionTrackBar As System.Windows.Forms.TrackBar
    Private _waveformPanel As System.Windows.Forms.Panel
    Friend WithEvents _fadeInBox As System.Windows.Forms.NumericUpDown
    Friend WithEvents _fadeOutBox As System.Windows.Forms.NumericUpDown
    Friend WithEvents _playButton As System.Windows.Forms.Button
    Friend WithEvents _fastForwardButton As System.Windows.Forms.Button
    Friend WithEvents _backButton As System.Windows.Forms.Button
    Private _cueGroup As System.Windows.Forms.GroupBox
    Friend WithEvents _topLabel As garraVan.Evritec.Forms.Controls.GradientLabel
    Friend WithEvents _waveFormBox As System.Windows.Forms.PictureBox
    Friend WithEvents _cancelButton As System.Windows.Forms.Button
    Friend WithEvents _saveButton As System.Windows.Forms.Button
    Friend WithEvents _playGradientButton As garraVan.Evritec.Forms.Controls.HoverGradientButton
    Friend WithEvents _stopGradientButton As garraVan.Evritec.Forms.Controls.HoverGradientButton
    Friend WithEvents _loopButton As System.Windows.Forms.Button
    ''' <summary>
    ''' The menu items below are the context menu entries for adding, typing and removing markers.
    ''' </summary>
    Friend WithEvents _markersMenu As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents _addMarkerMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _introMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _loopInMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _loopOutMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _hookInMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _hookOutMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _outroMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _removeMarkerMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _saveWaformCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents _cueStartButton As garraVan.Evritec.Forms.Controls.HoverGradientButton
    Friend WithEvents _cueEndButton As garraVan.Evritec.Forms.Controls.HoverGradientButton
    Friend WithEvents _cueNextButton As garraVan.Evritec.Forms.Controls.HoverGradientButton
    Friend WithEvents _cueOutroButton As garraVan.Evritec.Forms.Controls.HoverGradientButton
    Friend WithEvents _cueHookOutButton As garraVan.Evritec.Forms.Controls.HoverGradientButton
    Friend WithEvents _cueHinButton As garraVan.Evritec.Forms.Controls.HoverGradientButton
    Friend WithEvents _cueLoopOutButton As garraVan.Evritec.Forms.Controls.HoverGradientButton
    Friend WithEvents _cueLinButton As garraVan.Evritec.Forms.Controls.HoverGradientButton
    Friend WithEvents _cueIntroButton As garraVan.Evritec.Forms.Controls.HoverGradientButton
    Friend WithEvents AutoCueButton As garraVan.Evritec.Forms.Controls.HoverGradientButton
    Friend WithEvents StartMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NextMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EndMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DeleteMarkerButton As System.Windows.Forms.Button
    Friend WithEvents AddMarkerButton As System.Windows.Forms.Button
    Friend WithEvents Tooltip As System.Windows.Forms.ToolTip
    Friend WithEvents StartLabel As System.Windows.Forms.Label
    Friend WithEvents OutroLabel As System.Windows.Forms.Label
    Friend WithEvents HookOutLabel As System.Windows.Forms.Label
    Friend WithEvents HookInLabel As System.Windows.Forms.Label
    Friend WithEvents LoopOutLabel As System.Windows.Forms.Label
    Friend WithEvents LoopInLabel As System.Windows.Forms.Label
    Friend WithEvents IntroLabel As System.Windows.Forms.Label
    Friend WithEvents EndLabel As System.Windows.Forms.Label
    Friend WithEvents NextLabel As System.Windows.Forms.Label
    Friend WithEvents MiscGroup As System.Windows.Forms.GroupBox
    Friend WithEvents _loudnessLabel As System.Windows.Forms.Label
    Friend WithEvents LoudnessNumeric As System.Windows.Forms.NumericUpDown
    Friend WithEvents LoudnessNoteLabel As System.Windows.Forms.Label
    Friend WithEvents AddNewMarkerButton As System.Windows.Forms.Button
    Friend WithEvents _detectedLoudnessLabel As System.Windows.Forms.Label
    Friend WithEvents FileLoudnessNumeric As System.Windows.Forms.NumericUpDown
    ''' <summary>
    ''' DoWork runs on a thread-pool thread, so controls must only be touched from ProgressChanged
    ''' or RunWorkerCompleted, which are raised on the UI thread when the worker is started from it.
    ''' </summary>
    Friend WithEvents AnalysisWorker As System.ComponentModel.BackgroundWorker
    Friend WithEvents AnalyzingLabel As System.Windows.Forms.Label
    ''' <summary>
    ''' Declared WithEvents so the form can handle events raised by the player through Handles
    ''' clauses.
    ''' </summary>
    Friend WithEvents CurrentPlayer As garraVan.TrackPlayer

    'Form overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal e As Boolean)
        ' The flag is True for an explicit Dispose call and False from the finalizer, where
        ' managed objects may already be finalized and must not be touched.
        If e Then
            ' The container can be Nothing when no designer component was ever registered, and the
            ' check avoids passing a null reference on.
            If Not (_components Is Nothing) Then
                dmx(_components)
            End If
            ' The timer is released inside the explicit-dispose branch, so the finalizer path
            ' never reaches it.
            Call dmw(_playbackTimer)
        End If
        ' The base call runs in both paths, so the Form still frees its window handle and child
        ' controls even when the flag is False.
        MyBase.Dispose(e)
    End Sub

End Class
