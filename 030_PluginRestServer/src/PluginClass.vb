' Exposes the host player to HTTP clients through a WCF WebServiceHost. PluginClass is the
' host-facing side: Initialize loads the address, password, auto-start and logging settings, and
' ServerState starts or stops the web host. Each request gets a fresh Service instance. That
' instance checks the auth query value against the stored password, moves onto the host's UI
' thread through OnUI, and then reads or drives the host through the shared MyHost reference.
' Track changes reach StateChanged and are cached in the module-level NowPlaying field, which np,
' p and npjson read. All state shared between the two sides lives in the Var module.
Imports System.IO
Imports System.ServiceModel
Imports System.ServiceModel.Web
Imports System.Text
Imports System.Windows.Forms
Imports Newtonsoft.Json
Imports garraVan

''' <summary>
''' Only the host-facing side lives here. The web-facing side is the nested Service class, and the
''' two meet only through the Var module fields that Initialize and StateChanged fill.
''' </summary>
Public Class PluginClass
    Implements garraVan.IPlugin


    'Define host for the REST server and object for application handling
    Private ReadOnly MyEvents As New List(Of garraVan.Events.EventAction)
    ''' <summary>
    ''' Built when the plugin object is created, before Initialize has read settings, so it carries
    ''' the module default address. This instance is never opened itself: the ServerState setter
    ''' aborts it and assigns a replacement built from the current sIP before calling Open.
    ''' </summary>
    Private serviceHost As WebServiceHost = New WebServiceHost(GetType(Service), New Uri() {New Uri(sIP)})
    ''' <summary>
    ''' Reads True while the host is Opening or Opened, and False in any other state, including
    ''' Faulted. Setting True restarts the listener on a fresh host. Setting False closes the
    ''' current one. Errors are shown in a message box rather than thrown to the caller.
    ''' </summary>
    Public Property ServerState As Boolean

        'Define server behavior
        Get
            Select Case serviceHost.State
                Case ServiceModel.CommunicationState.Opening
                    Return True
                Case ServiceModel.CommunicationState.Opened
                    Return True
                Case Else
                    Return False
            End Select

        End Get
        Set(value As Boolean)
            If value = True Then
                Try

                    ' Abort tears down any existing listener at once and leaves the host Closed,
                    ' so a running server is replaced rather than kept. Failures here are ignored
                    ' so the restart still proceeds.
                    serviceHost.Abort()
                Catch ex As Exception
                End Try
                Try
                    'Open host
                    If (serviceHost.State = ServiceModel.CommunicationState.Opened = False) And (serviceHost.State = ServiceModel.CommunicationState.Opening = False) Then
                        ' VB reads each test above as (State = X) = False, so this runs only when
                        ' the host is neither Opened nor Opening. A WCF host cannot be reopened
                        ' once closed or aborted, hence a new instance, which also picks up any
                        ' sIP change since the last start. A malformed address or a port already
                        ' in use throws here and lands in the message box below.
                        serviceHost = New WebServiceHost(GetType(Service), New Uri() {New Uri(sIP)})
                        serviceHost.Open()
                    End If
                Catch ex As Exception
                    ' After a failed open the new host is not Opened or Opening, so ServerState
                    ' reads False.
                    MsgBox(ex.Message)
                End Try
            Else
                Try
                    'Close host
                    If (serviceHost.State = ServiceModel.CommunicationState.Closed = False) And (serviceHost.State = ServiceModel.CommunicationState.Closing = False) Then
                        ' Close lets in-flight requests finish. A host that is already Closing or
                        ' Closed is left alone, so Close is not issued twice.
                        serviceHost.Close()
                    End If
                Catch ex As Exception
                    MsgBox(ex.Message)
                End Try
            End If
        End Set
    End Property
    ''' <summary>
    ''' Initialize copies this value into Var.PluginName.
    ''' </summary>
    Public ReadOnly Property PluginName As String Implements IPlugin.PluginName
        Get
            Return "REST Server"
        End Get
    End Property


    'Return data needed for the Plugin Manager
    Private ReadOnly Property PluginZone As Integer Implements IPlugin.PluginZone
        Get
            ' Reads the module field rather than a literal, so the zone reported to the host is
            ' whatever Var.PluginZone holds.
            Return Var.PluginZone
        End Get
    End Property

    Private ReadOnly Property PluginTitle As String Implements IPlugin.PluginTitle
        Get
            Return "REST Server"
        End Get
    End Property


    Private ReadOnly Property PluginDescription As String Implements IPlugin.PluginDescription
        Get
            Return "Allows you to control DorneLio over the network/Internet."
        End Get
    End Property

    Private ReadOnly Property PluginVersion As String Implements IPlugin.PluginVersion
        Get
            ' The version comes from the executing assembly's own metadata.
            Dim CurrentAssembly As Reflection.AssemblyName = Reflection.Assembly.GetExecutingAssembly.GetName()
            Return CurrentAssembly.Version.ToString()
        End Get
    End Property


    Private ReadOnly Property HasActions As Boolean Implements IPlugin.HasActions
        Get
            ' False fits the rest of the class: AvailableActions hands back the empty MyEvents
            ' list and RunAction answers False for every name.
            Return False
        End Get
    End Property

    ''' <summary>
    ''' This plugin shows no main window, and LoadGUI likewise supplies no control.
    ''' </summary>
    Private Sub ShowMain() Implements IPlugin.ShowMain

    End Sub

    Private Sub ShowConfig() Implements IPlugin.ShowConfig
        ' Checks the permission registered at the end of Initialize. Users without it get no
        ' dialog and no message.
        If Vars.currentUser.ACLExists("Plugin REST Server", "Modify Plugin Options", True) = True Then
            Dim frmConfig As New ConfigForm(Me)
            ' ShowDialog blocks the calling thread until the form closes.
            frmConfig.ShowDialog()
        End If
    End Sub


    Private Sub ShowAbout() Implements IPlugin.ShowAbout
        ' The year is taken from the clock each time the dialog is shown.
        MsgBox("©" & Now.Year & ", Example Company, LLC - All Rights Reserved!", MsgBoxStyle.Information, PluginTitle)
    End Sub

    ''' <summary>
    ''' Captures the calling thread's SynchronizationContext and id as the UI thread; NotOnUI and
    ''' OnUI use them to marshal every web request back here. Settings are loaded before auto-start,
    ''' so the first real host listens on the configured address and checks the configured password.
    ''' </summary>
    Public Sub Initialize(Host As garraVan.IHost) Implements garraVan.IPlugin.Initialize
        MyHost = Host
        UiContext = Threading.SynchronizationContext.Current
        UiThreadID = Threading.Thread.CurrentThread.ManagedThreadId
        ' The assembly's simple name is the key under which all settings below are stored and
        ' read.
        PluginFileName = System.Reflection.Assembly.GetExecutingAssembly.GetName.Name
        Var.PluginName = Me.PluginName
        ' Any exception while reading is swallowed, leaving module defaults for the values not yet
        ' read. AutoStart and LogMe are Boolean, so the returned strings such as "True" are
        ' converted implicitly. A stored text that is not a valid Boolean throws at that line and
        ' skips the reads after it.
        Try
            'Load settings from main options when plugin is initialized
            sIP = MyHost.GetSetting(PluginFileName, "IP", "http://127.0.0.1:8080/")
            xPass = MyHost.GetSetting(PluginFileName, "Pass", "changeme")
            AutoStart = MyHost.GetSetting(PluginFileName, "AutoStart", "True")
            LogMe = MyHost.GetSetting(PluginFileName, "LogEnabled", "True")

        Catch ex As Exception

        End Try


        'Check if REST Server should start automatically
        If AutoStart = True Then
            ' Goes through the ServerState setter, which builds and opens a new host on sIP.
            ServerState = True
        End If


        ' Registers the permission that ShowConfig checks before opening the settings dialog.
        Users.AddProgramPermission(New Users.ACL("Plugin REST Server", "Modify Plugin Options"))
    End Sub

    Private ReadOnly Property NotifyOnTrackChange As Boolean Implements IPlugin.NotifyOnTrackChange
        Get
            ' This is the only notification flag returned as True, and TrackChanged is the only
            ' notification handler here with a body.
            Return True
        End Get
    End Property

    Private ReadOnly Property NotifyOnUIChange As Boolean Implements IPlugin.NotifyOnUIChange
        Get
            Return False
        End Get
    End Property

    Private ReadOnly Property NotifyOnPlaylistChange As Boolean Implements IPlugin.NotifyOnPlaylistChange
        Get
            Return False
        End Get
    End Property

    Private Sub TrackChanged(TrackData As TrackPlayer) Implements IPlugin.TrackChanged
        ' Routes track changes through StateChanged, so both entry points share one path for
        ' updating the cached track.
        StateChanged(Features.NowPlaying, TrackData)
    End Sub

    Private Sub ReloadLanguage() Implements IPlugin.ReloadLanguage
    End Sub

    Private Sub ReloadCategories() Implements IPlugin.ReloadCategories
    End Sub

    Private Sub PlaylistChanged() Implements IPlugin.PlaylistChanged
    End Sub

    Private Sub AutoDJStateChanged(newState As Boolean) Implements IPlugin.AutoDJStateChanged
    End Sub

    Private Sub AssistedStateChanged(newState As Boolean) Implements IPlugin.AssistedStateChanged
    End Sub

    Private Sub InputStateChanged(newState As Boolean) Implements IPlugin.InputStateChanged
    End Sub

    Private Sub Closing() Implements garraVan.IPlugin.Closing
        'Nothing needed here, no worries!

    End Sub

    Private Sub KeyDown(sender As Object, e As KeyEventArgs) Implements garraVan.IPlugin.KeyDown
        'No KeyDown events needed to be handled
    End Sub

    Private Sub AddTrack2Plugin(trackID As Integer, TriggerOn As Long, Optional Position As Integer = -1) Implements garraVan.IPlugin.AddTrack2Plugin


    End Sub
    Private Sub AddTrack2Plugin(trackID As TrackPlayer, TriggerOn As Long, Optional Position As Integer = -1) Implements garraVan.IPlugin.AddTrack2Plugin


    End Sub
    Private Function AvailableActions() As List(Of Events.EventAction) Implements garraVan.IPlugin.AvailableActions
        ' Returns the field itself. Nothing in this class adds to it, so callers receive an empty
        ' list.
        Return MyEvents
    End Function

    Public Function LoadGUI() As UserControl Implements garraVan.IPlugin.LoadGUI

        ' No control is supplied to the host.
        Return Nothing
    End Function
    Private Function RunAction(ActionName As String, args() As String) As Boolean Implements garraVan.IPlugin.RunAction


        ' Every action name is refused, matching HasActions returning False.
        Return False
    End Function

    ''' <summary>
    ''' Only the NowPlaying feature is handled. The exact type comparison accepts a TrackPlayer but
    ''' rejects Nothing and objects of derived types. Anything else leaves the cached track
    ''' unchanged.
    ''' </summary>
    Public Sub StateChanged(Feature As garraVan.Features, e As Object) Implements garraVan.IPlugin.StateChanged
        Select Case Feature
            Case Features.NowPlaying
                If (Not e Is Nothing) AndAlso e.GetType = GetType(TrackPlayer) Then
                    ' Assigns the module-level Var.NowPlaying that np, p and npjson read. The
                    ' nested Service.NowPlaying class is not in scope at this level.
                    NowPlaying = e
                End If
        End Select
    End Sub

    ''' <summary>
    ''' PerCall gives each HTTP request its own Service instance, so the class keeps no per-instance
    ''' state. Everything shared lives in the Var module.
    ''' </summary>
    <ServiceBehavior(InstanceContextMode:=InstanceContextMode.PerCall)>
    Public Class Service
        Implements IService
        ''' <summary>
        ''' The shape npjson serializes: the current track plus the queued playlist tracks. Inside
        ''' Service this name shadows Var.NowPlaying, which is why the operations below write
        ''' Var.NowPlaying explicitly.
        ''' </summary>
        Public Class NowPlaying
            Public CurrentTrack As SongData
            Public Playlist As New List(Of SongData)
            Public Sub New(NowPlaying As SongData)
                CurrentTrack = NowPlaying
            End Sub
        End Class
        ''' <summary>
        ''' Runs one named command against the host and answers with a code string in the response
        ''' body. It returns 401 for a wrong password, 404 for a missing or unknown command, 400
        ''' when a required argument is missing or not numeric, and 500 if parsing fails. Success
        ''' gives 200, while the Status commands return True/False or a count. The HTTP status line
        ''' itself is not changed.
        ''' </summary>
        Private Function opt(auth As String, command As String, arg As String) As String Implements IService.opt
            ' On a WCF thread this re-invokes itself through OnUI, which blocks until the UI
            ' thread has run the same method with the same arguments. On the UI thread NotOnUI is
            ' False, so execution falls through to the real work.
            If NotOnUI() Then Return OnUI(Function() opt(auth, command, arg))

            'Return 401 if authorization fails
            If Not auth = xPass Then
                Return "401"
            End If
            Dim valval As String = Nothing
            ' The argument is trimmed once here, and every case tests valval. A missing arg stays
            ' Nothing, which IsNumeric treats as non-numeric, so commands with an optional
            ' argument fall back to their toggle or default branch.
            If Not arg Is Nothing Then
                valval = arg.Trim
            End If
            ' IsDefined with a string compares enum names exactly and case-sensitively after
            ' trimming. For example, "PausePlayer" passes, while "pauseplayer" or the numeric form
            ' "3" go to the 404 at the end.
            If command IsNot Nothing AndAlso [Enum].IsDefined(GetType(WebScriptCommand), command.Trim) Then
                Dim WScommand As WebScriptCommand
                Try
                    WScommand = [Enum].Parse(GetType(WebScriptCommand), command.Trim)
                Catch ex As Exception
                    Return "500"
                End Try

                ' Only authenticated commands that name a defined member are logged, appended to a
                ' file under the application's Plugins folder. The raw untrimmed arg is written,
                ' and any I/O failure is swallowed so the command still runs. The timestamp uses
                ' the 12-hour hh field with no AM/PM marker.
                If LogMe = True Then
                    Try
                        Using sw As IO.StreamWriter = New IO.StreamWriter(Application.StartupPath & "\Plugins\Plugin_RestServer_log.txt", True)
                            sw.WriteLine(DateTime.Now.ToString("dd/MM/yyyy hh:mm:ss") & ": Command received, command: " & command & ", argument: " & arg)
                        End Using
                    Catch ex As Exception
                    End Try
                End If
                Select Case WScommand
                    Case WebScriptCommand.PlayPlaylistTrack
                        ' Play a playlist track
                        '  It will play a track which exist in current playlist at a index.
                        '  Index is an option which can send along with this command.
                        '  Minimum index will be 0 and maximum index will be current playlist size -1.
                        '  If no index is given then this command will play from top (index=0) on current playlist.
                        If IsNumeric(valval) = True Then
                            ' CInt rounds half to even, so an argument of 2.5 plays index 2 and
                            ' 3.5 plays index 4.
                            MyHost.PlayPlaylistTrack(CInt(valval), True)
                            Return "200"
                        Else
                            ' With no numeric argument, playback starts from the top of the
                            ' playlist.
                            MyHost.PlayPlaylistTrack(0, True)
                            Return "200"
                        End If
                    Case WebScriptCommand.RemovePlaylistTrack
                        ' Remove a track from playlist
                        '  Remove a track from the playlist at a index.
                        If IsNumeric(valval) = True Then
                            MyHost.DeleteFromPlaylist(valval)
                            Return "200"
                        Else
                            ' Removal has no default position, so a missing or non-numeric index
                            ' is rejected with 400.
                            Return "400"
                        End If
                    Case WebScriptCommand.PlayFromIntro
                        ' Play track from intro marker
                        '  Force main player to play from current track's intro marker.
                        MyHost.PlayFromIntro = True
                        Return "200"


                    Case WebScriptCommand.RestartPlayer
                        ' Restart current track
                        ' Restart current track from beginning.
                        MyHost.RestartTrack = True
                        Return "200"
                    Case WebScriptCommand.PausePlayer
                        ' Pause main player
                        ' Toggle pause.
                        ' *To put in initial status: 
                        '  pause=1 will PAUSE player.
                        '  pause=0 will START player.
                        If IsNumeric(valval) = True Then
                            ' Any nonzero number pauses and only 0 resumes; for example, -1
                            ' pauses. CInt rounds first, so 0.4 resumes and 0.6 pauses.
                            If CInt(valval) = 0 Then
                                MyHost.Pause = False
                            Else
                                MyHost.Pause = True
                            End If
                            Return "200"
                        Else
                            ' Without a number, this reads the current pause state and writes its
                            ' opposite. Loop, Record, EnableInput, EnableAutoDJ and EnableAssisted
                            ' follow the same numeric-or-toggle pattern on their own host
                            ' property.
                            If MyHost.Pause = True Then
                                MyHost.Pause = False
                            Else
                                MyHost.Pause = True
                            End If
                            Return "200"
                        End If
                    Case WebScriptCommand.StopPlayer
                        ' Stop the main player
                        ' Stop player.
                        MyHost.StopPlaying = True
                        Return "200"
                    Case WebScriptCommand.Loop
                        ' Main player track loop Mode
                        ' Toggle track loop.
                        ' *To put in initial status: 
                        ' loop=1 will enable track loop.
                        ' loop=0 will disable track loop.
                        If IsNumeric(valval) = True Then
                            ' Numeric values set TrackLoop directly: 0 turns it off, any other
                            ' number turns it on.
                            If CInt(valval) = 0 Then
                                MyHost.TrackLoop = False
                            Else
                                MyHost.TrackLoop = True
                            End If
                            Return "200"
                        Else
                            If MyHost.TrackLoop = True Then
                                MyHost.TrackLoop = False
                            Else
                                MyHost.TrackLoop = True
                            End If
                            Return "200"
                        End If
                    Case WebScriptCommand.Record
                        ' Recording Mode
                        ' Toggle recording.
                        ' *To put in initial status: 
                        ' rec=1 will enable recording.
                        ' rec=0 will disable recording.
                        If IsNumeric(valval) = True Then
                            ' Numeric values set Record directly: 0 turns it off, any other number
                            ' turns it on.
                            If CInt(valval) = 0 Then
                                MyHost.Record = False
                            Else
                                MyHost.Record = True
                            End If
                            Return "200"
                        Else
                            If MyHost.Record = True Then
                                MyHost.Record = False
                            Else
                                MyHost.Record = True
                            End If
                            Return "200"
                        End If
                    Case WebScriptCommand.EnableInput
                        ' Input Mode
                        ' Toggle Input.
                        ' *To put in initial status: 
                        ' unmute=1 will enable input.
                        ' unmute=0 will disable input.
                        If IsNumeric(valval) = True Then
                            ' Numeric values set UnmuteInput directly: 0 mutes, any other number
                            ' unmutes.
                            If CInt(valval) = 0 Then
                                MyHost.UnmuteInput = False
                            Else
                                MyHost.UnmuteInput = True
                            End If
                            Return "200"
                        Else
                            If MyHost.UnmuteInput = True Then
                                MyHost.UnmuteInput = False
                            Else
                                MyHost.UnmuteInput = True
                            End If
                            Return "200"
                        End If
                    Case WebScriptCommand.LoadTrackToTop
                        ' Load a trark to current playlist
                        '  Will load a track to the top of current playlist.
                        '  trackid option is mandatory.
                        If IsNumeric(valval) = True Then
                            ' Differs from LoadTrackToBottom only in the position argument: 0
                            ' here, the current playlist count there.
                            MyHost.Add2Playlist(valval, 0)
                            Return "200"
                        Else
                            Return "400"
                        End If

                    Case WebScriptCommand.LoadTrackToBottom
                        ' Load a trark to current playlist
                        '  Will load a track to the bottom of current playlist.
                        '  trackid option is mandatory.
                        If IsNumeric(valval) = True Then
                            ' Passing the current Count as the position places the track after the
                            ' last entry; with 5 queued tracks it goes to position 5.
                            MyHost.Add2Playlist(valval, MyHost.MainPlaylist.Count)
                            Return "200"
                        Else
                            Return "400"
                        End If

                    Case WebScriptCommand.LoadPlaylist
                        ' Load a playlist to current playlist
                        '  Will add a playlist to the bottom of current playlist.
                        '  playlistid option is mandatory.
                        If IsNumeric(valval) = True Then
                            MyHost.AddPlaylist(CInt(valval), 1)
                            Return "200"
                        Else
                            Return "400"
                        End If
                    Case WebScriptCommand.RefreshEvents
                        ' Refresh Events Mode
                        '  Will refresh all events from events tables to memory table.
                        MyHost.RefreshEvents = True
                        Return "200"
                    Case WebScriptCommand.RunEvent
                        ' Run Event Mode
                        '  Will run an immediate event from events table by id.
                        If IsNumeric(valval) = True Then
                            ' Answers 200 only when the host reports the event ran. A numeric id
                            ' the host rejects gives 400, the same code as a non-numeric one.
                            If MyHost.RunEvent(valval) = True Then
                                Return "200"
                            Else
                                Return "400"
                            End If
                        Else
                            Return "400"
                        End If
                    Case WebScriptCommand.PlaycartByNumber
                        ' Play Cart by Number
                        '  Will play a cart with specific cart number.
                        If IsNumeric(valval) = True Then
                            ' No Return follows this call, so control leaves the Select and
                            ' reaches the Return "200" after it.
                            MyHost.PlayCartByNumber(valval)
                        Else
                            Return "400"
                        End If
                    Case WebScriptCommand.EnableAutoDJ
                        ' AutoDJ Mode
                        ' Toggle AutoDJ.
                        ' *To put in initial status: 
                        ' autoDJ=1 will enable AutoDJ.
                        ' autoDJ=0 will disable AutoDJ.
                        If IsNumeric(valval) = True Then
                            ' Numeric values set MainAutoDJ directly: 0 turns it off, any other
                            ' number turns it on.
                            If CInt(valval) = 0 Then
                                MyHost.MainAutoDJ = False
                            Else
                                MyHost.MainAutoDJ = True
                            End If
                            Return "200"
                        Else
                            If MyHost.MainAutoDJ = True Then
                                MyHost.MainAutoDJ = False
                            Else
                                MyHost.MainAutoDJ = True
                            End If
                            Return "200"
                        End If
                    Case WebScriptCommand.EnableAssisted
                        ' Assisted Mode
                        ' Toggle Assisted. 
                        ' *To put in initial status:
                        ' assited=1 will enable Assisted.
                        ' assited=0 will disable Assisted.
                        If IsNumeric(valval) = True Then
                            ' Numeric values set MainAssisted directly: 0 turns it off, any other
                            ' number turns it on.
                            If CInt(valval) = 0 Then
                                MyHost.MainAssisted = False
                            Else
                                MyHost.MainAssisted = True
                            End If
                            Return "200"
                        Else
                            If MyHost.MainAssisted = True Then
                                MyHost.MainAssisted = False
                            Else
                                MyHost.MainAssisted = True
                            End If
                            Return "200"
                        End If
                    Case WebScriptCommand.EnableEvents
                        ' Events Mode
                        ' Toggle Events.
                        ' *To put in initial status:
                        ' enas=1 will enable Events.
                        ' enas=0 will disable Events.
                        If IsNumeric(valval) = True Then
                            ' The mapping is inverted relative to the host flag: enas=0 sets
                            ' PauseEvents True and any nonzero value sets it False, so 1 means
                            ' events run. The toggle branch simply flips PauseEvents.
                            If CInt(valval) = 0 Then
                                MyHost.PauseEvents = True
                            Else
                                MyHost.PauseEvents = False
                            End If
                            Return "200"
                        Else
                            If MyHost.PauseEvents = True Then
                                MyHost.PauseEvents = False
                            Else
                                MyHost.PauseEvents = True
                            End If
                            Return "200"
                        End If
                    Case WebScriptCommand.ClearPlaylist
                        ' Clear Playlist
                        ' Will clear current playlist.
                        MyHost.ClearPlaylist = True
                        Return "200"
                    Case WebScriptCommand.StatusAutoDJ
                        ' This command will return current status of AutoDJ
                        Return MyHost.MainAutoDJ.ToString
                    Case WebScriptCommand.StatusAssisted
                        ' This command will return current status of assited mode
                        Return MyHost.MainAssisted.ToString
                    Case WebScriptCommand.StatusInput
                        ' This command will return current status of input
                        Return MyHost.UnmuteInput.ToString
                    Case WebScriptCommand.StatusQueue
                        ' This command will return current queue count
                        Return MyHost.QueueCount.ToString
                    Case Else
                        ' Reached only by a defined name with no case above, which with the
                        ' current enum is UnknownCommand, answering "UnknownCommand: 404".
                        Return command & ": 404"
                End Select
                ' Only PlaycartByNumber's numeric path arrives here; every other case returns
                ' inside the Select.
                Return "200"
            Else
                ' Covers a missing command and any name not defined in WebScriptCommand.
                Return "404"
            End If

        End Function

        ''' <summary>
        ''' Returns the host's mode flags and queue count in one snapshot, all read during the same
        ''' UI-thread call. OptionState is a structure, so Return Nothing yields its default value.
        ''' A wrong password therefore produces all flags False and QueueCount 0 rather than an
        ''' empty response.
        ''' </summary>
        Private Function [state](auth As String, command As String) As IService.OptionState Implements IService.state
            If NotOnUI() Then Return OnUI(Function() [state](auth, command))

            'Return 401 if authorization fails
            If Not auth = xPass Then
                Return Nothing
            End If
            Dim optState As New IService.OptionState With {
                .AutoDJ = MyHost.MainAutoDJ,
                .Assisted = MyHost.MainAssisted,
                .Input = MyHost.UnmuteInput,
                .Paused = MyHost.Pause,
                .Record = MyHost.Record,
                .Loop = MyHost.TrackLoop,
                .QueueCount = MyHost.QueueCount
            }
            Return optState

        End Function

        ''' <summary>
        ''' Returns the TrackData of the track last cached by StateChanged, not a fresh query of the
        ''' host. Var is named explicitly because NowPlaying here means the nested class. A wrong
        ''' password yields Nothing.
        ''' </summary>
        Private Function np(auth As String) As SongData Implements IService.np
            If NotOnUI() Then Return OnUI(Function() np(auth))

            'Return 401 if authorization fails
            If Not auth = xPass Then
                Return Nothing
            End If
            Return Var.NowPlaying.TrackData

        End Function
        ''' <summary>
        ''' Looks up one queued track by zero-based index. The argument is parsed as a Double and
        ''' rounded half to even, so 2.5 reads index 2 and 2.6 reads index 3. With 4 tracks, 3 is
        ''' the last valid index and 4 returns Nothing. Non-numeric, negative or out-of-range input
        ''' all yield Nothing. Unlike the other operations, a failed password is logged here when
        ''' logging is enabled.
        ''' </summary>
        Private Function pitem(auth As String, arg As String) As SongData Implements IService.pitem
            If NotOnUI() Then Return OnUI(Function() pitem(auth, arg))

            'Return 401 if authorization fails
            If Not auth = xPass Then
                If LogMe = True Then
                    Try
                        Using sw As IO.StreamWriter = New IO.StreamWriter(Application.StartupPath & "\Plugins\Plugin_RestServer_log.txt", True)
                            sw.WriteLine(DateTime.Now.ToString("dd/MM/yyyy hh:mm:ss") & ": " & "Unauthorized password")
                        End Using
                    Catch ex As Exception
                    End Try
                End If
                Return Nothing
            End If

            If IsNumeric(arg) = True Then
                Dim index As Double = Math.Round(CDbl(arg))
                If index >= 0 AndAlso index < MyHost.MainPlaylist.Count Then
                    ' CInt is exact here because index was already rounded and range-checked.
                    Return MyHost.MainPlaylist(CInt(index)).TrackData
                End If
                Return Nothing
            Else
                Return Nothing
            End If

        End Function
        ''' <summary>
        ''' Builds the full running order. Element 0 is the cached now-playing track, followed by
        ''' MainPlaylist in its own order, so the list is one entry longer than the playlist. An
        ''' empty playlist gives a one-item list.
        ''' </summary>
        Private Function p(auth As String) As List(Of SongData) Implements IService.p
            If NotOnUI() Then Return OnUI(Function() p(auth))

            'Return 401 if authorization fails
            If Not auth = xPass Then
                Return Nothing
            End If

            Dim SongDataList As New List(Of SongData)
            SongDataList.Add(Var.NowPlaying.TrackData)
            For Each PlayerTrack As TrackPlayer In MyHost.MainPlaylist
                SongDataList.Add(PlayerTrack.TrackData)
            Next
            Return SongDataList
        End Function

        ''' <summary>
        ''' Carries the same data as p, but nested as CurrentTrack plus Playlist and serialized with
        ''' Json.NET instead of WCF's serializer. Returning a Stream makes WCF send the bytes
        ''' unchanged, which is why the content type is set by hand on the outgoing response.
        ''' </summary>
        Public Function npjson(auth As String) As Stream Implements IService.npjson
            If NotOnUI() Then Return OnUI(Function() npjson(auth))

            'Return 401 if authorization fails
            If Not auth = xPass Then
                Return Nothing
            End If
            Dim np As NowPlaying = New NowPlaying(Var.NowPlaying.TrackData)
            np.Playlist.Clear()
            For Each PlayerTrack As TrackPlayer In MyHost.MainPlaylist
                np.Playlist.Add(PlayerTrack.TrackData)
            Next
            ' WebOperationContext.Current is built from OperationContext.Current. OnUI copies that
            ' context onto the UI thread for the duration of the call; without the copy, this line
            ' has no current context to write to.
            WebOperationContext.Current().OutgoingResponse.ContentType = "application/json; charset=utf-8"
            Dim json As [String] = JsonConvert.SerializeObject(np, Formatting.None)
            ' Formatting.None gives compact single-line JSON. Encoding.UTF8.GetBytes emits no
            ' byte-order mark, so the body starts directly with the JSON text declared as UTF-8.
            Return New MemoryStream(Encoding.UTF8.GetBytes(json))
        End Function
    End Class

    ''' <summary>
    ''' With WebGet and no UriTemplate, each operation answers GET on a path named after it. Each
    ''' parameter is read from the query string under its own name, for example
    ''' opt?auth=...&amp;command=StopPlayer. Values arrive as strings, and a parameter left out of
    ''' the query arrives as Nothing.
    ''' </summary>
    <ServiceContract>
    Public Interface IService
        <OperationContract>
        <WebGet(BodyStyle:=WebMessageBodyStyle.Bare, ResponseFormat:=WebMessageFormat.Xml)>
        Function opt(auth As String, command As String, arg As String) As String

        <OperationContract>
        <WebGet(BodyStyle:=WebMessageBodyStyle.Bare, ResponseFormat:=WebMessageFormat.Xml)>
        Function state(auth As String, command As String) As OptionState

        <OperationContract>
        <WebGet(BodyStyle:=WebMessageBodyStyle.Bare, ResponseFormat:=WebMessageFormat.Xml)>
        Function np(auth As String) As SongData

        ''' <summary>
        ''' The declared Json format does not apply to a Stream result, whose bytes and content type
        ''' come from npjson itself.
        ''' </summary>
        <OperationContract>
        <WebGet(BodyStyle:=WebMessageBodyStyle.Bare, ResponseFormat:=WebMessageFormat.Json)>
        Function npjson(auth As String) As Stream

        <OperationContract>
        <WebGet(BodyStyle:=WebMessageBodyStyle.Bare, ResponseFormat:=WebMessageFormat.Xml)>
        Function pitem(auth As String, arg As String) As SongData

        <OperationContract>
        <WebGet(BodyStyle:=WebMessageBodyStyle.Bare, ResponseFormat:=WebMessageFormat.Xml)>
        Function p(auth As String) As List(Of SongData)

        ''' <summary>
        ''' Snapshot returned by state, with each field mirroring one host property. Loop is
        ''' bracketed because it is a VB keyword.
        ''' </summary>
        Structure OptionState
            Public AutoDJ As Boolean
            Public Assisted As Boolean
            Public Input As Boolean
            Public Paused As Boolean
            Public Record As Boolean
            Public [Loop] As Boolean
            Public QueueCount As Integer
        End Structure
    End Interface
End Class
