' Advances the on-air queue in garraVan.Vars.Playlist. PlayAt takes the entry at an index and
' either runs it as a command or loads it through LoadTrackAt. It also fades or ducks the previous
' player, refreshes the sweeper, fires the track's start event and notifies listeners. LoadTrackAt
' binds the entry to NowPlayingPlayer2, creates and routes its BASS channel when needed, starts it
' and pulls it from the queue. StartPlaylist begins automatic playback at index 0.
' NowPlayingPlayer2, _currentPlayer, PlayerSweeper and PlayerVT are form-level players shared by
' these methods, so PlayAt fades and ducks before LoadTrackAt replaces NowPlayingPlayer2.
Imports System.IO
Imports Un4seen.Bass

Partial Public Class MainForm2
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns True only when a non-command entry was loaded and started. A command entry returns
    ''' False after its action has run. For example, with 3 queued entries, index 3 returns False at
    ''' the first check before any state changes.
    ''' </summary>
    Friend Function PlayAt(ByVal index As Integer, ByVal fade As Boolean) As Boolean
        Dim eventId As Integer
        Dim db As garraVan.MysqlClass
        Dim eventAction As String
        Dim commandPath As String
        Dim result As Boolean = False
        Dim ds As DataSet

        If index > garraVan.Vars.Playlist.Count - 1 Then
            Return False
        End If

        ' These resets run for every in-range index, including command entries. Clearing
        ' LoopButton2 matters because LoadTrackAt reads that button to set looping on the new
        ' track, so a new track never inherits the previous loop setting.
        IsRecording = True
        _isPlaying = False
        IsFading = True
        SetSongId(PlayerSweeper.TrackData, 0)
        If IsButtonSelected(LoopButton2) Then
            SetButtonSelected(LoopButton2, False)
        End If

        ' A command entry carries an action string in its path field. The path is read before
        ' RemoveAt, because after removal the same index addresses the next entry. Nothing is
        ' faded or loaded for it.
        If GetTrackType(garraVan.Vars.Playlist(index).TrackData) = garraVan.Tracks.TrackTypes.Command Then
            If index < garraVan.Vars.Playlist.Count Then
                commandPath = GetSongPath(garraVan.Vars.Playlist(index).TrackData)
                garraVan.Vars.Playlist.RemoveAt(index)
                RunEventAction(commandPath)
                PlaylistChanged = True
                commandPath = Nothing
            End If
            RefreshHistoryList()
            Return result
        End If

        ' With fade set, the current track fades out over the configured fadeout duration before
        ' the next one is loaded.
        If fade Then
            SetFadeOut(NowPlayingPlayer2, garraVan.Vars.dur_fadeout, True)
        End If

        If index < garraVan.Vars.Playlist.Count Then
            ' A non-overlay entry fades out any remembered previous player that still owns a
            ' channel, over 1000 ms. An overlay entry arriving over a non-overlay track instead
            ' ducks that track over 700 ms to vol_overlay/10 (vol_overlay 3 gives 0.3). The ducked
            ' track is kept in _currentPlayer unless that player is still playing, so the next
            ' non-overlay entry can fade it out.
            If GetIsOverlay(garraVan.Vars.Playlist(index).TrackData) <> 1 Then
                If _currentPlayer IsNot Nothing Then
                    If GetSongPlayerId(_currentPlayer.TrackData) <> 0 Then
                        SetFadeOut(_currentPlayer, 1000, True)
                    End If
                End If
            ElseIf GetIsOverlay(NowPlayingPlayer2.TrackData) <> 1 Then
                SetReduceVolume(NowPlayingPlayer2, 700, CSng(garraVan.Vars.vol_overlay / 10))
                If _currentPlayer Is Nothing Then
                    _currentPlayer = NowPlayingPlayer2
                ElseIf Not IsTrackPlaying(_currentPlayer) Then
                    _currentPlayer = NowPlayingPlayer2
                End If
            End If
        End If

        ' Reached when the queue no longer holds index. The status text is cleared and the history
        ' list refreshed before returning False.
        If index >= garraVan.Vars.Playlist.Count Then
            result = False
            LogMessage("", True)
            StatusText = ""
            RefreshHistoryList()
            Return result
        End If

        ' LoadTrackAt removes the entry from the queue even when it fails, so a failed entry is
        ' not retried at the same position.
        If Not LoadTrackAt(index) Then
            result = False
            LogMessage("", True)
            RefreshHistoryList()
            Return result
        End If

        LastTick = DateTime.Now

        ' Only non-stream tracks reach this block. A sweeper id of 0 or more causes the old
        ' sweeper player to be disposed before a fresh one is created, so its channel is not left
        ' behind; SwitchToNextTrack then gets that id. RunPlaybackStep(False) runs for every
        ' non-stream track, and streams skip both steps.
        If GetTrackType(NowPlayingPlayer2.TrackData) <> garraVan.Tracks.TrackTypes.Stream Then
            If GetSwId(NowPlayingPlayer2.TrackData) >= 0 Then
                DisposeTrackPlayer(PlayerSweeper)
                PlayerSweeper = CreateTrackPlayer()
                SwitchToNextTrack(GetSwId(NowPlayingPlayer2.TrackData))
            End If
            RunPlaybackStep(False)
        End If

        ' The start event id is read and then cleared on the track data before the query, so the
        ' event fires at most once per load. The first row's column value is trimmed and run as an
        ' action. Exceptions are logged and not rethrown, so playback continues. The Finally block
        ' disposes the DataSet.
        If GetStartEvent(NowPlayingPlayer2.TrackData) > 0 Then
            eventId = GetStartEvent(NowPlayingPlayer2.TrackData)
            SetStartEvent(NowPlayingPlayer2.TrackData, 0)
            db = CreateMysqlClient()
            ds = New DataSet()
            Try
                If RunMysqlQuery(db, "" & CStr(eventId) & "", ds) > 0 Then
                    eventAction = Trim(CStr(ds.Tables(0).Rows(0)("")))
                    RunEventAction(eventAction)
                End If
            Catch ex As Exception
                LogMessage(ex.Message, True)
            Finally
                SetStartEvent(NowPlayingPlayer2.TrackData, 0)
                ds.Dispose()
                db = Nothing
                eventId = 0
            End Try
        End If

        ' Listeners receive the original index, which after LoadTrackAt's removal now addresses
        ' the entry that followed the one just started.
        NotifyFeature(garraVan.Features.PlaylistTrackStarted, index)
        result = True
        RefreshHistoryList()
        Return result
    End Function

    ''' <summary>
    ''' Binds the queue entry to NowPlayingPlayer2, creates its channel if needed, starts it,
    ''' removes it from the queue and updates the album art. Returns False only when CreatePlayer
    ''' or PlayTrack fails.
    ''' </summary>
    Private Function LoadTrackAt(ByVal index As Integer) As Boolean
        Dim duration As Double
        Dim result As Boolean = True

        ' NowPlayingPlayer2 is replaced first, so after a failed create or play it still points at
        ' the failed entry.
        NowPlayingPlayer2 = garraVan.Vars.Playlist(index)

        If Not NowPlayingPlayer2.IsCreated Then
            duration = 0
            ' For streams, a known positive duration is captured before the channel is created. An
            ' unknown duration stays 0.
            If GetTrackType(NowPlayingPlayer2.TrackData) = garraVan.Tracks.TrackTypes.Stream Then
                If GetSongDuration(NowPlayingPlayer2.TrackData) > 0 Then
                    duration = GetSongDuration(NowPlayingPlayer2.TrackData)
                End If
            End If

            If Not CreatePlayer(NowPlayingPlayer2, GetSoundCardOutput(NowPlayingPlayer2.TrackData), True, True) Then
                LogMessage("" & GetSongPath(NowPlayingPlayer2.TrackData) & "" & Bass.BASS_ErrorGetCode().ToString(), True)
                result = False
            Else
                ' Creating the channel can reset a stream's timing fields. The saved duration is
                ' written back as duration, cue-next and cue-end, and the byte equivalents are
                ' computed on the new channel id. For example, a 180 s stream gets all three cue
                ' points at 180 s.
                If GetTrackType(NowPlayingPlayer2.TrackData) = garraVan.Tracks.TrackTypes.Stream Then
                    SetSongDuration(NowPlayingPlayer2.TrackData, duration)
                    SetSongCueNext(NowPlayingPlayer2.TrackData, duration)
                    SetSongCueEnd(NowPlayingPlayer2.TrackData, duration)
                    SetSongBCueDuration(NowPlayingPlayer2.TrackData, ConvertSecondsToBytes(GetSongPlayerId(NowPlayingPlayer2.TrackData), duration))
                    SetSongBCueNext(NowPlayingPlayer2.TrackData, GetSongBCueDuration(NowPlayingPlayer2.TrackData))
                    SetSongBCueEnd(NowPlayingPlayer2.TrackData, GetSongBCueDuration(NowPlayingPlayer2.TrackData))
                End If

                ' Output routing follows the track's own sound card field. Volume is set to
                ' mainTrackVolume only when SetMainSoundCard succeeds; on failure the error is
                ' logged and the track still plays.
                garraVan.Vars.sound_cards.CurrentSoundCard = GetSoundCardOutput(NowPlayingPlayer2.TrackData)
                If SetMainSoundCard(garraVan.Vars.sound_cards) Then
                    Bass.BASS_ChannelSetAttribute(GetSongPlayerId(NowPlayingPlayer2.TrackData), BASSAttribute.BASS_ATTRIB_VOL, garraVan.Vars.mainTrackVolume)
                Else
                    LogMessage("" & Bass.BASS_ErrorGetCode().ToString(), True)
                End If

                SetLoopPlayer(NowPlayingPlayer2, IsButtonSelected(LoopButton2))

                If Not PlayTrack(NowPlayingPlayer2, True, -1L) Then
                    LogMessage("" & GetSongPath(NowPlayingPlayer2.TrackData) & Bass.BASS_ErrorGetCode().ToString(), True)
                    StatusText = "" & GetSongPath(NowPlayingPlayer2.TrackData) & "" & Bass.BASS_ErrorGetCode().ToString()
                    result = False
                Else
                    ' While a voice track is playing, the new track's volume fades to vol_vt/10
                    ' over the voice track's remaining time minus half a second, so 5.5 s
                    ' remaining gives a 5 s fade. Otherwise the pause flag and cue index are reset
                    ' and the overlay label is relabelled.
                    If IsTrackPlaying(PlayerVT) Then
                        FadeVolumeOverSeconds(NowPlayingPlayer2, GetSongRemaining(PlayerVT.TrackData) - 0.5, True, CSng(garraVan.Vars.vol_vt / 10))
                    Else
                        IsPaused = True
                        CueIndex = 0
                        OverlayVTLabel.Text = GetLocalizedString(ConfigPath, "", "")
                    End If

                    ' When the input is unmuted and in_Fade2Input is on, the volume jumps straight
                    ' to vol_onsweeper/10, because a slide time of 0 applies it at once.
                    If IsInputUnmuted(False) AndAlso garraVan.Vars.in_Fade2Input Then
                        Bass.BASS_ChannelSlideAttribute(GetSongPlayerId(NowPlayingPlayer2.TrackData), BASSAttribute.BASS_ATTRIB_VOL, CSng(garraVan.Vars.vol_onsweeper / 10), 0)
                    End If

                    UpdateTrackDisplay()
                    NotifyFeature(garraVan.Features.TrackLoaded, NowPlayingPlayer2)
                    LogSoundCardType()
                End If
            End If
        Else
            ' An already-created channel keeps its existing duration and cue points. Only routing
            ' volume, looping and playback are applied.
            If SetMainSoundCard(garraVan.Vars.sound_cards) Then
                Bass.BASS_ChannelSetAttribute(GetSongPlayerId(NowPlayingPlayer2.TrackData), BASSAttribute.BASS_ATTRIB_VOL, garraVan.Vars.mainTrackVolume)
            Else
                LogMessage("" & Bass.BASS_ErrorGetCode().ToString(), True)
            End If

            SetLoopPlayer(NowPlayingPlayer2, IsButtonSelected(LoopButton2))

            If PlayTrack(NowPlayingPlayer2, True, -1L) Then
                garraVan.Vars.sound_cards.CurrentSoundCard = GetSoundCardOutput(NowPlayingPlayer2.TrackData)
                If Not IsTrackPlaying(PlayerVT) Then
                    IsPaused = True
                    CueIndex = 0
                    OverlayVTLabel.Text = GetLocalizedString(ConfigPath, "", "")
                Else
                    FadeVolumeOverSeconds(NowPlayingPlayer2, GetSongRemaining(PlayerVT.TrackData) - 0.5, True, CSng(garraVan.Vars.vol_vt / 10))
                End If

                If IsInputUnmuted(False) AndAlso garraVan.Vars.in_Fade2Input Then
                    Bass.BASS_ChannelSlideAttribute(GetSongPlayerId(NowPlayingPlayer2.TrackData), BASSAttribute.BASS_ATTRIB_VOL, CSng(garraVan.Vars.vol_onsweeper / 10), 0)
                End If

                UpdateTrackDisplay()
                NotifyFeature(garraVan.Features.TrackLoaded, NowPlayingPlayer2)
                LogSoundCardType()
            Else
                LogMessage("" & GetSongPath(NowPlayingPlayer2.TrackData) & "" & Bass.BASS_ErrorGetCode().ToString(), True)
                StatusText = "" & GetSongPath(NowPlayingPlayer2.TrackData) & "" & Bass.BASS_ErrorGetCode().ToString()
                result = False
            End If
        End If

        ' Removing the entry shifts later entries down by one, which lets StartPlaylist keep
        ' playing index 0.
        If garraVan.Vars.Playlist.Count >= index Then
            garraVan.Vars.Playlist.RemoveAt(index)
            PlaylistChanged = True
        End If

        Try
            ' The previous image is disposed before it is replaced, since Image.FromFile keeps its
            ' file open. Errors here are swallowed so artwork problems never affect playback.
            If AlbumArtPictureBox.Image IsNot Nothing Then
                AlbumArtPictureBox.Image.Dispose()
                AlbumArtPictureBox.Image = Nothing
            End If
        Catch ex As Exception
        End Try

        Try
            ' Artwork falls back in order: the track's own art file, then a fallback file under
            ' ArtworkPath, then the embedded bitmap.
            If File.Exists(Path.Combine(garraVan.Vars.ArtworkPath, GetAlbumArt(NowPlayingPlayer2.TrackData))) Then
                AlbumArtPictureBox.Image = Image.FromFile(Path.Combine(garraVan.Vars.ArtworkPath, GetAlbumArt(NowPlayingPlayer2.TrackData)))
            ElseIf File.Exists(Path.Combine(garraVan.Vars.ArtworkPath, "")) Then
                AlbumArtPictureBox.Image = Image.FromFile(Path.Combine(garraVan.Vars.ArtworkPath, ""))
            Else
                AlbumArtPictureBox.Image = ImageResources.Bitmap76
            End If
        Catch ex As Exception
        End Try

        Return result
    End Function

    ''' <summary>
    ''' Sets OutputLabel2 from the track's sound card type, with one case each for Main and Aux1 to
    ''' Aux7. Any other value leaves the label unchanged.
    ''' </summary>
    Private Sub LogSoundCardType()
        Select Case GetSoundCardOutput(NowPlayingPlayer2.TrackData)
            Case garraVan.SoundCard.CardTypes.Main
                OutputLabel2.Text = ""
            Case garraVan.SoundCard.CardTypes.Aux1
                OutputLabel2.Text = ""
            Case garraVan.SoundCard.CardTypes.Aux2
                OutputLabel2.Text = ""
            Case garraVan.SoundCard.CardTypes.Aux3
                OutputLabel2.Text = ""
            Case garraVan.SoundCard.CardTypes.Aux4
                OutputLabel2.Text = ""
            Case garraVan.SoundCard.CardTypes.Aux5
                OutputLabel2.Text = ""
            Case garraVan.SoundCard.CardTypes.Aux6
                OutputLabel2.Text = ""
            Case garraVan.SoundCard.CardTypes.Aux7
                OutputLabel2.Text = ""
        End Select
    End Sub

    ''' <summary>
    ''' Playback starts only when the queue is non-empty and assisted mode is off; otherwise
    ''' listeners get PlaylistNotStarted. The current track is faded only when it is a stream, and
    ''' any other type is followed by PlayAt(0, False). Because And does not short-circuit, both
    ''' conditions are always evaluated.
    ''' </summary>
    Private Sub StartPlaylist()
        If garraVan.Vars.Playlist.Count > 0 And Not garraVan.Vars.Assisted Then
            If GetTrackType(NowPlayingPlayer2.TrackData) <> garraVan.Tracks.TrackTypes.Stream Then
                If garraVan.Vars.Playlist.Count > 0 Then
                    PlayAt(0, False)
                End If
            Else
                If garraVan.Vars.Playlist.Count > 0 Then
                    PlayAt(0, True)
                End If
            End If
        Else
            NotifyFeature(garraVan.Features.PlaylistNotStarted, True)
        End If
    End Sub

End Class
