' Refreshes the second player's on-screen state on each call: timing labels, seek bar, near-end
' warning, stream tags, artwork and album line, then preloads the next playlist item and fires the
' track's end event. RefreshTrackInfo reads from NowPlayingPlayer2 and writes controls through
' label and colour helpers, wrapping most sections in their own empty Try so one failed step does
' not stop the rest. It shares form state such as IsArchiving, LastTick, AlternateTimerOn and
' Vars.Playlist with other members. SwitchToNextTrack rebuilds the sweeper player for a given
' track and sets ElapsedSeconds and IsFading from the playing track's swPlay mode.
Imports System.IO
Imports garraVan
Imports Un4seen.Bass.AddOn.Tags

Partial Public Class MainForm2
    Inherits Form

    Private Sub RefreshTrackInfo()
        Dim bitrate As String
        Dim TrackChanged As Boolean
        Dim ElapsedTime As TimeSpan
        Dim ElapsedTimeMs As Double
        Dim AlbumInfo As String
        Dim RecordTags As TAG_INFO

        ' A player id of 0 means nothing is loaded, so the whole refresh is skipped.
        If GetSongPlayerId(NowPlayingPlayer2.TrackData) = 0 Then
            Exit Sub
        End If
        Try
            SetLabelText(IntroLabel2, GetIntroCountString(NowPlayingPlayer2))
        Catch ex As Exception
        End Try

        If GetOutro(NowPlayingPlayer2) > 0 Then
            Try
                SetLabelText(OutroLabel2, GetOutroString(NowPlayingPlayer2))
            Catch ex As Exception
            End Try
        ElseIf GetLabelText(OutroLabel2) IsNot "00:00" Then
            SetLabelText(OutroLabel2, "00:00")
        End If

        Try
            If GetSongDuration(NowPlayingPlayer2.TrackData) > 0 Then
                If AlternateTimerOn Then
                    SetLabelText(RemainingLabel2, GetElapsedString(NowPlayingPlayer2))
                Else
                    SetLabelText(RemainingLabel2, GetRemainingToNextString(NowPlayingPlayer2))
                End If
            Else
                ' With no known duration the seek bar is pinned to its minimum, the counter falls
                ' back to elapsed time in mm:ss, and the outro shows "--:--".
                SetNeroValue(TrackBar2, GetNeroMinValue(TrackBar2))
                If AlternateTimerOn Then
                    SetLabelText(RemainingLabel2, FormatTimespan(GetElapsed(NowPlayingPlayer2.TrackData), "mm:ss"))
                Else
                    SetLabelText(RemainingLabel2, GetRemainingToNextString(NowPlayingPlayer2))
                End If
                SetLabelText(OutroLabel2, "--:--")
            End If
        Catch ex As Exception
        End Try

        Try
            ' Inside the last ten seconds, exclusive of zero, the LoopTime notification fires only
            ' once, because IsArchiving latches until remaining time leaves that window.
            If GetRemainingToNext(NowPlayingPlayer2) <= 10 And GetRemainingToNext(NowPlayingPlayer2) > 0 Then
                If Not IsArchiving Then
                    IsArchiving = True
                    NotifyFeature(Features.LoopTime, True)
                End If
                ' Swapping between the scheme colour and red on every call makes the counter blink
                ' while the window lasts.
                If GetForeColor(RemainingLabel2) = Color.FromArgb(Vars.ColorScheme.Labels.Remaining_CounterColor) Then
                    SetControlForeColor(RemainingLabel2, Color.Red)
                Else
                    SetControlForeColor(RemainingLabel2, Color.FromArgb(Vars.ColorScheme.Labels.Remaining_CounterColor))
                End If
            Else
                IsArchiving = False
                If GetForeColor(RemainingLabel2) <> Color.FromArgb(Vars.ColorScheme.Labels.Remaining_CounterColor) Then
                    SetControlForeColor(RemainingLabel2, Color.FromArgb(Vars.ColorScheme.Labels.Remaining_CounterColor))
                End If
            End If
        Catch ex As Exception
        End Try

        Try
            If GetSongDuration(NowPlayingPlayer2.TrackData) > 0 Then
                ' The bar only moves while the rounded elapsed value lies in [min, max); a range
                ' where max is not above min gets its minimum reset to 0 instead.
                If RoundValue(GetElapsed(NowPlayingPlayer2.TrackData), 2) >= GetNeroMinValue(TrackBar2) And RoundValue(GetElapsed(NowPlayingPlayer2.TrackData), 2) < GetNeroMaxValue(TrackBar2) Then
                    If GetNeroMaxValue(TrackBar2) > GetNeroMinValue(TrackBar2) Then
                        SetNeroValue(TrackBar2, RoundValue(GetElapsed(NowPlayingPlayer2.TrackData), 2))
                    Else
                        SetNeroMinValue(TrackBar2, 0)
                    End If
                End If
            End If
        Catch ex As Exception
        End Try

        If IsTrackPlaying(NowPlayingPlayer2) Then
            bitrate = ""
            TrackChanged = False
            ' For internet streams with stream titles enabled, tags read from the URL replace
            ' artist, title and album. A non-empty field that differs from the stored one marks
            ' the track as changed, and empty tag fields leave stored values alone.
            If GetTrackType(NowPlayingPlayer2.TrackData) = Tracks.TrackTypes.InternetStream Then
                If GetUseStreamTitle(NowPlayingPlayer2.TrackData) Then
                    RecordTags = CreateTagInfo(GetSongPath(NowPlayingPlayer2.TrackData))
                    If GetTagFromUrl(GetSongPlayerId(NowPlayingPlayer2.TrackData), RecordTags) Then
                        If Not IsNullOrEmptyString(RecordTags.artist) Then
                            If CompareStrings(GetArtist(NowPlayingPlayer2.TrackData), RecordTags.artist, False) <> 0 Then
                                TrackChanged = True
                            End If
                            SetArtist(NowPlayingPlayer2.TrackData, RecordTags.artist)
                        End If
                        If Not IsNullOrEmptyString(RecordTags.title) Then
                            If CompareStrings(GetTitle(NowPlayingPlayer2.TrackData), RecordTags.title, False) <> 0 Then
                                TrackChanged = True
                            End If
                            SetTitle(NowPlayingPlayer2.TrackData, RecordTags.title)
                        End If
                        If Not IsNullOrEmptyString(RecordTags.album) Then
                            If CompareStrings(GetAlbum(NowPlayingPlayer2.TrackData), RecordTags.album, False) <> 0 Then
                                TrackChanged = True
                            End If
                            SetAlbum(NowPlayingPlayer2.TrackData, RecordTags.album)
                        End If
                        bitrate = RecordTags.bitrate.ToString()
                    End If
                    RecordTags = Nothing
                End If
            End If

            ' Labels hold the upper-cased artist and title, so a change in either also counts as a
            ' track change, which covers local files too.
            If PlayingArtistLabel2.Text <> NowPlayingPlayer2.TrackData.Artist.ToUpper() Then
                PlayingArtistLabel2.Text = NowPlayingPlayer2.TrackData.Artist.ToUpper()
                TrackChanged = True
            End If
            If PlayingTitleLabel2.Text <> NowPlayingPlayer2.TrackData.Title.ToUpper() Then
                PlayingTitleLabel2.Text = NowPlayingPlayer2.TrackData.Title.ToUpper()
                TrackChanged = True
            End If

            ElapsedTime = Now.Subtract(LastTick)
            ElapsedTimeMs = ElapsedTime.TotalMilliseconds

            ' Artwork is reloaded only on a change and only when more than 1000 ms have passed
            ' since LastTick, which this method reads but does not set.
            If TrackChanged And ElapsedTimeMs > 1000 Then
                Try
                    ' The old image is disposed before being replaced so its file handle and
                    ' memory are released.
                    If AlbumArtPictureBox.Image IsNot Nothing Then
                        AlbumArtPictureBox.Image.Dispose()
                        AlbumArtPictureBox.Image = Nothing
                    End If
                Catch ex As Exception
                End Try
                Try
                    ' The fallback order is the track's own art file, then NoArtwork.png in the
                    ' artwork folder, then the built-in bitmap.
                    If File.Exists(Path.Combine(Vars.ArtworkPath, NowPlayingPlayer2.TrackData.AlbumArt)) Then
                        AlbumArtPictureBox.Image = Utils.LoadImageFromFile(Path.Combine(Vars.ArtworkPath, NowPlayingPlayer2.TrackData.AlbumArt))
                    ElseIf File.Exists(Path.Combine(Vars.ArtworkPath, "NoArtwork.png")) Then
                        AlbumArtPictureBox.Image = Utils.LoadImageFromFile(Path.Combine(Vars.ArtworkPath, "NoArtwork.png"))
                    Else
                        AlbumArtPictureBox.Image = ImageResources.Bitmap76
                    End If
                Catch ex As Exception
                End Try

                NotifyFeature(Features.NAS, NowPlayingPlayer2)
            End If

            ' For album "Blue", year "1971" and bitrate 128 this builds "Blue (1971) [128kbps]".
            ' With no album the year stands alone, and the bitrate comes only from stream tags.
            AlbumInfo = ""
            If Not String.IsNullOrEmpty(NowPlayingPlayer2.TrackData.Album) Then
                AlbumInfo &= NowPlayingPlayer2.TrackData.Album
            End If
            If Not String.IsNullOrEmpty(NowPlayingPlayer2.TrackData.Year) Then
                If String.IsNullOrEmpty(AlbumInfo) Then
                    AlbumInfo &= NowPlayingPlayer2.TrackData.Year
                Else
                    AlbumInfo = AlbumInfo & " (" & NowPlayingPlayer2.TrackData.Year & ")"
                End If
            End If
            If Not String.IsNullOrEmpty(bitrate) Then
                AlbumInfo = AlbumInfo & " [" & bitrate & "kbps]"
            End If
            If YearLabel.Text <> AlbumInfo Then
                YearLabel.Text = AlbumInfo.Trim()
            End If
        End If

        ' Preloading waits until more than one second has played and remaining time has dropped to
        ' Vars.preLoadTrack. The next item is then created paused, and IsCreated keeps this from
        ' repeating on later calls.
        If NowPlayingPlayer2.TrackData.Elapsed > 1 And Vars.preLoadTrack > 0 Then
            If Vars.Playlist.Count > 0 AndAlso NowPlayingPlayer2.TrackData.Duration > 0 And NowPlayingPlayer2.RemainingToNext <= Vars.preLoadTrack Then
                If Not Vars.Playlist(0).IsCreated Then
                    If Vars.Playlist(0).Create(Vars.Playlist(0).TrackData.SoundCardOutput, True, True) Then
                        Vars.Playlist(0).IsCreated = True
                        Vars.Playlist(0).Pause()
                    End If
                End If
            End If
        End If

        ' The end event runs when one second or less remains and the track has an event id. It
        ' looks up CmdData in the events table and passes it to RunEventAction.
        If NowPlayingPlayer2.TrackData.Duration > 0 And NowPlayingPlayer2.RemainingToNext <= 1 Then
            If NowPlayingPlayer2.TrackData.EndEvent > 0 Then
                Dim mysqlQuery As New MysqlClass
                Dim sets As New DataSet()

                Try
                    If mysqlQuery.MysqlQuery("SELECT CmdData FROM events WHERE ID = " & NowPlayingPlayer2.TrackData.EndEvent & ";", sets) > 0 Then
                        NowPlayingPlayer2.TrackData.EndEvent = 0
                        RunEventAction(sets.Tables(0).Rows(0)("CmdData").ToString())
                    End If
                Catch ex As Exception
                Finally
                    ' Clearing EndEvent in Finally ensures the event is attempted only once per
                    ' track, even when the query fails or finds no row.
                    NowPlayingPlayer2.TrackData.EndEvent = 0
                    sets.Dispose()
                    mysqlQuery = Nothing
                End Try
            End If
        End If
    End Sub

    Private Sub OnIdleTick()

    End Sub

    Private Sub OnLayoutChanged()

    End Sub

    ''' <summary>
    ''' Loads track e into a fresh sweeper player on the Sweepers sound card, disposing any previous
    ''' one first.
    ''' </summary>
    Private Sub SwitchToNextTrack(e As Integer)
        Dim swPlay As Long

        IsFading = False
        DisposeTrackPlayer(PlayerSweeper)
        PlayerSweeper = CreateTrackPlayer()
        LoadTrackInfo(PlayerSweeper, e, False, True)
        CreatePlayer(PlayerSweeper, SoundCard.CardTypes.Sweepers, True, True)

        If GetSongPlayerId(PlayerSweeper.TrackData) <> 0 Then
            ' swPlay on the playing track chooses when the sweeper starts. For -30 it starts so it
            ' ends one second before the cue-next point: cue next 180 with an 8-second sweeper
            ' gives 171. For -20 it ends at the intro cue. For -10 it starts at 0, and any other
            ' value starts at 0 with IsFading set.
            swPlay = GetSwPlay(NowPlayingPlayer2.TrackData)
            IsFading = False
            If swPlay = -30 Then
                IsFading = False
                ElapsedSeconds = GetCueNext(NowPlayingPlayer2.TrackData) - GetSongDuration(PlayerSweeper.TrackData) - 1
            ElseIf swPlay = -20 Then
                IsFading = False
                ElapsedSeconds = GetSongCueIntro(NowPlayingPlayer2.TrackData) - GetSongDuration(PlayerSweeper.TrackData)
            ElseIf swPlay = -10 Then
                IsFading = False
                ElapsedSeconds = 0
            Else
                ElapsedSeconds = 0
                IsFading = True
            End If
            ' The playing track's song id is stored in RetryCount only when the sweeper loaded.
            RetryCount = GetSongId(NowPlayingPlayer2.TrackData)
        End If
    End Sub
End Class
