Option Explicit On

Imports System.Globalization
Imports garraVan

Partial Public Class MainForm2
    Inherits Form

#Region "Properties"

#End Region

#Region "Main Timer"

    ''' <summary>
    ''' Only acts while IsPaused is set.
    ''' </summary>
    Private Sub OnPlaybackTick(ByVal sender As Object, ByVal e As System.EventArgs)

        If IsPaused Then

            Dim sweeperDue As Boolean = False
            Dim voiceTrackDue As Boolean = False
            Dim playOrder As Integer = 0

            If _positionSeconds <> 0 And GetSongId(SweeperPlayer.TrackData) <> 0 Then
                sweeperDue = True
            End If

            If AccumulatedTime <> 0 And GetSongId(VTPlayer.TrackData) <> 0 Then
                voiceTrackDue = True
            End If

            ' When both are due, only the one with the earlier start point is handled this tick.
            ' Example: sweeper at 30 and voice track at 45 gives 30 >= 45 false, so playOrder 1
            ' and only the sweeper runs; playOrder 0 lets both run.
            If sweeperDue And voiceTrackDue Then
                If _positionSeconds >= AccumulatedTime Then
                    playOrder = 2
                Else
                    playOrder = 1
                End If
            End If

            If GetSongId(SweeperPlayer.TrackData) <> 0 Then
                If playOrder = 1 Or playOrder = 0 Then
                    If IsActive Then
                        If IsTrackPlaying(SweeperPlayer) Then
                            SetLabelText(_statusLabel, JoinThreeTexts(GetRemainingText(SweeperPlayer), "", ToUpperText(ConvertSongToString(SweeperPlayer.TrackData))))
                            ResetLabelColors()
                        End If
                    ElseIf _positionSeconds - GetElapsed(NowPlayingPlayer.TrackData) >= 0 Then
                        SetLabelText(_statusLabel, JoinThreeTexts(FormatTimespan(_positionSeconds - GetElapsed(NowPlayingPlayer.TrackData), ""), "", ToUpperText(ConvertSongToString(SweeperPlayer.TrackData))))
                    Else
                        ' Set before PlayTrack, so even a failed start is not retried on later
                        ' ticks.
                        IsActive = True
                        If PlayTrack(SweeperPlayer, True, -1) Then
                            ' Ducks the current song for the sweeper's duration; the setting is
                            ' scaled by a tenth, so 7 becomes 0.7.
                            ReduceVolumeForSeconds(NowPlayingPlayer, GetDuration(SweeperPlayer.TrackData), True, CSng(Vars.vol_onsweeper / 10))
                            SaveSongHistory(SweeperPlayer.TrackData)
                        End If
                    End If
                End If
            End If

            If GetSongId(VTPlayer.TrackData) <> 0 Then
                If playOrder = 2 Or playOrder = 0 Then
                    If Not HasLevelData Then
                        ' Shows the countdown only while still on the matching song and before the
                        ' start point; otherwise the voice track is started.
                        If _retryCount = GetSongId(NowPlayingPlayer.TrackData) AndAlso AccumulatedTime - GetElapsed(NowPlayingPlayer.TrackData) >= 0 Then
                            SetLabelText(OverlayVTLabel, JoinFourTexts("", FormatTimespan(AccumulatedTime - GetElapsed(NowPlayingPlayer.TrackData), ""), "", ToUpperText(ConvertSongToString(VTPlayer.TrackData))))
                        ElseIf PlayTrack(VTPlayer, True, -1) Then
                            HasLevelData = True
                            ReduceVolumeForSeconds(NowPlayingPlayer, GetDuration(VTPlayer.TrackData), True, CSng(Vars.vol_vt / 10))
                            SaveSongHistory(VTPlayer.TrackData)
                        End If
                    ElseIf IsTrackPlaying(VTPlayer) Then
                        SetLabelText(OverlayVTLabel, JoinFourTexts("", GetRemainingText(VTPlayer), "", ToUpperText(ConvertSongToString(VTPlayer.TrackData))))
                        ResetLabelColors()
                    End If
                End If
            End If

        End If

    End Sub

#End Region

#Region "Playlist Monitor Timer"

    Private Sub OnPlaylistMonitorTick(ByVal sender As System.Object, ByVal e As System.EventArgs)

        If IsTransitioning Then

            Dim removed As Boolean = False

            ' Walks backwards so RemoveAt does not shift entries still to be visited; the first
            ' entry of a dynamic type (stream, podcast, event and so on) ends the scan, leaving
            ' everything before it unchecked.
            For i As Integer = Vars.Playlist.Count - 1 To 0 Step -1
                Select Case GetTrackType(Vars.Playlist(i).TrackData)
                    Case Tracks.TrackTypes.InternetStream, Tracks.TrackTypes.VDF, Tracks.TrackTypes.Podcast, Tracks.TrackTypes.PlaylistEvent, Tracks.TrackTypes.FileByDate, Tracks.TrackTypes.NewestFromFolder
                        Exit For
                    Case Else
                        If Not FileExists(GetTrackPath(Vars.Playlist(i).TrackData)) Then
                            WriteLog(JoinThreeTexts("", GetTrackPath(Vars.Playlist(i).TrackData), ""), True)
                            Vars.Playlist.RemoveAt(i)
                            removed = True
                        End If
                End Select
            Next

            If removed Then
                PlaylistChanged = True
            End If

            ' With nothing playing, the now-playing labels and track bar are cleared and a restart
            ' of the first entry may be tried.
            If Not IsTrackPlaying(NowPlayingPlayer) Then

                If Not IsActive2 Then
                    SetLabelText(PlayingArtistLabel, "")
                    SetLabelText(PlayingTitleLabel, "")
                    SetLabelText(AlbumYearLabel, "")
                    SetLabelText(IntroLabel, "")
                    SetLabelText(OutroLabel, "")
                    SetLabelText(RemainingLabel, "")
                    SetNeroBarValue(TrackBar, GetNeroBarMinimum(TrackBar))
                End If

                If GetHoverButtonImage(PlayButton) IsNot Resources.hor Then
                    SetHoverButtonImage(PlayButton, Resources.hor)
                End If

                If Vars.Playlist.Count > 0 And Not IsAssisted(False) And IsPaused Then
                    Dim trackType As Tracks.TrackTypes = GetTrackType(NowPlayingPlayer.TrackData)
                    If trackType = Tracks.TrackTypes.InternetStream OrElse trackType = Tracks.TrackTypes.Podcast Then
                        RetryCount += 1
                        ' Resets after ten ticks, whether or not the restart works, so a failing
                        ' stream is retried every ten ticks.
                        If RetryCount >= 10 Then
                            RetryCount = 0
                            If TryPlayEntry(0, False) Then
                                WriteLog("", False)
                            Else
                                WriteLog(ConcatText("", GetBassError().ToString()), False)
                            End If
                        End If
                    ElseIf Speed <> GetPlayerId(NowPlayingPlayer.TrackData) Then
                        If TryPlayEntry(0, False) Then
                            Speed = GetPlayerId(NowPlayingPlayer.TrackData)
                            WriteLog("", False)
                        Else
                            WriteLog(ConcatText("", GetBassError().ToString()), False)
                        End If
                    End If
                End If

            Else

                If GetHoverButtonImage(PlayButton) IsNot Resources.hot Then
                    SetHoverButtonImage(PlayButton, Resources.hot)
                End If

            End If

            ' When neither flashing nor selected, the button is held at AlertColor. Otherwise each
            ' tick flips it: AlertColor is replaced by red, and red fails the AlertColor test on
            ' the next tick, so AlertColor returns.
            If Not (IsFlashing Or IsButtonSelected(EventPauseButton)) Then
                If GetHoverButtonSelectedColor(EventPauseButton) <> AlertColor Then
                    SetSelectedColor1(EventPauseButton, AlertColor)
                    SetSelectedColor2(EventPauseButton, IdleColor)
                End If
            ElseIf GetHoverButtonSelectedColor(EventPauseButton) <> AlertColor Then
                SetSelectedColor1(EventPauseButton, AlertColor)
                SetSelectedColor2(EventPauseButton, IdleColor)
            Else
                SetSelectedColor1(EventPauseButton, Color.Red)
                SetSelectedColor2(EventPauseButton, Color.Red)
            End If

            If Me(False) Then
                ' A keep count of 0 means top up to the rotation item count, passing 0 to the
                ' filler; otherwise only the shortfall is asked for, e.g. keep 15 with 12 entries
                ' requests 3.
                If Vars.KeepInPlaylistCount = 0 Then
                    If Vars.Playlist.Count < Vars.RotationItems.Count Then
                        FillPlaylistAsync(0)
                    End If
                ElseIf Vars.Playlist.Count < Vars.KeepInPlaylistCount Then
                    FillPlaylistAsync(Vars.KeepInPlaylistCount - Vars.Playlist.Count)
                End If

                ' Counter is not changed in this method; reaching 20 resets it and clears the flag
                ' that enables refilling.
                If Counter >= 20 Then
                    Counter = 0
                    Me(False) = False
                End If
            End If

        End If

    End Sub

#End Region

#Region "Actions"

    Private Sub OnClockTick(ByVal sender As Object, ByVal e As System.EventArgs)

        DateLabel.Text = StrConv(Date.Now.ToString(Vars.DateFormat, Vars.iCulture), VbStrConv.Uppercase)

        If Vars.full_clock = True Then
            TimeLabel.Text = Date.Now.ToString("", Vars.iCulture)
        Else
            TimeLabel.Text = Date.Now.ToString("", New CultureInfo(""))
        End If

        If Not Vars.IsPassiveMode Then
            ' In this state the timer runs every 200 ms and the events button's Selected state is
            ' flipped on each tick, making it blink.
            If 0 - _bytesWritten <= 60 And Vars.EventsList.Count > 0 Then
                SecondTimer.Interval = 200
                If EventsListButton IsNot Nothing Then
                    If Not EventsListButton.Selected Then
                        EventsListButton.Selected = True
                    Else
                        EventsListButton.Selected = False
                    End If
                End If
            Else
                If EventsListButton IsNot Nothing Then
                    EventsListButton.Selected = False
                End If
                ' Back to one tick per second, with the events button left unselected.
                SecondTimer.Interval = 1000
            End If
        End If

    End Sub

#End Region

End Class
