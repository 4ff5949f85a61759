' Connects the Utilities plugin to the host. Initialize is expected first: it stores the host and
' the assembly name in the shared Var module, which the forms use for settings and language
' strings. It also registers four after-midnight actions and the access ACL. The host later runs
' actions by name through IPlugin_RunAction, which dispatches to ClassDB or opens the verify form
' in auto-start mode. ShowMain opens the main form only for users who hold that ACL. The remaining
' interface members are empty or return fixed values.
Imports garraVan
Imports System.Collections.Generic
Imports System.Net.Sockets
Imports System.Data
Imports System.Reflection
Imports System.IO.Ports
Imports System.Windows.Forms
Imports System.Threading.Thread
Public Class PluginClass
    Implements garraVan.IPlugin


    ''' <summary>
    ''' Filled in Initialize and returned as-is by IPlugin_AvailableActions, so the host gets this
    ''' same list instance.
    ''' </summary>
    Private MyEvents As New List(Of garraVan.Events.EventAction)


    Private ReadOnly Property PluginName As String Implements garraVan.IPlugin.PluginName
        Get
            ' Used as the owner name for every EventAction and copied into Var.PluginName.
            Return "Utilities"
        End Get
    End Property

    Private ReadOnly Property PluginTitle As String Implements garraVan.IPlugin.PluginTitle
        Get
            ' The lookup is keyed by Var.PluginFileName, which is assigned in Initialize, so the
            ' text depends on Initialize having run.
            Return garraVan.Lang.GetString(Var.PluginFileName, "MainTitle", "")
        End Get
    End Property

    Private ReadOnly Property PluginDescription As String Implements garraVan.IPlugin.PluginDescription
        Get
            Return garraVan.Lang.GetString(Var.PluginFileName, "topLabel", "")
        End Get
    End Property

    Private ReadOnly Property PluginZone As Int32 Implements garraVan.IPlugin.PluginZone
        Get
            Return garraVan.PluginZones.MainForm
        End Get
    End Property

    Private ReadOnly Property PluginVersion As String Implements garraVan.IPlugin.PluginVersion
        Get
            ' Read from the executing assembly's metadata rather than kept as a constant.
            Return System.Reflection.Assembly.GetExecutingAssembly.GetName.Version.ToString
        End Get
    End Property

    Private ReadOnly Property HasActions As Boolean Implements garraVan.IPlugin.HasActions
        Get
            Return True
        End Get
    End Property

    Private Sub ShowMain() Implements garraVan.IPlugin.ShowMain
        ' Checks the same ACL group and name that Initialize registers. If ACLExists does not
        ' return True, the call does nothing.
        If garraVan.Vars.currentUser.ACLExists("Plugin Utilities", "Access Plugin Utilities", True) = True Then

            ' Each call creates and shows a new modeless form.
            Dim frMain As New FormMain()
            frMain.Show()
        End If


    End Sub

    Private Sub ShowConfig() Implements garraVan.IPlugin.ShowConfig
    End Sub
    Private Sub ShowAbout() Implements garraVan.IPlugin.ShowAbout
        ' The year comes from the current clock and the dialog title from PluginTitle.
        MsgBox("©" & Now.Year & ", " & "SAMPLE SOFTWORKS" & ", LLC - All Rights Reserved!", MsgBoxStyle.Information, PluginTitle)
    End Sub
    Private Sub Initialize(ByVal Host As garraVan.IHost) Implements garraVan.IPlugin.Initialize
        Var.MyHost = Host
        Var.PluginName = Me.PluginName
        ' The assembly name becomes the key for language strings and settings across the plugin.
        Var.PluginFileName = Assembly.GetExecutingAssembly.GetName.Name

        ' Each action name here must match a Case label in IPlugin_RunAction exactly, or the
        ' host's trigger returns False.
        Dim ev As New garraVan.Events.EventAction(Me.PluginName, "OptimizeDatabase", garraVan.PluginActionTypes.AfterMidnight, "Database Optimizations Task.")
        MyEvents.Add(ev)
        ev = New garraVan.Events.EventAction(Me.PluginName, "VerifyTracks", garraVan.PluginActionTypes.AfterMidnight, "Verify for invalid tracks.")
        MyEvents.Add(ev)
        ev = New garraVan.Events.EventAction(Me.PluginName, "ResetPlaycounts", garraVan.PluginActionTypes.AfterMidnight, "Reset track play counts to zero.")
        MyEvents.Add(ev)
        ev = New garraVan.Events.EventAction(Me.PluginName, "ResetPriority", garraVan.PluginActionTypes.AfterMidnight, "Reset track priority to default.")
        MyEvents.Add(ev)


        ' Registers the ACL that ShowMain checks.
        garraVan.Vars.currentUser.AddACL("Plugin Utilities", "Access Plugin Utilities")
    End Sub

    Private Sub Closing() Implements garraVan.IPlugin.Closing

    End Sub

    Private Sub KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Implements garraVan.IPlugin.KeyDown

    End Sub


    Private Sub AddTrack2Plugin(ByVal trackID As Integer, ByVal TriggerOn As Long, Optional ByVal Position As Int32 = -1) Implements garraVan.IPlugin.AddTrack2Plugin

    End Sub

    Private Sub AddTrack2Plugin(ByVal trackID As garraVan.TrackPlayer, ByVal TriggerOn As Long, Optional ByVal Position As Int32 = -1) Implements garraVan.IPlugin.AddTrack2Plugin

    End Sub

    Public Function LoadGUI() As System.Windows.Forms.UserControl Implements IPlugin.LoadGUI
        ' Returning Nothing means the plugin supplies no embedded control.
        Return Nothing
    End Function

    ''' <summary>
    ''' Returns True when ActionName matches a Case and False otherwise. "ClearReports" is handled
    ''' here but is not in MyEvents, so it is reached only by a caller that names it directly. A new
    ''' ClassDB is created on every call.
    ''' </summary>
    Private Function IPlugin_RunAction(ActionName As String, args() As String) As Boolean Implements IPlugin.RunAction
        Dim MyDB As New ClassDB
        Select Case ActionName
            Case "OptimizeDatabase"
                MyDB.OptimizeDB()
                garraVan.Utils.LogMe("Triggered Action OptimizeDatabase", False)
            Case "ClearReports"
                MyDB.ClearReports()
                garraVan.Utils.LogMe("Triggered Action ClearReports", False)
            Case "VerifyTracks"
                ' True selects auto-start. Show does not block, so this returns True while the
                ' scan is still running.
                Dim frVerify As New FormVerifyTracks(True)
                frVerify.Show()
                garraVan.Utils.LogMe("Triggered Action VerifyTracks", False)
            Case "ResetPlaycounts"
                MyDB.ResetPlayCount()
                garraVan.Utils.LogMe("Triggered Action ResetPlayCount", False)
            Case "ResetPriority"
                MyDB.ResetPriority()
                garraVan.Utils.LogMe("Triggered Action ResetPriority", False)
            Case Else
                Return False
        End Select
        Return True
    End Function

    Private Function IPlugin_AvailableActions() As List(Of Events.EventAction) Implements IPlugin.AvailableActions
        Return MyEvents
    End Function

    Private ReadOnly Property NotifyOnTrackChange As Boolean Implements garraVan.IPlugin.NotifyOnTrackChange
        Get
            ' All three Notify properties return False, which matches the empty TrackChanged and
            ' PlaylistChanged handlers below.
            Return False
        End Get
    End Property

    Private ReadOnly Property NotifyOnUIChange As Boolean Implements garraVan.IPlugin.NotifyOnUIChange
        Get
            Return False
        End Get
    End Property

    Private ReadOnly Property NotifyOnPlaylistChange As Boolean Implements garraVan.IPlugin.NotifyOnPlaylistChange
        Get
            Return False
        End Get
    End Property

    Private Sub ReloadLanguage() Implements garraVan.IPlugin.ReloadLanguage

    End Sub

    Private Sub ReloadCategories() Implements garraVan.IPlugin.ReloadCategories

    End Sub

    Private Sub TrackChanged(ByVal TrackData As garraVan.TrackPlayer) Implements garraVan.IPlugin.TrackChanged

    End Sub

    Private Sub PlaylistChanged() Implements garraVan.IPlugin.PlaylistChanged

    End Sub

    Private Sub AutoDJStateChanged(ByVal newState As Boolean) Implements garraVan.IPlugin.AutoDJStateChanged

    End Sub

    Private Sub AssistedStateChanged(ByVal newState As Boolean) Implements garraVan.IPlugin.AssistedStateChanged

    End Sub

    Private Sub InputStateChanged(ByVal newState As Boolean) Implements garraVan.IPlugin.InputStateChanged

    End Sub

    Public Sub StateChanged(Feature As Features, e As Object) Implements IPlugin.StateChanged

    End Sub
End Class
