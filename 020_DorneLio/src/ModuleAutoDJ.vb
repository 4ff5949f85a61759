Imports System.IO
Imports garraVan
''' <summary>
''' Picks tracks for the current rotation and queues them. Rotation items run in list order, and all
''' settings come from Vars.
''' </summary>
Public Module ModuleAutoDJ

    ''' <summary>
    ''' Puts the repeat intervals, in minutes, into a custom rotation query. Replace is
    ''' case-sensitive, so a placeholder spelled any other way stays in the text. Example: with a
    ''' track interval of 120, "$TrackRepeatInterval$" becomes "120".
    ''' </summary>
    Friend Function QueryReplaceVariables(ByVal query As String) As String
        'replace autoDJ query variables
        query = query.Replace("$TrackRepeatInterval$", Vars.RepeatTrackInterval.ToString)
        query = query.Replace("$ArtistRepeatInterval$", Vars.RepeatArtistInteval.ToString)
        Return query
    End Function

    ''' <summary>
    ''' Runs every rotation item once. The return value is whatever the last item to touch success
    ''' left there. Regular and request items set it. Event and custom-query items never change it,
    ''' so a rotation ending in those reports the earlier outcome.
    ''' </summary>
    Friend Function ChooseTrack() As Boolean
        Dim success As Boolean = False
        If Vars.RotationID <= 0 Then
            'no Rotation selected, exit function
            Return success
        End If
        Dim i As Integer = 0
        Dim strSQL As String = Nothing
        Dim myDB As New MysqlClass()
        Dim myDs As New DataSet()
        Dim trackSQL As String = Nothing
        Dim qExec As Integer = Nothing
        'If-Then 2: check if the rotation queue contains valid file categories
        If Vars.RotationItems.Count <= 0 Then
            Return False
        End If
        'loop through all rotation items and execute them sequencially
        For i = 0 To (Vars.RotationItems.Count - 1)
            'If-Then 3: check if item have file category, genre, or include a valid category
            '3Should ignore this and do other events like playing voice tracks or events set in rotation
            If Vars.RotationItems(i).CategoryID <= 0 Then
                'skip add-to-queue process and execute what we need to do with special needs
                GoTo SpecialSituation
            End If
            'build search query for the database
            strSQL = Nothing
            If Vars.RotationItems(i).SubcategoryID > 0 Then
                'search for a specific subcategory
                Vars.CurentSubcategory = Vars.RotationItems(i).SubcategoryID
                strSQL = "AND `id_subcat`=" & Vars.RotationItems(i).SubcategoryID & " " & Environment.NewLine
            End If
            If Vars.RotationItems(i).GenreID > 0 Then
                'search for  a specific genre
                strSQL &= "AND `id_genre`=" & Vars.RotationItems(i).GenreID & " " & Environment.NewLine
            End If
            'Add date validation to query
            strSQL &= "AND ((`start_date` <= Now()) AND (`end_date` >= NOW() OR `end_date` = '2002-01-01 00:00:01')) " & Environment.NewLine
            ' Relies on the LEFT JOIN built below: a track whose ID and artist match nothing
            ' queued gets NULL queuelist columns and stays eligible.
            If Vars.RotationItems(i).RepeatRules = True Then
                'selected tracks that check for repeat rules
                strSQL &= "AND (`queuelist`.`songID` IS NULL OR `queuelist`.`artist` IS NULL) " & Environment.NewLine
                ' Both checks are strict. Example: with a track interval of 60, a track played 60
                ' minutes ago is still excluded, while one played 61 minutes ago passes.
                strSQL &= "AND (TIMESTAMPDIFF(MINUTE, `date_played`, NOW())>" & Vars.RepeatTrackInterval & " "
                strSQL &= "AND TIMESTAMPDIFF(MINUTE, `artist_played`, NOW())>" & Vars.RepeatArtistInteval & ") " & Environment.NewLine
                If Vars.ArtistSeparation = True Then
                    ' This window is a fixed 10 minutes and does not follow the configured artist
                    ' interval.
                    strSQL &= "AND TIMESTAMPDIFF(MINUTE, `tartist_played`, NOW())>" & 10 & " " & Environment.NewLine
                End If
            End If
            'build query selection type
            Dim sType As Integer = Vars.RotationItems(i).SelectionType
            ' With repeat rules, the play-age orders use date_played. Without them they use
            ' tdate_played, which this function stamps itself further down. RAND() only breaks
            ' ties among equal sort values.
            Select Case sType
                Case 0
                    'sort by oldest played
                    If Vars.RotationItems(i).RepeatRules = True Then
                        strSQL &= "ORDER BY `date_played` ASC, RAND()"
                    Else
                        strSQL &= "ORDER BY `tdate_played` ASC, RAND()"
                    End If
                Case 1
                    'sort by recently played
                    If Vars.RotationItems(i).RepeatRules = True Then
                        strSQL &= "ORDER BY `date_played` DESC, RAND()"
                    Else
                        strSQL &= "ORDER BY `tdate_played` DESC, RAND()"
                    End If
                Case 2
                    'sort by less played 
                    strSQL &= "ORDER BY `count_played` ASC, RAND()"
                Case 3
                    'sort by most played
                    strSQL &= "ORDER BY `count_played` DESC, RAND()"
                Case 4
                    'sort by weight
                    strSQL &= "ORDER BY `weight` DESC, RAND()"
                Case 5
                    'random order
                    strSQL &= "ORDER BY RAND()"
                Case Else
                    'random
                    strSQL &= "ORDER BY RAND()"
            End Select
            'complete query
            strSQL &= " LIMIT 1;"
            '=====================
            If Vars.RotationItems(i).RepeatRules = True Then
                ' The artist column is selected only in this branch, and the separation update
                ' below reads it only when repeat rules are on, so the two must stay in step.
                trackSQL = "SELECT `songs`.`ID`, `songs`.`artist` FROM `songs` " & Environment.NewLine
                trackSQL &= "LEFT JOIN `queuelist` ON (`songs`.`ID` = `queuelist`.`songID` OR `songs`.`artist` = `queuelist`.`artist`) " & Environment.NewLine
                trackSQL &= "WHERE `songs`.`enabled`=1 " & strSQL
            Else
                trackSQL = "SELECT `ID` FROM `songs` " & Environment.NewLine
                trackSQL &= "WHERE `songs`.`enabled`=1 " & strSQL
            End If
            'write query to file for debugging
            If Vars.DebugOn Then
                Try
                    ' False overwrites the file, so it holds only the latest query. Any write
                    ' error is swallowed, so debugging never stops the selection.
                    Using sw As New StreamWriter("C:\DorneLio Debug - Rotation Query.txt", False)
                        sw.Write(trackSQL & Environment.NewLine & Environment.NewLine)
                    End Using
                Catch ex As Exception
                End Try
            End If
            'Execute autodj track choosing query
            qExec = myDB.MysqlQuery(trackSQL, myDs)
            'If-Then 4:Check if a track was selected and execute if track was found
            If qExec > 0 Then
                '4Find which track type from rotation to set
                Dim Sweeper As Integer = Vars.RotationItems(i).Sweeper
                ' Sweeper picks the sweeper ID and play value passed on. 0 passes -1, which makes
                ' AddToPlaylist skip sweepers. 1 to 3 pass 0 with -10, -20 or -30. Any other value
                ' queues nothing, while the steps below still run.
                Select Case Sweeper
                    Case 0
                        ' Position 9999 is past the end of any ordinary queue, so AddToPlaylist
                        ' appends the track.
                        If Not ClassPlaylist.AddToPlaylist(CInt(myDs.Tables(0).Rows(0).Item("ID").ToString), -1, 9999, False) Then
                            'error during adding to playlist, skip iteration and jump to another
                            Utils.LogMe("#AUTODJ-ERROR01: Track cannot be added to playlist!", True)
                            MainForm.AddDebugLine = "#AUTODJ-ERROR01: Track cannot be added to playlist!"
                        End If
                    Case 1
                        If Not ClassPlaylist.AddToPlaylist(CInt(myDs.Tables(0).Rows(0).Item("ID")), 0, 9999, False, -10) Then
                            'error during adding to playlist, skip iteration and jump to another
                            Utils.LogMe("#AUTODJ-ERROR02: Track cannot be added to playlist!", True)
                            MainForm.AddDebugLine = "#AUTODJ-ERROR02: Track cannot be added to playlist!"
                        End If
                    Case 2
                        If Not ClassPlaylist.AddToPlaylist(CInt(myDs.Tables(0).Rows(0).Item("ID").ToString), 0, 9999, False, -20) Then
                            'error during adding to playlist, skip iteration and jump to another
                            Utils.LogMe("#AUTODJ-ERROR03: Track cannot be added to playlist!", True)
                            MainForm.AddDebugLine = "#AUTODJ-ERROR03: Track cannot be added to playlist!"
                        End If
                    Case 3
                        'If-Then 5: Add Queue Sweeper if it is set for this track type
                        If Not ClassPlaylist.AddToPlaylist(CInt(myDs.Tables(0).Rows(0).Item("ID").ToString), 0, 9999, False, -30) Then
                            'error during adding to playlist, skip iteration and jump to another
                            Utils.LogMe("#AUTODJ-ERROR04: Track cannot be added to playlist!", True)
                            MainForm.AddDebugLine = "#AUTODJ-ERROR04: Track cannot be added to playlist!"
                        End If
                End Select
                '==end
                success = True
                'update played tracks
                Dim queryExecute As Integer = 0
                Dim tRepeat As Integer = 0
                Dim updateExec As Integer = 0
                ' A failed add above is only logged, so the history below is stamped even for a
                ' track that was not queued. Without repeat rules only tdate_played is stamped,
                ' matching the order used above. With repeat rules only artist separation is
                ' stamped here, and only when it is enabled.
                If Vars.RotationItems(i).RepeatRules = False Then
                    'update track separation
                    If IsNumeric(myDs.Tables(0).Rows(0).Item("ID").ToString) Then
                        tRepeat = CInt(myDs.Tables(0).Rows(0).Item("ID").ToString)
                        If tRepeat > 0 Then
                            'execute track separation update query
                            Dim utQuery As String = "UPDATE `songs` SET `tdate_played`=NOW() WHERE `ID`=" & myDs.Tables(0).Rows(0).Item("ID").ToString & ";"
                            updateExec = myDB.SQLInsert(utQuery)
                        End If
                    End If
                ElseIf Vars.ArtistSeparation = True Then
                    'update artist separation
                    If IsNumeric(myDs.Tables(0).Rows(0).Item("ID").ToString) Then
                        queryExecute = CInt(myDs.Tables(0).Rows(0).Item("ID").ToString)
                        If queryExecute > 0 Then
                            'remove artists
                            Dim upCls As New UpdateTracks
                            ' Each returned name gets its own update. LIKE with wildcards on both
                            ' sides also stamps any artist whose name contains the given one.
                            Dim uArtists() As String = upCls.UpdatePlayedTracks(myDs.Tables(0).Rows(0).Item("artist").ToString)
                            If uArtists.Length = 1 Then
                                'one artist update
                                trackSQL &= "UPDATE `songs` SET `tartist_played`=NOW() WHERE `artist` LIKE '%" & Utils.QueryFix(uArtists(0)) & "%';"
                            Else
                                'multiple artist update
                                For Each artist As String In uArtists
                                    trackSQL &= "UPDATE `songs` SET `tartist_played`=NOW() WHERE `artist` LIKE '%" & Utils.QueryFix(artist.Trim) & "%';" & Environment.NewLine
                                Next
                            End If
                            updateExec = myDB.SQLInsert(trackSQL)
                            If updateExec > 0 Then
                                'nothing to do because no affected rows will be returned
                                upCls = Nothing
                            Else
                                'nothing to do
                                upCls = Nothing
                            End If
                        End If

                    End If
                End If
                'end of track update query
            Else
                'rotation entry failed, no tracks where selected...probably an error...log this
                success = False
                ' A failed regular item sets success to False even if earlier items succeeded.
                Utils.LogMe("Subcategory ID: " & Vars.CurentSubcategory & " cannot provide enough tracks to complete the rotation! (too large value for artist/track separation?) Rotation item was skipped!.", True)
                MainForm.AddDebugLine = "Subcategory ID: " & Vars.CurentSubcategory & " skipped!"
            End If
            '4end
            myDs.Clear()
            ' Without this, regular items would fall into the special-item block, which is reached
            ' only through GoTo.
            Continue For
            'check for special cases like requests or instant playouts like events or voice tracks
