' Plugs a web browser window into the garraVan host through the IPlugin contract. Initialize must
' run before the config form is used, because it sets Var.MyHost and Var.PluginFileName, which the
' form's OK button relies on to save settings. Initialize also loads the zone and home page, makes
' sure the history file exists, and registers the permission that ShowConfig checks. LoadGUI
' returns a new UC_WebBrowser each call. Most other members are empty or return constants, since
' the plugin declares no actions or notifications.
Imports System.Reflection
Imports garraVan
Imports garraVan.Users
Imports garraVan.Events

Public Class PluginClass
    Implements IPlugin

    ''' <summary>
    ''' Nothing in this class adds to the list, which matches HasActions returning False.
    ''' </summary>
    ReadOnly MyEvents As List(Of EventAction) = New List(Of EventAction)

    Public ReadOnly Property PluginName As String Implements IPlugin.PluginName
        Get
            Return "Web Browser"
        End Get
    End Property

    Public ReadOnly Property PluginTitle As String Implements IPlugin.PluginTitle
        Get
            Return "Web Browser"
        End Get
    End Property

    Public ReadOnly Property PluginZone As Integer Implements IPlugin.PluginZone
        Get
            ' Reads the shared value, so a zone saved from FormConfig is reported here straight
            ' away.
            Return Var.PluginZone
        End Get
    End Property

    Public ReadOnly Property PluginDescription As String Implements IPlugin.PluginDescription
        Get
            Return "Add Web Browser Window."
        End Get
    End Property

    Public ReadOnly Property PluginVersion As String Implements IPlugin.PluginVersion
        Get
            ' Read from the assembly's version metadata on each call rather than stored.
            Return Assembly.GetExecutingAssembly().GetName().Version.ToString()
        End Get
    End Property

    Public ReadOnly Property HasActions As Boolean Implements IPlugin.HasActions
        Get
            Return False
        End Get
    End Property

    Public ReadOnly Property NotifyOnTrackChange As Boolean Implements IPlugin.NotifyOnTrackChange
        Get
            Return False
        End Get
    End Property

    Public ReadOnly Property NotifyOnUIChange As Boolean Implements IPlugin.NotifyOnUIChange
        Get
            Return False
        End Get
    End Property

    Public ReadOnly Property NotifyOnPlaylistChange As Boolean Implements IPlugin.NotifyOnPlaylistChange
        Get
            Return False
        End Get
    End Property

    Public Sub ShowMain() Implements IPlugin.ShowMain

    End Sub

    Public Sub ShowConfig() Implements IPlugin.ShowConfig
        ' Uses the same two strings as the ACL registered in Initialize.
        If garraVan.Vars.currentUser.ACLExists("Plugin Web Browser", "Modify Plugin Options", True) Then
            Dim MyConfigForm As New FormConfig
            ' ShowDialog blocks until the form closes, so any saved settings are already in Var
            ' when this returns.
            MyConfigForm.ShowDialog()
        End If
    End Sub

    Public Sub ShowAbout() Implements IPlugin.ShowAbout
        MsgBox("©" & Now.Year() & ", BROADCAST BRAREMEX, LLC - All Rights Reserved!", MsgBoxStyle.Information, PluginTitle)
    End Sub

    Public Function LoadGUI() As UserControl Implements IPlugin.LoadGUI
        Return New UC_WebBrowser
    End Function

    Public Sub Initialize(Host As IHost) Implements IPlugin.Initialize
        ' Stored first because the settings calls below go through Var.MyHost.
        Var.MyHost = Host
        ' The assembly name is the section key for both settings, here and in FormConfig.
        Var.PluginFileName = System.Reflection.Assembly.GetExecutingAssembly.GetName.Name
        Try
            ' The current default is passed as the fallback; if reading or converting throws, the
            ' catch leaves the default of 2 in place.
            Var.PluginZone = Var.MyHost.GetSetting(Var.PluginFileName, "PluginZone", Var.PluginZone.ToString)
        Catch ex As Exception
        End Try
        Try
            ' Same pattern as the zone: the built-in home page is the fallback and is kept on any
            ' exception.
            Var.HomePage = Var.MyHost.GetSetting(Var.PluginFileName, "HomePage", Var.HomePage)
        Catch ex As Exception
        End Try

        Try
            ' Creates an empty history file if it is missing, and Dispose releases the handle that
            ' Create opens; errors such as a missing Plugins folder are ignored.
            If Not IO.File.Exists(Environment.CurrentDirectory & Var.HistoryFile) Then
                IO.File.Create(Environment.CurrentDirectory & Var.HistoryFile).Dispose()
            End If
        Catch ex As Exception
        End Try
        ' Runs even if the steps above failed, since each of them has its own Try.
        garraVan.Users.AddProgramPermission(New garraVan.Users.ACL("Plugin Web Browser", "Modify Plugin Options"))
    End Sub

    Public Sub Closing() Implements IPlugin.Closing

    End Sub

    Public Sub AddTrack2Plugin(trackID As Integer, TriggerOn As Long, Optional Position As Integer = -1) Implements IPlugin.AddTrack2Plugin

    End Sub

    Public Sub AddTrack2Plugin(trackID As TrackPlayer, TriggerOn As Long, Optional Position As Integer = -1) Implements IPlugin.AddTrack2Plugin

    End Sub

    Public Sub KeyDown(sender As Object, e As KeyEventArgs) Implements IPlugin.KeyDown

    End Sub

    Public Sub ReloadLanguage() Implements IPlugin.ReloadLanguage

    End Sub

    Public Sub ReloadCategories() Implements IPlugin.ReloadCategories

    End Sub

    Public Sub TrackChanged(TrackData As TrackPlayer) Implements IPlugin.TrackChanged

    End Sub

    Public Sub PlaylistChanged() Implements IPlugin.PlaylistChanged

    End Sub

    Public Sub AutoDJStateChanged(newState As Boolean) Implements IPlugin.AutoDJStateChanged

    End Sub

    Public Sub AssistedStateChanged(newState As Boolean) Implements IPlugin.AssistedStateChanged

    End Sub

    Public Sub InputStateChanged(newState As Boolean) Implements IPlugin.InputStateChanged

    End Sub
    Public Function RunAction(ActionName As String, args() As String) As Boolean Implements IPlugin.RunAction

    End Function

    Public Function AvailableActions() As List(Of EventAction) Implements IPlugin.AvailableActions
        ' Returns the field itself, so every caller gets the same list instance.
        Return MyEvents
    End Function

    Public Sub StateChanged(Feature As garraVan.Features, e As System.Object) Implements IPlugin.StateChanged

    End Sub
End Class
