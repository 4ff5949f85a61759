' Three timer handlers drive the live state of the playback form on each tick. OnPlaybackTick
' starts a sweeper or a voice track over the main player at set offsets, fading the main player
' under them and showing countdowns. SyncPlaylist prunes missing files from the end of the
' playlist, resets the display when the main player stops, restarts playback from the first entry
' and tops the playlist up. UpdateClock refreshes date and time and speeds up its timer to blink
' the events button. All three share form fields and the global Vars settings.
Imports System.Globalization
Imports garraVan
Imports garraVan.Tracks

Partial Public Class MainForm2
    Inherits Form

    Private Sub OnPlaybackTick(ByVal sender As Object, ByVal e As EventArgs)
        Dim hasSweeper As Boolean
        Dim hasVoiceTrack As Boolean
        Dim mode As Integer
        ' Nothing happens unless recording. The flags record whether each overlay has both a
        ' nonzero offset and a loaded track. Plain And evaluates both sides, so GetSongId runs
        ' even when the offset is zero.
        If IsRecording Then
            hasSweeper = False
            hasVoiceTrack = False
            mode = 0
            If ElapsedSeconds <> 0 And GetSongId(PlayerSweeper.TrackData) <> 0 Then
                hasSweeper = True
            End If
            If PauseOffset <> 0 And GetSongId(PlayerVT.TrackData) <> 0 Then
                hasVoiceTrack = True
            End If
            ' Mode 0 lets both overlays run on this tick. When both are scheduled, only one is
            ' handled: mode 1 for the sweeper while ElapsedSeconds is below PauseOffset, and mode
            ' 2 for the voice track once it is reached.
            If hasSweeper And hasVoiceTrack Then
                If ElapsedSeconds >= PauseOffset Then
                    mode = 2
                Else
                    mode = 1
                End If
            End If
            If GetSongId(PlayerSweeper.TrackData) <> 0 Then
                If mode = 1 Or mode = 0 Then
                    If IsFading Then
                        If IsTrackPlaying(PlayerSweeper) Then
                            SetLabelText(_statusLabel, ConcatThreeStrings(GetRemainingString(PlayerSweeper), "CURRENT", ToUpperText(SongDataToString(PlayerSweeper.TrackData))))
                            ResetColorsToRed()
                        End If
                    ElseIf ElapsedSeconds - GetElapsed(NowPlayingPlayer2.TrackData) >= 0 Then
                        SetLabelText(_statusLabel, ConcatThreeStrings(FormatTimespan(ElapsedSeconds - GetElapsed(NowPlayingPlayer2.TrackData), "+ "), "CURRENT", ToUpperText(SongDataToString(PlayerSweeper.TrackData))))
                    Else
                        ' IsFading is set before the play attempt, so a failed PlayTrack is not
                        ' retried on later ticks.
                        IsFading = True
                        If PlayTrack(PlayerSweeper, True, -1) Then
                            ' The main player fades for the sweeper's full length to a tenth of
                            ' the setting, so vol_onsweeper 5 gives 0.5.
                            FadeVolumeOverSeconds(NowPlayingPlayer2, GetSongDuration(PlayerSweeper.TrackData), True, CSng(Vars.vol_onsweeper / 10))
                            SaveSongRecord(PlayerSweeper.TrackData)
                        End If
                    End If
                End If
            End If
            If GetSongId(PlayerVT.TrackData) <> 0 Then
                If mode = 2 Or mode = 0 Then
                    If Not IsPaused Then
                        ' A countdown is shown only while CueIndex names the current main song and
                        ' the offset is still ahead. Return then leaves the whole handler. If
                        ' CueIndex names a different song, the voice track starts on this tick.
                        If CueIndex = GetSongId(NowPlayingPlayer2.TrackData) AndAlso PauseOffset - GetElapsed(NowPlayingPlayer2.TrackData) >= 0 Then
                            SetLabelText(OverlayVTLabel, ConcatFourStrings("", FormatTimespan(PauseOffset - GetElapsed(NowPlayingPlayer2.TrackData), "- "), "CURRENT", ToUpperText(SongDataToString(PlayerVT.TrackData))))
                            Return
                        End If
                        If PlayTrack(PlayerVT, True, -1) Then
                            ' IsPaused stops the voice track from being restarted. Later ticks
                            ' only show its remaining time.
                            IsPaused = True
                            FadeVolumeOverSeconds(NowPlayingPlayer2, GetSongDuration(PlayerVT.TrackData), True, CSng(Vars.vol_vt / 10))
                            SaveSongRecord(PlayerVT.TrackData)
                        End If
                    ElseIf IsTrackPlaying(PlayerVT) Then
                        SetLabelText(OverlayVTLabel, ConcatFourStrings("", GetRemainingString(PlayerVT), "AFTER", ToUpperText(SongDataToString(PlayerVT.TrackData))))
                        ResetColorsToRed()
                    End If
                End If
            End If
        End If
    End Sub

    Private Sub SyncPlaylist(ByVal sender As Object, ByVal e As EventArgs)
        Dim removed As Boolean
        Dim index As Integer
        Dim itemType As TrackTypes
        Dim currentType As TrackTypes
        If IsAutoDj Then
            removed = False
            ' The loop walks backward so RemoveAt does not shift entries still to be visited. It
            ' stops at the first dynamic-source item from the end, so entries above that item are
            ' never checked for missing files.
            For index = Vars.Playlist.Count - 1 To 0 Step -1
                itemType = GetTrackType(Vars.Playlist(index).TrackData)
                Select Case itemType
                    Case TrackTypes.InternetStream, TrackTypes.VariableDuration, TrackTypes.Podcast, TrackTypes.PlaylistEvent, TrackTypes.FileByDate, TrackTypes.NewestFromFolder
                        Exit For
                End Select
                If Not FileExists(GetSongPath(Vars.Playlist(index).TrackData)) Then
                    LogMessage(ConcatThreeStrings("", GetSongPath(Vars.Playlist(index).TrackData), ""), True)
                    Vars.Playlist.RemoveAt(index)
                    removed = True
                End If
            Next
            If removed Then
                PlaylistChanged = True
            End If
            ' When the main player is idle, the labels and trackbar are cleared unless Paused is
            ' set. The play button shows the idle image.
            If Not IsTrackPlaying(NowPlayingPlayer2) Then
                If Not Paused Then
                    SetLabelText(PlayingArtistLabel2, "")
                    SetLabelText(PlayingTitleLabel2, "")
                    SetLabelText(YearLabel, "")
                    SetLabelText(IntroLabel2, "")
                    SetLabelText(OutroLabel2, "")
                    SetLabelText(RemainingLabel2, "")
                    SetNeroValue(TrackBar2, GetNeroMinValue(TrackBar2))
                End If
                If GetButtonImage(PlayButton2) IsNot ImageResources.Bitmap58 Then
                    SetButtonImage(PlayButton2, ImageResources.Bitmap58)
                End If
                If Vars.Playlist.Count > 0 And Not IsAssisted(False) And IsRecording Then
                    currentType = GetTrackType(NowPlayingPlayer2.TrackData)
                    ' For a stream or podcast, a restart from the first playlist entry is tried
                    ' only on every 10th idle tick.
                    If currentType = TrackTypes.InternetStream Or currentType = TrackTypes.Podcast Then
                        ScrollOffset += 1
                        If ScrollOffset >= 10 Then
                            ScrollOffset = 0
                            If PlayAt(0, False) Then
                                LogMessage("", False)
                            Else
                                LogMessage(ConcatStrings("", GetBassError().ToString()), False)
                            End If
                        End If
                    ElseIf ScrollStep <> GetSongPlayerId(NowPlayingPlayer2.TrackData) Then
                        If PlayAt(0, False) Then
                            ScrollStep = GetSongPlayerId(NowPlayingPlayer2.TrackData)
                            LogMessage("Repeated", False)
                        Else
                            LogMessage(ConcatStrings("", GetBassError().ToString()), False)
                        End If
                    End If
                End If
            ElseIf GetButtonImage(PlayButton2) IsNot ImageResources.Bitmap60 Then
                SetButtonImage(PlayButton2, ImageResources.Bitmap60)
            End If
            ' Each tick swaps the button's colors between red and the accent/base pair, which
            ' makes it blink. When the condition ends, the accent/base pair is restored.
            If IsResizing Or IsButtonSelected(EventPauseButton2) Then
                If GetSelectedColor1(EventPauseButton2) = AccentColor Then
                    SetButtonSelectedColor1(EventPauseButton2, Color.Red)
                    SetButtonSelectedColor2(EventPauseButton2, Color.Red)
                Else
                    SetButtonSelectedColor1(EventPauseButton2, AccentColor)
                    SetButtonSelectedColor2(EventPauseButton2, BaseColor)
                End If
            ElseIf GetSelectedColor1(EventPauseButton2) <> AccentColor Then
                SetButtonSelectedColor1(EventPauseButton2, AccentColor)
                SetButtonSelectedColor2(EventPauseButton2, BaseColor)
            End If
            If Me(False) Then
                ' With a target size set, only the shortfall is requested. For example, a target
                ' of 10 with 7 entries asks for 3. Without a target, FillPlaylistAsync(0) runs
                ' while the playlist is shorter than the rotation list.
                If Vars.KeepInPlaylistCount <> 0 Then
                    If Vars.Playlist.Count < Vars.KeepInPlaylistCount Then
                        FillPlaylistAsync(Vars.KeepInPlaylistCount - Vars.Playlist.Count)
                    End If
                ElseIf Vars.Playlist.Count < Vars.RotationItems.Count Then
                    FillPlaylistAsync(0)
                End If
                ' After RecordCount reaches 20, it is reset and the flag is cleared, which stops
                ' further refills on later ticks.
                If RecordCount >= 20 Then
                    RecordCount = 0
                    Me(False) = False
                End If
            End If
        End If
    End Sub

    Private Sub UpdateClock(ByVal sender As Object, ByVal e As EventArgs)
        DateLabel2.Text = StrConv(Date.Now.ToString(Vars.DateFormat, Vars.iCulture), VbStrConv.Uppercase, 0)
        If Vars.full_clock Then
            TimeLabel2.Text = Date.Now.ToString("HH:mm", Vars.iCulture)
        Else
            ' The 12-hour format uses a fixed culture rather than Vars.iCulture.
            TimeLabel2.Text = Date.Now.ToString("hh:mm tt", New CultureInfo("en-EN"))
        End If
        If Not Vars.IsPassiveMode Then
            ' While the negated ByteCounter is at most 60 and events exist, SecondTimer runs at
            ' 200 ms and the events button toggles its selection each call, which makes it blink.
            ' Otherwise the button is deselected and the interval returns to one second.
            If -ByteCounter <= 60 And Vars.EventsList.Count > 0 Then
                SecondTimer.Interval = 200
                If EventsListButton2 IsNot Nothing Then
                    If Not EventsListButton2.Selected Then
                        EventsListButton2.Selected = True
                    Else
                        EventsListButton2.Selected = False
                    End If
                End If
            Else
                If EventsListButton2 IsNot Nothing Then
                    EventsListButton2.Selected = False
                End If
                SecondTimer.Interval = 1000
            End If
        End If
    End Sub

End Class
