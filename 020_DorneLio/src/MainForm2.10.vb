Imports System.IO
Imports garraVan
Imports Un4seen.Bass.AddOn.Tags

Partial Public Class MainForm2
    Inherits Form

    ''' <summary>
    ''' Latch so that TrackEnding is dispatched once per ending window; it resets as soon as the
    ''' remaining time leaves that window.
    ''' </summary>
    Private _endWarningSent As Boolean

#Region "Private Functions"

    ''' <summary>
    ''' With entries queued and assisted mode off, entry 0 is played, and the second argument is
    ''' True only when the current track is a LiveDJ track; in every other case only the
    ''' RemainingTime feature is dispatched.
    ''' </summary>
    Private Sub RefreshPlaylistStatus()
        If Vars.Playlist.Count > 0 And Not Vars.Assisted Then
            If GetTrackType(NowPlayingPlayer.TrackData) = Tracks.TrackTypes.LiveDJ Then
                If Vars.Playlist.Count > 0 Then TryPlayEntry(0, True)
            Else
                If Vars.Playlist.Count > 0 Then TryPlayEntry(0, False)
            End If
        Else
            DispatchFeature(Features.RemainingTime, True)
        End If
    End Sub

    ''' <summary>
    ''' Nothing is refreshed unless the now-playing track has a nonzero player id.
    ''' </summary>
    Private Sub UpdateTrackDisplay()
        If GetPlayerId(NowPlayingPlayer.TrackData) <> 0 Then
            ' The first refresh with no previous track records the current player as the previous
            ' one, along with its output card.
            If PreviousTrack Is Nothing And NowPlayingPlayer IsNot Nothing Then
                PreviousTrack = CreateTrackPlayer()
                PreviousTrack = NowPlayingPlayer
                CurrentIndex = CInt(GetSoundCardOutput(NowPlayingPlayer.TrackData))
            End If

            ' The empty catch blocks mean a failing label update leaves that label with its old
            ' text, and the later steps still run.
            Try
                SetLabelText(IntroLabel, GetIntroCountText(NowPlayingPlayer))
            Catch ex As Exception
            End Try

            ' When there is no outro, the label is cleared only if it is not already empty, so it
            ' is not rewritten on every refresh.
            If GetOutro(NowPlayingPlayer) > 0 Then
                Try
                    SetLabelText(OutroLabel, GetOutroText(NowPlayingPlayer))
                Catch ex As Exception
                End Try
            ElseIf GetLabelText(OutroLabel) IsNot "" Then
                SetLabelText(OutroLabel, "")
            End If

            Try
                If GetDuration(NowPlayingPlayer.TrackData) > 0 Then
                    If _isDirty Then
                        SetLabelText(RemainingLabel, GetElapsedText(NowPlayingPlayer))
                    Else
                        SetLabelText(RemainingLabel, GetRemainingToNextText(NowPlayingPlayer))
                    End If
                Else
                    SetNeroBarValue(TrackBar, GetNeroBarMinimum(TrackBar))
                    If _isDirty Then
                        SetLabelText(RemainingLabel, FormatTimespan(GetElapsed(NowPlayingPlayer.TrackData), ""))
                    Else
                        SetLabelText(RemainingLabel, GetRemainingToNextText(NowPlayingPlayer))
                    End If
                    SetLabelText(OutroLabel, "")
                End If
            Catch ex As Exception
            End Try

            Try
                ' The warning window is a remaining time above 0 and at most 10 seconds: 7 is
                ' inside it, while 0 falls outside and resets the latch.
                If GetRemainingToNext(NowPlayingPlayer) <= 10 And GetRemainingToNext(NowPlayingPlayer) > 0 Then
                    If Not _endWarningSent Then
                        _endWarningSent = True
                        DispatchFeature(Features.TrackEnding, True)
                    End If
                    ' Each refresh inside the window swaps the colour: if the label shows the
                    ' scheme colour it turns red, and on the next refresh it goes back, so the
                    ' counter blinks.
                    If Not GetControlForeColor(RemainingLabel) = Color.FromArgb(Vars.ColorScheme.Labels.Remaining_CounterColor) Then
                        SetControlForeColor(RemainingLabel, Color.FromArgb(Vars.ColorScheme.Labels.Remaining_CounterColor))
                    Else
                        SetControlForeColor(RemainingLabel, Color.Red)
                    End If
                Else
                    _endWarningSent = False
                    If GetControlForeColor(RemainingLabel) <> Color.FromArgb(Vars.ColorScheme.Labels.Remaining_CounterColor) Then
                        SetControlForeColor(RemainingLabel, Color.FromArgb(Vars.ColorScheme.Labels.Remaining_CounterColor))
                    End If
                End If
            Catch ex As Exception
            End Try

            Try
                If GetDuration(NowPlayingPlayer.TrackData) > 0 Then
                    ' The bar only moves while the rounded elapsed time lies in [minimum,
                    ' maximum): with a range of 0 to 180, an elapsed time of 179.996 rounds to
                    ' 180.00 and is skipped; if the maximum does not exceed the minimum, the
                    ' minimum is reset to 0 instead.
                    If RoundValue(GetElapsed(NowPlayingPlayer.TrackData), 2) >= GetNeroBarMinimum(TrackBar) And RoundValue(GetElapsed(NowPlayingPlayer.TrackData), 2) < GetNeroBarMaximum(TrackBar) Then
                        If GetNeroBarMaximum(TrackBar) <= GetNeroBarMinimum(TrackBar) Then
                            SetNeroBarMinimum(TrackBar, 0)
                        Else
                            SetNeroBarValue(TrackBar, RoundValue(GetElapsed(NowPlayingPlayer.TrackData), 2))
                        End If
                    End If
                End If
            Catch ex As Exception
            End Try

            ' The tag, art and info updates below run only while the track is actually playing.
            If IsTrackPlaying(NowPlayingPlayer) Then
                Dim bitrate As String = ""
                Dim freshtitle As Boolean = False
                Dim tag As TAG_INFO
                Dim elapsed As TimeSpan
                Dim elapsedms As Double

                ' For LiveDJ tracks that use the stream title, non-empty artist, title and album
                ' tags read from the stream overwrite the track data, and any changed value marks
                ' the title as fresh.
                If GetTrackType(NowPlayingPlayer.TrackData) = Tracks.TrackTypes.LiveDJ AndAlso GetUseStreamTitle(NowPlayingPlayer.TrackData) Then
                    tag = CreateTagInfo(GetTrackPath(NowPlayingPlayer.TrackData))
                    If LoadTagsFromUrl(GetPlayerId(NowPlayingPlayer.TrackData), tag) Then
                        If Not IsEmptyText(tag.artist) Then
                            If GetArtist(NowPlayingPlayer.TrackData) <> tag.artist Then freshtitle = True
                            SetArtist(NowPlayingPlayer.TrackData, tag.artist)
                        End If
                        If Not IsEmptyText(tag.title) Then
                            If GetTitle(NowPlayingPlayer.TrackData) <> tag.title Then freshtitle = True
                            SetTitle(NowPlayingPlayer.TrackData, tag.title)
                        End If
                        If Not IsEmptyText(tag.album) Then
                            If GetAlbum(NowPlayingPlayer.TrackData) <> tag.album Then freshtitle = True
                            SetAlbum(NowPlayingPlayer.TrackData, tag.album)
                        End If
                        ' The bitrate text is only ever filled from stream tags; otherwise it
                        ' stays empty and is left out of the info line.
                        bitrate = tag.bitrate.ToString
                    End If
                    tag = Nothing
                End If

                ' The labels hold upper-case text, so the comparison uses upper case as well, and
                ' unchanged text is never reassigned.
                If PlayingArtistLabel.Text <> NowPlayingPlayer.TrackData.Artist.ToUpper Then
                    PlayingArtistLabel.Text = NowPlayingPlayer.TrackData.Artist.ToUpper
                    freshtitle = True
                End If
                If PlayingTitleLabel.Text <> NowPlayingPlayer.TrackData.Title.ToUpper Then
                    PlayingTitleLabel.Text = NowPlayingPlayer.TrackData.Title.ToUpper
                    freshtitle = True
                End If
                elapsed = Now.Subtract(LastCheck)
                elapsedms = elapsed.TotalMilliseconds

                ' Album art is reloaded only for a fresh title, and only when more than one second
                ' has passed since LastCheck.
                If freshtitle And elapsedms > 1000 Then
                    Try
                        ' The old image is disposed before it is replaced, so its resources are
                        ' released.
                        If AlbumArtPictureBox.Image IsNot Nothing Then
                            AlbumArtPictureBox.Image.Dispose()
                            AlbumArtPictureBox.Image = Nothing
                        End If
                    Catch ex As Exception
                    End Try
                    Try
                        ' Fallback order: the track's own art file in the artwork folder, then
                        ' generic.jpg in that folder, then the built-in resource image.
                        If File.Exists(Path.Combine(Vars.ArtworkPath, NowPlayingPlayer.TrackData.AlbumArt)) Then
                            AlbumArtPictureBox.Image = Utils.LoadImageFromFile(Path.Combine(Vars.ArtworkPath, NowPlayingPlayer.TrackData.AlbumArt))
                        ElseIf File.Exists(Path.Combine(Vars.ArtworkPath, "generic.jpg")) Then
                            AlbumArtPictureBox.Image = Utils.LoadImageFromFile(Path.Combine(Vars.ArtworkPath, "generic.jpg"))
                        Else
                            AlbumArtPictureBox.Image = Resources.gnome_audio
                        End If
                    Catch ex As Exception
                    End Try
                    DispatchFeature(Features.NowPlayingTab, NowPlayingPlayer)
                End If

                ' The info line is built as follows: album "X" with year "1999" gives "X (1999)",
                ' no album gives "1999", and the bitrate is appended when the stream supplied one.
                Dim NowPlayingInfo As String = ""
                If Not String.IsNullOrEmpty(NowPlayingPlayer.TrackData.Album) Then NowPlayingInfo &= NowPlayingPlayer.TrackData.Album
                If Not String.IsNullOrEmpty(NowPlayingPlayer.TrackData.Year) Then
                    If String.IsNullOrEmpty(NowPlayingInfo) Then
                        NowPlayingInfo &= NowPlayingPlayer.TrackData.Year
                    Else
                        NowPlayingInfo &= " (" & NowPlayingPlayer.TrackData.Year & ")"
                    End If
                End If
                If Not String.IsNullOrEmpty(bitrate) Then NowPlayingInfo &= " (" & bitrate & "Kbps)"
                ' The text is written trimmed, and only when it differs from the label.
                If AlbumYearLabel.Text <> NowPlayingInfo Then AlbumYearLabel.Text = NowPlayingInfo.Trim
            End If

            ' Preloading starts once more than 1 second has elapsed and the preload lead is
            ' positive; with a lead of 5 and 4.8 seconds remaining, entry 0 is created.
            If NowPlayingPlayer.TrackData.Elapsed > 1 And Vars.preLoadTrack > 0 Then
                If (Vars.Playlist.Count > 0 AndAlso NowPlayingPlayer.TrackData.Duration > 0) And NowPlayingPlayer.RemainingToNext <= Vars.preLoadTrack Then
                    ' IsCreated stops later refreshes from creating the same entry again.
                    If Not Vars.Playlist(0).IsCreated Then
                        If Vars.Playlist(0).Create(Vars.Playlist(0).TrackData.SoundCardOutput, True, True) Then 'creates upcoming track
                            Vars.Playlist(0).IsCreated = True
                            ' The entry is paused right after creation, so it is loaded but silent
                            ' until it is started.
                            Vars.Playlist(0).Pause()
                        End If
                    End If
                End If
            End If

            ' Within the last second of a timed track, a pending end event looks up the track
            ' whose path the scheduler lists for that EventID and dispatches the first row's ID.
            If NowPlayingPlayer.TrackData.Duration > 0 And NowPlayingPlayer.RemainingToNext <= 1 Then
                If NowPlayingPlayer.TrackData.EndEvent > 0 Then
                    Dim MySQLConnection As New MysqlClass
                    Dim dtw As New DataSet
                    Try
                        If MySQLConnection.MysqlQuery("SELECT ID FROM tracks WHERE Path in (SELECT scheduler.Path FROM scheduler WHERE EventID =" & NowPlayingPlayer.TrackData.EndEvent & ")", dtw) > 0 Then
                            NowPlayingPlayer.TrackData.EndEvent = 0
                            DispatchMessage(dtw.Tables(0).Rows(0).Item("ID").ToString)
                        End If
                    Catch ex As Exception
                    Finally
                        ' The Finally block clears EndEvent even when the query finds nothing or
                        ' throws, so each event is looked up at most once.
                        NowPlayingPlayer.TrackData.EndEvent = 0
                        dtw.Dispose()
                        MySQLConnection = Nothing
                    End Try
                End If
            End If
        End If
    End Sub

    Private Sub NoOpHandlerOne()
    End Sub

    Private Sub NoOpHandlerTwo()
    End Sub

    ''' <summary>
    ''' The sweeper player is replaced with a fresh one loaded from TL on the sweeper card, and a
    ''' start mode is then chosen from the now-playing track's SwPlay value.
    ''' </summary>
    Private Sub PreloadTrack(ByVal TL As Integer)
        IsActive = False
        DisposeTrackPlayer(SweeperPlayer)
        SweeperPlayer = CreateTrackPlayer()
        LoadTrackInfo(SweeperPlayer, TL, False, True)
        CreateTrackPlayback(SweeperPlayer, SoundCard.CardTypes.Sweepers, True, True)
        If GetPlayerId(SweeperPlayer.TrackData) <> 0 Then
            Select Case GetSwPlay(NowPlayingPlayer.TrackData)
                ' With mode -30 the sweeper finishes one second before CueNext: a CueNext of 200
                ' and an 8-second sweeper give 191.
                Case -30
                    IsActive = False
                    _positionSeconds = GetCueNext(NowPlayingPlayer.TrackData) - GetDuration(SweeperPlayer.TrackData) - 1
                ' With mode -20 the sweeper ends at the intro cue: a CueIntro of 15 and a 6-second
                ' sweeper give 9.
                Case -20
                    IsActive = False
                    _positionSeconds = GetCueIntro(NowPlayingPlayer.TrackData) - GetDuration(SweeperPlayer.TrackData)
                Case -10
                    IsActive = False
                    _positionSeconds = 0
                ' Any other mode starts at 0 and sets IsActive, which the assignment right after
                ' the Select overwrites.
                Case Else
                    _positionSeconds = 0
                    IsActive = True
            End Select
            MinLevel = GetSongId(NowPlayingPlayer.TrackData)
            IsActive = False
        End If
    End Sub

#End Region

End Class
