Partial Public Class MainForm2
    Inherits Form

    ''' <summary>
    ''' Container that collects the components created alongside the controls; Dispose releases it,
    ''' and everything added to it, only when disposing is True.
    ''' </summary>
    Private _components As System.ComponentModel.IContainer
    Private _statusLabel As Label
    ''' <summary>
    ''' Fields marked WithEvents let handler methods attach through Handles clauses; assigning a new
    ''' control to such a field detaches those handlers from the old instance and attaches them to
    ''' the new one.
    ''' </summary>
    Friend WithEvents lbPlayingArtist As System.Windows.Forms.Label
    Friend WithEvents splitC2 As System.Windows.Forms.SplitContainer
    Friend WithEvents splitC1 As System.Windows.Forms.SplitContainer
    ''' <summary>
    ''' Panels declared without WithEvents, like this one, cannot be the target of a Handles clause,
    ''' so any events on them need AddHandler.
    ''' </summary>
    Private TopPanel As Panel
    Friend WithEvents butPlay As garraVan.Evritec.Forms.Controls.HoverGradientButton
    Friend WithEvents butStop As garraVan.Evritec.Forms.Controls.HoverGradientButton
    Friend WithEvents butRestart As garraVan.Evritec.Forms.Controls.HoverGradientButton
    Private BottomPanel As Panel
    Private _textColumn As DataGridViewTextBoxColumn
    Private _buttonColumn As DataGridViewButtonColumn
    Friend WithEvents lbDate As Label
    Friend WithEvents toolStripMenuItem3 As ToolStripMenuItem
    Friend WithEvents toolStripMenuItem2 As ToolStripMenuItem
    Friend WithEvents lbOutro As Label
    Private BackgroundPanel As garraVan.Evritec.Forms.Controls.GradientPanel
    Friend WithEvents cbSweeperCategory As ComboBox
    Private _playlistGrid As DataGrid
    Private _fileMenuItem As ToolStripMenuItem
    Private _editMenuItem As ToolStripMenuItem
    Private _extraMenuItem As ToolStripMenuItem
    Friend WithEvents vuMeter2 As VU_MeterLibrary.VuMeter
    Friend WithEvents vuMeter1 As VU_MeterLibrary.VuMeter
    Friend WithEvents lbPlayingTitle As System.Windows.Forms.Label
    Friend WithEvents exitToolStripMenuItem As ToolStripMenuItem
    Private _optionsMenuItem As ToolStripMenuItem
    Friend WithEvents lbRemaining As Label
    Friend WithEvents lbIntro As Label
    Friend WithEvents lbTime As Label
    Friend WithEvents pbLogo As PictureBox
    Friend WithEvents panelZone3 As MdiTabControl.TabControl
    Friend WithEvents panelZone2 As MdiTabControl.TabControl
    Friend WithEvents panelZone4 As MdiTabControl.TabControl
    Friend WithEvents butLoop As garraVan.Evritec.Forms.Controls.HoverGradientButton
    Friend WithEvents TableBottom As TableLayoutPanel
    Friend WithEvents tblVU As TableLayoutPanel
    Friend WithEvents pbOverlayCancel As PictureBox
    Friend WithEvents Timer_Watchdog As Timer
    Friend WithEvents TimerUI As Timer
    Friend WithEvents Timer1 As Timer
    Friend WithEvents ToolTip1 As ToolTip
    Friend WithEvents Timer2 As Timer
    Friend WithEvents cbRotation As ComboBox
    Friend WithEvents ClearToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents VuMeter6 As VU_MeterLibrary.VuMeter
    Friend WithEvents VuMeter5 As VU_MeterLibrary.VuMeter
    Friend WithEvents VuMeter4 As VU_MeterLibrary.VuMeter
    Friend WithEvents VuMeter3 As VU_MeterLibrary.VuMeter
    Friend WithEvents butLogin As garraVan.Evritec.Forms.Controls.HoverGradientButton
    Friend WithEvents lbAlbumYear As Label
    Friend WithEvents lbRotation As Label
    Friend WithEvents lbSweeperCategory As Label
    Friend WithEvents tblRotationSweeper As TableLayoutPanel
    Friend WithEvents lbIntroTop As Label
    Friend WithEvents lbOutroTop As Label
    Friend WithEvents lbRemainingTop As Label
    Friend WithEvents lbClock As Label
    Friend WithEvents lbOverlayVT As Label
    Friend WithEvents pbCancelVT As PictureBox
    Friend WithEvents pbAlbumArt As PictureBox
    Friend WithEvents notifyIcon1 As NotifyIcon
    Friend WithEvents ToolStripSeparator1 As ToolStripSeparator
    Friend WithEvents ShowTracyNotificationToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents butRecord As garraVan.Evritec.Forms.Controls.HoverGradientButton
    Friend WithEvents LBoutput As Label
    ''' <summary>
    ''' Each of these players, along with OldTrack below, is WithEvents, so its events reach
    ''' handlers declared with Handles on that field.
    ''' </summary>
    Friend WithEvents NowPlaying As garraVan.TrackPlayer
    Friend WithEvents PlayerSweeper As garraVan.TrackPlayer
    Friend WithEvents PlayerVT As garraVan.TrackPlayer
    Private _isScanning As Boolean
    Private ReadOnly _recordFolder As String
    ''' <summary>
    ''' Distinct from IsDirty above, so setting one never changes the other.
    ''' </summary>
    Private _isDirty As Boolean
    ''' <summary>
    ''' When a RECORDPROC is handed to BASS, native code calls it while holding no managed reference
    ''' to the delegate, so keeping it in a field is what stops the garbage collector from freeing
    ''' it while recording runs.
    ''' </summary>
    Private ReadOnly _recordCallback As Un4seen.Bass.RECORDPROC
    Friend _pluginAssemblies As PluginLoader.PluginInfo()
    ''' <summary>
    ''' Long rather than Integer, because an Integer byte count would overflow after 2,147,483,647
    ''' bytes, which is about 3.4 hours of 44.1 kHz 16-bit stereo PCM at 176,400 bytes per second.
    ''' </summary>
    Private _bytesWritten As Long
    ''' <summary>
    ''' Distinct from WorkerThread further down, for the same underscore reason as _retryCount and
    ''' RetryCount.
    ''' </summary>
    Private ReadOnly _workerThread As System.Threading.Thread
    Private ReadOnly _watchdogState As ChannelsHandler
    Private TrackList As ListBox
    Private ReadOnly StatusList As ListBox
    ''' <summary>
    ''' Not WithEvents, so Handles clauses cannot bind to it; events from the player it refers to
    ''' reach handlers only through a WithEvents field holding the same instance, or through
    ''' AddHandler.
    ''' </summary>
    Private _currentPlayer As garraVan.TrackPlayer
    Private ReadOnly SingleInstanceMutex As System.Threading.Mutex
    ''' <summary>
    ''' The same rule as the recording callback applies: BASSWASAPI calls this delegate from native
    ''' code, so the field must keep it alive for as long as the device uses it. NotifyCallback
    ''' below follows the same rule.
    ''' </summary>
    Private WasapiCallback As Un4seen.BassWasapi.WASAPIPROC
    Friend WithEvents ButEventsList As garraVan.Evritec.Forms.Controls.HoverGradientButton
    Friend WithEvents ButMenu As garraVan.Evritec.Forms.Controls.HoverGradientButton
    Friend WithEvents ButOptionsz As garraVan.Evritec.Forms.Controls.HoverGradientButton
    Friend WithEvents ButFullScreen As garraVan.Evritec.Forms.Controls.HoverGradientButton
    Friend WithEvents ButEventPause As garraVan.Evritec.Forms.Controls.HoverGradientButton
    Private ReadOnly WorkerThread As System.Threading.Thread
    Private NotifyCallback As Un4seen.BassWasapi.WASAPINOTIFYPROC
    Private _encoder As Un4seen.Bass.Misc.EncoderLAME
    Private _isStarted As Boolean
    Friend WithEvents OldTrack As garraVan.TrackPlayer

    ''' <summary>
    ''' disposing is True when called through Dispose and False when called from the finalizer;
    ''' managed components are released only in the first case, because during finalization they may
    ''' already have been collected.
    ''' </summary>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If _components IsNot Nothing Then
                DisposeItem(_components)
            End If
        End If
        ' Runs in both cases and after the components are released, so the base form still frees
        ' its window handle and its own resources when disposing is False.
        MyBase.Dispose(disposing)
    End Sub
End Class
