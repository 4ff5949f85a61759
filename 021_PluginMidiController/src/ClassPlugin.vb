' Bridges a MIDI input device to the garraVan host as a plugin. Initialize opens the input named
' by the stored "mididevice" setting and registers a native callback; each incoming short message
' is then turned into host actions. The callback runs on a driver thread, so it only wraps the raw
' parameters and posts them through a BackgroundWorker whose DoWork just idles. ProgressChanged
' then hands them to BwReport, which raises MidiReceived and matches note numbers against
' Var.ButtonsList, dispatching either to another plugin's action or to a main-player command.
' OpenDevice always resets and closes the handle before reopening, and ShowConfig and Closing also
' close it, so the handle refers to at most one open input.
Imports System.ComponentModel
Imports System.Reflection
Imports System.Threading
Imports System.Windows.Forms
Imports radio42.Multimedia.Midi
Imports garraVan
Imports garraVan.Events
Public Class ClassPlugin
    Implements IPlugin
    ''' <summary>
    ''' Kept in a field for the plugin's lifetime so the delegate handed to MIDI_InOpen stays
    ''' reachable; as a local only, the garbage collector could reclaim it while the driver still
    ''' calls it.
    ''' </summary>
    Private _midiProc As MIDIINPROC
    ''' <summary>
    ''' Zero until a device opens, yet OpenDevice still resets and closes it first, including on the
    ''' first call from Initialize.
    ''' </summary>
    Private _midiInHandle As IntPtr
    Private ReadOnly _inDevice As MidiInputDevice
    ''' <summary>
    ''' Last message built by MyMidiProc; each new MidiShortMessage receives the previous one as its
    ''' third constructor argument and then replaces it.
    ''' </summary>
    Private _shortMsg As MidiShortMessage = Nothing

    Private ReadOnly MyEvents As New List(Of EventAction)
    ''' <summary>
    ''' Started in Initialize and kept running until Closing, so its ProgressChanged event can carry
    ''' messages from the driver thread to BwReport.
    ''' </summary>
    Private WithEvents Bw As New BackgroundWorker
    ''' <summary>
    ''' Raised from BwReport for every non-null incoming message, note-offs included, before the
    ''' note filter and button matching run.
    ''' </summary>
    Friend Event MidiReceived(sender As Object, MidiMsg As MidiShortMessage)

#Region "Properties"
    Private ReadOnly Property PluginName As String Implements IPlugin.PluginName
        Get
            Return "MIDI Controller Plugin"
        End Get
    End Property
    Private ReadOnly Property PluginTitle As String Implements IPlugin.PluginTitle
        Get
            Return "MIDI Controller Plugin"
        End Get
    End Property
    Private ReadOnly Property PluginDescription As String Implements IPlugin.PluginDescription
        Get
            Return "Plugin for midi control support"
        End Get
    End Property
    Private ReadOnly Property PluginVersion As String Implements IPlugin.PluginVersion
        Get
            ' Reports the version of this plugin's own assembly, not the host's.
            Dim asmName As AssemblyName = Reflection.Assembly.GetExecutingAssembly().GetName()
            Return asmName.Version.ToString
        End Get
    End Property
    Private ReadOnly Property PluginZone As Integer Implements IPlugin.PluginZone
        Get
            Return 4
        End Get
    End Property
    Private ReadOnly Property HasActions As Boolean Implements IPlugin.HasActions
        Get
            Return False
        End Get
    End Property
#End Region

    Private Sub ShowMain() Implements IPlugin.ShowMain

    End Sub
    Private Sub ShowConfig() Implements IPlugin.ShowConfig
        ' Only users holding the permission registered in Initialize get the dialog; the input is
        ' reset and closed first so it delivers nothing while settings are edited, and this method
        ' does not reopen it afterwards.
        If garraVan.Vars.currentUser.ACLExists("Plugin MIDI Controller", "Modify Plugin Options", True) Then
            Midi.MIDI_InReset(_midiInHandle)
            Midi.MIDI_InClose(_midiInHandle)
            Dim config As New FormConfig(Me)
            config.ShowDialog()
        End If
    End Sub
    Private Sub ShowAbout() Implements IPlugin.ShowAbout
        MsgBox("©" & Now.Year & ", EXAMPLE SOFTWARE, LLC - All Rights Reserved!", MsgBoxStyle.Information, PluginTitle)
    End Sub
    ''' <summary>
    ''' The worker is started before the device is opened, so ReportProgress already has a running
    ''' operation to post to when the callback first fires.
    ''' </summary>
    Public Sub Initialize(Host As garraVan.IHost) Implements IPlugin.Initialize
        Bw.WorkerReportsProgress = True
        Bw.WorkerSupportsCancellation = True
        Bw.RunWorkerAsync(0)
        Var.MyHost = Host
        Var.PluginFileName = Reflection.Assembly.GetExecutingAssembly.GetName.Name
        Var.PluginName = PluginName
        ' Device name from the host's settings, with "0" as the fallback; OpenDevice compares it
        ' to each device's reported name, not to an index.
        Var.midiDevice = Var.MyHost.GetSetting(Var.PluginFileName, "mididevice", "0")
        ' Created before OpenDevice, which passes it to MIDI_InOpen.
        _midiProc = New MIDIINPROC(AddressOf MyMidiProc)

        If Var.midiDevice IsNot Nothing Then
            OpenDevice()
        End If

        ' Registers the permission that ShowConfig checks.
        garraVan.Users.AddProgramPermission(New garraVan.Users.ACL("Plugin MIDI Controller", "Modify Plugin Options"))
    End Sub
    ''' <summary>
    ''' Input is stopped first, then the worker is cancelled; BwDoWork sees the flag at its next 100
    ''' ms check and returns.
    ''' </summary>
    Private Sub Closing() Implements IPlugin.Closing
        Midi.MIDI_InReset(_midiInHandle)
        Midi.MIDI_InClose(_midiInHandle)
        Bw.CancelAsync()
    End Sub

#Region "Private Functions"
    ''' <summary>
    ''' Friend so other code in this assembly can reopen the input after the selected name changes.
    ''' </summary>
    Friend Sub OpenDevice()
        Midi.MIDI_InReset(_midiInHandle)
        Midi.MIDI_InClose(_midiInHandle)

        'Open new device
        Dim caps As New MIDI_INCAPS()
        ' Enumerates indices 0 to count minus 1; with no devices the body never runs and nothing
        ' opens. A device whose name matches but fails to open is passed over and the search
        ' continues, so with two inputs of the same name the second can still be opened.
        For i As Integer = 0 To Midi.MIDI_InGetNumDevs() - 1
            Midi.MIDI_InGetDevCaps(i, caps)
            If caps.name = Var.midiDevice Then
                If Midi.MIDI_InOpen(_midiInHandle, i, _midiProc, IntPtr.Zero, MIDIFlags.MIDI_IO_STATUS) = MIDIError.MMSYSERR_NOERROR Then
                    'Start receiving data
                    Midi.MIDI_InStart(_midiInHandle)
                    Exit For
                End If
            End If
        Next
    End Sub
    Private Sub SendMIDI(note As Byte, Value As Byte)
        Dim shortMsg As New MidiShortMessage(MIDIStatus.NOTE_ON, 0, note, Value, 0)
    End Sub
