Imports garraVan

Public Class PluginClass
    Implements garraVan.IPlugin

    ' Define your Actions here
    Private MyEvents As New List(Of Events.EventAction)
    ''' <summary>
    ''' Shared, so one grid instance serves both the host and FormConfig, which reaches it through
    ''' PluginClass.MyGUI.
    ''' </summary>
    Friend Shared MyGUI As New CartControl
    Friend Shared NowPlaying As TrackPlayer = Nothing
    ''' <summary>
    ''' Created in Initialize only when the separate-window setting is on, and stays Nothing
    ''' otherwise.
    ''' </summary>
    Friend winCarts As FormWinCarts = Nothing
    ' END Actions

    ' Set the plugin name to list it in the preferences window.
    Private ReadOnly Property PluginName() As String Implements garraVan.IPlugin.PluginName
        Get
            Return "Cart Players"
        End Get
    End Property

    ' Return the GuiName for your plugin... this is what gets displayed in the menus and graph.
    Private ReadOnly Property PluginTitle() As String Implements garraVan.IPlugin.PluginTitle
        Get
            Return (Lang.GetString(Var.PluginFileName, "MainTitle", ""))
        End Get
    End Property

    ' Return a monologue of what your plugin does.
    Private ReadOnly Property PluginDescription() As String Implements garraVan.IPlugin.PluginDescription
        Get
            Return (Lang.GetString(Var.PluginFileName, "MainDescription", ""))
        End Get
    End Property

    ' Return the known zone for the plugin... this is where it would hook in the DSP graph.
    Private ReadOnly Property PluginZone() As Integer Implements garraVan.IPlugin.PluginZone
        Get
            Return (Var.pluginZone)
        End Get
    End Property

    ' This section allows you to do a couple of things... This string uniquely identifies the plugin vs all others.
    Private ReadOnly Property PluginVersion() As String Implements garraVan.IPlugin.PluginVersion
        Get
            ' The version string comes from this assembly's metadata, so changing the assembly
            ' version changes what the host sees.
            Dim nme As System.Reflection.AssemblyName = System.Reflection.Assembly.GetExecutingAssembly().GetName()
            Return nme.Version.ToString()
        End Get
    End Property

    ' Tells if the plugin support actions
    Private ReadOnly Property HasActions() As Boolean Implements garraVan.IPlugin.HasActions
        Get
            Return True
        End Get
    End Property

    ' Change notifications: the host calls TrackChanged on each track start, which sets NowPlaying.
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

    Private Sub TrackChanged(ByVal TrackData As garraVan.TrackPlayer) Implements garraVan.IPlugin.TrackChanged
        StateChanged(Features.NowPlaying, TrackData)
    End Sub

    Private Sub ReloadLanguage() Implements garraVan.IPlugin.ReloadLanguage
        StateChanged(Features.LanguageChanged, Nothing)
    End Sub

    Private Sub ReloadCategories() Implements garraVan.IPlugin.ReloadCategories
    End Sub

    Private Sub PlaylistChanged() Implements garraVan.IPlugin.PlaylistChanged
    End Sub

    Private Sub AutoDJStateChanged(ByVal newState As Boolean) Implements garraVan.IPlugin.AutoDJStateChanged
    End Sub

    Private Sub AssistedStateChanged(ByVal newState As Boolean) Implements garraVan.IPlugin.AssistedStateChanged
    End Sub

    Private Sub InputStateChanged(ByVal newState As Boolean) Implements garraVan.IPlugin.InputStateChanged
    End Sub

    ' When the user wants to reload it's gui language Translations.
    Public Sub StateChanged(ByVal Feature As Features, ByVal e As Object) Implements IPlugin.StateChanged
        Select Case Feature
            Case Features.LanguageChanged
                ' This only sets a flag, and the control applies the new language itself.
                If Not MyGUI Is Nothing Then MyGUI.ReloadLanguage = True
            Case Features.UserSkinChanged
                If Not MyGUI Is Nothing Then MyGUI.ReloadGui()
            Case Features.NowPlaying
                ' A null payload leaves the previous track in place.
                If Not e Is Nothing Then NowPlaying = CType(e, TrackPlayer)
            Case Features.ReloadPlugins
                If Not MyGUI Is Nothing Then MyGUI.RefreshCarts()
            Case Features.ReloadPlaylist
        End Select
    End Sub

    ' This routines get called anytime the user selects the Preference/Configuration menu item.
    Private Sub ShowConfig() Implements garraVan.IPlugin.ShowConfig
        ' These permission strings must match the ones registered at the end of Initialize.
        If Vars.currentUser.ACLExists("Plugin Carts", "Modify Plugin Options", True) Then
            Dim frmConfig As FormConfig = New FormConfig
            frmConfig.TopMost = True
            frmConfig.Show()
        End If
    End Sub

    ' Plugin about box
    Private Sub ShowAbout() Implements garraVan.IPlugin.ShowAbout
        MsgBox("©" & Date.Now.Year & ", NORTHWIND SOFTWARE - All Rights Reserved!", MsgBoxStyle.Information, PluginTitle)
    End Sub

    ' Set it to show the Main form
    Private Sub ShowMain() Implements garraVan.IPlugin.ShowMain
        If Var.SepWindow Then
            winCarts.Show()
        End If
    End Sub

    ' Sends the GUI
    Private Function LoadGUI() As System.Windows.Forms.UserControl Implements garraVan.IPlugin.LoadGUI
        ' In separate-window mode the grid lives in winCarts, so nothing is handed to the host for
        ' embedding.
        If Not Var.SepWindow Then
            Return MyGUI
        Else
            Return Nothing
        End If
    End Function

    ' Event when MyPlayer gets initialized
    Public Sub Initialize(ByVal Host As garraVan.IHost) Implements garraVan.IPlugin.Initialize

        ' GET YOUR HOST!
        Var.MyHost = Host
        Var.PluginFileName = Reflection.Assembly.GetExecutingAssembly().GetName().Name
        Var.PluginName = PluginName
        ' This read sits outside the Try, so a non-numeric stored zone makes Initialize throw.
        Var.pluginZone = CInt(Var.MyHost.GetSetting(Var.PluginFileName, "PluginZone", "2"))

        ' A non-numeric setting silently ends this block. Values read before it are applied, and
        ' later ones keep their previous values.
        Try
            ' Accessing Parameters
            Var.SepWindow = CBool(Var.MyHost.GetSetting(Var.PluginFileName, "SeparateWindow", "False"))
            ' Each mode has its own grid-size keys. The embedded grid defaults to 4x6 and the
            ' separate window to 6x10.
            If Not Var.SepWindow Then
                Var.swColumns = CInt(Var.MyHost.GetSetting(Var.PluginFileName, "Columns", "4"))
                Var.swRows = CInt(Var.MyHost.GetSetting(Var.PluginFileName, "Rows", "6"))
            Else
                Var.swColumns = CInt(Var.MyHost.GetSetting(Var.PluginFileName, "SepColumns", "6"))
                Var.swRows = CInt(Var.MyHost.GetSetting(Var.PluginFileName, "SepRows", "10"))
            End If
            Var.DefaultCartID = CInt(Var.MyHost.GetSetting(Var.PluginFileName, "DefaultCartID", "0"))
            Var.StopDurationFade = CInt(Var.MyHost.GetSetting(Var.PluginFileName, "StopFadeDuration", "1"))
        Catch e As Exception

        End Try

        ' create the carts control
        If Var.SepWindow Then
            ' Fill docking makes the grid follow the window's size.
            MyGUI.Dock = System.Windows.Forms.DockStyle.Fill
            MyGUI.Location = New System.Drawing.Point(0, 0)
            MyGUI.Name = "cartControl1"
            MyGUI.Size = New System.Drawing.Size(632, 446)
            MyGUI.TabIndex = 0

            ' declare windows
            winCarts = New FormWinCarts
            winCarts.TopMost = Vars.AlwaysOnTop
            ' Layout is suspended while the grid is added, so the window lays out once.
            winCarts.SuspendLayout()
            winCarts.Controls.Add(MyGUI)
            winCarts.ResumeLayout(False)
            winCarts.Show()
        End If

        ' declare permissions to Users plugin to decide upon
        Users.AddProgramPermission(New Users.ACL("Plugin Carts", "Modify Plugin Options"))

    End Sub

    ' Event when MyPlayer is about to be closed or unloaded
    Private Sub Closing() Implements garraVan.IPlugin.Closing
    End Sub

    ' Event when key is pressed
    Private Sub KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Implements garraVan.IPlugin.KeyDown
        ' Check here for shortcut keys, or simply keys
        MyGUI.CartKeyDown(sender, e)
    End Sub

    ' Events when a track comes in the playlist
    Private Sub AddTrack2Plugin(ByVal trackID As Integer, ByVal TriggerOn As Long, Optional ByVal Position As Integer = -1) Implements garraVan.IPlugin.AddTrack2Plugin
        ' Only the integer-ID overload assigns trailers, and the TrackPlayer overload ignores its
        ' track.
        MyGUI.AssignSweeper(trackID)
    End Sub

    ' Events when a track comes in the playlist
    Private Sub AddTrack2Plugin(ByVal trackID As garraVan.TrackPlayer, ByVal TriggerOn As Long, Optional ByVal Position As Integer = -1) Implements garraVan.IPlugin.AddTrack2Plugin
    End Sub

    '' You must return a list of String that contains all the action performed in RunAction(ActionName as String)
    Private Function AvailableActions() As System.Collections.Generic.List(Of garraVan.Events.EventAction) Implements garraVan.IPlugin.AvailableActions
        ' Cleared first so that repeated calls from the host do not pile up duplicate actions.
        MyEvents.Clear()
        Dim evt As Events.EventAction = New Events.EventAction(PluginName, "PlayCartNumber", PluginActionTypes.PlayCartNumber, "Play cart by its number.")
        MyEvents.Add(evt)

        evt = New Events.EventAction(PluginName, "LoadCartSetID", PluginActionTypes.LoadCartSetID, "Load a cart set.")
        MyEvents.Add(evt)

        ' One action per button, numbered from 1. A 4x6 grid gives 24 of them, for 26 actions in
        ' all.
        For x As Integer = 1 To (Var.swColumns * Var.swRows)
            evt = New Events.EventAction(PluginName, "Play Cart " & x, PluginActionTypes.CartButton, "Play Cart button")
            MyEvents.Add(evt)
        Next

        Return MyEvents
    End Function

    ' The IHost then calls your plugin is iteration, giving you the name and the parameters specified.
    Private Function RunAction(ByVal ActionName As String, ByVal args() As String) As Boolean Implements garraVan.IPlugin.RunAction
        ' Action names here must match the ones built in AvailableActions.
        Select Case ActionName
            Case "PlayCartNumber"
                ' An empty argument list or a non-numeric first argument is ignored.
                If args.Length > 0 Then
                    If IsNumeric(args(0)) Then
                        MyGUI.PlayCart(CInt(args(0)))
                        Return True
                    End If
                End If
            Case "LoadCartSetID"
                If args.Length > 0 Then
                    If IsNumeric(args(0)) Then
                        MyGUI.LoadCartSet = CInt(args(0))
                        Return True
                    End If
                End If
            Case Else
                ' "Play Cart 12" strips to "12" and plays cart 12. The number is not checked
                ' against the current grid size.
                If ActionName.StartsWith("Play Cart ") Then
                    Dim stNumber As String = ActionName.Replace("Play Cart ", "")
                    If IsNumeric(stNumber) Then MyGUI.PlayCart(CInt(stNumber)) : Return True
                End If
        End Select
    End Function
End Class
