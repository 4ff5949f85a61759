Imports System.Reflection
Imports garraVan

''' <summary>
''' The plug-in's start: the host loads it and shows the one UcTTS panel it returns.
''' </summary>
Public Class PluginClass
    Implements IPlugin

    Private ReadOnly panel As New UcTTS

    Private ReadOnly Property PluginName As String Implements IPlugin.PluginName
        Get
            Return "TTS"
        End Get
    End Property

    Private ReadOnly Property PluginTitle As String Implements IPlugin.PluginTitle
        Get
            Return "Text To Speech"
        End Get
    End Property

    Private ReadOnly Property PluginDescription As String Implements IPlugin.PluginDescription
        Get
            Return "Plugin for text to speech"
        End Get
    End Property

    Private ReadOnly Property PluginVersion As String Implements IPlugin.PluginVersion
        Get
            Return Assembly.GetExecutingAssembly().GetName().Version.ToString
        End Get
    End Property

    Private ReadOnly Property PluginZone As Integer Implements IPlugin.PluginZone
        Get
            Return Var.PluginZone
        End Get
    End Property

    Private ReadOnly Property NotifyOnTrackChange As Boolean Implements IPlugin.NotifyOnTrackChange
        Get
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

    Private ReadOnly Property HasActions As Boolean Implements IPlugin.HasActions
        Get
            Return False
        End Get
    End Property

    Public Sub Initialize(Host As IHost) Implements IPlugin.Initialize
        Var.MyHost = Host
        Var.PluginFileName = Assembly.GetExecutingAssembly().GetName().Name
        Var.PluginName = PluginName
    End Sub

    Public Function LoadGUI() As UserControl Implements IPlugin.LoadGUI
        Return panel
    End Function

    Private Sub TrackChanged(TrackData As TrackPlayer) Implements IPlugin.TrackChanged
        panel.NowPlayingTrack = TrackData
    End Sub

    Private Sub ShowMain() Implements IPlugin.ShowMain
    End Sub

    Private Sub ShowConfig() Implements IPlugin.ShowConfig
    End Sub

    Private Sub ShowAbout() Implements IPlugin.ShowAbout
    End Sub

    Private Sub ReloadLanguage() Implements IPlugin.ReloadLanguage
    End Sub

    Private Sub ReloadCategories() Implements IPlugin.ReloadCategories
    End Sub

    Private Sub KeyDown(sender As Object, e As KeyEventArgs) Implements IPlugin.KeyDown
    End Sub

    Private Function RunAction(ActionName As String, args() As String) As Boolean Implements IPlugin.RunAction
        Return False
    End Function

    Private Function AvailableActions() As List(Of Events.EventAction) Implements IPlugin.AvailableActions
        Return New List(Of Events.EventAction)
    End Function

    Private Sub PlaylistChanged() Implements IPlugin.PlaylistChanged
    End Sub

    Private Sub AutoDJStateChanged(newState As Boolean) Implements IPlugin.AutoDJStateChanged
    End Sub

    Private Sub AssistedStateChanged(newState As Boolean) Implements IPlugin.AssistedStateChanged
    End Sub

    Private Sub InputStateChanged(newState As Boolean) Implements IPlugin.InputStateChanged
    End Sub

    Private Sub AddTrack2Plugin(trackID As Integer, TriggerOn As Long, Optional Position As Integer = -1) Implements IPlugin.AddTrack2Plugin
    End Sub

    Private Sub AddTrack2Plugin(trackData As TrackPlayer, TriggerOn As Long, Optional Position As Integer = -1) Implements IPlugin.AddTrack2Plugin
    End Sub

    Private Sub StateChanged(Feature As Features, e As Object) Implements IPlugin.StateChanged
    End Sub

    Private Sub Closing() Implements IPlugin.Closing
    End Sub

End Class
