' Drives the voice-track and sweeper side of the main form's playback, reloads the sweeper
' category list from MySQL, and passes feature notifications on. RunPlaybackStep is the core: it
' rebuilds PlayerVT from the voice-track fields of the now-playing track, or of the first playlist
' entry, and sets PauseOffset, IsPaused and CueIndex. The stop and reset handlers clear that state
' before calling it again. NotifyFeature does its UI work on the caller's thread, then hands a
' FeatureNotice to a background thread that saves history or exports the playlist and forwards the
' notice to every plugin.
Imports System.Threading
Imports garraVan

Partial Public Class MainForm2
    Inherits Form

    ''' <summary>
    ''' Returns False only when the guard below rejects an unforced call; every other path ends in
    ''' True, even when no voice track gets loaded.
    ''' </summary>
    Private Function RunPlaybackStep(Optional force As Boolean = False) As Boolean
        Dim vtPlay As Long

        If Not force Then
            ' An unforced call proceeds only while IsPaused is set and PlayerVT is not playing.
            ' The branches that clear IsPaused therefore block later unforced calls until
            ' something sets it again.
            If Not IsPaused Or IsTrackPlaying(PlayerVT) Then
                Return False
            End If
        End If

        ' With no voice track on the current item, the method looks ahead to the first playlist
        ' entry. It only acts when that entry's voice-track play value is -20.
        If GetVtId(NowPlayingPlayer2.TrackData) = 0 Then
            If Vars.Playlist.Count > 0 Then
                If GetVtId(NowPlayingPlayer2.TrackData) = 0 AndAlso IsPaused Then
                    If GetVtId(Vars.Playlist(0).TrackData) > 0 Then
                        If GetVtPlay(Vars.Playlist(0).TrackData) = -20 Then
                            DisposeTrackPlayer(PlayerVT)
                            PlayerVT = CreateTrackPlayer()
                            LoadTrackInfo(PlayerVT, GetVtId(Vars.Playlist(0).TrackData), True, True)
                            ' The next entry's voice track is used only if it runs longer than
                            ' that entry's intro cue. Otherwise the freshly created player is
                            ' disposed again.
                            If GetSongDuration(PlayerVT.TrackData) > GetSongCueIntro(Vars.Playlist(0).TrackData) Then
                                CreatePlayer(PlayerVT, SoundCard.CardTypes.VoiceTrack, True, True)
                                ' Example: cue-next 180, voice track 8, next intro 5 gives 180 -
                                ' 0.5 - (8 - 5) = 176.5.
                                PauseOffset = GetCueNext(NowPlayingPlayer2.TrackData) - 0.5 - (GetSongDuration(PlayerVT.TrackData) - GetSongCueIntro(Vars.Playlist(0).TrackData))
                                IsPaused = False
                                CueIndex = GetSongId(NowPlayingPlayer2.TrackData)
                            Else
                                DisposeTrackPlayer(PlayerVT)
                            End If
                        End If
                    End If
                End If
            End If
        Else
            ' PlayerVT is always rebuilt here, whichever play value the current track carries.
            DisposeTrackPlayer(PlayerVT)
            PlayerVT = CreateTrackPlayer()
            vtPlay = GetVtPlay(NowPlayingPlayer2.TrackData)
            If vtPlay = -30 Then
                LoadTrackInfo(PlayerVT, GetVtId(NowPlayingPlayer2.TrackData), True, True)
                CreatePlayer(PlayerVT, SoundCard.CardTypes.VoiceTrack, True, True)
                ' Example: cue-next 200 and a 10-second voice track give 200 - 10 - 0.5 = 189.5.
                PauseOffset = GetCueNext(NowPlayingPlayer2.TrackData) - GetSongDuration(PlayerVT.TrackData) - 0.5
                IsPaused = False
                CueIndex = GetSongId(NowPlayingPlayer2.TrackData)
            ElseIf vtPlay = -20 Then
                LoadTrackInfo(PlayerVT, GetVtId(NowPlayingPlayer2.TrackData), True, True)
                ' If the voice track is not shorter than the intro, it stays loaded without a
                ' player, and IsPaused keeps its previous value.
                If GetSongDuration(PlayerVT.TrackData) < GetSongCueIntro(NowPlayingPlayer2.TrackData) Then
                    CreatePlayer(PlayerVT, SoundCard.CardTypes.VoiceTrack, True, True)
                    ' Example: intro 12, cue start 2, voice track 6 gives 12 - 2 - 6 = 4.
                    PauseOffset = GetSongCueIntro(NowPlayingPlayer2.TrackData) - GetSongCueStart(NowPlayingPlayer2.TrackData) - GetSongDuration(PlayerVT.TrackData)
                    IsPaused = False
                    CueIndex = GetSongId(NowPlayingPlayer2.TrackData)
                End If
            ElseIf vtPlay = -10 Then
                LoadTrackInfo(PlayerVT, GetVtId(NowPlayingPlayer2.TrackData), True, True)
                CreatePlayer(PlayerVT, SoundCard.CardTypes.VoiceTrack, True, True)
                PauseOffset = 0
                IsPaused = True
                CueIndex = GetSongId(NowPlayingPlayer2.TrackData)
                ' The voice track starts immediately, and the now-playing volume fades over the
                ' voice track's length to vol_vt divided by 10. For example, vol_vt 4 gives 0.4.
                If PlayTrack(PlayerVT, True, -1) Then
                    FadeVolumeOverSeconds(NowPlayingPlayer2, GetSongDuration(PlayerVT.TrackData), True, CSng(Vars.vol_vt / 10))
                End If
            Else
                ' Any other play value leaves PlayerVT freed, with a zero offset and IsPaused set.
                PauseOffset = 0
                IsPaused = True
                FreePlayer(PlayerVT)
            End If
        End If

        Return True
    End Function

    ''' <summary>
    ''' Performs the same resets that OnSkipBackClick does inline.
    ''' </summary>
    Private Sub RefreshStatusLabel()
        RetryCount = 0
        _statusLabel.Text = GetLocalizedString(ConfigPath, "", "")
        ApplySweeperColors()
    End Sub

    ''' <summary>
    ''' The voice-track id is cleared first, so the forced step takes the look-ahead branch based on
    ''' the first playlist entry.
    ''' </summary>
    Private Sub ResetPlayback()
        SetVtId(NowPlayingPlayer2.TrackData, 0)
        DisposeTrackPlayer(PlayerVT)
        CueIndex = 0
        ApplySweeperColors()
        RunPlaybackStep(True)
    End Sub

    Public Function SaveTrackHistory() As Boolean
        Dim selectedId As Integer = 0
        Try
            ' A missing or uncastable selection leaves selectedId at 0, and the exception is
            ' discarded.
            selectedId = CType(SweeperCategoryBox2.SelectedItem, Utils.TableData).TableID
        Catch ex As Exception
        End Try

        SweeperCategoryBox2.Items.Clear()
        Dim mysql As MysqlClass = CreateMysqlClient()
        Dim data As DataSet = New DataSet()
        Dim result As Boolean = False
        Dim query As String = ""
        ' The result is True only when the query returned at least one row. An empty result still
        ' clears the box.
        Dim rowCount As Integer = RunMysqlQuery(mysql, query, data)

        If rowCount > 0 Then
            For i As Integer = 0 To rowCount - 1
                SweeperCategoryBox2.Items.Add(CreateTableData(CInt(data.Tables(0).Rows(i)("")), CStr(data.Tables(0).Rows(i)(""))))
            Next
            result = True
        End If

        data.Dispose()
        Dim found As Boolean = False
        ' The loop does not stop at a match, so if several items share the id, the last one is
        ' selected.
        For j As Integer = 0 To SweeperCategoryBox2.Items.Count - 1
            If CType(SweeperCategoryBox2.Items(j), Utils.TableData).TableID = selectedId Then
                SweeperCategoryBox2.SelectedIndex = j
                found = True
            End If
        Next

        ' When the previous id is gone, the first item is selected if the list is not empty.
        If Not found Then
            If SweeperCategoryBox2.Items.Count > 0 Then
                SweeperCategoryBox2.SelectedIndex = 0
            End If
        End If

        Return result
    End Function

    Private Sub OnTableSelectionChanged(sender As Object, e As EventArgs)
        ' The chosen category id goes into Vars.SweepersCategory. The combo box is then swapped
        ' for a label showing the uppercased name.
        Vars.SweepersCategory = CType(SweeperCategoryBox2.SelectedItem, Utils.TableData).TableID
        SweeperCategoryLabel2.Text = "" & CType(SweeperCategoryBox2.SelectedItem, Utils.TableData).TableName.ToUpper()
        SweeperCategoryBox2.Visible = False
        SweeperCategoryLabel2.Visible = True
    End Sub

    Private Sub OnSkipBackClick(sender As Object, e As EventArgs)
        If IsTrackPlaying(PlayerSweeper) Then
            ' The fade only runs while a sweeper is audible. The sweeper ids and player are
            ' cleared either way.
            FadeVolumeOverSeconds(NowPlayingPlayer2, 0.5, False, 0)
        End If
        SetSwId(NowPlayingPlayer2.TrackData, 0)
        IsFading = True
        FreePlayer(PlayerSweeper)
        SetSongId(PlayerSweeper.TrackData, 0)
        RetryCount = 0
        _statusLabel.Text = GetLocalizedString(ConfigPath, "", "")
        ApplySweeperColors()
    End Sub

    Private Sub OnStopClick(sender As Object, e As EventArgs)
        If IsTrackPlaying(PlayerVT) Then
            FadeVolumeOverSeconds(NowPlayingPlayer2, 0.5, False, 0)
        End If
        SetVtId(NowPlayingPlayer2.TrackData, 0)
        IsPaused = True
        ' IsPaused is set before freeing the player, so the unforced step below can pass its guard
        ' and look ahead to the next playlist entry.
        FreePlayer(PlayerVT)
        SetSongId(PlayerVT.TrackData, 0)
        CueIndex = 0
        OverlayVTLabel.Text = GetLocalizedString(ConfigPath, "", "")
        RunPlaybackStep(False)
    End Sub

    Public Sub NotifyFeature(feature As Features, value As Object)
        If feature = Features.TrackStart Then
            ' The status text is only rebuilt while connected. The track type is used as an index
            ' into Vars.TypesData.
            If IsConnected Then
                _statusText = UpdateVariables(Vars.TypesData(CInt(NowPlayingPlayer2.TrackData.TrackType)).TypeTitle, NowPlayingPlayer2.TrackData)
                If Vars.DebugOn Then
                    StatusText = "" & _statusText
                End If
            End If
            ' The balloon tip appears only when the window is minimised and ShowInfoWindow is
            ' enabled.
            If WindowState = FormWindowState.Minimized And Vars.ShowInfoWindow Then
                NotifyIcon.ShowBalloonTip(3, "", NowPlayingPlayer2.TrackData.Artist & "" & NowPlayingPlayer2.TrackData.Title, ToolTipIcon.Info)
            End If
        End If

        ' The work runs on a background, above-normal-priority thread for every feature, not just
        ' TrackStart. This keeps database work off the caller's thread.
        Dim notifyThread As Thread = New Thread(New ParameterizedThreadStart(AddressOf RaisePluginEvents))
        notifyThread.IsBackground = True
        notifyThread.Priority = ThreadPriority.AboveNormal
        notifyThread.Start(New FeatureNotice(feature, value))
    End Sub

    Private Sub RaisePluginEvents(state As Object)
        Dim notice As FeatureNotice = CType(state, FeatureNotice)
        Dim feature As Features = notice.Feature

        If feature = Features.TrackStart Then
            If Not Vars.IsPassiveMode Then
                ' The record comes from NowPlayingPlayer2.TrackData as it is when this thread
                ' runs, not from the notice's value.
                If Not SaveSongRecord(NowPlayingPlayer2.TrackData) Then
                    LogMessage("", True)
                End If
            End If
        ElseIf feature = Features.PlaylistChanged Then
            If Not Vars.IsPassiveMode Then
                If Not ExportPlaylist() Then
                    LogMessage("", True)
                End If
            End If
        End If

        ' Called from a worker thread, InvokeRequired is normally true. Each plugin's StateChanged
        ' is then queued asynchronously onto the UI thread.
        For Each plugin As IPlugin In Plugins
            If Not InvokeRequired Then
                plugin.StateChanged(notice.Feature, notice.Value)
            Else
                BeginInvoke(New FeatureStateHandler(AddressOf plugin.StateChanged), New Object() {notice.Feature, notice.Value})
            End If
        Next
    End Sub

    ''' <summary>
    ''' Returns False when song is Nothing, because insertResult stays -1 and no query is sent.
    ''' </summary>
    Private Function SaveSongRecord(song As SongData) As Boolean
        Dim result As Boolean
        Dim mysql As MysqlClass
        Dim artists As String()
        Dim insertResult As Integer = -1

        If song IsNot Nothing Then
            mysql = CreateMysqlClient()
            Dim query As String = ""
            query = ""
            query = query & GetSongId(song).ToString() & ""
            ' Artist and title go through QueryFix, while the per-artist lines below use
            ' QueryFixRegex.
            query = query & "" & Utils.QueryFix(song.Artist.ToString().Trim()) & ""
            query = query & "" & Utils.QueryFix(song.Title.ToString().Trim()) & ""
            query = query & CStr(CInt(song.TrackType)) & ""
            query = query & Vars.ListenersNumber.ToString() & ""
            query = query & CStr(Vars.DAYS_2_KEEP_HISTORY) & ""
            query = query & Utils.Double2String(Convert.ToDouble(Vars.ReducePriorityBy)).ToString() & "" & Environment.NewLine

            ' Per-artist lines are only added for music tracks when ArtistSeparation is on.
            If Vars.ArtistSeparation Then
                If song.TrackType = Tracks.TrackTypes.Music Then
                    artists = song.AssociatedArtists.Split(New Char() {","c}, StringSplitOptions.RemoveEmptyEntries)
                    ' A single comma entry falls back to song.Artist. With several entries, each
                    ' one is trimmed, and entries of one character or less are skipped. For
                    ' example, "Queen, B" adds only "Queen", and an empty list adds nothing.
                    If artists.Length = 1 Then
                        query = query & "" & Utils.QueryFixRegex(song.Artist.Trim()) & "" & Environment.NewLine
                    Else
                        For Each artist As String In artists
                            If artist.Trim().Length > 1 Then
                                query = query & "" & Utils.QueryFixRegex(artist.Trim()) & "" & Environment.NewLine
                            End If
                        Next
                    End If
                End If
            End If

            insertResult = mysql.SQLInsert(query)
            mysql = Nothing
            query = Nothing
        End If

        ' Any result of 0 or more counts as success.
        If insertResult <= -1 Then
            result = False
        Else
            result = True
        End If

        Return result
    End Function
End Class
