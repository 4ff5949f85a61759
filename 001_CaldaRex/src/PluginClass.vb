Imports garraVan

''' <summary>
''' Shows the details of the playing track in one UcDetails panel, which LoadGUI hands to the host.
''' </summary>
Public Class PluginClass
    Implements IPlugin

    Private MyEvents As New List(Of Events.EventAction)
    Dim DetailsPanel As New UcDetails

    Public ReadOnly Property PluginName() As String Implements IPlugin.PluginName
        Get
            Return "Track Details"
        End Get
    End Property
    Public ReadOnly Property PluginTitle() As String Implements IPlugin.PluginTitle
        Get
            Return "Track Details"
        End Get
    End Property
    Public ReadOnly Property PluginDescription() As String Implements IPlugin.PluginDescription
        Get
            Return "Details of the playing track."
        End Get
    End Property
    Public ReadOnly Property PluginVersion() As String Implements IPlugin.PluginVersion
        Get
            Return System.Reflection.Assembly.GetExecutingAssembly().GetName().Version.ToString
        End Get
    End Property
    Public ReadOnly Property PluginZone() As Integer Implements IPlugin.PluginZone
        Get
            Return Var.PluginZone
        End Get
    End Property
    Public ReadOnly Property NotifyOnTrackChange() As Boolean Implements IPlugin.NotifyOnTrackChange
        Get
            Return True
        End Get
    End Property
    Public ReadOnly Property NotifyOnUIChange() As Boolean Implements IPlugin.NotifyOnUIChange
        Get
            Return False
        End Get
    End Property
    Public ReadOnly Property NotifyOnPlaylistChange() As Boolean Implements IPlugin.NotifyOnPlaylistChange
        Get
            Return False
        End Get
    End Property
    Public ReadOnly Property HasActions() As Boolean Implements IPlugin.HasActions
        Get
            Return False
        End Get
    End Property

    Public Sub Initialize(ByVal Host As IHost) Implements IPlugin.Initialize
        Var.MyHost = Host
        Var.PluginFileName = System.Reflection.Assembly.GetExecutingAssembly().GetName().Name
        Var.PluginName = PluginName
    End Sub

    Public Function LoadGUI() As UserControl Implements IPlugin.LoadGUI
        DetailsPanel.ReloadGUI()
        Return DetailsPanel
    End Function

    Public Sub TrackChanged(ByVal TrackData As TrackPlayer) Implements IPlugin.TrackChanged
        DetailsPanel.DisplayInfo(TrackData.TrackData)
    End Sub

    Public Sub Closing() Implements IPlugin.Closing
        DetailsPanel.Closing()
    End Sub

    Public Sub ShowMain() Implements IPlugin.ShowMain
    End Sub
    Public Sub ShowConfig() Implements IPlugin.ShowConfig
    End Sub
    Public Sub ShowAbout() Implements IPlugin.ShowAbout
    End Sub
    Public Sub ReloadLanguage() Implements IPlugin.ReloadLanguage
    End Sub
    Public Sub ReloadCategories() Implements IPlugin.ReloadCategories
    End Sub
    Public Sub KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Implements IPlugin.KeyDown
    End Sub
    Public Function RunAction(ByVal ActionName As String, ByVal args() As String) As Boolean Implements IPlugin.RunAction
        Return False
    End Function
    Public Function AvailableActions() As List(Of Events.EventAction) Implements IPlugin.AvailableActions
        Return MyEvents
    End Function
    Public Sub PlaylistChanged() Implements IPlugin.PlaylistChanged
    End Sub
    Public Sub AutoDJStateChanged(ByVal newState As Boolean) Implements IPlugin.AutoDJStateChanged
    End Sub
    Public Sub AssistedStateChanged(ByVal newState As Boolean) Implements IPlugin.AssistedStateChanged
    End Sub
    Public Sub InputStateChanged(ByVal newState As Boolean) Implements IPlugin.InputStateChanged
    End Sub
    Public Sub AddTrack2Plugin(ByVal trackID As Integer, ByVal TriggerOn As Long, Optional ByVal Position As Integer = -1) Implements IPlugin.AddTrack2Plugin
    End Sub
    Public Sub AddTrack2Plugin(ByVal trackData As TrackPlayer, ByVal TriggerOn As Long, Optional ByVal Position As Integer = -1) Implements IPlugin.AddTrack2Plugin
    End Sub
    Public Sub StateChanged(ByVal Feature As Features, ByVal e As Object) Implements IPlugin.StateChanged
    End Sub

End Class
