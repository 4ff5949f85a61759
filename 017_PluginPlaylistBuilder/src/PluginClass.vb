' Connects the playlist builder plugin to its host through the IPlugin interface. Initialize must
' run first, because it stores the host and the assembly name. That name is then the key for every
' language string and setting lookup in this plugin. ShowMain creates the main window, and both
' AddTrack2Plugin overloads pass tracks on to that window. The plugin reports no actions and asks
' for no change notifications, so many interface members are left empty.
Option Strict On
Option Explicit On



Imports garraVan
Imports garraVan.Events

Imports VU_Meter
Imports System.ComponentModel
Imports garraVan.Vars
Imports garraVan.CONFIG
Imports garraVan.Lang


Public Class PluginClass
    Implements IPlugin

    ''' <summary>
    ''' Never filled here, so AvailableActions returns an empty list, which agrees with HasActions
    ''' returning False.
    ''' </summary>
    Private ReadOnly MyEvents As New List(Of EventAction)
    ''' <summary>
    ''' Assigned only by ShowMain, so both AddTrack2Plugin overloads depend on ShowMain having run
    ''' before they are called.
    ''' </summary>
    Private mForm As FormMain

#Region "Interface"

    Private ReadOnly Property PluginName As String Implements IPlugin.PluginName
        Get
            Return "Playlist Builder"
        End Get
    End Property

    Private ReadOnly Property PluginTitle As String Implements IPlugin.PluginTitle
        Get
            Return garraVan.Lang.GetString(Var.PluginFileName, "MainTitle", "")
        End Get
    End Property

    Private ReadOnly Property PluginDescription As String Implements IPlugin.PluginDescription
        Get
            Return garraVan.Lang.GetString(Var.PluginFileName, "PluginDescription", "")
        End Get
    End Property

    Private ReadOnly Property PluginVersion As String Implements IPlugin.PluginVersion
        Get
            ' Read from the executing assembly's metadata at each call, so it follows the built
            ' assembly version.
            Return Reflection.Assembly.GetExecutingAssembly.GetName().Version().ToString()
        End Get
    End Property

    Private ReadOnly Property PluginZone As Integer Implements IPlugin.PluginZone
        Get
            Return Var.PluginZone
        End Get
    End Property

    Private ReadOnly Property HasActions As Boolean Implements IPlugin.HasActions
        Get
            Return False
        End Get
    End Property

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

    ''' <summary>
    ''' Each call builds a new window and replaces the previous reference, so later tracks go to the
    ''' newest window. The window follows the host's always-on-top flag and the stored panel
    ''' orientation, which defaults to Vertical.
    ''' </summary>
    Private Sub ShowMain() Implements IPlugin.ShowMain
        mForm = New FormMain() With {.TopMost = garraVan.Vars.AlwaysOnTop}
        If Not mForm Is Nothing Then mForm.PanelsOrientation = garraVan.Settings.Item(Var.PluginFileName, "PanelsOrientation", "Vertical")
        mForm.Show()
    End Sub

    Private Sub ShowConfig() Implements IPlugin.ShowConfig
    End Sub

    Private Sub ShowAbout() Implements IPlugin.ShowAbout
        ' The year is taken from the clock each time the box is shown.
        MsgBox("©" & CStr(Now.Year) & ", SAMPLE AUDIO CORP - All Rights Reserved!", MsgBoxStyle.Information, PluginTitle)
    End Sub

    ''' <summary>
    ''' Reads the stored sound card and input channel, both defaulting to -1. CInt throws if a
    ''' stored value is not numeric.
    ''' </summary>
    Public Sub Initialize(Host As garraVan.IHost) Implements IPlugin.Initialize
        Var.MyHost = Host
        Var.PluginFileName = System.Reflection.Assembly.GetExecutingAssembly().GetName().Name
        Var.PluginName = PluginName

        Var.recInput = CInt(garraVan.Settings.Item(Var.PluginFileName, "soundcard", "-1"))
        Var.recInputChannel = CInt(garraVan.Settings.Item(Var.PluginFileName, "input", "-1"))
    End Sub

    Private Sub Closing() Implements IPlugin.Closing
    End Sub

    Private Sub KeyDown(sender As Object, e As KeyEventArgs) Implements IPlugin.KeyDown
    End Sub

    ''' <summary>
    ''' Passes the ID, trigger time and Position on unchanged, and the form resolves the track. The
    ''' default Position of -1 is also forwarded as is.
    ''' </summary>
    Private Sub AddTrack2Plugin(trackID As Integer, TriggerOn As Long, Optional Position As Integer = -1) Implements IPlugin.AddTrack2Plugin
        mForm.Add2Playlist(trackID, TriggerOn, Position)
    End Sub

    Private Sub AddTrack2Plugin(track As garraVan.TrackPlayer, TriggerOn As Long, Optional Position As Integer = -1) Implements IPlugin.AddTrack2Plugin
        ' Places an already loaded track at Position through the form's indexed property, and
        ' TriggerOn is not used here.
        mForm.SetTrackData(Position) = track
    End Sub

    Private Function AvailableActions() As List(Of EventAction) Implements IPlugin.AvailableActions
        Return MyEvents
    End Function

    Public Function LoadGUI() As UserControl Implements IPlugin.LoadGUI
        'return new object to load your plugin GUI on the PluginsHOST form;
        Return Nothing
    End Function

    Private Function RunAction(ActionName As String, args() As String) As Boolean Implements IPlugin.RunAction
    End Function

    Public Sub StateChanged(Feature As Features, e As Object) Implements IPlugin.StateChanged
    End Sub
#End Region
End Class
