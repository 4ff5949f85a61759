' A user control that plays one track at a time on one of five auxiliary sound cards, chosen by
' the index given to the constructor, and shows its title, times and a progress bar. A track
' arrives either as a database ID (LoadTrackID, or a drop carrying the text "SEARCH") or as a file
' path (open-file dialog, menu or file drop). Each load replaces the TrackPlayer and creates it on
' AuxSoundCard. The player's Tick event drives Timers, which refreshes the display and records the
' byte position in oldTrackPosition. RestartAudio rebuilds the player from loadedTrackPath or the
' track ID and resumes from that position, and plVolume is applied again after every Play.
Imports garraVan
Imports Un4seen.Bass
Imports JCS.Components
Imports garraVan.Evritec.Forms.Controls

Public Class APlayer
    ''' <summary>
    ''' Raised with a PlayerID of 0 both by a left click on butADD and by the database-open menu
    ''' item; this control only raises it and loads nothing itself.
    ''' </summary>
    Friend Event LoadThisTrack(ByVal sender As Object, ByVal PlayerID As Integer)
    Public Sub New(ByVal plID As Integer, playerTitle As String)

        ' This call is required by the designer.
        InitializeComponent()
        Me.defaultTitle = playerTitle
        ' Add any initialization after the InitializeComponent() call.
        Select Case plID
            Case 0
                AuxSoundCard = garraVan.SoundCards.Aux1
            Case 1
                AuxSoundCard = garraVan.SoundCards.Aux2
            Case 2
                AuxSoundCard = garraVan.SoundCards.Aux3
            Case 3
                AuxSoundCard = garraVan.SoundCards.Aux4
            Case 4
                AuxSoundCard = garraVan.SoundCards.Aux5
            Case Else
                AuxSoundCard = garraVan.SoundCards.Aux1
        End Select
        prBar.Segment1Color = Color.GreenYellow
    End Sub
#Region "Variables"
    ''' <summary>
    ''' Keeps the value in plVolume so that PlayAux and RestartAudio can apply it again after Play,
    ''' and also pushes it to the current player at once.
    ''' </summary>
    Friend WriteOnly Property SetVolume As Single
        Set(value As Single)
            plVolume = value
            AuxPlayer.SetTrackVolume = plVolume
        End Set
    End Property
