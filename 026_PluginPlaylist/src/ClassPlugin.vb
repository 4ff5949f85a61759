' Adapts the host's plugin interface to one playlist control, chosen at initialization from the
' stored Style setting: 1 builds a ControlList, and any other value builds a ControlCarts.
' Initialize must run first. It fills the shared Var module with the host, file name, zone, slot
' count and style, and creates the control that LoadGUI returns and every later call reaches. Host
' notifications for AutoDJ, Assisted, input, playlist and language changes all funnel into
' StateChanged, which turns each into a property set on the active control. Only the
' style-matching field is ever assigned, so each dispatch repeats the same style mapping.
Imports System.ComponentModel
Imports System.Reflection
Imports System.Threading.Thread
Imports Microsoft.VisualBasic.ControlChars
Imports garraVan
Imports garraVan.Events
Imports garraVan.Evritec.Forms
Imports garraVan.Evritec.Forms.Controls
Imports System.Windows.Forms

Public Class ClassPlugin
    Implements IPlugin
    ''' <summary>
    ''' Reused by AvailableActions, which clears and refills it on each call, so every caller
    ''' receives this same list instance holding a single action.
    ''' </summary>
    Private ReadOnly MyEvents As New List(Of EventAction)
    ''' <summary>
    ''' Initialize creates only one of these two fields and the other stays Nothing, so any code
    ''' touching them must use the same style test: 1 for the list, anything else for the carts.
    ''' </summary>
    Dim StyleCarts1 As ControlCarts
    Dim StyleList1 As ControlList

    Private ReadOnly Property PluginName As String Implements IPlugin.PluginName
        Get
            Return "Playlist"
        End Get
    End Property

    Private ReadOnly Property PluginTitle As String Implements IPlugin.PluginTitle
        Get
            ' Looked up under the assembly name that Initialize stores in Var.PluginFileName,
            ' which is also the key for the plugin's settings.
            Return Lang.GetString(Var.PluginFileName, "MainTitle", "")
        End Get
    End Property

    Private ReadOnly Property PluginZone As Integer Implements IPlugin.PluginZone
        Get
            Return Var.PluginZone
        End Get
    End Property

    Private ReadOnly Property PluginDescription As String Implements IPlugin.PluginDescription
        Get
            Return Lang.GetString(Var.PluginFileName, "MainDescription", "")
        End Get
    End Property

    Private ReadOnly Property PluginVersion As String Implements IPlugin.PluginVersion
        Get
            ' Reports the version stamped on this plugin's own assembly, so it follows the build
            ' rather than a hard-coded string.
            Dim executingAssembly = Assembly.GetExecutingAssembly().GetName()
            Return executingAssembly.Version.ToString()
        End Get
    End Property

    Private ReadOnly Property HasActions As Boolean Implements IPlugin.HasActions
        Get
            Return False
        End Get
    End Property

    ' The host tells of AutoDJ, Assisted and Input changes (UI) and of playlist changes.
    Private ReadOnly Property NotifyOnTrackChange As Boolean Implements IPlugin.NotifyOnTrackChange
        Get
            Return False
        End Get
    End Property

    Private ReadOnly Property NotifyOnUIChange As Boolean Implements IPlugin.NotifyOnUIChange
        Get
            Return True
        End Get
    End Property

    Private ReadOnly Property NotifyOnPlaylistChange As Boolean Implements IPlugin.NotifyOnPlaylistChange
        Get
            Return True
        End Get
    End Property

    Private Sub ReloadLanguage() Implements IPlugin.ReloadLanguage
        ' Routed through StateChanged so a language reload follows the same per-style dispatch as
        ' host notifications.
        StateChanged(Features.LanguageChanged, Nothing)
    End Sub

    Private Sub ReloadCategories() Implements IPlugin.ReloadCategories
    End Sub

    Private Sub TrackChanged(TrackData As TrackPlayer) Implements IPlugin.TrackChanged
    End Sub

    ' A changed playlist is rebuilt as after a finished track.
    Private Sub PlaylistChanged() Implements IPlugin.PlaylistChanged
        StateChanged(Features.TrackFinished, Nothing)
    End Sub

    Private Sub AutoDJStateChanged(newState As Boolean) Implements IPlugin.AutoDJStateChanged
        ' The Boolean is boxed into StateChanged's Object argument, where it passes the type
        ' check; for example, True ends up as AutoDJState = True on the active control.
        StateChanged(Features.AutoDJChanged, newState)
    End Sub

    Private Sub AssistedStateChanged(newState As Boolean) Implements IPlugin.AssistedStateChanged
        StateChanged(Features.AssistedChanged, newState)
    End Sub

    Private Sub InputStateChanged(newState As Boolean) Implements IPlugin.InputStateChanged
        StateChanged(Features.InputStateChanged, newState)
    End Sub

    Private Sub ShowMain() Implements IPlugin.ShowMain
    End Sub

    Private Sub ShowConfig() Implements IPlugin.ShowConfig
        ' The permission checked here is the one Initialize registers; if the current user lacks
        ' it, the configuration dialog is simply not shown.
        If garraVan.Vars.currentUser.ACLExists("Plugin Playlist", "Modify Plugin Options", True) Then
            ' Shown modally and topmost, so it stays above the host window until it is closed.
            Dim MyWindow As New FormConfig With {.TopMost = True}
            MyWindow.ShowDialog()
        End If
    End Sub

    Private Sub ShowAbout() Implements IPlugin.ShowAbout
        ' The year comes from the current clock, so the notice needs no yearly change.
        MsgBox("©" & Now.Year & ", EXAMPLE AUDIO SOFTWARE - All Rights Reserved!", MsgBoxStyle.Information, PluginTitle)
    End Sub
    Public Sub Initialize(ByVal Host As IHost) Implements IPlugin.Initialize
        Var.MyHost = Host
        Var.PluginFileName = Assembly.GetExecutingAssembly.GetName.Name
        Var.PluginName = PluginName
        ' Settings are read under the assembly name with defaults of zone 1, 8 slots and style 0,
        ' so a fresh setup gets the carts view.
        Var.PluginZone = Var.MyHost.GetSetting(Var.PluginFileName, "PluginZone", "1")
        Var.SlotsTotal = Var.MyHost.GetSetting(Var.PluginFileName, "SlotsTotal", "8")
        Var.PlaylistStyle = Var.MyHost.GetSetting(Var.PluginFileName, "Style", "0")

        ' Style 0 and any unknown value both give carts; for example, a stored style of 3 falls to
        ' Case Else and still builds a ControlCarts.
        Select Case Var.PlaylistStyle
            Case 0
                ' Seeded with the host's current AutoDJ and Assisted states so the control starts
                ' in step before any change notification arrives.
                StyleCarts1 = New ControlCarts With {.AutoDJState = Var.MyHost.MainAutoDJ, .AssistedState = Var.MyHost.MainAssisted}
            Case 1
                StyleList1 = New ControlList With {.AutoDJState = Var.MyHost.MainAutoDJ, .AssistedState = Var.MyHost.MainAssisted}
            Case Else
                StyleCarts1 = New ControlCarts With {.AutoDJState = Var.MyHost.MainAutoDJ, .AssistedState = Var.MyHost.MainAssisted}
        End Select

        ' Registers the ACL that ShowConfig tests, so it can be granted to users.
        Users.AddProgramPermission(New Users.ACL("Plugin Playlist", "Modify Plugin Options"))
    End Sub
    Private Sub Closing() Implements IPlugin.Closing
    End Sub

    Private Sub KeyDown(sender As Object, e As KeyEventArgs) Implements IPlugin.KeyDown
    End Sub
    Private Sub AddTrack2Plugin(trackID As Integer, TriggerOn As Long, Optional Position As Integer = -1) Implements IPlugin.AddTrack2Plugin
        Select Case Var.PlaylistStyle
            Case 0
                ' Passes the track id, trigger value and position (-1 when omitted) to whichever
                ' control Initialize created.
                StyleCarts1.SetTrack(trackID, TriggerOn, Position)
            Case 1
                StyleList1.SetTrack(trackID, TriggerOn, Position)
            Case Else
                StyleCarts1.SetTrack(trackID, TriggerOn, Position)
        End Select
    End Sub
    Private Sub AddTrack2Plugin(trackID As TrackPlayer, TriggerOn As Long, Optional Position As Integer = -1) Implements IPlugin.AddTrack2Plugin
    End Sub
    Private Function AvailableActions() As List(Of EventAction) Implements IPlugin.AvailableActions
        ' Built fresh on each call and placed in the cleared shared list, so repeated calls never
        ' pile up duplicates.
        Dim MyTimeMasks As New EventAction(Var.PluginName, "Load Playlist By Time Mask", PluginActionTypes.LoadByTimeMask, "Enables the automatic title display.")
        MyEvents.Clear()
        MyEvents.Add(MyTimeMasks)
        Return MyEvents
    End Function

    ''' <summary>
    ''' Returns the one control Initialize built; if called before Initialize, both fields are
    ''' Nothing and so is the result.
    ''' </summary>
    Public Function LoadGUI() As UserControl Implements IPlugin.LoadGUI
        Select Case Var.PlaylistStyle
            Case 0
                Return StyleCarts1
            Case 1
                Return StyleList1
            Case Else
                Return StyleCarts1
        End Select
    End Function

    Private Function RunAction(ActionName As String, args() As String) As Boolean Implements IPlugin.RunAction
        Return False
    End Function

    ''' <summary>
    ''' Each feature becomes a property set on the active control rather than direct work here;
    ''' feature values not matched below are ignored.
    ''' </summary>
    Public Sub StateChanged(Feature As Features, e As Object) Implements IPlugin.StateChanged
        Select Case Feature
            ' A resize and a finished track (also raised for playlist changes) both request the
            ' same playlist reload.
            Case Features.CartsResized
                Select Case Var.PlaylistStyle
                    Case 0
                        StyleCarts1.ReloadPlaylist = True
                    Case 1
                        StyleList1.ReloadPlaylist = True
                    Case Else
                        StyleCarts1.ReloadPlaylist = True
                End Select
            Case Features.AssistedChanged
                Dim newvalue As Boolean = False
                ' Only a boxed Boolean is accepted; Nothing or any other type, such as the string
                ' "True", leaves the state False.
                If e IsNot Nothing AndAlso e.GetType = GetType(Boolean) Then newvalue = CBool(e)

                Select Case Var.PlaylistStyle
                    Case 0
                        StyleCarts1.AssistedState = newvalue
                    Case 1
                        StyleList1.AssistedState = newvalue
                    Case Else
                        StyleCarts1.AssistedState = newvalue
                End Select
            Case Features.AutoDJChanged
                Dim newvalue As Boolean = False
                If e IsNot Nothing AndAlso e.GetType = GetType(Boolean) Then newvalue = CBool(e)
                Select Case Var.PlaylistStyle
                    Case 0
                        StyleCarts1.AutoDJState = newvalue
                    Case 1
                        StyleList1.AutoDJState = newvalue
                    Case Else
                        StyleCarts1.AutoDJState = newvalue
                End Select
            Case Features.InputStateChanged
                Dim newvalue As Boolean = False
                If e IsNot Nothing AndAlso e.GetType = GetType(Boolean) Then newvalue = CBool(e)
                Select Case Var.PlaylistStyle
                    Case 0
                        StyleCarts1.InputState = newvalue
                    Case 1
                        StyleList1.InputState = newvalue
                    Case Else
                        StyleCarts1.InputState = newvalue
                End Select
            Case Features.TrackFinished
                Select Case Var.PlaylistStyle
                    Case 0
                        StyleCarts1.ReloadPlaylist = True
                    Case 1
                        StyleList1.ReloadPlaylist = True
                    Case Else
                        StyleCarts1.ReloadPlaylist = True
                End Select
            Case Features.LanguageChanged
                Select Case Var.PlaylistStyle
                    Case 0
                        StyleCarts1.ReloadLanguage = True
                    Case 1
                        StyleList1.ReloadLanguage = True
                    Case Else
                        StyleCarts1.ReloadLanguage = True
                End Select
            Case Features.LayoutChanged
                Select Case Var.PlaylistStyle
                    Case 0
                        StyleCarts1.ReloadGUI = True
                    Case 1
                        StyleList1.ReloadGui = True
                    Case Else
                        StyleCarts1.ReloadGUI = True
                End Select
        End Select
    End Sub
End Class
