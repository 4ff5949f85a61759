Imports garraVan

Partial Public Class MainForm2
    Inherits Form

    ' Executes remote playlist commands
    Private Sub RunCommand(e As List(Of String))

        If IsInvokeRequired() Then
            InvokeDelegate(New CommandHandler(AddressOf RunCommand), New Object() {e})
        Else
            If e.Count > 0 Then
                Select Case e(0)
                    Case "loadtrack"
                        Try
                            If e.Count >= 2 Then
                                Dim trk As TrackPlayer = CreateTrackPlayer()
                                LoadTrackInfo(trk, CInt(RemoveTokens(e(2))), True, True)
                                If GetSongPath(trk.TrackData) IsNot Nothing Then
                                    Select Case CInt(RemoveTokens(e(1)))
                                        Case 0 ' Insert first
                                            Playlist.Insert(0, trk)
                                            PlaylistChanged = True
                                        Case 1 ' Insert last
                                            Playlist.Add(trk)
                                            PlaylistChanged = True
                                        Case 2 ' Replace all
                                            Playlist.Clear()
                                            Playlist.Add(trk)
                                            PlaylistChanged = True
                                    End Select
                                End If
                                trk = Nothing
                            End If
                        Catch ex As Exception
                            LogMessage("Error loading track: " & ex.Message, True)
                        End Try

                    Case "addtrack"
                        Try
                            If e.Count >= 7 Then
                                Dim trackIds As New List(Of Integer)
                                trackIds = GetTrackFromCategory(CInt(RemoveTokens(e(2))), CInt(RemoveTokens(e(3))), CInt(RemoveTokens(e(4))), CBool(RemoveTokens(e(6))), CInt(RemoveTokens(e(5))))
                                If trackIds.Count > 0 Then
                                    For Each trackId As Integer In trackIds
                                        Dim trk As TrackPlayer = CreateTrackPlayer()
                                        LoadTrackInfo(trk, trackId, True, True)
                                        If GetSongPath(trk.TrackData) IsNot Nothing Then
                                            Select Case CInt(RemoveTokens(e(1)))
                                                Case 0 ' Insert first
                                                    Playlist.Insert(0, trk)
                                                    PlaylistChanged = True
                                                Case 1 ' Insert last
                                                    Playlist.Add(trk)
                                                    PlaylistChanged = True
                                                Case 2 ' Replace all
                                                    Playlist.Clear()
                                                    Playlist.Add(trk)
                                                    PlaylistChanged = True
                                            End Select
                                        End If
                                        trk = Nothing
                                    Next
                                End If
                            End If
                        Catch ex As Exception
                            LogMessage("Error adding tracks: " & ex.Message, True)
                        End Try

                    Case "loadm3u"
                        Try
                            If e.Count >= 2 Then
                                Select Case CInt(RemoveTokens(e(1)))
                                    Case 0 ' Insert first
                                        Playlist.InsertRange(0, LoadPlaylist(CInt(RemoveTokens(e(2))), True))
                                        PlaylistChanged = True
                                    Case 1 ' Insert last
                                        Playlist.AddRange(LoadPlaylist(CInt(RemoveTokens(e(2))), True))
                                        PlaylistChanged = True
                                    Case 2 ' Replace all
                                        Playlist = LoadPlaylist(CInt(RemoveTokens(e(2))), True)
                                End Select
                            End If
                        Catch ex As Exception
                            LogMessage("Error loading playlist: " & ex.Message, True)
                        End Try

                    Case "loadm3uplaylist"
                        Try
                            If e.Count >= 3 Then
                                Select Case CInt(RemoveTokens(e(2)))
                                    Case 0 ' Insert first
                                        Playlist.InsertRange(0, LoadM3UPlaylist(RemoveTokens(e(1)), True))
                                        PlaylistChanged = True
                                    Case 1 ' Insert last
                                        Playlist.AddRange(LoadM3UPlaylist(RemoveTokens(e(1)), True))
                                        PlaylistChanged = True
                                    Case 2 ' Replace all
                                        Playlist = LoadM3UPlaylist(RemoveTokens(e(1)), True)
                                End Select
                            End If
                        Catch ex As Exception
                            LogMessage("Error loading M3U playlist: " & ex.Message, True)
                        End Try

                    Case "loadplaylist"
                        Try
                            If e.Count >= 3 Then
                                Dim filename As String = RemoveTokens(e(1))
                                If IsNullOrEmptyString(filename) = False Then
                                    GetDirectoryName(filename)

                                    Dim datedName As String = Nothing

                                    Try
                                        Dim currentDate As Date = Date.Now
                                        datedName = currentDate.ToString(GetFileNameWithoutExtension(filename))
                                        If datedName IsNot Nothing Then
                                            If Not System.IO.File.Exists(filename) Then
                                                filename = filename.Replace(IO.Path.GetFileNameWithoutExtension(filename), datedName)
                                            End If
                                        End If

                                        Select Case CInt(RemoveTokens(e(2)))
                                            Case 0 ' Insert first
                                                Playlist.InsertRange(0, garraVan.Playlist.LoadM3UPlaylist(filename, True))
                                                PlaylistChanged = True
                                            Case 1 ' Insert last
                                                Playlist.AddRange(garraVan.Playlist.LoadM3UPlaylist(filename, True))
                                                PlaylistChanged = True
                                            Case 2 ' Replace all
                                                Playlist = garraVan.Playlist.LoadM3UPlaylist(filename, True)
                                        End Select
                                    Catch ex As Exception
                                        MsgBox(ex.Message)
                                    End Try
                                Else
                                    Utils.LogMe("Playlist does not exist.", True)
                                End If
                            End If
                        Catch ex As Exception
                            Utils.LogMe("Error loading playlist file: " & ex.Message, True)
                        End Try

                    Case "shuffleplaylist"
                        Try
                            If garraVan.Playlist.ShufflePlaylist(Playlist) Then
                                PlaylistChanged = True
                            End If
                        Catch ex As Exception
                            Utils.LogMe("Error shuffling playlist: " & ex.Message, True)
                        End Try

                    Case "clearplaylist"
                        Try
                            ClearPlaylist = True
                        Catch ex As Exception
                            Utils.LogMe("Error clearing playlist: " & ex.Message, True)
                        End Try

                    Case "searchdb"
                        Try
                            Recording = True
                        Catch ex As Exception
                            Utils.LogMe("Error starting recording: " & ex.Message, True)
                        End Try

                    Case "pauseplaylist"
                        Try
                            Paused = True
                        Catch ex As Exception
                            Utils.LogMe("Error pausing playlist: " & ex.Message, True)
                        End Try

                    Case "unpauseplaylist"
                        Try
                            Paused = False
                        Catch ex As Exception
                            Utils.LogMe("Error resuming playlist: " & ex.Message, True)
                        End Try

                    Case "defaultsearchdb"
                        Try
                            FadeOutAndStop(True, True)
                        Catch ex As Exception
                            Utils.LogMe("Error stopping playback: " & ex.Message, True)
                        End Try

                    Case "startstream"
                        Try
                            StartEncoder(False, True)
                        Catch ex As Exception
                            Utils.LogMe("Error starting stream: " & ex.Message, True)
                        End Try

                    Case "startwebstream"
                        Try
                            StartEncoder(False, False)
                        Catch ex As Exception
                            Utils.LogMe("Error starting web stream: " & ex.Message, True)
                        End Try

                    Case "stopautodj"
                        Try
                            Me(False) = False
                        Catch ex As Exception
                            Utils.LogMe("Error stopping AutoDJ: " & ex.Message, True)
                        End Try

                    Case "startautodj"
                        Try
                            Me(False) = True
                        Catch ex As Exception
                            Utils.LogMe("Error starting AutoDJ: " & ex.Message, True)
                        End Try

                    Case "startplaylist"
                        Try
                            SetAssisted(False, True)
                        Catch ex As Exception
                            Utils.LogMe("Error starting playlist: " & ex.Message, True)
                        End Try

                    Case "stopplaylist"
                        Try
                            SetAssisted(False, False)
                        Catch ex As Exception
                            Utils.LogMe("Error stopping playlist: " & ex.Message, True)
                        End Try

                    Case "loadeventslist"
                        Try
                            If IsNumeric(RemoveTokens(e(1))) Then
                                Dim ossql As New MysqlClass
                                Dim query As String = "UPDATE events SET enabled = 1 WHERE catID = " & CInt(RemoveTokens(e(1))) & ";"
                                ossql.SQLInsert(query)
                                Vars.EventsList = EventQueries.GetEventsForDate(Date.Now, 0, Nothing)
                            End If
                        Catch ex As Exception
                            Utils.LogMe("Error loading events list: " & ex.Message, True)
                        End Try

                    Case "loadschedule"
                        Try
                            If IsNumeric(RemoveTokens(e(1))) Then
                                Dim ossql As New MysqlClass
                                Dim query As String = "UPDATE events SET enabled = 1 WHERE ID = " & CInt(RemoveTokens(e(1).ToString)) & ";"
                                ossql.SQLInsert(query)
                                Vars.EventsList = EventQueries.GetEventsForDate(Date.Now, 0, Nothing)
                            End If
                        Catch ex As Exception
                            Utils.LogMe("Error loading schedule: " & ex.Message, True)
                        End Try

                    Case "setcurrentevent"
                        Try
                            If IsNumeric(RemoveTokens(e(1))) Then
                                RotationNumber = CInt(RemoveTokens(e(1)))
                            End If
                        Catch ex As Exception
                            Utils.LogMe("Error setting rotation: " & ex.Message, True)
                        End Try

                    Case "setcurrentevent2"
                        Try
                            If IsNumeric(RemoveTokens(e(1))) Then
                                SweepersCategory = CInt(RemoveTokens(e(1)))
                            End If
                        Catch ex As Exception
                            Utils.LogMe("Error setting sweepers category: " & ex.Message, True)
                        End Try

                    Case "startnexttrack"
                        Try
                            If Locked Then
                                Locked = False
                            Else
                                Locked = True
                            End If
                        Catch ex As Exception
                            Utils.LogMe("Error changing lock: " & ex.Message, True)
                        End Try

                    Case "endtrack"
                        Try
                            SetInputUnmuted(False, False)
                        Catch ex As Exception
                            Utils.LogMe("Error muting input: " & ex.Message, True)
                        End Try

                    Case "loadcartmachine"
                        Try
                            SetInputUnmuted(False, True)
                        Catch ex As Exception
                            Utils.LogMe("Error unmuting input: " & ex.Message, True)
                        End Try

                    ' IPC RemoteRunApplication
                    Case "runapplication"
                        Try
                            If e.Count = 3 Then
                                Utils.RunApplication(e(1), e(2))
                            Else
                                Utils.RunApplication(e(1), Nothing)
                            End If
                        Catch ex As Exception
                            Utils.LogMe("Error running application: " & ex.Message, True)
                        End Try

                    'IPC RemoteStartBrowser
                    Case "startbrowser"
                        Try
                            Utils.LaunchInternetLink(e(1))
                        Catch ex As Exception
                            Utils.LogMe("Error starting browser: " & ex.Message, True)
                        End Try

                    'IPC RemoteRunSqlCommand
                    Case "runsqlcommand"
                        Try
                            If System.IO.File.Exists(e(1)) Then
                                Dim ossql As New MysqlClass
                                Dim squery As String = IO.File.ReadAllText(e(1))
                                Utils.LogMe("Running SQL command: " & squery, False)
                                ossql.SQLInsert(squery)
                            Else
                                Utils.LogMe("SQL file not found: " & e(1), True)
                            End If
                        Catch ex As Exception
                            Utils.LogMe("Error running SQL command: " & ex.Message, True)
                        End Try

                    'IPC RemotePluginMessage
                    Case "pluginmessage"
                        Try
                            For Each p As IPlugin In Plugins
                                Dim cmdstring As String = ""
                                If e.Count = 4 Then
                                    cmdstring = RemoveTokens(e(3))
                                    cmdstring = cmdstring.Trim
                                End If
                                If p.PluginName = RemoveTokens(e(1)) Then
                                    If String.IsNullOrEmpty(cmdstring) Then
                                        p.RunAction(RemoveTokens(e(2)), Nothing)
                                    ElseIf cmdstring.Contains(";") Then
                                        p.RunAction(RemoveTokens(e(2)), cmdstring.Split(New Char() {";"c}, StringSplitOptions.RemoveEmptyEntries))
                                    Else
                                        p.RunAction(RemoveTokens(e(2)), New String() {cmdstring})
                                    End If
                                    Exit For
                                End If
                            Next
                        Catch ex As Exception
                            Utils.LogMe("Error sending plugin message: " & ex.Message, True)
                        End Try

                    Case Else
                        Utils.LogMe("Unknown command: " & e(0), True)
                End Select
                IsReady = False
            End If
        End If
    End Sub

End Class