SpecialSituation:
            ' Negative category IDs mark special items: -100 requests, -10 events, -50 custom
            ' queries. Other values without a category match no case and add nothing.
            Select Case Vars.RotationItems(i).CategoryID
                Case -100
                    'add requests to queue
                    trackSQL = "SELECT `requests`.`songID` FROM `requests` LEFT JOIN `queuelist` ON (`requests`.`songID` = `queuelist`.`songID`) WHERE (`queuelist`.`songID` IS NULL) AND `played` = 0 ORDER BY `requested` ASC LIMIT 1;"
                    Dim qReq As Integer = myDB.MysqlQuery(trackSQL, myDs)
                    If qReq > 0 Then
                        success = True
                        Dim Sweeper As Integer = Vars.RotationItems(i).Sweeper
                        Select Case Sweeper
                            Case 0
                                ' The final True marks the track as a request, overriding its
                                ' stored type.
                                If Not ClassPlaylist.AddToPlaylist(CInt(myDs.Tables(0).Rows(0).Item("songID").ToString), -1, 9999, False, -100, True) Then
                                    'error during adding to playlist, skip iteration and jump to another
                                    Utils.LogMe("#AUTODJ-ERROR05: Track cannot be added to playlist!", True)
                                    MainForm.AddDebugLine = "#AUTODJ-ERROR05: Track cannot be added to playlist!"
                                End If
                                Exit Select
                            Case 1
                                If Not ClassPlaylist.AddToPlaylist(CInt(myDs.Tables(0).Rows(0).Item("songID")), 0, 9999, False, -10, True) Then
                                    'error during adding to playlist, skip iteration and jump to another
                                    Utils.LogMe("#AUTODJ-ERROR06: Track cannot be added to playlist!", True)
                                    MainForm.AddDebugLine = "#AUTODJ-ERROR06: Track cannot be added to playlist!"
                                End If
                                Exit Select
                            Case 2
                                If Not ClassPlaylist.AddToPlaylist(CInt(myDs.Tables(0).Rows(0).Item("songID").ToString), 0, 9999, False, -20, True) Then
                                    'error during adding to playlist, skip iteration and jump to another
                                    Utils.LogMe("#AUTODJ-ERROR07: Track cannot be added to playlist!", True)
                                    MainForm.AddDebugLine = "#AUTODJ-ERROR07: Track cannot be added to playlist!"
                                End If
                                Exit Select
                            Case 3
                                'If-Then 5: Add Queue Sweeper if it is set for this track type
                                If Not ClassPlaylist.AddToPlaylist(CInt(myDs.Tables(0).Rows(0).Item("songID").ToString), 0, 9999, False, -30, True) Then
                                    'error during adding to playlist, skip iteration and jump to another
                                    Utils.LogMe("#AUTODJ-ERROR08: Track cannot be added to playlist!", True)
                                    MainForm.AddDebugLine = "#AUTODJ-ERROR08: Track cannot be added to playlist!"
                                End If
                                Exit Select
                        End Select
                    Else
                        'no requests found, skip this..
                        success = False
                    End If
                Case -10
                    'add instant playout, like events or voice tracks
                    Dim mTrack As New TrackPlayer()
                    ' The item's SubcategoryID serves here as the event ID.
                    mTrack = Events.Event2Playlist(Vars.RotationItems(i).SubcategoryID)
                    ' An event that yields no path is skipped without logging.
                    If Not mTrack.TrackData.Path Is Nothing Then
                        MainForm.Add2Playlist(mTrack, 999999)
                    End If
                Case -50
                    'add a custom query as rotation file
                    If Not String.IsNullOrEmpty(Vars.RotationItems(i).RotationData) Then
                        'replace autoDJ query variables
                        Dim newQuery As String = ModuleAutoDJ.QueryReplaceVariables(Vars.RotationItems(i).RotationData)
                        ' Every returned row is queued, not just the first. The item's Sweeper
                        ' setting is ignored: all rows go in with sweeper 0 and -20.
                        qExec = myDB.MysqlQuery(newQuery, myDs)   'init ds with custom query (must return ID only)
                        Dim p As Integer = 0
                        If qExec > 0 Then
                            ' Takes the returned count as the number of rows in the first table.
                            ' Rows whose first column isn't numeric are skipped.
                            For p = 0 To qExec - 1
                                If IsNumeric(myDs.Tables(0).Rows(p).Item(0).ToString) Then
                                    If Not ClassPlaylist.AddToPlaylist(CInt(myDs.Tables(0).Rows(p).Item(0).ToString), 0, 9999, False, -20) Then
                                        'error during adding to playlist, skip iteration and jump to another
                                        Utils.LogMe("#AUTODJ-ERROR09: Track cannot be added to playlist!", True)
                                        MainForm.AddDebugLine = "#AUTODJ-ERROR09: Track cannot be added to playlist!"
                                    End If
                                End If
                            Next
                        Else
                            'no results are returned by query, so log this like an error
                            Utils.LogMe("#AUTODJ-ERROR10: Your rotation query cannot generate enough tracks. Please reconsider lowering the track/artist repeat value if used in your query, or import more tracks.", True)
                            MainForm.AddDebugLine = "#AUTODJ-ERROR010: Your rotation query cannot generate enough tracks. Please reconsider lowering the track/artist repeat value if used in your query, or import more tracks."
                        End If
                    End If
            End Select
            ' Cleared so the next item's query starts from an empty DataSet.
            myDs.Clear()
        Next
        myDs.Dispose()
        myDB = Nothing
        trackSQL = Nothing
        qExec = Nothing
        'return success value to caller
        Return success
    End Function
End Module
