' Connects a game controller to the garraVan host and turns its presses into host playback
' commands. Initialize stores the host and plugin identity in the shared Var holder, then creates
' the joystick, whose press events flow through UpOn or butPress into RunPadAction. RunPadAction
' looks up the action number saved for that button under the plugin's file name and calls the
' matching host member. The host must be set before any press arrives, because every action and
' the settings lookup go through Var.MyHost.
Imports System
Imports System.Collections.Generic
Imports System.Reflection
Imports System.Windows.Forms
Imports garraVan
Imports garraVan.Events


Public Class ClassPlugin
    Implements garraVan.IPlugin

    ''' <summary>
    ''' WithEvents binds the Handles clauses below, so press events only reach this class once a
    ''' joystick has been assigned here; while it stays Nothing, no button does anything.
    ''' </summary>
    Private WithEvents myJoystick As joystick = Nothing
    ''' <summary>
    ''' AvailableActions returns this list as it stands, and nothing in this class adds to it.
    ''' </summary>
    Private MyEvents As New List(Of EventAction)


#Region "Plugin Vars"


    Private ReadOnly Property PluginName As String Implements IPlugin.PluginName
        Get
            Return "Gamepad Control"
        End Get
    End Property

    Private ReadOnly Property PluginTitle As String Implements IPlugin.PluginTitle
        Get
            Return "Gamepad Control"
        End Get
    End Property


    Private ReadOnly Property PluginDescription As String Implements IPlugin.PluginDescription
        Get
            Return "Plugin for Gamepad support"
        End Get
    End Property

    Private ReadOnly Property PluginVersion As String Implements IPlugin.PluginVersion
        Get
            ' The version comes from the plugin assembly's metadata, so it tracks the build rather
            ' than a hard-coded string.
            Return Assembly.GetExecutingAssembly().GetName().Version.ToString
        End Get
    End Property

    Private ReadOnly Property PluginZone As Integer Implements IPlugin.PluginZone
        Get
            Return 4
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

    Private ReadOnly Property HasActions As Boolean Implements IPlugin.HasActions
        Get
            Return False
        End Get
    End Property

    Private Sub ShowMain() Implements IPlugin.ShowMain

    End Sub

    Private Sub ShowConfig() Implements IPlugin.ShowConfig
        ' The form gets this instance, so it can reach Friend members such as ConnectJoystick.
        Dim MyForm As New FormConfig(Me)
        MyForm.Show()
    End Sub

    Private Sub ShowAbout() Implements IPlugin.ShowAbout
        ' The dialog caption reuses PluginTitle, and the author text is read from the host.
        MsgBox("2013, " & Var.MyHost.ProgramAuthor & " - All Rights Reserved!", MsgBoxStyle.Information, PluginTitle)
    End Sub

    Private Sub ReloadLanguage() Implements IPlugin.ReloadLanguage
    End Sub

    Private Sub ReloadCategories() Implements IPlugin.ReloadCategories
    End Sub

#End Region

    Public Sub Initialize(ByVal Host As garraVan.IHost) Implements IPlugin.Initialize
        ' Do what is necessary when loading the plugin such as create a new instance of the main class.

        Var.MyHost = Host
        ' This assembly name becomes the settings section that RunPadAction reads button
        ' assignments from.
        Var.PluginFileName = Assembly.GetExecutingAssembly().GetName().Name
        Var.PluginName = Me.PluginName

        ' The joystick is connected last, so a press can only arrive after Var.MyHost and
        ' Var.PluginFileName are set.
        ConnectJoystick = True

    End Sub

    Private Sub Closing() Implements IPlugin.Closing

    End Sub

    Private Sub StateChanged(Feature As Features, e As Object) Implements IPlugin.StateChanged

    End Sub

    ''' <summary>
    ''' Only True does anything; setting False neither releases nor replaces an existing joystick.
    ''' </summary>
    Friend WriteOnly Property ConnectJoystick() As Boolean
        Set(ByVal value As Boolean)
            If value Then
                Try
                    ' If construction throws, myJoystick keeps its previous value, which is
                    ' Nothing on the first call, so the plugin keeps running without pad input.
                    myJoystick = New joystick(IntPtr.Zero, _
                    -250, _
                    250, _
                    0, _
                    100)

                Catch ex As Exception
                    ' The failure is reported to the user instead of escaping into the host's
                    ' Initialize call.
                    MsgBox(ex.Message)
                End Try
            End If
        End Set
    End Property

    ''' <summary>
    ''' The buttonID key is shared by both event handlers, so a named control and a numbered button
    ''' with the same text map to the same saved action.
    ''' </summary>
    Private Sub RunPadAction(ByVal buttonID As String)
        ' The setting comes back as a string and is converted implicitly to Integer. A button with
        ' no saved entry gets the default "0" and is ignored.
        Dim rBtn As Integer = Var.MyHost.GetSetting(Var.PluginFileName, buttonID, "0")

        ' A value of 0 or below means no action. A positive value that matches no padActions case
        ' also falls through the Select with no effect.
        If rBtn > 0 Then ' We have an assigned action for this button!
            Select Case rBtn
                ' Playlist slots are zero-based on the host, so PlayTrack1 plays index 0 and
                ' PlayTrack10 plays index 9.
                Case padActions.PlayTrack1
                    Var.MyHost.PlayPlaylistTrack(0, True)
                Case padActions.PlayTrack2
                    Var.MyHost.PlayPlaylistTrack(1, True)
                Case padActions.PlayTrack3
                    Var.MyHost.PlayPlaylistTrack(2, True)
                Case padActions.PlayTrack4
                    Var.MyHost.PlayPlaylistTrack(3, True)
                Case padActions.PlayTrack5
                    Var.MyHost.PlayPlaylistTrack(4, True)
                Case padActions.PlayTrack6
                    Var.MyHost.PlayPlaylistTrack(5, True)
                Case padActions.PlayTrack7
                    Var.MyHost.PlayPlaylistTrack(6, True)
                Case padActions.PlayTrack8
                    Var.MyHost.PlayPlaylistTrack(7, True)
                Case padActions.PlayTrack9
                    Var.MyHost.PlayPlaylistTrack(8, True)
                Case padActions.PlayTrack10
                    Var.MyHost.PlayPlaylistTrack(9, True)
                ' Carts are addressed by their one-based number, so PlayCart1 passes 1, unlike the
                ' track cases above.
                Case padActions.PlayCart1
                    Var.MyHost.PlayCartByNumber(1)
                Case padActions.PlayCart2
                    Var.MyHost.PlayCartByNumber(2)
                Case padActions.PlayCart3
                    Var.MyHost.PlayCartByNumber(3)
                Case padActions.PlayCart4
                    Var.MyHost.PlayCartByNumber(4)
                Case padActions.PlayCart5
                    Var.MyHost.PlayCartByNumber(5)
                Case padActions.PlayCart6
                    Var.MyHost.PlayCartByNumber(6)
                Case padActions.PlayCart7
                    Var.MyHost.PlayCartByNumber(7)
                Case padActions.PlayCart8
                    Var.MyHost.PlayCartByNumber(8)
                Case padActions.PlayCart9
                    Var.MyHost.PlayCartByNumber(9)
                Case padActions.PlayCart10
                    Var.MyHost.PlayCartByNumber(10)
                Case padActions.StopPlaying
                    ' Stop and clear are triggered by assigning True to host properties rather
                    ' than by calling a method.
                    Var.MyHost.StopPlaying = True
                Case padActions.ClearPlaylist
                    Var.MyHost.ClearPlaylist = True
                Case padActions.ToggleAutoDJ
                    ' Each toggle reads the host's current flag and writes back its opposite, so
                    ' repeated presses alternate between on and off.
                    If Var.MyHost.MainAutoDJ Then
                        Var.MyHost.MainAutoDJ = False
                    Else
                        Var.MyHost.MainAutoDJ = True
                    End If
                Case padActions.ToggleAssisted
                    If Var.MyHost.MainAssisted Then
                        Var.MyHost.MainAssisted = False
                    Else
                        Var.MyHost.MainAssisted = True
                    End If
                Case padActions.ToggleInput
                    If Var.MyHost.UnmuteInput Then
                        Var.MyHost.UnmuteInput = False
                    Else
                        Var.MyHost.UnmuteInput = True
                    End If
                Case padActions.RestartPlayingTrack
                    Var.MyHost.RestartTrack = True
                Case padActions.PlayFromIntro
                    Var.MyHost.PlayFromIntro = True
            End Select
        End If
    End Sub

    ''' <summary>
    ''' The joystick reports this event with a name string, which is used directly as the settings
    ''' key.
    ''' </summary>
    Private Sub UpOn(ByVal jName As String) Handles myJoystick.joystick_Pressed
        RunPadAction(jName)
    End Sub

    ''' <summary>
    ''' A numeric button ID becomes its decimal text, so button 3 is looked up under the key "3".
    ''' </summary>
    Private Sub butPress(ByVal bID As Integer) Handles myJoystick.button_Pressed
        RunPadAction(bID.ToString())
    End Sub

    Private Sub KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Implements IPlugin.KeyDown

    End Sub

    Private Sub TrackChanged(dtr As garraVan.TrackPlayer) Implements IPlugin.TrackChanged

    End Sub

    Private Sub AddTrack2Plugin(trackID As Integer, TriggerOn As Long, Optional Position As Integer = -1) Implements garraVan.IPlugin.AddTrack2Plugin
    End Sub

    Private Sub AddTrack2Plugin(trackID As garraVan.TrackPlayer, TriggerOn As Long, Optional Position As Integer = -1) Implements garraVan.IPlugin.AddTrack2Plugin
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
    ''' HasActions is False, and the list returned here is empty because nothing in this class fills
    ''' it.
    ''' </summary>
    Private Function AvailableActions() As System.Collections.Generic.List(Of garraVan.Events.EventAction) Implements garraVan.IPlugin.AvailableActions
        ' return a list of availble actions would be garraVan.Events.EventAction.ZoneNotification
        Return MyEvents
    End Function

    ' This function creates and returns any User Interface components you might have.
    Public Function LoadGUI() As System.Windows.Forms.UserControl Implements IPlugin.LoadGUI
        ' Returning Nothing gives the host no control to embed, so this plugin's only UI is the
        ' config form and the about box.
        Return Nothing
    End Function

    Private Function RunAction(ActionName As String, args() As String) As Boolean Implements garraVan.IPlugin.RunAction
        ' Named actions from the host are not handled here, and False is always returned.
        Return False
    End Function

End Class