#End Region

#Region "Executions"
    ''' <summary>
    ''' Called by the driver on its own thread; only MM_MIM_DATA is handled, while open, close, long
    ''' (system exclusive) data and error notices are ignored.
    ''' </summary>
    Public Sub MyMidiProc(handle As IntPtr, msg As MIDIMessage, instance As IntPtr, param1 As IntPtr, param2 As IntPtr)
        Select Case CInt(msg)
            Case MIDIMessage.MM_MIM_OPEN

            Case MIDIMessage.MM_MIM_CLOSE

            Case MIDIMessage.MM_MIM_DATA
                ' For MIM_DATA, param1 holds the packed short message and param2 its timestamp.
                _shortMsg = New MidiShortMessage(param1, param2, _shortMsg)
                ' Posts the message with progress value 1, so host state is only touched from
                ' BwReport, not from the driver thread.
                Bw.ReportProgress(1, _shortMsg)

            Case MIDIMessage.MM_MIM_LONGDATA

            Case MIDIMessage.MM_MIM_ERROR

            Case MIDIMessage.MM_MIM_LONGERROR
        End Select
    End Sub
    ''' <summary>
    ''' Returns only when cancelled at Closing, which keeps the worker busy so ReportProgress can
    ''' still post progress for as long as the plugin runs.
    ''' </summary>
    Private Sub BwDoWork(sender As Object, e As DoWorkEventArgs) Handles Bw.DoWork
        While Not Bw.CancellationPending
            Thread.Sleep(100)
        End While
    End Sub
    ''' <summary>
    ''' Runs on the thread that started the worker. Each message is matched by note number against
    ''' every configured button, and a matching button either runs a named action of the plugin in
    ''' its Target or, when Target is "Main", a built-in player command.
    ''' </summary>
    Private Sub BwReport(sender As Object, e As ProgressChangedEventArgs) Handles Bw.ProgressChanged
        Dim MidiMsg As MidiShortMessage = e.UserState
        If MidiMsg IsNot Nothing Then
            RaiseEvent MidiReceived(Me, MidiMsg)
            ' Everything except NOTE_OFF and a note-on with velocity 0 passes.
            If MidiMsg.StatusType <> MIDIStatus.NOTE_OFF AndAlso Not (MidiMsg.StatusType = MIDIStatus.NOTE_ON AndAlso MidiMsg.Velocity = 0) Then
                ' Every button is checked, so several buttons mapped to the same note all fire, in
                ' list order.
                For Each MyButton In Var.ButtonsList
                    If MyButton.ActionButton = MidiMsg.Note Then
                        ' Any target other than "Main" is treated as a plugin name and looked up
                        ' among the host's plugin actions.
                        If MyButton.Target <> "Main" Then
                            For Each a In Var.MyHost.GetPluginActions
                                If a.ActionName = MyButton.ActionName And a.PluginName = MyButton.Target Then
                                    If a.ActionType = garraVan.PluginActionTypes.Volume Then
                                        Dim volume As Single
                                        ' Velocity is scaled linearly onto 0 to 1: 127 gives 1, 64
                                        ' gives about 0.504; the value is passed as text formatted
                                        ' by ToString in the current culture.
                                        If IsNumeric(MidiMsg.Velocity) Then volume = MidiMsg.Velocity / 127
                                        Var.MyHost.RunPluginAction(a, New String() {volume.ToString})
                                    Else
                                        Var.MyHost.RunPluginAction(a, Nothing)
                                    End If
                                    ' Only the first matching action runs; this leaves the inner
                                    ' loop only, so the outer button loop carries on.
                                    Exit For
                                End If
                            Next
                        Else
                            ' Action names are compared as strings against ButtonActions enum
                            ' names, plus the literal "LoopTrack"; a name matching no case does
                            ' nothing.
                            Select Case MyButton.ActionName
                                Case garraVan.ButtonActions.MainPause.ToString
                                    ' Toggle commands read the host's current value and write its
                                    ' opposite, so each press flips the state.
                                    If Var.MyHost.Pause Then
                                        Var.MyHost.Pause = False
                                    Else
                                        Var.MyHost.Pause = True
                                    End If
                                Case garraVan.ButtonActions.MainPlay.ToString
                                    ' Starts playlist track 0 with True as the second argument.
                                    Var.MyHost.PlayPlaylistTrack(0, True)
                                Case garraVan.ButtonActions.MainStop.ToString
                                    ' The two stop commands set different host properties,
                                    ' StopPlayingWithoutFade here and StopPlaying for the fade
                                    ' variant.
                                    Var.MyHost.StopPlayingWithoutFade = True
                                Case garraVan.ButtonActions.MainStopWithFade.ToString
                                    Var.MyHost.StopPlaying = True
                                Case garraVan.ButtonActions.PlayFromIntro.ToString
                                    Var.MyHost.PlayFromIntro = True
                                Case garraVan.ButtonActions.PlayFromLoop.ToString
                                    Var.MyHost.PlayFromLoop = True
                                Case garraVan.ButtonActions.PlayFromOutro.ToString
                                    Var.MyHost.PlayFromOutro = True
                                Case garraVan.ButtonActions.Restart.ToString
                                    Var.MyHost.RestartTrack = True
                                Case garraVan.ButtonActions.ToggleAssisted.ToString
                                    If Var.MyHost.MainAssisted Then
                                        Var.MyHost.MainAssisted = False
                                    Else
                                        Var.MyHost.MainAssisted = True
                                    End If
                                Case garraVan.ButtonActions.ToggleAutoDJ.ToString
                                    If Var.MyHost.MainAutoDJ Then
                                        Var.MyHost.MainAutoDJ = False
                                    Else
                                        Var.MyHost.MainAutoDJ = True
                                    End If
                                Case garraVan.ButtonActions.ToggleInput.ToString
                                    If Var.MyHost.UnmuteInput Then
                                        Var.MyHost.UnmuteInput = False
                                    Else
                                        Var.MyHost.UnmuteInput = True
                                    End If
                                Case garraVan.ButtonActions.TooglePauseEvents.ToString
                                    If Var.MyHost.PauseEvents Then
                                        Var.MyHost.PauseEvents = False
                                    Else
                                        Var.MyHost.PauseEvents = True
                                    End If
                                Case "LoopTrack"
                                    If Var.MyHost.TrackLoop Then
                                        Var.MyHost.TrackLoop = False
                                    Else
                                        Var.MyHost.TrackLoop = True
                                    End If
                                Case garraVan.ButtonActions.Mute.ToString
                                    If Var.MyHost.MainMute Then
                                        Var.MyHost.MainMute = False
                                    Else
                                        Var.MyHost.MainMute = True
                                    End If
                                Case garraVan.ButtonActions.MainVolume.ToString
                                    If e.UserState IsNot Nothing Then
                                        ' Same linear scaling as the plugin volume action but
                                        ' assigned as a number: velocity 100 gives about 0.787.
                                        Var.MyHost.MainVolume = MidiMsg.Velocity / 127
                                    End If
                                Case garraVan.ButtonActions.MainTrackVolume.ToString
                                    If e.UserState IsNot Nothing Then
                                        Var.MyHost.MainTrackVolume = MidiMsg.Velocity / 127
                                    End If
                            End Select
                        End If
                    End If
                Next
            End If
        End If
    End Sub
#End Region

#Region "Actions 2 Events"
    Private Sub KeyDown(sender As Object, e As KeyEventArgs) Implements IPlugin.KeyDown

    End Sub
    Private Sub AddTrack2Plugin(trackID As Integer, TriggerOn As Long, Optional Position As Integer = -1) Implements IPlugin.AddTrack2Plugin

    End Sub
    Private Sub AddTrack2Plugin(trackID As garraVan.TrackPlayer, TriggerOn As Long, Optional Position As Integer = -1) Implements IPlugin.AddTrack2Plugin

    End Sub
    ''' <summary>
    ''' Returns MyEvents, to which this class adds no entries, so the host receives an empty list
    ''' unless something else fills it.
    ''' </summary>
    Private Function AvailableActions() As List(Of EventAction) Implements IPlugin.AvailableActions
        Return MyEvents
    End Function
    Public Function LoadGUI() As UserControl Implements IPlugin.LoadGUI
        ' No control is returned, so the plugin supplies no embedded UI.
        Return Nothing
    End Function
    ''' <summary>
    ''' Only "LoadActions" does anything, reloading the key mappings via Var.LoadMidiKeys; every
    ''' call returns False whatever the name.
    ''' </summary>
    Private Function RunAction(ActionName As String, args() As String) As Boolean Implements IPlugin.RunAction
        Select Case ActionName
            Case "LoadActions"
                Var.LoadMidiKeys()
        End Select
        Return False
    End Function
    Public Sub StateChanged(ByVal Feature As Features, ByVal e As Object) Implements IPlugin.StateChanged

    End Sub
    Private ReadOnly Property NotifyOnTrackChange As Boolean Implements IPlugin.NotifyOnTrackChange
        Get
            Return False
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
    Private Sub ReloadLanguage() Implements IPlugin.ReloadLanguage

    End Sub
    Private Sub ReloadCategories() Implements IPlugin.ReloadCategories

    End Sub
    Private Sub TrackChanged(TrackData As garraVan.TrackPlayer) Implements IPlugin.TrackChanged

    End Sub
    Private Sub PlaylistChanged() Implements IPlugin.PlaylistChanged

    End Sub
    Private Sub AutoDJStateChanged(newState As Boolean) Implements IPlugin.AutoDJStateChanged

    End Sub
    Private Sub AssistedStateChanged(newState As Boolean) Implements IPlugin.AssistedStateChanged

    End Sub
    Private Sub InputStateChanged(newState As Boolean) Implements IPlugin.InputStateChanged

    End Sub
#End Region
End Class
