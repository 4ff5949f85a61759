' Constructs the main playback form: it reads connection and behaviour settings into the shared
' Vars fields, then may restrict the app to one running instance through a mutex named after the
' assembly, and switches the thread culture. It then checks the database connection and sets
' Vars.ServerOnline from the result, builds the layout and shows the Logger window on top. Fields
' hold playback, recording, scrolling and Auto DJ state for three separate TrackPlayer instances
' whose events are wired through WithEvents.
Imports System.Globalization
Imports System.IO
Imports System.Threading
Imports garraVan
Imports garraVan.Playlist

Partial Public Class MainForm2
    Inherits Form

    Private WithEvents OutroTopLabel2 As Label
    Private WithEvents RemainingTopLabel2 As Label
    Private WithEvents ClockLabel2 As Label
    Private WithEvents NotifyIcon As NotifyIcon
    Private WithEvents ShowTracyNotificationMenuItem As ToolStripMenuItem
    Private WithEvents RecordButton2 As Lybra.Forms.Controls.HoverGradientButton
    Friend WithEvents OutputLabel2 As Label

    ''' <summary>
    ''' Default of 2, replaced in the constructor when the setting converts with CInt.
    ''' </summary>
    Private ReadOnly FixedIntervalMs As Integer = 2
    Private ReadOnly ConfigPath As String = dn(229592144)
    ''' <summary>
    ''' Each TrackPlayer is declared WithEvents, so Handles clauses elsewhere in the class can react
    ''' to its events.
    ''' </summary>
    Private WithEvents NowPlayingPlayer2 As New TrackPlayer
    Private WithEvents PlayerSweeper As New TrackPlayer
    Private WithEvents PlayerVT As New TrackPlayer
    Private ReadOnly FadeDuration As Double = -100
    Private IsFading As Boolean = True
    Private ElapsedSeconds As Double = 0
    Private RetryCount As Integer = -100
    Private IsPaused As Boolean = True
    Private PauseOffset As Double = 0
    Private CueIndex As Integer = -100
    Private _isPlaying As Boolean = False
    Private LoopCount As Integer = 0
    Private IsRecording As Boolean = False
    Private RecordCount As Integer = 0
    Private IsStarted As Boolean = False
    Private BusyCount As Integer = 0
    Private ReadOnly _pluginHost As New HostAdapter
    ''' <summary>
    ''' Friend, so other code in the assembly can read and fill the plugin list.
    ''' </summary>
    Friend Plugins As New List(Of IPlugin)
    Private IsScanning As Boolean = False
    Private _statusText As String = ""
    Private IsConnected As Boolean = True
    Private ScrollOffset As Integer = 0
    Private ScrollStep As Integer = 1
    Private IsDragging As Boolean = False
    Private IsResizing As Boolean = False
    Private AccentColor As Color = Color.Red
    Private ReadOnly BaseColor As Color = Color.Maroon
    Private LastTick As Date = Date.Now
    Private ReadOnly StartTime As Date = Date.Now
    Private ReadOnly AutoDjEngine As New AutoDJClass
    Private IsAutoDj As Boolean = False
    Private WithEvents EventsListButton2 As Lybra.Forms.Controls.HoverGradientButton
    Private WithEvents MenuButton2 As Lybra.Forms.Controls.HoverGradientButton
    Private WithEvents OptionsButton2 As Lybra.Forms.Controls.HoverGradientButton
    Private WithEvents FullScreenButton2 As Lybra.Forms.Controls.HoverGradientButton
    Private WithEvents EventPauseButton2 As Lybra.Forms.Controls.HoverGradientButton
    Private IsArchiving As Boolean = False
    Private ReadOnly PendingItems As New List(Of CueEvent)
    Private IsReady As Boolean = False
    Private CompactLayout As Boolean = False
    Private IsHealthy As Boolean = False

    Public Sub New()
        Try
            ' The reads run in order inside one Try, so if one lookup or conversion throws, every
            ' later field in the block keeps its previous value and only an exclamation box with
            ' the error text is shown.
            FixedIntervalMs = CInt(GetSettingItem(dm(682422532), dq(2175621029), dm(228512806)))
            Vars.SSL = CBool(GetSettingItem(dq(3850611403), dr(30850791), dq(368100876)))
            Vars.DebugOn = CBool(GetSettingItem(dp(2887196399), dq(3412570845), dn(751944126)))
            Vars.db_Server = GetSettingItem(dp(2887196399), dn(1360600083), dm(847100277))
            Vars.db_Name = GetSettingItem(dq(3850611403), dp(4073995252), dr(1578736471))
            Vars.db_User = GetSettingItem(dp(2887196399), dn(2714740092), dr(3598113736))
            Vars.db_Pass = GetSettingItem(dq(3850611403), dn(2759366506), "")
        Catch ex As Exception
            MsgBox(dp(474792007) & ex.Message, MsgBoxStyle.Exclamation, dr(1404391599))
        End Try
        Try
            ' WaitOne(0, False) returns at once; False means the mutex is already held, so the
            ' mutex is closed, the field cleared and End stops the process. When it succeeds,
            ' InstanceMutex keeps the reference for the rest of the run.
            If CBool(GetSettingItem(dp(2887196399), dq(904266325), dq(368100876))) = True Then
                InstanceMutex = New Mutex(False, My.Application.Info.AssemblyName)
                If InstanceMutex.WaitOne(0, False) = False Then
                    InstanceMutex.Close()
                    InstanceMutex = Nothing
                    MsgBox(dn(462139413), MsgBoxStyle.Exclamation, dr(2818958715))
                    End
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, dn(3246774251))
        End Try

        ' The original culture is stored in Vars.iCulture before being replaced, so it stays
        ' available after formatting and parsing on this thread switch to the new culture.
        Vars.iCulture = Thread.CurrentThread.CurrentCulture
        Thread.CurrentThread.CurrentCulture = New CultureInfo(dn(3568574348))
        Me.Visible = False
        Try
            ' Any exception from LoadAppSettings is swallowed and start-up carries on.
            LoadAppSettings()
        Catch ex As Exception
        End Try
        If CheckMysqlConnection(New MysqlClass()) Then
            Vars.ServerOnline = True
            Me.Visible = False
        Else
            ' Offline path: the OK/Cancel prompt appears only if the file under the startup path
            ' exists, and OK starts a process with a fixed argument. Vars.ServerOnline ends up
            ' False whatever the user chooses.
            If File.Exists(Application.StartupPath & dn(2902660947)) Then
                If MsgBox(dq(2433179409) & Environment.NewLine & dp(156412655) & Environment.NewLine & dm(1661504052), MsgBoxStyle.OkCancel, dp(3121627151)) = MsgBoxResult.Ok Then
                    Try
                        Process.Start(Application.StartupPath & dm(2233899262), dp(1561008872))
                    Catch ex As Exception
                        MsgBox(ex.Message, MsgBoxStyle.OkOnly)
                    End Try
                End If
            End If
            Vars.ServerOnline = False
        End If

        ' Runs after the connection check, so the layout is built whether or not the server
        ' answered.
        BuildLayout()
        Try
            ' If the setting is missing or not a Boolean, CompactMode keeps its current value.
            CompactMode = CBool(GetSettingItem(dn(2211717780), dq(126788380), dp(1160271556)))
        Catch ex As Exception
        End Try

        ' Update forces the Logger to paint immediately instead of waiting for the message loop.
        Logger.TopMost = True
        Logger.Show()
        Logger.Update()

    End Sub

End Class
