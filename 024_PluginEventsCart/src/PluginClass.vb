' Connects the cart control to the host through IPlugin. Initialize must run first: it stores the
' host and reads the zone, window mode, grid size and default category from the plugin's settings
' section. In embedded mode the host receives the shared CartControl through LoadGUI. In
' separate-window mode Initialize places the control in its own FormWinCarts instead. Of the host
' notifications, StateChanged reacts only to skin changes; the other hooks are empty.
Imports garraVan
Imports garraVan.Events
Imports garraVan.Vars

Public Class PluginClass
    Implements IPlugin

    ''' <summary>
    ''' Returned by AvailableActions; nothing in this class adds to it.
    ''' </summary>
    Private ReadOnly MyEvents As New List(Of EventAction)
    Friend Shared winCarts As FormWinCarts
    ''' <summary>
    ''' One shared instance, either returned by LoadGUI or hosted in winCarts, never both.
    ''' </summary>
    Friend Shared MyGUI As New CartControl

    Private ReadOnly Property PluginName As String Implements IPlugin.PluginName
        Get
            Return "Events Cart"
        End Get
    End Property

    Private ReadOnly Property PluginTitle As String Implements IPlugin.PluginTitle
        Get
            Return "Manual Events"
        End Get
    End Property

    Private ReadOnly Property PluginDescription As String Implements IPlugin.PluginDescription
        Get
            Return "Plugin to manually launch events"
        End Get
    End Property

    ''' <summary>
    ''' Set in Initialize from the PluginZone setting, default 2.
    ''' </summary>
    Private ReadOnly Property CurrentPluginZone As Integer Implements IPlugin.PluginZone
        Get
            Return pluginZone
        End Get
    End Property

    Private ReadOnly Property PluginVersion As String Implements IPlugin.PluginVersion
        Get
            ' Reports the version of this plugin's own assembly.
            Dim asmName As Reflection.AssemblyName = Reflection.Assembly.GetExecutingAssembly().GetName()
            Return asmName.Version.ToString()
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

    Private Sub TrackChanged(TrackData As TrackPlayer) Implements IPlugin.TrackChanged
    End Sub

    Private Sub PlaylistChanged() Implements IPlugin.PlaylistChanged
    End Sub

    Private Sub AutoDJStateChanged(newState As Boolean) Implements IPlugin.AutoDJStateChanged
    End Sub

    Private Sub AssistedStateChanged(newState As Boolean) Implements IPlugin.AssistedStateChanged
    End Sub

    Private Sub InputStateChanged(newState As Boolean) Implements IPlugin.InputStateChanged
    End Sub

    Private Sub ShowMain() Implements IPlugin.ShowMain
    End Sub

    Private Sub ShowConfig() Implements IPlugin.ShowConfig
        ' The config form opens only when the current user holds the "Modify Plugin Options" right
        ' for this plugin.
        If currentUser.ACLExists("Plugin Events Cart", "Modify Plugin Options", True) Then
            Dim tfrm As New FormConfig With {.TopMost = True}
            tfrm.Show()
        End If
    End Sub

    Private Sub ShowAbout() Implements IPlugin.ShowAbout
        MsgBox("©" & Now.Year & ", BROADCAST BRAREMEX, LLC - All Rights Reserved!", MsgBoxStyle.Information, PluginTitle)
    End Sub

    Private Function LoadGUI() As UserControl Implements IPlugin.LoadGUI
        ' In separate-window mode MyGUI already belongs to winCarts, so Nothing is returned
        ' instead of the control.
        If Not SepWindow Then
            Return MyGUI
        Else
            Return Nothing
        End If
    End Function

    Public Sub Initialize(Host As IHost) Implements IPlugin.Initialize
        MyHost = Host
        ' The assembly's simple name is the settings section for every GetSetting and SaveSetting
        ' call, including the DefaultCartID written by CartControl.
        PluginFileName = Reflection.Assembly.GetExecutingAssembly().GetName().Name
        Var.PluginName = Me.PluginName

        ' The string setting is converted implicitly to the integer zone.
        pluginZone = MyHost.GetSetting(PluginFileName, "PluginZone", "2")

        ' If a conversion fails, the values after it keep whatever they held before.
        Try
            SepWindow = MyHost.GetSetting(PluginFileName, "SeparateWindow", "False")
            ' The separate window uses its own keys and larger defaults, 6 by 10 instead of 4 by
            ' 6.
            If Not SepWindow Then
                swColumns = MyHost.GetSetting(PluginFileName, "Columns", "4")
                swRows = MyHost.GetSetting(PluginFileName, "Rows", "6")
            Else
                swColumns = MyHost.GetSetting(PluginFileName, "SepColumns", "6")
                swRows = MyHost.GetSetting(PluginFileName, "SepRows", "10")
            End If

            DefaultCartID = CInt(MyHost.GetSetting(PluginFileName, "DefaultCartID", "0"))
        Catch ex As Exception

        End Try

        If SepWindow Then
            MyGUI.Dock = DockStyle.Fill
            MyGUI.Location = New Point(0, 0)
            MyGUI.Name = "cartControl1"
            MyGUI.Size = New Size(632, 446)
            MyGUI.TabIndex = 0
            winCarts = New FormWinCarts With {.TopMost = AlwaysOnTop}
            ' Layout is suspended while the control is added; ResumeLayout(False) skips forcing an
            ' immediate layout pass.
            winCarts.SuspendLayout()
            winCarts.Controls.Add(MyGUI)
            winCarts.ResumeLayout(False)
            winCarts.Show()
        End If
    End Sub

    Private Sub Closing() Implements IPlugin.Closing
    End Sub

    Private Sub PluginKeyDown(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Implements IPlugin.KeyDown
    End Sub

    Private Sub AddTrack2Plugin(trackID As Integer, TriggerOn As Long, Optional Position As Integer = -1) Implements IPlugin.AddTrack2Plugin
    End Sub

    Private Sub AddTrack2Plugin(trackID As TrackPlayer, TriggerOn As Long, Optional Position As Integer = -1) Implements IPlugin.AddTrack2Plugin
    End Sub

    Private Function RunAction(ActionName As String, args() As String) As Boolean Implements IPlugin.RunAction
    End Function

    Private Function AvailableActions() As List(Of EventAction) Implements IPlugin.AvailableActions
        Return MyEvents
    End Function

    Public Sub StateChanged(Feature As Features, e As Object) Implements IPlugin.StateChanged
        Select Case Feature
            ' A skin change restyles the grid and its buttons through ReloadGUI.
            Case Features.UserSkinChanged
                If MyGUI IsNot Nothing Then
                    MyGUI.ReloadGUI()
                End If
        End Select
    End Sub

End Class
