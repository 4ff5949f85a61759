' Plugs the time announcer into the host program through IPlugin. Initialize keeps the host in
' Var.MyHost and registers two argument-free actions. RunAction maps those names onto
' ClassHour.SayTimeNow, either plain or with the playlist paused through assisted mode. ShowMain
' and the T key also trigger a plain announcement. TrackChanged keeps the latest TrackPlayer in
' the shared NowPlaying field, which ClassHour reads to duck that track while the clip plays.
Imports System
Imports System.Collections.Generic
Imports System.Reflection
Imports garraVan
Imports garraVan.Events
Imports System.Windows.Forms
Imports Microsoft.VisualBasic
Imports un4seen.Bass.Addon.Mix
Imports un4seen.Bass


Public Class PluginClass
    Implements IPlugin

    ''' <summary>
    ''' AvailableActions returns this same list, so the host sees the two actions added in
    ''' Initialize.
    ''' </summary>
    Dim MyEvents As New List(Of EventAction)
    Private clsHour As New ClassHour
    ''' <summary>
    ''' Shared so ClassHour can reach it without an instance; it stays Nothing until the first
    ''' TrackChanged call, and ClassHour skips ducking while it is Nothing.
    ''' </summary>
    Friend Shared NowPlaying As TrackPlayer = Nothing

    Private ReadOnly Property PluginName() As String Implements garraVan.IPlugin.PluginName
        Get
            Return "Say Time"
        End Get
    End Property

    Private ReadOnly Property PluginTitle() As String Implements garraVan.IPlugin.PluginTitle
        Get
            Return "Say Time"
        End Get
    End Property

    Private ReadOnly Property PluginDescription() As String Implements garraVan.IPlugin.PluginDescription
        Get
            Return "Plugin for Time Announcing"
        End Get
    End Property

    Private ReadOnly Property PluginVersion() As String Implements garraVan.IPlugin.PluginVersion
        Get
            ' The version string comes from the assembly's own version metadata.
            Dim assemblyName As AssemblyName = Assembly.GetExecutingAssembly().GetName()
            Return assemblyName.Version.ToString
        End Get
    End Property

    Private ReadOnly Property PluginZone() As Integer Implements garraVan.IPlugin.PluginZone
        Get
            Return 2
        End Get
    End Property

    Private ReadOnly Property NotifyOnTrackChange() As Boolean Implements garraVan.IPlugin.NotifyOnTrackChange
        Get
            Return True
        End Get
    End Property

    Private ReadOnly Property NotifyOnUIChange() As Boolean Implements garraVan.IPlugin.NotifyOnUIChange
        Get
            Return False
        End Get
    End Property

    Private ReadOnly Property NotifyOnPlaylistChange() As Boolean Implements garraVan.IPlugin.NotifyOnPlaylistChange
        Get
            Return False
        End Get
    End Property

    Private ReadOnly Property HasActions() As Boolean Implements garraVan.IPlugin.HasActions
        Get
            Return True
        End Get
    End Property
    Private Sub ShowMain() Implements garraVan.IPlugin.ShowMain
        clsHour.SayTimeNow(False)
    End Sub

    Private Sub ShowConfig() Implements garraVan.IPlugin.ShowConfig
    End Sub

    Private Sub ShowAbout() Implements garraVan.IPlugin.ShowAbout
        MsgBox("2014, " & MyHost.ProgramAuthor & " - All Rights Reserved!", MsgBoxStyle.Information, PluginTitle)
    End Sub

    Private Sub ReloadLanguage() Implements garraVan.IPlugin.ReloadLanguage
    End Sub

    Private Sub ReloadCategories() Implements garraVan.IPlugin.ReloadCategories
    End Sub

    Public Sub Initialize(ByVal Host As garraVan.IHost) Implements garraVan.IPlugin.Initialize
        ' MyHost must be set here before any announcement, since ClassHour calls it for sound
        ' cards, assisted mode and playlist playback.
        MyHost = Host
        PluginFileName = System.Reflection.Assembly.GetExecutingAssembly.GetName.Name
        Var.PluginName = PluginName

        ' These action names must match the Case labels in RunAction exactly, or the action does
        ' nothing.
        Dim MyNewEvent As New EventAction(PluginName, "SayTime", PluginActionTypes.WithoutArguments, "Schedule Hour Annoucement.")
        MyEvents.Add(MyNewEvent)
        MyNewEvent = New EventAction(PluginName, "SayTime (Pause Playlist)", PluginActionTypes.WithoutArguments, "Schedule Hour Annoucement.")
        MyEvents.Add(MyNewEvent)
    End Sub

    Private Sub Closing() Implements garraVan.IPlugin.Closing
    End Sub

    Private Sub StateChanged(Feature As Features, e As Object) Implements garraVan.IPlugin.StateChanged
    End Sub

    Private Sub KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Implements garraVan.IPlugin.KeyDown
        ' Only the T key is handled; every other key is ignored.
        If e.KeyCode = Keys.T Then
            clsHour.SayTimeNow(False)
        End If
    End Sub

    Private Sub TrackChanged(dtr As garraVan.TrackPlayer) Implements garraVan.IPlugin.TrackChanged
        ' Overwrites the previous track each time, so ducking targets the most recent one passed
        ' in.
        NowPlaying = dtr
    End Sub

    Private Sub AddTrack2Plugin(trackID As Integer, TriggerOn As Long, Optional Position As Integer = -1) Implements garraVan.IPlugin.AddTrack2Plugin
    End Sub

    Private Sub AddTrack2Plugin(trackID As TrackPlayer, TriggerOn As Long, Optional Position As Integer = -1) Implements garraVan.IPlugin.AddTrack2Plugin
    End Sub

    Private Sub PlaylistChanged() Implements garraVan.IPlugin.PlaylistChanged
    End Sub

    Private Sub AutoDJStateChanged(newState As Boolean) Implements garraVan.IPlugin.AutoDJStateChanged
    End Sub

    Private Sub AssistedStateChanged(newState As Boolean) Implements garraVan.IPlugin.AssistedStateChanged
    End Sub

    Private Sub InputStateChanged(newState As Boolean) Implements garraVan.IPlugin.InputStateChanged
    End Sub

    Private Function AvailableActions() As List(Of EventAction) Implements garraVan.IPlugin.AvailableActions
        Return MyEvents
    End Function

    Public Function LoadGUI() As System.Windows.Forms.UserControl Implements garraVan.IPlugin.LoadGUI
        Return Nothing
    End Function

    Private Function RunAction(ActionName As String, ByVal args() As String) As Boolean Implements garraVan.IPlugin.RunAction
        ' SayTime (Pause Playlist) passes True, so ClassHour saves and forces assisted mode and
        ' plays playlist track 0 when the announcement ends. Any unmatched name leaves the Select,
        ' and the function returns the default False.
        Select Case ActionName
            Case "SayTime"
                clsHour.SayTimeNow(False)
                Return True
            Case "SayTime (Pause Playlist)"
                clsHour.SayTimeNow(True)
                Return True
        End Select
    End Function
End Class
