' Coordinates voice-track and sweeper playback around the now-playing track, and reports feature
' changes to plugins. ProcessPlaybackQueue reads the voice-track id and play mode stored on the
' current track, or on the first playlist entry, to rebuild VTPlayer and set AccumulatedTime; it
' clears HasLevelData whenever it arms a voice track to start later. OnTrackChanged and
' ResetPlayback clear the voice track and call back into ProcessPlaybackQueue. SyncTableRows fills
' the sweeper category combo box from the categorysounds table, and OnCategoryChanged stores the
' chosen category in Vars. DispatchFeature hands each feature change to a background thread, which
' may write history or export the playlist before notifying every plugin.
Imports System.Threading
Imports garraVan
Imports garraVan.Tracks


Partial Public Class MainForm2
    Inherits Form

    ''' <summary>
    ''' Returns True when it acts, either forced or with HasLevelData set and VTPlayer idle;
    ''' otherwise it returns False and changes nothing.
    ''' </summary>
    Private Function ProcessPlaybackQueue(Optional forceReload As Boolean = False) As Boolean
        If forceReload OrElse (HasLevelData And Not IsTrackPlaying(VTPlayer)) Then
            ' A non-zero voice-track id on the playing track wins, so the playlist look-ahead
            ' below is reached only when that id is zero.
            If GetVtId(NowPlayingPlayer.TrackData) <> 0 Then
                ' Disposing before recreating means each pass starts from an empty VTPlayer.
                DisposeTrackPlayer(VTPlayer)
                VTPlayer = CreateTrackPlayer()
                Select Case GetVtPlay(NowPlayingPlayer.TrackData)
                    Case -30
                        LoadTrackInfo(VTPlayer, GetVtId(NowPlayingPlayer.TrackData), True, True)
                        CreateTrackPlayback(VTPlayer, SoundCard.CardTypes.Audio1, True, True)
                        ' The voice track is armed for later, for example CueNext 180 and duration
                        ' 10 give AccumulatedTime 169.5. With HasLevelData False, unforced calls
                        ' return False until it is set True again.
                        AccumulatedTime = GetCueNext(NowPlayingPlayer.TrackData) - GetDuration(VTPlayer.TrackData) - 0.5
                        HasLevelData = False
                        _retryCount = GetSongId(NowPlayingPlayer.TrackData)
                    Case -20
                        ' The voice track is armed only when its duration is shorter than the
                        ' intro cue; otherwise VTPlayer is left created but unloaded.
                        If GetDuration(VTPlayer.TrackData) < GetCueIntro(NowPlayingPlayer.TrackData) Then
                            LoadTrackInfo(VTPlayer, GetVtId(NowPlayingPlayer.TrackData), True, True)
                            CreateTrackPlayback(VTPlayer, SoundCard.CardTypes.Audio1, True, True)
                            ' For example, intro 20, start 2 and duration 15 give an
                            ' AccumulatedTime of 3.
                            AccumulatedTime = GetCueIntro(NowPlayingPlayer.TrackData) - GetCueStart(NowPlayingPlayer.TrackData) - GetDuration(VTPlayer.TrackData)
                            HasLevelData = False
                            _retryCount = GetSongId(NowPlayingPlayer.TrackData)
                        End If
                    Case -10
                        LoadTrackInfo(VTPlayer, GetVtId(NowPlayingPlayer.TrackData), True, True)
                        CreateTrackPlayback(VTPlayer, SoundCard.CardTypes.Audio1, True, True)
                        AccumulatedTime = 0.0
                        HasLevelData = True
                        _retryCount = GetSongId(NowPlayingPlayer.TrackData)
                        ' This mode starts at once. On success the now-playing track is ducked for
                        ' the voice track's duration, with vol_vt divided by 10, so 5 becomes 0.5.
                        If PlayTrack(VTPlayer, True, -1) Then
                            ReduceVolumeForSeconds(NowPlayingPlayer, GetDuration(VTPlayer.TrackData), True, CSng(Vars.vol_vt / 10))
                        End If
                    ' Any other play mode releases the player and leaves HasLevelData True, so
                    ' later calls keep running.
                    Case Else
                        AccumulatedTime = 0.0
                        HasLevelData = True
                        FreeTrackPlayer(VTPlayer)
                End Select
            ElseIf Vars.Playlist.Count > 0 Then
                If GetVtId(NowPlayingPlayer.TrackData) = 0 Then
                    If HasLevelData Then
                        ' The look-ahead to Playlist(0) applies only to a first entry in the -20
                        ' mode.
                        If GetVtId(Vars.Playlist(0).TrackData) > 0 Then
                            If GetVtPlay(Vars.Playlist(0).TrackData) = -20 Then
                                DisposeTrackPlayer(VTPlayer)
                                VTPlayer = CreateTrackPlayer()
                                LoadTrackInfo(VTPlayer, GetVtId(Vars.Playlist(0).TrackData), True, True)
                                ' A voice track that fits within the next entry's intro cue is
                                ' discarded here and nothing is armed.
                                If GetDuration(VTPlayer.TrackData) <= GetCueIntro(Vars.Playlist(0).TrackData) Then
                                    DisposeTrackPlayer(VTPlayer)
                                Else
                                    CreateTrackPlayback(VTPlayer, SoundCard.CardTypes.Audio1, True, True)
                                    ' For example, CueNext 180, duration 12 and next intro 8 give
                                    ' 180 - 0.5 - (12 - 8) = 175.5.
                                    AccumulatedTime = GetCueNext(NowPlayingPlayer.TrackData) - 0.5 - (GetDuration(VTPlayer.TrackData) - GetCueIntro(Vars.Playlist(0).TrackData))
                                    HasLevelData = False
                                    _retryCount = GetSongId(NowPlayingPlayer.TrackData)
                                End If
                            End If
                        End If
                    End If
                End If
            End If
            ProcessPlaybackQueue = True
        Else
            ProcessPlaybackQueue = False
        End If
    End Function

    Private Sub RefreshStatus()
        ' Resets MinLevel, sets the status label from a localized string, then recolors the
        ' labels.
        MinLevel = 0
        SetLabelText(_statusLabel, GetLocalizedString(AppKey, "ADS(TEMPORARY)", "NEWSOV"))
        ApplyLabelColors()
    End Sub

    Private Sub ResetPlayback()
        ' The id is cleared before the forced reload, so ProcessPlaybackQueue takes the playlist
        ' branch rather than re-arming the same voice track.
        SetVtId(NowPlayingPlayer.TrackData, 0)
        DisposeTrackPlayer(VTPlayer)
        _retryCount = 0
        ApplyLabelColors()
        ProcessPlaybackQueue(True)
    End Sub

    Public Function SyncTableRows() As Boolean
        Dim ads As Integer = 0
        ' Remembers the previously selected category id; if the cast or lookup throws, 0 is kept.
        Try
            ads = CType(GetComboBoxSelectedItem(SweeperCategoryComboBox), Utils.TableData).TableID
        Catch ex As Exception
        End Try

        ClearComboBoxItems(GetComboBoxItems(SweeperCategoryComboBox))

        Dim sqlConn As MysqlClass = CreateMysqlClient()

        Dim tableData As DataSet = CreateDataSet()
        Dim loaded As Boolean = False
        Dim strSQLQuery As String = "SELECT * FROM categorysounds ORDER BY catparentid ASC, catparentorder ASC"

        ' The return value of RunMysqlQuery is used as the row count for the loop below.
        Dim result As Integer = RunMysqlQuery(sqlConn, strSQLQuery, tableData)

        If result > 0 Then
            For counter As Integer = 0 To result - 1
                ' Each row becomes a TableData built from its ID and name columns, in the query's
                ' order by parent and parent order.
                AddComboBoxItem(GetComboBoxItems(SweeperCategoryComboBox), CreateTableData(ConvertToInteger(GetRowValue(GetRowAt(GetTableRows(GetTableAt(GetDataSetTables(tableData), 0)), counter), "ID")), ConvertObjectToString(GetRowValue(GetRowAt(GetTableRows(GetTableAt(GetDataSetTables(tableData), 0)), counter), "name"))))
            Next
            loaded = True
        End If

        DisposeComponent(tableData)

        Dim found As Boolean = False
        ' Restores the earlier selection by id; if several items match, the last one stays
        ' selected, and with no match the first item is chosen.
        For tempCounter As Integer = 0 To GetComboBoxItemCount(GetComboBoxItems(SweeperCategoryComboBox)) - 1
            If CType(GetComboBoxItemAt(GetComboBoxItems(SweeperCategoryComboBox), tempCounter), Utils.TableData).TableID = ads Then
                SetComboBoxSelectedIndex(SweeperCategoryComboBox, tempCounter)
                found = True
            End If
        Next

        If Not found Then
            If GetComboBoxItemCount(GetComboBoxItems(SweeperCategoryComboBox)) > 0 Then
                SetComboBoxSelectedIndex(SweeperCategoryComboBox, 0)
            End If
        End If

        ' True only when the query returned rows; the selection is restored either way.
        Return loaded
    End Function

    Private Sub OnCategoryChanged(sender As Object, e As EventArgs)
        ' Reads the selected item without a null check, then hides the combo box and shows the
        ' label in its place.
        Vars.SweepersCategory = CType(GetComboBoxSelectedItem(SweeperCategoryComboBox), Utils.TableData).TableID
        SetLabelText(SweeperCategoryLabel, ConcatText("Sweepers - Category : ", ToUpperText(CType(GetComboBoxSelectedItem(SweeperCategoryComboBox), Utils.TableData).TableName)))
        SetControlVisibility(SweeperCategoryComboBox, False)
        SetControlVisibility(SweeperCategoryLabel, True)
    End Sub

    Private Sub OnPlaybackStopped(sender As Object, e As EventArgs)
        ' Calls ReduceVolumeForSeconds on the now-playing player only while the sweeper is still
        ' playing, then clears every piece of sweeper state.
        If IsTrackPlaying(SweeperPlayer) Then
            ReduceVolumeForSeconds(NowPlayingPlayer, 0.5, False, 0.0F)
        End If
        SetSwId(NowPlayingPlayer.TrackData, 0)
        IsActive = True
        FreeTrackPlayer(SweeperPlayer)
        SetSongId(SweeperPlayer.TrackData, 0)
        MinLevel = 0
        SetLabelText(_statusLabel, GetLocalizedString(AppKey, "ADS(DONT CLEAR)", "NEWSOV"))
        ApplyLabelColors()
    End Sub

    Private Sub OnTrackChanged(sender As Object, e As EventArgs)
        ' Mirrors OnPlaybackStopped for the voice track, then sets HasLevelData True and calls
        ' ProcessPlaybackQueue so the next voice track can be armed.
        If IsTrackPlaying(VTPlayer) Then
            ReduceVolumeForSeconds(NowPlayingPlayer, 0.5, False, 0.0F)
        End If
        SetVtId(NowPlayingPlayer.TrackData, 0)
        HasLevelData = True
        FreeTrackPlayer(VTPlayer)
        SetSongId(VTPlayer.TrackData, 0)
        _retryCount = 0
        SetLabelText(OverlayVTLabel, GetLocalizedString(AppKey, "ADS(PREVIOUS)", "NEWSOV"))
        ProcessPlaybackQueue(False)
    End Sub

    Public Sub DispatchFeature(feature As Features, value As Object)
        If feature = Features.CountdownBar Then
            If IsReady Then
                ' Form updates run on the calling thread before the background work is started.
                CurrentFormat = UpdateVariables(Vars.TypesData(CInt(GetTrackType(NowPlayingPlayer.TrackData))).TypeTitle, NowPlayingPlayer.TrackData)
                If Vars.DebugOn Then
                    TrackListItems = ConcatText("Countdown - Type : ", CurrentFormat)
                End If
            End If
            If GetWindowState(Me) = FormWindowState.Minimized And Vars.ShowInfoWindow Then
                ShowTrayBalloon(TrayNotifyIcon, 3, "Generate", JoinThreeTexts(GetArtist(NowPlayingPlayer.TrackData), " ", GetTitle(NowPlayingPlayer.TrackData)), ToolTipIcon.Info)
            End If
        End If

        ' The database work runs on a background thread, and FeatureState carries the feature and
        ' its value across to it.
        Dim workerThread As Thread = CreateThread(New ParameterizedThreadStart(AddressOf RunPluginWorker))
        SetThreadBackground(workerThread, True)
        SetThreadPriority(workerThread, ThreadPriority.AboveNormal)
        StartThread(workerThread, New FeatureState(feature, value))
    End Sub

    Private Sub RunPluginWorker(stateObject As Object)
        Dim state As FeatureState = CType(stateObject, FeatureState)
        Dim feature As Features = state.Feature

        If feature = Features.CountdownBar Then
            If Not Vars.IsPassiveMode Then
                ' The history write and playlist export are skipped in passive mode, and failures
                ' are only logged.
                If Not SaveSongHistory(NowPlayingPlayer.TrackData) Then
                    WriteLog("countdown", True)
                End If
            End If
        ElseIf feature = Features.EditorMarkers Then
            If Not Vars.IsPassiveMode Then
                If Not ExportPlaylistToFile() Then
                    WriteLog("playlist_clock_progressbar", True)
                End If
            End If
        End If

        For Each tempPlugIn As IPlugin In Plugins
            ' When invoke is required, plugins are notified asynchronously through
            ' BeginInvokeOnForm; otherwise they are called directly.
            If IsInvokeRequired() Then
                BeginInvokeOnForm(New FeatureStateHandler(AddressOf tempPlugIn.StateChanged), New Object() {state.Feature, state.State})
            Else
                NotifyFeatureStateChanged(tempPlugIn, state.Feature, state.State)
            End If
        Next
    End Sub

    Private Function SaveSongHistory(song As SongData) As Boolean
        ' Stays -1 when song is Nothing, so the function returns False without touching the
        ' database.
        Dim result As Integer = -1
        If song IsNot Nothing Then
            Dim sqlConn As MysqlClass = CreateMysqlClient()

            Dim tableQuery As String = ""
            ' Eventtime is set two seconds before NOW(), and all statements are joined into one
            ' string sent in a single call.
            tableQuery = "INSERT INTO history  (eventtime, cartid, carttitle, artist, tracktype, listeners, elapsed, sweeperscat) VALUES ((NOW() - INTERVAL 2 SECOND), '"
            tableQuery = tableQuery & GetSongId(song).ToString & "', "
            tableQuery = tableQuery & "'" & Utils.QueryFix(song.Title.ToString.Trim) & "', "
            tableQuery = tableQuery & "'" & Utils.QueryFix(song.Artist.ToString.Trim) & "', '"
            tableQuery = tableQuery & CInt(song.TrackType) & "', '"
            tableQuery = tableQuery & Vars.ListenersNumber.ToString & "', '"
            tableQuery = tableQuery & Vars.DAYS_2_KEEP_HISTORY & "', "
            tableQuery = tableQuery & Utils.Double2String(Convert.ToDouble(Vars.ReducePriorityBy)).ToString & ");" & Environment.NewLine

            If Vars.ArtistSeparation Then
                If song.TrackType = TrackTypes.Music Then
                    ' Comma-split with empty entries dropped; when the count is not exactly one,
                    ' each entry longer than one character gets a row, so zero entries add none.
                    ' With exactly one entry, song.Artist is used instead.
                    Dim AssociatedArtistsArray As String() = song.AssociatedArtists.Split(New Char() {","c}, StringSplitOptions.RemoveEmptyEntries)

                    If AssociatedArtistsArray.Length <> 1 Then
                        For Each a As String In AssociatedArtistsArray
                            If a.Trim.Length > 1 Then
                                tableQuery = tableQuery & "INSERT INTO associated_artists (eventtime, artist) VALUES ((NOW() - INTERVAL 2 SECOND), '" & Utils.QueryFixRegex(a.Trim) & "');" & Environment.NewLine
                            End If
                        Next
                    Else
                        tableQuery = tableQuery & "INSERT INTO associated_artists (eventtime, artist) VALUES ((NOW() - INTERVAL 2 SECOND), '" & Utils.QueryFixRegex(song.Artist.Trim) & "');" & Environment.NewLine
                    End If
                End If
            End If

            ' Success is any SQLInsert result above -1.
            result = sqlConn.SQLInsert(tableQuery)
            sqlConn = Nothing
            tableQuery = Nothing
        End If
        Return result > -1
    End Function

End Class
