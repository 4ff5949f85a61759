' Adapts a TCP server to the garraVan plugin interface so the host can configure, start and stop
' it and feed it the current track. Initialize must run first: it stores the host and the assembly
' name in Var, loads saved settings, and enables the server when AutoStart is set. The title and
' description lookups depend on that assembly name. Afterwards, track-change callbacks push the
' playing track into the one shared ClassServer, and the host's StartServer and StopServer actions
' switch that same server on or off.
Imports Microsoft.VisualBasic
Imports System.Windows.Forms
Imports garraVan

Public Class TCPServer
    Implements IPlugin
    ''' <summary>
    ''' Holds the list that AvailableActions fills and hands back by reference.
    ''' </summary>
    Private MyEvents As New List(Of garraVan.Events.EventAction)
    ''' <summary>
    ''' Shared, so every instance of this class, and ConfigForm through the StartServer property,
    ''' drives one server object.
    ''' </summary>
    Friend Shared MyServer As New ClassServer()
    
    Public ReadOnly Property PluginName As String Implements IPlugin.PluginName
        Get
            Return "TCP Server"
        End Get
    End Property
    Public ReadOnly Property PluginTitle As String Implements IPlugin.PluginTitle
        Get
            ' Var.pluginFileName is set only in Initialize, so the lookup is keyed on an unset
            ' name if it is read earlier.
            Return garraVan.Lang.GetString(Var.pluginFileName,"MainTitle","")
        End Get
    End Property
    Private ReadOnly Property PluginDescription As String Implements IPlugin.PluginDescription
        Get
            Return garraVan.Lang.GetString(Var.pluginFileName,"PluginDescription","")
        End Get
    End Property
    Public ReadOnly Property PluginZone As Integer Implements IPlugin.PluginZone
        Get
            Return 1
        End Get
    End Property
    Private ReadOnly Property PluginVersion As String Implements IPlugin.PluginVersion
        Get
            Return "1.0"
        End Get
    End Property
    ''' <summary>
    ''' True is what makes the host call TrackChanged, the only path that updates the server's
    ''' now-playing data.
    ''' </summary>
    Private ReadOnly Property NotifyOnTrackChange As Boolean Implements IPlugin.NotifyOnTrackChange
        Get
            Return true
        End Get
    End Property
    Private ReadOnly Property NotifyOnUIChange As Boolean Implements IPlugin.NotifyOnUIChange
        Get
            Return false
        End Get
    End Property
    Private ReadOnly Property NotifyOnPlaylistChange As Boolean Implements IPlugin.NotifyOnPlaylistChange
        Get
            Return false
        End Get
    End Property
    Private ReadOnly Property HasActions As Boolean Implements IPlugin.HasActions
        Get
            Return true
        End Get
    End Property
    
    ''' <summary>
    ''' The main and config entries open the same modal form, which is given this instance.
    ''' </summary>
    Private Sub ShowMain() Implements IPlugin.ShowMain
        Dim MyForm As New ConfigForm(Me)
        MyForm.ShowDialog()
    End Sub
    Private Sub ShowConfig() Implements IPlugin.ShowConfig
        Dim MyForm As New ConfigForm(Me)
        MyForm.ShowDialog()
    End Sub
    Private Sub ReloadLanguage() Implements IPlugin.ReloadLanguage
    End Sub
    Private Sub ReloadCategories() Implements IPlugin.ReloadCategories
    End Sub
    Private Sub ShowAbout() Implements IPlugin.ShowAbout
        MsgBox("2012, DorneLio - All Rights Reserved!", MsgBoxStyle.Information, "Plugin TCPServer")
    End Sub

    ''' <summary>
    ''' Reads and writes the shared server's ServerEnabled flag directly and keeps no state of its
    ''' own.
    ''' </summary>
    Friend Overloads Property StartServer As Boolean
        Get
            Return MyServer.ServerEnabled
        End Get
        Set(value As Boolean)
            MyServer.ServerEnabled = value
        End Set
    End Property
    Private Overloads Sub Initialize(Host As garraVan.IHost) Implements garraVan.IPlugin.Initialize
        Var.MyHost = Host
        ' The assembly name serves as the settings section for every value read below.
        Var.pluginFileName = System.Reflection.Assembly.GetExecutingAssembly.GetName.Name
        ' Load from config
        Try
            Var.sIP = Var.MyHost.GetSetting(Var.pluginFileName, "IP", "127.0.0.1")
            Var.sPort = CInt(Var.MyHost.GetSetting(Var.pluginFileName, "Port", "4444"))
            Var.xPass = Var.MyHost.GetSetting(Var.pluginFileName, "Pass", "")
            Var.AutoStart = CBool(Var.MyHost.GetSetting(Var.pluginFileName, "AutoStart", "False"))
            Var.LogMe = CBool(Var.MyHost.GetSetting(Var.pluginFileName, "LogEnabled", "False"))
        Catch ex As Exception
        End Try
        ' Runs after the Try, so AutoStart stays False unless its setting was read successfully.
        If Var.AutoStart Then Me.StartServer = True
    End Sub
    Private Sub KeyDown(sender As Object, e As KeyEventArgs) Implements IPlugin.KeyDown
    End Sub

    Private Sub AddTrack2Plugin(trackID As Integer, TriggerOn As Long, Optional Position As Integer = -1) Implements IPlugin.AddTrack2Plugin
    End Sub
    Private Sub AddTrack2Plugin(SongData As garraVan.TrackPlayer, TriggerOn As Long, Optional Position As Integer = -1) Implements IPlugin.AddTrack2Plugin
    End Sub
    Public Function LoadGUI() As UserControl Implements IPlugin.LoadGUI
        Return Nothing
    End Function
    Private Sub TrackChanged(SongData As garraVan.TrackPlayer) Implements IPlugin.TrackChanged
        MyServer.SetNowPlaying = SongData.TrackData
    End Sub
    Private Sub InputStateChanged(newState As Boolean) Implements IPlugin.InputStateChanged
    End Sub
    Private Sub PlaylistChanged() Implements IPlugin.PlaylistChanged
    End Sub
    Private Sub AutoDJStateChanged(newState As Boolean) Implements IPlugin.AutoDJStateChanged
    End Sub
    Private Sub AssistedStateChanged(newState As Boolean) Implements IPlugin.AssistedStateChanged
    End Sub
    Private Sub StateChanged(Feature As garraVan.Features, e As Object) Implements IPlugin.StateChanged
    End Sub
    Private Sub Closing() Implements IPlugin.Closing
    End Sub

    ''' <summary>
    ''' The names must match those published by AvailableActions. Any other name leaves the Select
    ''' and returns the Boolean default, False.
    ''' </summary>
    Private Function RunAction(ActionName As String, args() As String) As Boolean Implements IPlugin.RunAction
        Select ActionName
            Case "StartServer"
                MyServer.ServerEnabled = True
                Utils.LogMe(PluginName & ": Triggered Action StartServer", False)
                Return True
            Case "StopServer"
                MyServer.ServerEnabled = False
                Utils.LogMe(PluginName & ": Triggered Action StopServer", False)
                Return True
        End Select
    End Function

    ''' <summary>
    ''' Each call appends both actions to the same field list again, so a second call returns four
    ''' entries.
    ''' </summary>
    Private Function AvailableActions() As List(Of garraVan.Events.EventAction) Implements IPlugin.AvailableActions
        Dim MyAction As garraVan.Events.EventAction
        MyAction = New garraVan.Events.EventAction(PluginName, "StartServer", garraVan.PluginActionTypes.RunTask, "Starts the TCP-IP server for remote connections.")
        MyEvents.Add(MyAction)
        MyAction = New garraVan.Events.EventAction(PluginName, "StopServer", garraVan.PluginActionTypes.RunTask, "Stops the TCP-IP server for remote connections.")
        MyEvents.Add(MyAction)
        Return MyEvents
    End Function
End Class
