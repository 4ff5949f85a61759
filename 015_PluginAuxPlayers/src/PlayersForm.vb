' Hosts one APlayer control for each configured player inside MainContainer and routes host
' requests to them. Each player's Tag holds its zero-based index. Every per-player member finds
' its target by comparing Tag + 1 with a one-based AuxID, stops at the first match, and does
' nothing when no player matches. SetupPlayers builds the controls from Var.playerCount on Load
' and again whenever RelbuildPlayers is set to True. The shared newAux field holds the last player
' created or the one that last raised LoadThisTrack, and SetTrack loads into that player.
Imports garraVan
Imports System.Drawing

''' <summary>
''' PlayerForm Class. This Class creates the Players form and the new players
''' </summary>
''' <remarks></remarks>
Public Class PlayersForm

#Region "Variables"
    Dim newAux As APlayer
#End Region

#Region "Form Load Events"
    Private Sub PlayersForm_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        Call SetupPlayers()
    End Sub
    ''' <summary>
    ''' Only True has an effect: it clears and recreates every player from the current
    ''' Var.playerCount, as FormConfig does after OK.
    ''' </summary>
    WriteOnly Property RelbuildPlayers() As Boolean
        Set(ByVal value As Boolean)
            If value Then
                Call SetupPlayers()
            End If
        End Set
    End Property

    ''' <summary>
    ''' PlayAUX(int), Boolean - Sets the PlayAux property of the given player to the given status.
    ''' </summary>
    ''' <param name="AuxID">Integer, Player ID, 1 based integer.</param>
    ''' <remarks></remarks>
    Default Friend WriteOnly Property PlayAUX(ByVal AuxID As Integer) As Boolean
        Set(ByVal value As Boolean)
            ' Example: AuxID 2 matches the control with Tag 1, named aux1 and titled Player 2.
            ' RunAction passes True for its Start actions and False for its Stop actions.
            For Each uc As UserControl In MainContainer.Controls
                If TypeOf uc Is APlayer Then
                    Dim player As APlayer = CType(uc, APlayer)
                    If CType(player.Tag, Integer) + 1 = AuxID Then
                        player.PlayAux = value
                        Exit Property
                    End If
                End If
            Next
        End Set
    End Property

    ''' <summary>
    ''' ToggleLoop(Integer) - Toggles the Loop function of the player specified.
    ''' </summary>
    ''' <param name="AuxID">Integer, Player ID, 1 based integer.</param>
    ''' <remarks></remarks>
    Friend WriteOnly Property ToggleLoop(ByVal AuxID As Integer) As Boolean
        Set(ByVal value As Boolean)
            For Each uc As UserControl In MainContainer.Controls
                If TypeOf uc Is APlayer Then
                    Dim player As APlayer = CType(uc, APlayer)
                    If CType(player.Tag, Integer) + 1 = AuxID Then
                        ' The assigned value is ignored. Each set flips the player's
                        ' ToogleAuxPlayer flag, so setting it twice restores the first state.
                        If player.ToogleAuxPlayer = True Then
                            player.ToogleAuxPlayer = False
                        Else
                            player.ToogleAuxPlayer = True
                        End If
                        Exit Property
                    End If
                End If
            Next
        End Set
    End Property

    ''' <summary>
    ''' SetVolume(Integer, Single)
    ''' </summary>
    ''' <param name="AuxID">Integer, Player ID, 1 based integer.</param>
    ''' <remarks></remarks>
    Friend WriteOnly Property SetVolume(ByVal AuxID As Integer) As Single
        Set(ByVal value As Single)
            For Each uc As UserControl In MainContainer.Controls
                If TypeOf uc Is APlayer Then
                    Dim player As APlayer = CType(uc, APlayer)
                    If CType(player.Tag, Integer) + 1 = AuxID Then
                        player.SetVolume = value
                        Exit Property
                    End If
                End If
            Next
        End Set
    End Property

    ''' <summary>
    ''' Refreshes the Skin.
    ''' </summary>
    ''' <remarks></remarks>
    Friend WriteOnly Property RefreshGUI() As Boolean
        Set(ByVal value As Boolean)
            If value Then
                ' Only True repaints: the container takes the scheme's main colour as an ARGB
                ' integer, then each player reloads its own look.
                MainContainer.BackColor = Color.FromArgb(Vars.ColorScheme.MainColor)
                For Each uc As UserControl In MainContainer.Controls
                    If TypeOf uc Is APlayer Then
                        Dim player As APlayer = CType(uc, APlayer)
                        player.ReloadGUI()
                    End If
                Next
            End If
        End Set
    End Property

#End Region

#Region "New Class Sub setup"
    Private Sub SetupPlayers()
        ' ClearPlayers always returns True after clearing each player, so the old controls are
        ' always disposed. Walking from the last index down keeps the indexes valid, because
        ' disposing a control removes it from the container.
        If ClearPlayers() Then
            For i = MainContainer.Controls.Count - 1 To 0 Step -1
                MainContainer.Controls(i).Dispose()
            Next
        End If
        ' With a player count of zero or less, the loop does not run and the panel stays empty.
        For i = 0 To Var.playerCount - 1
            newAux = New APlayer(i, "Player " & i + 1)
            With newAux
                .Size = New Size(500, 52)
                .Dock = DockStyle.Top
                .TabIndex = i
                .Margin = New Padding(0)
                .Tag = i
                .Name = "aux" & i
                .SetTitle = "Player " & i + 1
                AddHandler newAux.LoadThisTrack, AddressOf Load2Aux
                MainContainer.Controls.Add(newAux)
                newAux.ReloadGUI()
                ' With Dock set to Top, bringing each new player to the front docks it after the
                ' earlier ones. Player 1 therefore stays at the top and later players stack below
                ' it.
                newAux.BringToFront()
            End With
        Next
    End Sub
#End Region

#Region "Track Add Sub"
    Private Sub Load2Aux(ByVal sender As Object, ByVal PlayerID As Integer)
        ' Remembers which player raised LoadThisTrack and opens the host's tracks window under
        ' this plugin's name. The next SetTrack call loads into this player.
        newAux = CType(sender, APlayer)
        Var.MyHost.ShowTracksWindow(Var.PluginName, -1, 0, -1)
    End Sub

    Friend Sub SetTrack(ByVal trackID As Integer)
        ' The track goes to whatever newAux holds, not to a player looked up by ID. After a
        ' rebuild with no request since, that is the last player created.
        ' PluginClass.AddTrack2Plugin calls this.
        newAux.LoadTrackID = trackID
    End Sub
#End Region

#Region "Clear Player Sub"
    Friend Function ClearPlayers() As Boolean
        For Each uc As UserControl In MainContainer.Controls
            If TypeOf uc Is APlayer Then
                Dim player As APlayer = CType(uc, APlayer)
                player.ClearPlayer()
            End If
        Next
        Return True
    End Function
#End Region

#Region "Aux Load Sub"
    Friend Sub LoadTrackByID(ByVal AuxID As Integer, ByVal trackID As Integer)
        For Each uc As UserControl In MainContainer.Controls
            If TypeOf uc Is APlayer Then
                Dim player As APlayer = CType(uc, APlayer)
                If CType(player.Tag, Integer) + 1 = AuxID Then
                    player.LoadTrackID = trackID
                    Exit Sub
                End If
            End If
        Next
    End Sub
#End Region

#Region "Load New Language"
    ''' <summary>
    ''' Loads the new language into the GUI.
    ''' </summary>
    ''' <remarks></remarks>
    Friend Sub LoadLanguage()
        For Each uc As UserControl In MainContainer.Controls
            If TypeOf uc Is APlayer Then
                Dim player As APlayer = CType(uc, APlayer)
                player.LoadLanguage()
            End If
        Next
    End Sub
#End Region

#Region "Restart Audio Started"
    Friend Sub RestartAudioStarted()
        For Each uc As UserControl In MainContainer.Controls
            If TypeOf uc Is APlayer Then
                Dim player As APlayer = CType(uc, APlayer)
                ' Runs on EngineRestarting; RestartAudio below is the matching call on
                ' EngineRestarted.
                player.SavePlayerState()
            End If
        Next
    End Sub
#End Region

#Region "RestartAudio"
    Friend Sub RestartAudio()
        For Each uc As UserControl In MainContainer.Controls
            If TypeOf uc Is APlayer Then
                Dim player As APlayer = CType(uc, APlayer)
                player.RestartAudio()
            End If
        Next
    End Sub
#End Region

#Region "Load Track via File Path"
    ''' <summary>
    ''' Uses the same Tag lookup as LoadTrackByID but passes a file path. RunAction uses this for
    ''' both single files and the newest file found in a folder.
    ''' </summary>
    Friend Sub LoadTrackPath(ByVal AuxID As Integer, ByVal trackPath As String)
        For Each uc As UserControl In MainContainer.Controls
            If TypeOf uc Is APlayer Then
                Dim player As APlayer = CType(uc, APlayer)
                If CType(player.Tag, Integer) + 1 = AuxID Then
                    player.LoadTrackPath = trackPath
                    Exit Sub
                End If
            End If
        Next
    End Sub
#End Region

End Class
