Imports System.ComponentModel
Imports Un4seen.Bass
Imports Un4seen.Bass.Misc

Partial Public Class CueEditorForm
    Inherits Form

#Region "Windows Form-Designer generierter Code"

    ''' <summary>
    ''' Designer container for components that need disposal; Dispose treats its presence as the
    ''' signal that designer cleanup is due.
    ''' </summary>
    Private _components As System.ComponentModel.IContainer
    Private _titleLabel As Label
    Private _infoLabel As Label
    Private _dbInLabel As Label
    Private _dbOutLabel As Label
    Private _fadeLabel As Label
    Private _fadeInLabel As Label
    ''' <summary>
    ''' This field is declared without WithEvents, so no Handles clause can bind to this control's
    ''' events, and any handler must be attached with AddHandler.
    ''' </summary>
    Private NextThresholdBox As NumericUpDown
    Private _fadeOutLabel As Label
    Private _loopLabel As Label
    Private _playbackGroup As GroupBox
    Private _cueGroup As GroupBox
    Private _waveformPanel As Panel
    Private _markersGroup As GroupBox
    Private _durationLabel As Label
    ''' <summary>
    ''' Shadows hides the inherited Form.CancelButton property, so inside this class the name refers
    ''' to this button field rather than the form's Escape-key button setting.
    ''' </summary>
    Friend Shadows WithEvents CancelButton As Button
    Private PositionLabel As Label
    Friend WithEvents StartMenuItem As ToolStripMenuItem
    Friend WithEvents NextMenuItem As ToolStripMenuItem
    Friend WithEvents EndMenuItem As ToolStripMenuItem
    Friend WithEvents DeleteMarkerButton As Button
    Friend WithEvents AddMarkerButton As Button
    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents _startLabel As Label
    Friend WithEvents _outroLabel As Label
    Friend WithEvents _hookOutLabel As Label
    Friend WithEvents _hookInLabel As Label
    Friend WithEvents _loopOutLabel As Label
    Friend WithEvents _loopInLabel As Label
    Friend WithEvents _introLabel As Label
    Friend WithEvents _endLabel As Label
    Friend WithEvents _nextLabel As Label
    Friend WithEvents MiscGroup As GroupBox
    Friend WithEvents _loudnessLabel As Label
    Friend WithEvents LoudnessInput As NumericUpDown
    Friend WithEvents _loudnessNoteLabel As Label
    Friend WithEvents DetectedLoudnessLabel As Label
    Friend WithEvents FileLoudnessInput As NumericUpDown
    ''' <summary>
    ''' Under BackgroundWorker's contract, the DoWork handler runs on a thread-pool thread and must
    ''' not touch the controls above directly. Progress and completion handlers are raised back on
    ''' the UI thread when the worker is started from it.
    ''' </summary>
    Friend WithEvents AnalysisWorker As System.ComponentModel.BackgroundWorker
    Friend WithEvents _analyzingLabel As Label
    Friend WithEvents CurrentSong As garraVan.TrackPlayer

    ''' <summary>
    ''' Managed cleanup runs only on an explicit dispose (disposing True) and only when the designer
    ''' container exists. The base call runs in every case, so the form's window resources are
    ''' released.
    ''' </summary>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso _components IsNot Nothing Then
            ' The playback timer is declared outside the designer region and gets its own release,
            ' ahead of the container's.
            DisposeTimer(_playbackTimer)
            DisposeObject(_components)
        End If
        MyBase.Dispose(disposing)
    End Sub

#End Region

    ''' <summary>
    ''' Because these fields are ReadOnly, their values can be set only here or in a constructor and
    ''' stay fixed for the dialog's lifetime. The same applies to the other ReadOnly fields below.
    ''' </summary>
    Private ReadOnly _sourcePath As String
    ''' <summary>
    ''' BASS.NET WaveForm object that renders a track's waveform image.
    ''' </summary>
    Private _waveForm As Un4seen.Bass.Misc.WaveForm
    Private _isEnabled As Boolean
    ''' <summary>
    ''' BASS.NET timer whose Tick event fires on a fixed interval; it is held in a field so Dispose
    ''' can release it.
    ''' </summary>
    Private _playbackTimer As Un4seen.Bass.BASSTimer
    Private StepIndex As Integer
    Private _statusText As String
    Private _options As TrackEditForm
End Class
