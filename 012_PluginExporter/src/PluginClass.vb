Imports garraVan

''' <summary>
''' Opens the library export window (FormExport).
''' </summary>
Public Class PluginClass
    Implements IPlugin

    Private MyEvents As New List(Of Events.EventAction)

#Region "IPlugin"
    Private ReadOnly Property PluginName() As String Implements IPlugin.PluginName
        Get
            Return "Database Export"
        End Get
    End Property

    Private ReadOnly Property PluginTitle() As String Implements IPlugin.PluginTitle
        Get
            Return "Database Export"
        End Get
    End Property

    Private ReadOnly Property PluginDescription() As String Implements IPlugin.PluginDescription
        Get
            Return "Exports the track library to a CSV file."
        End Get
    End Property

    Private ReadOnly Property PluginZone() As Integer Implements IPlugin.PluginZone
        Get
            Return Var.PluginZone
        End Get
    End Property

    Private ReadOnly Property PluginVersion() As String Implements IPlugin.PluginVersion
        Get
            Return System.Reflection.Assembly.GetExecutingAssembly().GetName().Version.ToString
        End Get
    End Property

    Private ReadOnly Property NotifyOnTrackChange() As Boolean Implements IPlugin.NotifyOnTrackChange
        Get
            Return False
        End Get
    End Property

    Private ReadOnly Property NotifyOnUIChange() As Boolean Implements IPlugin.NotifyOnUIChange
        Get
            Return False
        End Get
    End Property

    Private ReadOnly Property NotifyOnPlaylistChange() As Boolean Implements IPlugin.NotifyOnPlaylistChange
        Get
            Return False
        End Get
    End Property

    Private ReadOnly Property HasActions() As Boolean Implements IPlugin.HasActions
        Get
            Return False
        End Get
    End Property

    Private Sub ShowMain() Implements IPlugin.ShowMain
        Dim FormExport As New FormExport
        FormExport.ShowDialog()
    End Sub

    Private Sub ShowConfig() Implements IPlugin.ShowConfig
        ShowMain()
    End Sub

    Private Sub ShowAbout() Implements IPlugin.ShowAbout
    End Sub

    Sub Initialize(ByVal Host As IHost) Implements IPlugin.Initialize
        MyHost = Host
        PluginFileName = System.Reflection.Assembly.GetExecutingAssembly().GetName().Name
        Var.PluginName = Me.PluginName
    End Sub

    Sub Closing() Implements IPlugin.Closing
    End Sub

    Private Function LoadGUI() As UserControl Implements IPlugin.LoadGUI
        Return Nothing
    End Function

    Private Sub ReloadLanguage() Implements IPlugin.ReloadLanguage
    End Sub

    Private Sub ReloadCategories() Implements IPlugin.ReloadCategories
    End Sub

    Private Sub KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Implements IPlugin.KeyDown
    End Sub

    Private Function RunAction(ByVal ActionName As String, ByVal args() As String) As Boolean Implements IPlugin.RunAction
        Return False
    End Function

    Private Function AvailableActions() As List(Of Events.EventAction) Implements IPlugin.AvailableActions
        Return MyEvents
    End Function

    Private Sub TrackChanged(ByVal TrackData As TrackPlayer) Implements IPlugin.TrackChanged
    End Sub

    Private Sub PlaylistChanged() Implements IPlugin.PlaylistChanged
    End Sub

    Private Sub AutoDJStateChanged(ByVal newState As Boolean) Implements IPlugin.AutoDJStateChanged
    End Sub

    Private Sub AssistedStateChanged(ByVal newState As Boolean) Implements IPlugin.AssistedStateChanged
    End Sub

    Private Sub InputStateChanged(ByVal newState As Boolean) Implements IPlugin.InputStateChanged
    End Sub

    Private Sub AddTrack2Plugin(ByVal trackID As Integer, ByVal TriggerOn As Long, Optional ByVal Position As Integer = -1) Implements IPlugin.AddTrack2Plugin
    End Sub

    Private Sub AddTrack2Plugin(ByVal trackData As TrackPlayer, ByVal TriggerOn As Long, Optional ByVal Position As Integer = -1) Implements IPlugin.AddTrack2Plugin
    End Sub

    Public Sub StateChanged(ByVal Feature As Features, ByVal e As Object) Implements IPlugin.StateChanged
    End Sub
#End Region

End Class
