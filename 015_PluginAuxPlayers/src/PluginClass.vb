Imports System
Imports System.Resources
Imports System.Reflection
Imports System.IO
Imports System.Windows.Forms

Imports garraVan

''' <summary>
''' Entry point for the host. Initialize must run first, because the other members read from Var,
''' which it fills.
''' </summary>
Public Class PluginClass
    Implements IPlugin
    Dim MyEvents As New List(Of Events.EventAction)
    Dim AuxPlayersForm As PlayersForm = Nothing

    ''' <summary>
    ''' Fixed name. It is the source name on every action and on the tracks window request.
    ''' </summary>
    Private ReadOnly Property PluginName() As String Implements garraVan.IPlugin.PluginName
        Get
            Return "Auxiliary Players"
        End Get
    End Property


    Private ReadOnly Property PluginTitle() As String Implements IPlugin.PluginTitle
        Get
            ' Looked up by assembly name; an empty string is returned when no text exists.
            Return Lang.GetString(Var.PluginFileName, "MainTitle", "")
        End Get
    End Property

    Private ReadOnly Property PluginDescription() As String Implements IPlugin.PluginDescription
        Get
            Return Lang.GetString(Var.PluginFileName, "MainDescription", "")
        End Get
    End Property

    Private ReadOnly Property PluginVersion() As String Implements IPlugin.PluginVersion
        Get
            Dim MyVer As AssemblyName = System.Reflection.Assembly.GetExecutingAssembly().GetName()
            Dim MyVersion As Version = MyVer.Version
            Return MyVersion.ToString
        End Get
    End Property


    Private ReadOnly Property PluginZone() As Integer Implements IPlugin.PluginZone
        Get
            Return Var.PluginZone
        End Get
    End Property

    Private ReadOnly Property HasActions() As Boolean Implements IPlugin.HasActions
        Get
            Return True
        End Get
    End Property

    Private Sub ShowMain() Implements IPlugin.ShowMain
    End Sub

    Private Sub ShowConfig() Implements IPlugin.ShowConfig
        ' The permission checked here is registered in Initialize.
        If Vars.currentUser.ACLExists("Plugin Aux Players", "Modify Plugin Options", True) Then
            Dim MyForm As New FormConfig(AuxPlayersForm)
            MyForm.ShowDialog()
        End If
    End Sub

    Private Sub ShowAbout() Implements IPlugin.ShowAbout
        MsgBox("©" & Now.Year & ", Example Audio Works - All Rights Reserved!", MsgBoxStyle.Information, PluginTitle)
    End Sub

    ''' <summary>
    ''' Order matters here. MyHost and PluginFileName must be set before GetSetting, because the
    ''' file name is the settings key. The defaults of 3 players, zone 4 and no fade match the Var
    ''' defaults. CInt throws if a stored value is not numeric. The panel is created only after the
    ''' settings are read.
    ''' </summary>
    Public Sub Initialize(ByVal Host As IHost) Implements IPlugin.Initialize
        Var.MyHost = Host
        Var.PluginFileName = Assembly.GetExecutingAssembly().GetName().Name
        Var.PluginName = Me.PluginName
        Var.playerCount = CInt(Var.MyHost.GetSetting(Var.PluginFileName, "PlayersCount", "3"))
        Var.PluginZone = CInt(Var.MyHost.GetSetting(Var.PluginFileName, "PluginZone", "4"))
        Var.StopFadeDuration = CInt(Var.MyHost.GetSetting(Var.PluginFileName, "StopFadeDuration", "0"))
        AuxPlayersForm = New PlayersForm ' Creates form for Aux Players

        Dim Access As New Users.ACL("Plugin Aux Players", "Modify Plugin Options")
        Users.AddProgramPermission(Access)
    End Sub

    Private Sub Closing() Implements garravan.IPlugin.Closing
    End Sub

    Private Sub KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Implements garraVan.IPlugin.KeyDown

    End Sub

    ''' <summary>
    ''' A track picked in the host tracks window arrives here. It goes to the player that last asked
    ''' for one. TriggerOn and Position are ignored.
    ''' </summary>
    Private Sub AddTrack2Plugin(ByVal trackID As Integer, ByVal TriggerOn As Long, Optional ByVal Position As Integer = -1) Implements garraVan.IPlugin.AddTrack2Plugin
        If Not (AuxPlayersForm Is Nothing) Then
            AuxPlayersForm.SetTrack(trackID)

        End If
    End Sub

    Private Sub AddTrack2Plugin(ByVal trackID As TrackPlayer, ByVal TriggerOn As Long, Optional ByVal Position As Integer = -1) Implements garraVan.IPlugin.AddTrack2Plugin
    End Sub

    ''' <summary>
    ''' The generic actions take the player number as their argument. The per-player actions are
    ''' numbered 1 to playerCount as it stands when this runs. Example: with 3 players this adds
    ''' "Start AUX Player 1" to "Start AUX Player 3", plus the stop, loop and volume actions for
    ''' each.
    ''' </summary>
    Private Function AvailableActions() As System.Collections.Generic.List(Of garraVan.Events.EventAction) Implements garraVan.IPlugin.AvailableActions

        MyEvents.Add(New Events.EventAction(Var.PluginName, "Play File From Database", PluginActionTypes.MediaFile, "Specify player number as argument."))
        MyEvents.Add(New Events.EventAction(Var.PluginName, "Play File From Path", PluginActionTypes.File, "Specify player number as argument."))
        MyEvents.Add(New Events.EventAction(Var.PluginName, "Play Newest File From Folder", PluginActionTypes.Folder, "Specify player number as argument."))
        MyEvents.Add(New Events.EventAction(Var.PluginName, "Load File From Database", PluginActionTypes.MediaFile, "Specify player number as argument."))
        MyEvents.Add(New Events.EventAction(Var.PluginName, "Load File From Path", PluginActionTypes.File, "Specify player number as argument."))
        MyEvents.Add(New Events.EventAction(Var.PluginName, "Load Newest File From Folder", PluginActionTypes.Folder, "Specify player number as argument."))
        MyEvents.Add(New Events.EventAction(Var.PluginName, "Play AUX Player", PluginActionTypes.NumericInput, "Specify player number as argument."))
        MyEvents.Add(New Events.EventAction(Var.PluginName, "Stop AUX Player", PluginActionTypes.NumericInput, "Specify player number as argument."))
        For i As Integer = 1 To Var.playerCount
            MyEvents.Add(New Events.EventAction(Var.PluginName, "Start AUX Player " & i, PluginActionTypes.Button, "Start Auxiliary Player"))
            MyEvents.Add(New Events.EventAction(Var.PluginName, "Stop AUX Player " & i, PluginActionTypes.Button, "Stop Auxiliary Player."))
            MyEvents.Add(New Events.EventAction(Var.PluginName, "Toggle LOOP AUX Player " & i, PluginActionTypes.Button, "Toggle LOOP AUX Player."))
            MyEvents.Add(New Events.EventAction(Var.PluginName, "Aux Player Volume " & i, PluginActionTypes.Volume, "Set the volume to the aux player."))
        Next
        Return MyEvents
    End Function

    ''' <summary>
    ''' Returns the single panel made in Initialize. It is Nothing if Initialize has not run.
    ''' </summary>
    Public Function LoadGUI() As System.Windows.Forms.UserControl Implements IPlugin.LoadGUI
        Return AuxPlayersForm ' returns the new form.
    End Function

    ''' <summary>
    ''' Every case checks for Nothing, because the panel exists only after Initialize.
    ''' RestartAudioStart and RestartAudio are forwarded separately, so each player saves its state
    ''' before the audio restart and acts on it afterwards.
    ''' </summary>
    Public Sub StateChanged(ByVal Feature As garraVan.Features, ByVal e As Object) Implements IPlugin.StateChanged

        Select Case Feature
            Case Features.LanguageChange
                If Not AuxPlayersForm Is Nothing Then
                    AuxPlayersForm.LoadLanguage()
                End If
            Case Features.Background
                If Not AuxPlayersForm Is Nothing Then
                    AuxPlayersForm.RefreshGUI = True
                End If
            Case Features.RestartAudioStart
                If Not AuxPlayersForm Is Nothing Then
                    AuxPlayersForm.RestartAudioStarted()
                End If
            Case Features.RestartAudio
                If Not AuxPlayersForm Is Nothing Then
                    AuxPlayersForm.RestartAudio()
                End If
        End Select
    End Sub
End Class