#Region "Player"
    ''' <summary>
    ''' Declared WithEvents so that Timers handles its Tick; assigning a new TrackPlayer moves the
    ''' handler to the new instance, which keeps the display updating after every reload.
    ''' </summary>
    Private WithEvents AuxPlayer As New TrackPlayer
    ''' <summary>
    ''' Set once in the constructor; every Create call in this class uses it, so a player never
    ''' changes card after construction.
    ''' </summary>
    Private AuxSoundCard As SoundCards
    ''' <summary>
    ''' Title shown by ClearPlayer when no track is loaded.
    ''' </summary>
    Private defaultTitle As String = ""
    Private plVolume As Single = 1

    Friend WriteOnly Property SetTitle As String
        Set(value As String)
            lbTitle.Text = value
        End Set
    End Property
    ''' <summary>
    ''' A zero ID only clears the player. Any other ID clears it, forgets the file path so that
    ''' RestartAudio reloads by ID, builds a fresh TrackPlayer, loads the track info and creates it
    ''' on this card.
    ''' </summary>
    Friend WriteOnly Property LoadTrackID As Integer
        Set(value As Integer)
            If value <> 0 Then
                ClearPlayer()
                loadedTrackPath = ""
                AuxPlayer = Nothing
                AuxPlayer = New TrackPlayer
                AuxPlayer.LoadInfo(value, True, True)
                ' The plain layout is set before the loop check, so a track without valid loop
                ' cues never keeps the loop segments of the previous track.
                prBar.SegmentCount = NeroBar.NeroBarSegments.SegmentsPlayer
                If AuxPlayer.Create(AuxSoundCard, True, False) = True Then
                    ' A duration of 0 leaves MaxValue at whatever the previous track set.
                    If AuxPlayer.TrackData.Duration > 0 Then
                        prBar.MaxValue = AuxPlayer.TrackData.Duration
                    End If
                    ' The loop layout is used only when both cues are positive and within
                    ' MaxValue; with MaxValue 200, CueLoopIn 40 and CueLoopOut 90, segment 2 (red)
                    ' starts at 40 and segment 3 (green-yellow) at 90.
                    If AuxPlayer.TrackData.CueLoopIn > 0 AndAlso AuxPlayer.TrackData.CueLoopOut > 0 Then
                        If AuxPlayer.TrackData.CueLoopIn <= prBar.MaxValue AndAlso AuxPlayer.TrackData.CueLoopOut <= prBar.MaxValue Then
                            prBar.SegmentCount = NeroBar.NeroBarSegments.PlayerLoop
                            prBar.Segment2Color = Color.Red
                            prBar.Segment3Color = Color.GreenYellow
                            prBar.Segment2StartThreshold = AuxPlayer.TrackData.CueLoopIn
                            prBar.Segment3StartThreshold = AuxPlayer.TrackData.CueLoopOut
                        End If
                    End If
                    lbTitle.Text = AuxPlayer.TrackData.ToString()
                    lbTotalTime.Text = AuxPlayer.DurationString
                End If
            Else
                ClearPlayer()
            End If
        End Set
    End Property

    ''' <summary>
    ''' Holds the ID recorded by SavePlayerState; RestartAudio sets it back to -1 after resuming.
    ''' </summary>
    Private oldTrackID As Integer = -1
    ''' <summary>
    ''' Written by Timers: BPosition while playing, 0 when stopped. It is -1 at start and after a
    ''' resume, and RestartAudio resumes only when it is above zero.
    ''' </summary>
    Private oldTrackPosition As Long = -1
    ''' <summary>
    ''' Non-empty only after LoadTrackPath; LoadTrackID empties it. It decides whether RestartAudio
    ''' reloads by path or by ID.
    ''' </summary>
    Private loadedTrackPath As String = ""

    ''' <summary>
    ''' Only a non-zero ID is stored, so saving an empty player does not overwrite an ID saved
    ''' earlier.
    ''' </summary>
    Friend Sub SavePlayerState()
        If AuxPlayer.TrackData.ID <> 0 Then
            oldTrackID = AuxPlayer.TrackData.ID
        End If
    End Sub

    ''' <summary>
    ''' Rebuilds the player on the same sound card from the loaded file path or the current track ID. It resumes
    ''' only if a positive position was recorded while playing.
    ''' </summary>
    Friend Sub RestartAudio()
        ' PlayerID 0 is the same "no player" test that ClearPlayer uses, so an empty player is not
        ' rebuilt.
        If AuxPlayer.TrackData.PlayerID = 0 Then Exit Sub
        ' The ID is taken before Dispose because the new TrackPlayer starts with no track data.
        Dim trackID As Integer = AuxPlayer.TrackData.ID
        AuxPlayer.Dispose()
        AuxPlayer = Nothing
        AuxPlayer = New TrackPlayer
        ' A file path wins over the ID, so a track loaded from disk is reloaded from disk.
        If loadedTrackPath.Length > 0 Then
            AuxPlayer.LoadInfo(loadedTrackPath, Tracks.TrackTypes.Music, True)
        Else
            AuxPlayer.LoadInfo(trackID, True, True)
        End If
        prBar.SegmentCount = NeroBar.NeroBarSegments.SegmentsPlayer
        If AuxPlayer.Create(AuxSoundCard, True, False) = True Then
            If AuxPlayer.TrackData.Duration > 0 Then
                prBar.MaxValue = AuxPlayer.TrackData.Duration
            End If
            If AuxPlayer.TrackData.CueLoopIn > 0 AndAlso AuxPlayer.TrackData.CueLoopOut > 0 Then
                If AuxPlayer.TrackData.CueLoopIn <= prBar.MaxValue AndAlso AuxPlayer.TrackData.CueLoopOut <= prBar.MaxValue Then
                    prBar.SegmentCount = NeroBar.NeroBarSegments.PlayerLoop
                    prBar.Segment2Color = Color.Red
                    prBar.Segment3Color = Color.GreenYellow
                    prBar.Segment2StartThreshold = AuxPlayer.TrackData.CueLoopIn
                    prBar.Segment3StartThreshold = AuxPlayer.TrackData.CueLoopOut
                End If
            End If
            lbTitle.Text = AuxPlayer.TrackData.ToString()
            lbTotalTime.Text = AuxPlayer.DurationString
        End If
        ' A position of 0 or -1 (stopped, never played, or already resumed) leaves the track
        ' loaded but not playing.
        If oldTrackPosition <= 0 Then Exit Sub
        AuxPlayer.Play(True, oldTrackPosition)
        ' The player's volume is set again after Play starts.
        AuxPlayer.SetTrackVolume = plVolume
        ' Both values are reset so that a second restart without new playback does not seek to the
        ' old position again.
        oldTrackPosition = -1
        oldTrackID = -1
    End Sub

    ''' <summary>
    ''' Loads a file from disk. Unlike LoadTrackID it does no zero check and applies no loop-cue
    ''' layout, and it records the path so that RestartAudio can reload the same file.
    ''' </summary>
    Friend WriteOnly Property LoadTrackPath As String
        Set(ByVal value As String)
            ClearPlayer()
            loadedTrackPath = value
            AuxPlayer = New TrackPlayer
            AuxPlayer.LoadInfo(value, Tracks.TrackTypes.Music, True)
            If AuxPlayer.Create(AuxSoundCard, True, False) = True Then
                If AuxPlayer.TrackData.Duration > 0 Then
                    prBar.MaxValue = AuxPlayer.TrackData.Duration
                End If
                lbTitle.Text = AuxPlayer.TrackData.ToString()
                lbTotalTime.Text = AuxPlayer.DurationString
            End If
        End Set
    End Property
    ''' <summary>
    ''' True plays with -1 as the position (RestartAudio passes a saved position there instead),
    ''' applies plVolume again and reports the track to the host's history. False fades out over
    ''' Var.StopFadeDuration when that is positive, otherwise stops at once, and then zeroes the bar
    ''' and counters.
    ''' </summary>
    Friend WriteOnly Property PlayAux As Boolean
        Set(ByVal value As Boolean)
            If value = True Then 'play
                AuxPlayer.Play(True, -1)
                AuxPlayer.SetTrackVolume = plVolume
                Var.MyHost.UpdateHistory(AuxPlayer.TrackData)
            Else
                If Var.StopFadeDuration > 0 Then
                    AuxPlayer.FadeOut(Var.StopFadeDuration) = True
                Else
                    AuxPlayer.StopPlayer()
                End If
                prBar.Value = 0
                lbElapsedTime.Text = garraVan.Utils.FixThisTimespan(0, "HHMMSS")
                lbRemainingTime.Text = garraVan.Utils.FixThisTimespan(0, "HHMMSS")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Does nothing when PlayerID is 0. Otherwise it disposes the player and resets the loop
    ''' button, labels and bar to their empty state, with defaultTitle as the title.
    ''' </summary>
    Friend Sub ClearPlayer()
        If AuxPlayer.TrackData.PlayerID = 0 Then Exit Sub
        AuxPlayer.Dispose()
        ButLoop.Selected = False
        lbTitle.Text = defaultTitle
        lbTotalTime.Text = "00:00:00"
        lbElapsedTime.Text = "00:00:00"
        lbRemainingTime.Text = "00:00:00"
        prBar.SegmentCount = NeroBar.NeroBarSegments.SegmentsPlayer
        prBar.Value = 0
    End Sub
#End Region
#End Region
    ''' <summary>
    ''' GetNextControl with True walks every child control in tab order, starting from the control
    ''' itself. For the listed types a non-empty language entry keyed by the control name replaces
    ''' its Text, and an entry keyed by the name plus "_tip" sets its tooltip. Menu items are not
    ''' controls and are not reached by the walk, so they are set afterwards, even when the entry is
    ''' empty. Any exception is logged and stops the rest of the walk.
    ''' </summary>
    Friend Sub LoadLanguage()
        Dim MyControl As Control = Me.GetNextControl(Me, True)
        Try
            Do Until MyControl Is Nothing
                If TypeOf MyControl Is Button Or TypeOf MyControl Is Label Or TypeOf MyControl Is TextBox _
                    Or TypeOf MyControl Is CheckBox Or TypeOf MyControl Is PictureBox _
                    Or TypeOf MyControl Is HoverGradientButton Or
                    TypeOf MyControl Is GradientLabel Then
                    ' An empty lookup leaves the designer text in place.
                    If Lang.GetString(PluginFileName, MyControl.Name, "").Length > 0 Then
                        MyControl.Text = Lang.GetString(PluginFileName, MyControl.Name, "")
                    End If
                    If String.IsNullOrEmpty(Lang.GetString(PluginFileName, MyControl.Name & "_tip", "")) = False Then
                        ToolTip1.SetToolTip(MyControl, Lang.GetString(PluginFileName, MyControl.Name & "_tip", ""))
                    End If
                End If
                MyControl = Me.GetNextControl(MyControl, True)
            Loop
            menOpenDBFile.Text = Lang.GetString(PluginFileName, menOpenDBFile.Name, "")
            menuOpenFile.Text = Lang.GetString(PluginFileName, menuOpenFile.Name, "")
            menuClearPlayer.Text = Lang.GetString(PluginFileName, menuClearPlayer.Name, "")
        Catch ex As Exception
            garraVan.Utils.LogMe("#ERROR002 " & ex.Message, True)
        Finally
            MyControl = Nothing
        End Try
    End Sub
    ''' <summary>
    ''' The scheme holds colours as ARGB integers, which Color.FromArgb turns into colours for the
    ''' panel, labels and background.
    ''' </summary>
    Friend Sub ReloadGUI()
        Vars.ColorScheme.SetControlStyle(ButStop, False)
        Vars.ColorScheme.SetControlStyle(ButPlay, False)
        Vars.ColorScheme.SetControlStyle(ButLoop, False)
        Vars.ColorScheme.SetControlStyle(butADD, False)
        panel1.BackColor = Color.FromArgb(Vars.ColorScheme.MainColor)
        lbTitle.ForeColor = Color.FromArgb(Vars.ColorScheme.Labels.TitleColor)
        lbElapsedTime.ForeColor = Color.FromArgb(Vars.ColorScheme.Labels.Remaining_CounterColor)
        lbRemainingTime.ForeColor = Color.FromArgb(Vars.ColorScheme.Labels.Remaining_CounterColor)
        lbTotalTime.ForeColor = Color.FromArgb(Vars.ColorScheme.Labels.Duration_CounterColor)
        Me.BackColor = Color.FromArgb(Vars.ColorScheme.MainColor)
    End Sub
    ''' <summary>
    ''' IsStopping is set after PlayAux = False, so Timers shows the stopped display even while a
    ''' fade-out is still audible.
    ''' </summary>
    Private Sub ButStopClick(sender As Object, e As EventArgs) Handles ButStop.Click
        PlayAux = False
        IsStopping = True
    End Sub
    Private Sub ButPlayClick(sender As Object, e As EventArgs) Handles ButPlay.Click
        PlayAux = True
        IsStopping = False
    End Sub
    ''' <summary>
    ''' Seeks within the span from CueStart to CueNext in proportion to where the bar was clicked;
    ''' internet streams are skipped.
    ''' </summary>
    Private Sub PrBarMouseDoubleClick(sender As Object, e As MouseEventArgs) _
        Handles prBar.MouseDoubleClick
        If AuxPlayer.TrackData.TrackType = Tracks.TrackTypes.InternetStream Then Exit Sub
        Dim newPosition As Double = 0

        ' With a width of 400, a click at X 100, CueStart 1000 and CueNext 9000, this gives 0.25 ×
        ' 8000 = 2000, and the seek goes to 3000.
        newPosition = ((e.Location.X / prBar.Width) * (AuxPlayer.TrackData.CueNext - AuxPlayer.TrackData.CueStart))
        ' The seek happens only while playing and while no volume slide, such as a fade, is
        ' running on the channel.
        If AuxPlayer.IsPlaying And Not Bass.BASS_ChannelIsSliding(AuxPlayer.TrackData.PlayerID, BASSAttribute.BASS_ATTRIB_VOL) Then
            AuxPlayer.SetPosition(newPosition + AuxPlayer.TrackData.CueStart)
        End If
        newPosition = 0
    End Sub
    ''' <summary>
    ''' Handles MouseDown so that the right button can be told apart. Left raises LoadThisTrack.
    ''' Right opens the file dialog, but only for users who have the "Track Edit" right.
    ''' </summary>
    Private Sub ButAddClick(sender As Object, e As MouseEventArgs) _
        Handles butADD.MouseDown
        If e.Button = MouseButtons.Left Then
            RaiseEvent LoadThisTrack(Me, 0)
        ElseIf e.Button = MouseButtons.Right Then
            If Vars.currentUser.ACLExists("Main", "Track Edit", True) = True Then
                OpenFileDialog1.Filter = "All Supported Files|" & Vars.PlayFormats & "|All Files (*.*)|*.*"
                If OpenFileDialog1.ShowDialog = DialogResult.OK Then
                    LoadTrackPath = OpenFileDialog1.FileName
                End If
            End If
        End If
    End Sub
    Private Sub ButLoopClick(sender As Object, e As EventArgs) Handles ButLoop.Click
        ' Copies the button's toggle state into the player's loop flag.
        If AuxPlayer Is Nothing = False Then AuxPlayer.LoopPlayer = ButLoop.Selected
    End Sub
    ''' <summary>
    ''' Sets the player's loop flag and the button together so that they stay in step; the getter
    ''' reads the button.
    ''' </summary>
    Friend Property ToogleAuxPlayer As Boolean
        Get
            Return ButLoop.Selected
        End Get
        Set(ByVal value As Boolean)
            AuxPlayer.LoopPlayer = value
            ButLoop.Selected = value
        End Set
    End Property
    ''' <summary>
    ''' True between a Stop click and the next Play click; Timers uses it to show the stopped
    ''' display.
    ''' </summary>
    Private IsStopping As Boolean = False
    ''' <summary>
    ''' Runs on each player Tick. Streams have no length, so Position is advanced by 1 per tick and
    ''' the title is refreshed every time. For files, while playing and not stopping, the bar
    ''' advances only while Elapsed is below Duration, and BPosition is recorded for RestartAudio.
    ''' Otherwise the bar, the saved position and BPosition are zeroed, and the remaining time shows
    ''' the full duration.
    ''' </summary>
    Private Sub Timers() Handles AuxPlayer.Tick
        If AuxPlayer.TrackData.TrackType = Tracks.TrackTypes.InternetStream Then
            If AuxPlayer.IsPlaying = True Then
                AuxPlayer.TrackData.Position += 1
                lbElapsedTime.Text = AuxPlayer.ElapsedString
                lbRemainingTime.Text = AuxPlayer.RemainingString
                lbTitle.Text = AuxPlayer.TrackData.ToString()
            Else
                lbTitle.Text = AuxPlayer.TrackData.ToString()
                lbElapsedTime.Text = garraVan.Utils.FixThisTimespan(0, "HHMMSS")
                lbRemainingTime.Text = garraVan.Utils.FixThisTimespan(0, "HHMMSS")
            End If
        Else
            If AuxPlayer.IsPlaying = True And Not IsStopping Then
                If AuxPlayer.TrackData.Duration > AuxPlayer.TrackData.Elapsed Then
                    prBar.Value = AuxPlayer.TrackData.Elapsed
                    oldTrackPosition = AuxPlayer.TrackData.BPosition
                End If
                lbElapsedTime.Text = AuxPlayer.ElapsedString
                lbRemainingTime.Text = AuxPlayer.RemainingString
            Else
                prBar.Value = 0
                oldTrackPosition = 0
                AuxPlayer.TrackData.BPosition = 0
                lbElapsedTime.Text = garraVan.Utils.FixThisTimespan(0, "HHMMSS")
                lbRemainingTime.Text = garraVan.Utils.FixThisTimespan(AuxPlayer.TrackData.Duration, "HHMMSS")
            End If
        End If
    End Sub

    ''' <summary>
    ''' Accepts file drops; the same check is repeated on the title and time labels, so a drop works
    ''' anywhere on the player.
    ''' </summary>
    Private Sub Panel1_DragOver(sender As Object, e As DragEventArgs) Handles panel1.DragOver
        If e.Data.GetDataPresent(DataFormats.FileDrop) Then e.Effect = DragDropEffects.All
    End Sub

    Private Sub LbTitle_DragOver(sender As Object, e As DragEventArgs) Handles lbTitle.DragOver
        If e.Data.GetDataPresent(DataFormats.FileDrop) Then e.Effect = DragDropEffects.All
    End Sub

    Private Sub LbElapsedTime_DragOver(sender As Object, e As DragEventArgs) Handles lbElapsedTime.DragOver
        If e.Data.GetDataPresent(DataFormats.FileDrop) Then e.Effect = DragDropEffects.All
    End Sub

    Private Sub LbRemainingTime_DragOver(sender As Object, e As DragEventArgs) Handles lbRemainingTime.DragOver
        If e.Data.GetDataPresent(DataFormats.FileDrop) Then e.Effect = DragDropEffects.All
    End Sub

    Private Sub LbTime_DragOver(sender As Object, e As DragEventArgs) Handles lbTotalTime.DragOver
        If e.Data.GetDataPresent(DataFormats.FileDrop) Then e.Effect = DragDropEffects.All
    End Sub

    ''' <summary>
    ''' With UnicodeText "SEARCH" present, the first dropped entry is read as a track ID and goes
    ''' through LoadTrackID; otherwise the first entry is loaded as a file path. Any further entries
    ''' are ignored. The other four drop handlers repeat this logic.
    ''' </summary>
    Private Sub LbTitle_DragDrop(sender As Object, e As DragEventArgs) Handles lbTitle.DragDrop
        Dim filenames() As String = e.Data.GetData(DataFormats.FileDrop, True)
        If e.Data.GetDataPresent(DataFormats.UnicodeText) Then
            If e.Data.GetData(DataFormats.UnicodeText, True).ToString = "SEARCH" Then
                ' A first entry that is empty or not numeric is ignored.
                If String.IsNullOrEmpty(filenames.GetValue(0)) = False AndAlso IsNumeric(filenames.GetValue(0)) = True Then
                    LoadTrackID = CInt(filenames.GetValue(0))
                End If
            End If
        ElseIf filenames.Length > 0 Then
            LoadTrackPath = filenames.GetValue(0)
        End If
    End Sub

    Private Sub LbTime_DragDrop(sender As Object, e As DragEventArgs) _
        Handles lbTotalTime.DragDrop
        Dim filenames() As String = e.Data.GetData(DataFormats.FileDrop, True)
        If e.Data.GetDataPresent(DataFormats.UnicodeText) Then
            If e.Data.GetData(DataFormats.UnicodeText, True).ToString = "SEARCH" Then
                If String.IsNullOrEmpty(filenames.GetValue(0)) = False AndAlso IsNumeric(filenames.GetValue(0)) = True Then
                    LoadTrackID = CInt(filenames.GetValue(0))
                End If
            End If
        ElseIf filenames.Length > 0 Then
            LoadTrackPath = filenames.GetValue(0)
        End If
    End Sub

    Private Sub LbElapsedTime_DragDrop(sender As Object, e As DragEventArgs) _
        Handles lbElapsedTime.DragDrop
        Dim filenames() As String = e.Data.GetData(DataFormats.FileDrop, True)
        If e.Data.GetDataPresent(DataFormats.UnicodeText) Then
            If e.Data.GetData(DataFormats.UnicodeText, True).ToString = "SEARCH" Then
                If String.IsNullOrEmpty(filenames.GetValue(0)) = False AndAlso IsNumeric(filenames.GetValue(0)) = True Then
                    LoadTrackID = CInt(filenames.GetValue(0))
                End If
            End If
        ElseIf filenames.Length > 0 Then
            LoadTrackPath = filenames.GetValue(0)
        End If
    End Sub

    Private Sub LbRemainingTime_DragDrop(sender As Object, e As DragEventArgs) _
        Handles lbRemainingTime.DragDrop
        Dim filenames() As String = e.Data.GetData(DataFormats.FileDrop, True)
        If e.Data.GetDataPresent(DataFormats.UnicodeText) Then
            If e.Data.GetData(DataFormats.UnicodeText, True).ToString = "SEARCH" Then
                If String.IsNullOrEmpty(filenames.GetValue(0)) = False AndAlso IsNumeric(filenames.GetValue(0)) = True Then
                    LoadTrackID = CInt(filenames.GetValue(0))
                End If
            End If
        ElseIf filenames.Length > 0 Then
            LoadTrackPath = filenames.GetValue(0)
        End If
    End Sub

    Private Sub Panel1_DragDrop(sender As Object, e As DragEventArgs) Handles panel1.DragDrop
        Dim filenames() As String = e.Data.GetData(DataFormats.FileDrop, True)
        If e.Data.GetDataPresent(DataFormats.UnicodeText) Then
            If e.Data.GetData(DataFormats.UnicodeText, True).ToString = "SEARCH" Then
                If String.IsNullOrEmpty(filenames.GetValue(0)) = False AndAlso IsNumeric(filenames.GetValue(0)) = True Then
                    LoadTrackID = CInt(filenames.GetValue(0))
                End If
            End If
        ElseIf filenames.Length > 0 Then
            LoadTrackPath = filenames.GetValue(0)
        End If
    End Sub

    ''' <summary>
    ''' Menu equivalent of a left click on butADD.
    ''' </summary>
    Private Sub MenOpenDBFile_Click(sender As Object, e As EventArgs) Handles menOpenDBFile.Click
        RaiseEvent LoadThisTrack(Me, 0)
    End Sub

    ''' <summary>
    ''' Menu equivalent of a right click on butADD; users without the "Track Edit" right get no
    ''' dialog.
    ''' </summary>
    Private Sub MenuOpenFile_Click(sender As Object, e As EventArgs) Handles menuOpenFile.Click
        If Vars.currentUser.ACLExists("Main", "Track Edit", True) = False Then Exit Sub
        OpenFileDialog1.Filter = "All Supported Files|" & Vars.PlayFormats & "|All Files (*.*)|*.*"
        If OpenFileDialog1.ShowDialog = DialogResult.OK Then
            LoadTrackPath = OpenFileDialog1.FileName
        End If
    End Sub
    Private Sub MenuClearPlayer_Click(sender As Object, e As EventArgs) Handles menuClearPlayer.Click
        ClearPlayer()
    End Sub
End Class
