' Implements the host's IPlugin contract for the auxiliary players. It reads its settings into the
' Var module and builds the single PlayersForm panel that LoadGUI hands to the host. It also
' publishes named actions that RunAction later matches by exact string. Language, background and
' audio-engine restart notifications are forwarded to the panel, while most other callbacks are
' empty. Initialize must run first, because the host reference, the settings key and the panel all
' come from it, and the config dialog and actions work on that same panel.
Imports System
Imports System.Resources
Imports System.Reflection
Imports System.IO
Imports System.Windows.Forms

Imports garraVan

Public Class PluginClass
    Implements IPlugin
    Dim MyEvents As New List(Of Events.EventAction)
    Dim AuxPlayersForm As PlayersForm = Nothing

    ''' <summary>
    ''' Initialize copies this into Var.PluginName, which names the owner of every action and of the
    ''' panel's tracks-window request.
    ''' </summary>
    Private ReadOnly Property PluginName() As String Implements garraVan.IPlugin.PluginName
        Get
            Return "Auxiliary Players"
        End Get
    End Property


    Private ReadOnly Property PluginTitle() As String Implements IPlugin.PluginTitle
        Get
            ' Looked up by assembly name; the English name is returned when no text exists.
            Return Lang.GetString(Var.PluginFileName, "MainTitle", "Auxiliary Players")
        End Get
    End Property

    Private ReadOnly Property PluginDescription() As String Implements IPlugin.PluginDescription
        Get
            Return Lang.GetString(Var.PluginFileName, "MainDescription", "Extra players beside the main player")
        End Get
    End Property

    Private ReadOnly Property PluginVersion() As String Implements IPlugin.PluginVersion
        Get
            Return System.Reflection.Assembly.GetExecutingAssembly().GetName().Version.ToString
        End Get
    End Property


    ''' <summary>
    ''' Read live from Var, so a zone changed in FormConfig is reported on the next read. FormConfig
    ''' also sets ReloadZones on the host.
    ''' </summary>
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

    ''' <summary>
    ''' Routed through StateChanged so a language reload shares its check for a missing panel.
    ''' </summary>
    Private Sub ReloadLanguage() Implements IPlugin.ReloadLanguage
        StateChanged(Features.LanguageChanged, Nothing)
    End Sub

    Private Sub ReloadCategories() Implements IPlugin.ReloadCategories
    End Sub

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

    Private Sub ShowMain() Implements IPlugin.ShowMain
    End Sub

    Private Sub ShowConfig() Implements IPlugin.ShowConfig
        ' These ACL names must match the permission registered in Initialize; without it, nothing
        ' opens. The dialog receives the panel so it can rebuild the players after OK.
        If Vars.currentUser.ACLExists("Plugin Aux Players", "Modify Plugin Options", True) Then
            Dim MyForm As New FormConfig(AuxPlayersForm)
            MyForm.ShowDialog()
        End If
    End Sub

    Private Sub ShowAbout() Implements IPlugin.ShowAbout
        MsgBox("©" & Now.Year & ", Example Audio Works - All Rights Reserved!", MsgBoxStyle.Information, PluginTitle)
    End Sub

    ''' <summary>
    ''' Order matters: the host reference and assembly name must be set before GetSetting, which
    ''' uses the name as the settings key, and playerCount must be set before the panel's Load reads
    ''' it. Stored values are strings parsed with CInt, so non-numeric stored text throws here. The
    ''' third arguments give 3 players, zone 4 and a fade of 0 as default text.
    ''' </summary>
    Public Sub Initialize(ByVal Host As IHost) Implements IPlugin.Initialize
        Var.MyHost = Host
        Var.PluginFileName = Assembly.GetExecutingAssembly().GetName().Name
        Var.PluginName = Me.PluginName
        Var.playerCount = CInt(Var.MyHost.GetSetting(Var.PluginFileName, "PlayersCount", "3"))
        Var.PluginZone = CInt(Var.MyHost.GetSetting(Var.PluginFileName, "PluginZone", "4"))
        Var.StopFadeDuration = CInt(Var.MyHost.GetSetting(Var.PluginFileName, "StopFadeDuration", "0"))
        AuxPlayersForm = New PlayersForm ' Creates form for Aux Players

        ' Registers the permission that ShowConfig checks; both strings must stay identical to the
        ' ones used there.
        Dim Access As New Users.ACL("Plugin Aux Players", "Modify Plugin Options")
        Users.AddProgramPermission(Access)
    End Sub

    Private Sub Closing() Implements garravan.IPlugin.Closing
    End Sub

    Private Sub KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Implements garraVan.IPlugin.KeyDown

    End Sub

    Private Sub AddTrack2Plugin(ByVal trackID As Integer, ByVal TriggerOn As Long, Optional ByVal Position As Integer = -1) Implements garraVan.IPlugin.AddTrack2Plugin
        ' Passes the track ID to the panel, which loads it into its remembered player. TriggerOn
        ' and Position are ignored, and nothing happens before Initialize.
        If Not (AuxPlayersForm Is Nothing) Then
            AuxPlayersForm.SetTrack(trackID)

        End If
    End Sub

    Private Sub AddTrack2Plugin(ByVal trackID As TrackPlayer, ByVal TriggerOn As Long, Optional ByVal Position As Integer = -1) Implements garraVan.IPlugin.AddTrack2Plugin
    End Sub

    Private Function AvailableActions() As System.Collections.Generic.List(Of garraVan.Events.EventAction) Implements garraVan.IPlugin.AvailableActions
        ' Rebuilt on each call from the current player count: 8 generic actions plus 4 per player,
        ' so 3 players give 20 entries. The names must match RunAction's strings exactly,
        ' including the numeric suffix.
        MyEvents = New List(Of Events.EventAction)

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
    ''' Runs the actions of AvailableActions. The generic ones take the player number (1 based) as
    ''' the first argument and the track ID, file path or folder as the second; a "Play" one starts
    ''' the player after loading. "Aux Player Volume i" takes the volume (0 to 1). Unknown names and
    ''' unknown player numbers do nothing and give False.
    ''' </summary>
    Private Function RunAction(ByVal ActionName As String, ByVal args() As String) As Boolean Implements IPlugin.RunAction
        ' Before Initialize there is no panel, so every action returns False.
        If AuxPlayersForm Is Nothing Then Return False
        Select Case ActionName
            Case "Play File From Database", "Load File From Database"
                ' args(0) is the one-based player number. CInt throws on non-numeric text, and a
                ' missing argument throws an index error, both reaching the caller.
                AuxPlayersForm.LoadTrackByID(CInt(args(0)), CInt(args(1)))
            Case "Play File From Path", "Load File From Path"
                AuxPlayersForm.LoadTrackPath(CInt(args(0)), args(1))
            Case "Play Newest File From Folder", "Load Newest File From Folder"
                AuxPlayersForm.LoadTrackPath(CInt(args(0)), Tracks.GetNewestFile(args(1), Vars.PlayFormats))
            ' No loading step for these; they fall through to the play or stop step after the
            ' Select.
            Case "Play AUX Player", "Stop AUX Player"
            Case Else
                ' Per-player names carry the number as a suffix. For example, "Stop AUX Player 2"
                ' matches at i = 2 and stops player 2, and "Aux Player Volume i" converts args(0)
                ' to Single for the volume. A name matching no number up to playerCount returns
                ' False.
                For i As Integer = 1 To Var.playerCount
                    If ActionName = "Start AUX Player " & i Then AuxPlayersForm(i) = True : Return True
                    If ActionName = "Stop AUX Player " & i Then AuxPlayersForm(i) = False : Return True
                    If ActionName = "Toggle LOOP AUX Player " & i Then AuxPlayersForm.ToggleLoop(i) = True : Return True
                    If ActionName = "Aux Player Volume " & i Then AuxPlayersForm.SetVolume(i) = CSng(args(0)) : Return True
                Next
                Return False
        End Select
        ' Every generic name starting with "Play " also starts the player. For example, "Play File
        ' From Path" with args ("2", path) loads the path into player 2 and then plays it, while
        ' the "Load" variants stop after loading.
        If ActionName.StartsWith("Play ") Then AuxPlayersForm(CInt(args(0))) = True
        If ActionName = "Stop AUX Player" Then AuxPlayersForm(CInt(args(0))) = False
        Return True
    End Function

    Public Function LoadGUI() As System.Windows.Forms.UserControl Implements IPlugin.LoadGUI
        ' Returns Nothing until Initialize has created the panel.
        Return AuxPlayersForm ' returns the new form.
    End Function

    ''' <summary>
    ''' Every case checks for Nothing, because the panel exists only after Initialize.
    ''' EngineRestarting and EngineRestarted are forwarded separately, so each player saves its state
    ''' before the audio restart and acts on it afterwards.
    ''' </summary>
    Public Sub StateChanged(ByVal Feature As garraVan.Features, ByVal e As Object) Implements IPlugin.StateChanged

        ' Any Feature value not listed here is ignored.
        Select Case Feature
            Case Features.LanguageChanged
                If Not AuxPlayersForm Is Nothing Then
                    AuxPlayersForm.LoadLanguage()
                End If
            Case Features.Background
                If Not AuxPlayersForm Is Nothing Then
                    AuxPlayersForm.RefreshGUI = True
                End If
            Case Features.EngineRestarting
                If Not AuxPlayersForm Is Nothing Then
                    AuxPlayersForm.RestartAudioStarted()
                End If
            Case Features.EngineRestarted
                If Not AuxPlayersForm Is Nothing Then
                    AuxPlayersForm.RestartAudio()
                End If
        End Select
    End Sub
End Class
