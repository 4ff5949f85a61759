' Moves playlists of TrackPlayer entries between memory, the database tables playlists and
' playlists_list, and M3U files, and builds new lists by shuffling or from a rotation. Database
' rows and #RDJDATA lines carry the same per-entry data: a track ID, cue and fade times, and
' swID/swPlay and vtID/vtPlay. A -100 in the sID column, or a two-part #RDJDATA line, marks an
' event entry that Events.Event2Playlist expands. The database and #RDJDATA loaders rebuild each
' track through Tracks.LoadTrackInfo or TrackPlayer.LoadInfo and then apply the stored values on
' top. Both savers write entries in list order, and SavePlayList stores that order in ord so
' LoadPlaylist reads it back the same way.
Imports System.IO
Imports System.Text

Public Class Playlist
    ''' <summary>
    ''' Reads the rows of playlist playlistID and turns each into a TrackPlayer. OnlyEnabled goes to
    ''' LoadTrackInfo for the main track only, and no rows gives an empty list.
    ''' </summary>
    Public Shared Function LoadPlaylist(ByVal playlistID As Integer, Optional ByVal OnlyEnabled As Boolean = True) As List(Of TrackPlayer)
        Dim playlist As New List(Of TrackPlayer)
        Dim Con As New MysqlClass
        Dim ds As New DataSet
        Dim foundRows As Integer
        Dim query As String = Nothing
        ' Rows come back in the order SavePlayList wrote them, ord 0, 1, 2 and so on.
        query = "SELECT `sID`, `cstart`, `cnext`, `cend`, `fin`, `fout`, `swID`, `swplay`, `vtID`, `vtplay`, `swfirst` FROM `playlists_list` WHERE `pID`=" & playlistID & " ORDER BY `ord` ASC;"

        foundRows = Con.MysqlQuery(query, ds)
        If foundRows > 0 Then
            For i = 0 To foundRows - 1
                Dim TempPlayer As New TrackPlayer
                ' Path starts as Nothing so that, at the check before adding, an entry whose
                ' loading never set a path is left out of the result.
                TempPlayer.TrackData.Path = Nothing

                ' -100 in sID marks an event row. SavePlayList stores the event's own ID in swID
                ' for such rows, which is why swID is passed here.
                If CInt(ds.Tables(0).Rows(i).Item("sID").ToString) = -100 Then
                    TempPlayer = Events.Event2Playlist(CInt(ds.Tables(0).Rows(i).Item("swID").ToString))
                Else
                    TempPlayer.TrackData = Tracks.LoadTrackInfo(CInt(ds.Tables(0).Rows(i).Item("sID").ToString), OnlyEnabled, True)
                    ' Entries with ID 0 or below, and VDF and Podcast tracks, keep the loaded data
                    ' as it is: none of the stored cue, fade, swID or vtID columns are applied to
                    ' them.
                    If TempPlayer.TrackData.ID > 0 AndAlso Not TempPlayer.TrackData.TrackType = Tracks.TrackTypes.VDF And Not TempPlayer.TrackData.TrackType = Tracks.TrackTypes.Podcast Then
                        Dim cs, ce, cn, fi, fo As Double
                        ' Commas become dots before parsing, so a value stored as "1,5" reads as
                        ' 1.5.
                        cs = String2Double(ds.Tables(0).Rows(i).Item("cstart").ToString.Replace(",", "."))
                        cn = String2Double(ds.Tables(0).Rows(i).Item("cnext").ToString.Replace(",", "."))
                        ce = String2Double(ds.Tables(0).Rows(i).Item("cend").ToString.Replace(",", "."))
                        fi = String2Double(ds.Tables(0).Rows(i).Item("fin").ToString.Replace(",", "."))
                        fo = String2Double(ds.Tables(0).Rows(i).Item("fout").ToString.Replace(",", "."))
                        ' A stored value replaces the track's own only when in range. cstart and
                        ' the fades accept 0, but cnext and cend must be above 0, so a saved 0
                        ' there keeps the track's cueNext or cueEnd.
                        If cs >= 0 Then TempPlayer.TrackData.cueStart = cs
                        If cn > 0 Then TempPlayer.TrackData.cueNext = cn
                        If ce > 0 Then TempPlayer.TrackData.cueEnd = ce
                        If fi >= 0 Then TempPlayer.TrackData.FadeIn = fi
                        If fo >= 0 Then TempPlayer.TrackData.FadeOut = fo
                        ' Duration is the cued span, taken after the overrides: cueStart 2.5 and
                        ' cueEnd 182.5 give 180 seconds.
                        TempPlayer.TrackData.Duration = TempPlayer.TrackData.cueEnd - TempPlayer.TrackData.cueStart
                        cs = Nothing
                        cn = Nothing
                        ce = Nothing
                        fi = Nothing
                        fo = Nothing
                        TempPlayer.TrackData.swID = CInt(ds.Tables(0).Rows(i).Item("swID").ToString)
                        TempPlayer.TrackData.swPlay = CLng(String2Double(ds.Tables(0).Rows(i).Item("swplay").ToString))
                        ' swName and vtName come from LoadTrackInfo called with OnlyEnabled False,
                        ' whatever the caller passed.
                        TempPlayer.TrackData.swName = Tracks.LoadTrackInfo(TempPlayer.TrackData.swID, False, True).ToString
                        TempPlayer.TrackData.vtID = CInt(ds.Tables(0).Rows(i).Item("vtID").ToString)
                        TempPlayer.TrackData.vtPlay = CLng(String2Double(ds.Tables(0).Rows(i).Item("vtplay").ToString))
                        TempPlayer.TrackData.vtName = Tracks.LoadTrackInfo(TempPlayer.TrackData.vtID, False, True).ToString
                        ' swFirst is read with CBool from the column's text, the form SavePlayList
                        ' writes it in.
                        TempPlayer.TrackData.swFirst = CBool(ds.Tables(0).Rows(i).Item("swfirst").ToString)
                    End If
                End If

                ' Event entries from Event2Playlist pass through the same Path check as tracks.
                If Not TempPlayer.TrackData.Path Is Nothing Then playlist.Add(TempPlayer)

                TempPlayer = Nothing
            Next
        End If
        Return playlist
    End Function

    ''' <summary>
    ''' Creates the playlist named PlaylistName if needed, replaces all its rows with xPlaylist, and
    ''' returns its ID. If the ID cannot be read back it returns 0 and writes no rows.
    ''' </summary>
    Public Shared Function SavePlayList(ByVal xPlaylist As List(Of TrackPlayer), ByVal PlaylistName As String) As Integer
        Dim Con As New MysqlClass
        Dim query As String = Nothing
        Dim foundRows As Integer
        Dim playlistID As Integer = 0

        ' INSERT IGNORE turns a rejected insert, such as a duplicate, into no error, and the
        ' SELECT that follows finds the ID by name either way.
        query = "INSERT IGNORE INTO `playlists` SET `name`='" & QueryFix(PlaylistName) & "';"
        Con.SQLInsert(query)

        Dim ds As New DataSet
        query = "SELECT `ID` FROM `playlists` WHERE `name`='" & QueryFix(PlaylistName) & "' LIMIT 1;"
        foundRows = Con.MysqlQuery(query, ds)
        If foundRows > 0 Then
            playlistID = CInt(ds.Tables(0).Rows(0).Item("ID").ToString)

            ' Old rows are deleted before new ones go in, so saving under an existing name
            ' replaces that list rather than adding to it.
            query = "DELETE FROM `playlists_list` WHERE `pID`=" & playlistID
            Con.SQLInsert(query)
        End If
        ds.Dispose()

        query = Nothing
        foundRows = 0

        If playlistID > 0 Then
            For i As Integer = 0 To xPlaylist.Count - 1
                query = "INSERT INTO `playlists_list` SET "
                ' An event entry is saved with sID -100 and its own ID in swID, the layout
                ' LoadPlaylist checks for. Its cue and fade columns are 0 and both play columns
                ' are -100.
                If xPlaylist(i).TrackData.TrackType = Tracks.TrackTypes.PlaylistEvent Then
                    query &= "`pID`=" & playlistID & ", "
                    query &= "`sID`=-100, "
                    query &= "`cstart`=0, "
                    query &= "`cnext`=0, "
                    query &= "`cend`=0, "
                    query &= "`fin`=0, "
                    query &= "`fout`=0, "

                    query &= "`swID`=" & xPlaylist(i).TrackData.ID & ", "
                    query &= "`swplay`=-100, "

                    query &= "`vtID`=0, "
                    query &= "`vtplay`=-100, "

                    ' The Boolean is concatenated as its text form inside quotes.
                    query &= "`swfirst`='" & xPlaylist(i).TrackData.swFirst & "', "
                    ' ord is the list index, so the third entry gets ord 2 and reloading keeps the
                    ' order.
                    query &= "`ord`=" & i & ";"
                Else
                    query &= "`pID`=" & playlistID & ", "
                    query &= "`sID`=" & xPlaylist(i).TrackData.ID & ", "
                    query &= "`cstart`=" & Double2String(xPlaylist(i).TrackData.cueStart) & ", "
                    query &= "`cnext`=" & Double2String(xPlaylist(i).TrackData.cueNext) & ", "
                    query &= "`cend`=" & Double2String(xPlaylist(i).TrackData.cueEnd) & ", "
                    query &= "`fin`=" & Double2String(xPlaylist(i).TrackData.FadeIn) & ", "
                    query &= "`fout`=" & Double2String(xPlaylist(i).TrackData.FadeOut) & ", "

                    ' swID is written only when above 0; otherwise the row gets swID 0 and swplay
                    ' -100.
                    If xPlaylist(i).TrackData.swID > 0 Then
                        query &= "`swID`=" & xPlaylist(i).TrackData.swID & ", "
                        query &= "`swplay`=" & Double2String(xPlaylist(i).TrackData.swPlay) & ", "
                    Else
                        query &= "`swID`=0, "
                        query &= "`swplay`=-100, "
                    End If

                    ' vtID is written whenever it is not 0, so a negative vtID is kept. Only 0
                    ' gives the vtID 0 and vtplay -100 pair.
                    If Not xPlaylist(i).TrackData.vtID = 0 Then
                        query &= "`vtID`=" & xPlaylist(i).TrackData.vtID & ", "
                        query &= "`vtplay`=" & Double2String(xPlaylist(i).TrackData.vtPlay) & ", "
                    Else
                        query &= "`vtID`=0, "
                        query &= "`vtplay`=-100, "
                    End If

                    query &= "`swfirst`='" & xPlaylist(i).TrackData.swFirst & "', "
                    query &= "`ord`=" & i & ";"
                End If
                ' Each entry is its own INSERT through SQLInsert.
                Con.SQLInsert(query)
            Next
        End If
        Return playlistID
    End Function

    ''' <summary>
    ''' Reads the M3U file at playlistPath, and a missing file gives an empty list. If any line
    ''' starts with #RDJDATA:, only those lines are used and every other line, paths included, is
    ''' ignored. Otherwise the non-comment lines are read as file paths.
    ''' </summary>
    Public Shared Function LoadM3UPlaylist(ByVal playlistPath As String, Optional ByVal OnlyEnabled As Boolean = True) As List(Of TrackPlayer)
        Dim playlist As New List(Of TrackPlayer)

        If File.Exists(playlistPath) Then
            Dim m3uContent() As String = File.ReadAllLines(playlistPath)
            Dim RdjPlaylist As Boolean = False
            For Each line As String In m3uContent
                If line.StartsWith("#RDJDATA:") Then
                    RdjPlaylist = True
                    ' Splitting on ':' with empty parts dropped gives 2 parts for an event line
                    ' such as #RDJDATA:42. A track line from SaveM3UPlaylist gives 12, because its
                    ' trailing ':' leaves no empty part: tag, track ID, six cue and fade values,
                    ' then swID, swPlay, vtID and vtPlay. Any other count is skipped.
                    Dim RdjSplit() As String = line.Split({":"c}, StringSplitOptions.RemoveEmptyEntries)
                    If RdjSplit.Length = 2 AndAlso IsNumeric(RdjSplit(1)) Then
                        Dim IsEvent As New TrackPlayer
                        ' An event entry is added as Event2Playlist returns it, with no ID or Path
                        ' check.
                        IsEvent = Events.Event2Playlist(CInt(RdjSplit(1)))
                        playlist.Add(IsEvent)
                    End If
                    If RdjSplit.Length = 12 Then
                        Dim TempPlayer As New TrackPlayer
                        TempPlayer.LoadInfo(CInt(RdjSplit(1)), OnlyEnabled, True)

                        ' Tracks that fail to load (ID 0 or below) are dropped. VDF and Podcast
                        ' tracks keep their own cue and fade values but still take the swID,
                        ' swPlay, vtID and vtPlay fields from the line.
                        If TempPlayer.TrackData.ID > 0 Then
                            If Not TempPlayer.TrackData.TrackType = Tracks.TrackTypes.VDF And Not TempPlayer.TrackData.TrackType = Tracks.TrackTypes.Podcast Then
                                TempPlayer.TrackData.cueStart = String2Double(RdjSplit(2).Replace(",", "."))
                                TempPlayer.TrackData.cueIntro = String2Double(RdjSplit(3).Replace(",", "."))
                                TempPlayer.TrackData.cueNext = String2Double(RdjSplit(4).Replace(",", "."))
                                TempPlayer.TrackData.cueEnd = String2Double(RdjSplit(5).Replace(",", "."))
                                TempPlayer.TrackData.FadeIn = String2Double(RdjSplit(6).Replace(",", "."))
                                TempPlayer.TrackData.FadeOut = String2Double(RdjSplit(7).Replace(",", "."))
                                TempPlayer.TrackData.Duration = TempPlayer.TrackData.cueEnd - TempPlayer.TrackData.cueStart
                            End If
                            ' The -100 that SaveM3UPlaylist writes when there is no swID or vtID
                            ' converts like any other number here.
                            TempPlayer.TrackData.swID = CInt(RdjSplit(8))
                            TempPlayer.TrackData.swPlay = CLng(RdjSplit(9))
                            TempPlayer.TrackData.vtID = CInt(RdjSplit(10))
                            TempPlayer.TrackData.vtPlay = CLng(RdjSplit(11))
                            TempPlayer.TrackData.swName = garraVan.Tracks.LoadTrackInfo(TempPlayer.TrackData.swID, False, True).ToString
                            TempPlayer.TrackData.vtName = garraVan.Tracks.LoadTrackInfo(TempPlayer.TrackData.vtID, False, True).ToString
                            playlist.Add(TempPlayer)
                        End If
                    End If
                End If
            Next
            ' Reached only when no #RDJDATA line was seen. Paths are collected first and checked
            ' for existence afterwards.
            If RdjPlaylist = False Then
                Dim freetracks As New ArrayList
                For Each line As String In m3uContent
                    Try
                        ' #EXTM3U, #EXTINF and every other '#' line are skipped in this mode.
                        If line.StartsWith("#") Then Continue For
                        ' A drive colon, a ":/" or a rooted path marks an absolute path. Anything
                        ' else is resolved against the playlist's folder.
                        If line.Contains(":\") Or line.Contains(":/") Or IO.Path.IsPathRooted(line) Then
                            freetracks.Add(line)
                        Else
                            ' For a playlist in a drive root, the parent's FullName already ends
                            ' in a separator, so plain concatenation gives C:\ plus song.mp3 =
                            ' C:\song.mp3. Deeper folders use Path.Combine, so C:\Music with
                            ' song.mp3 gives C:\Music\song.mp3.
                            If Directory.GetDirectoryRoot(playlistPath) = Directory.GetParent(playlistPath).FullName Then
                                freetracks.Add(Directory.GetParent(playlistPath).FullName & line)
                            Else
                                freetracks.Add(IO.Path.Combine(Directory.GetParent(playlistPath).FullName, line))
                            End If
                        End If
                    Catch ex As Exception
                        ' An error on one line is shown and the loop goes on with the next line.
                        MsgBox("ERROR P001: " & ex.Message, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "Error")
                    End Try
                Next
                If freetracks.Count > 0 Then
                    For Each freetrack As String In freetracks
                        ' Missing files and extensions not found in PlayFormats are skipped
                        ' without a message. The extension gets a '*' prefix before it is looked
                        ' up in PlayFormats.
                        If IO.File.Exists(freetrack) Then
                            If PlayFormats.Contains("*" & FileNameExtension(freetrack)) Then
                                ' A file already in the library is loaded by its ID with
                                ' OnlyEnabled False, whatever the caller passed. It is kept only
                                ' if its ID comes back non-zero.
                                Dim foundID As Integer = Tracks.GetIDFromPath(freetrack)
                                Dim newplayer As New TrackPlayer
                                If foundID > 0 Then
                                    newplayer.LoadInfo(foundID, False, True)
                                    If Not newplayer.TrackData.ID = 0 Then
                                        playlist.Add(newplayer)
                                    End If
                                Else
                                    ' An unknown file is read from disk as an enabled Music track
                                    ' and imported into the library. It is then looked up by path
                                    ' and reloaded under its new library ID.
                                    Try
                                        newplayer.TrackData.Path = freetrack
                                        newplayer.TrackData.TrackType = Tracks.TrackTypes.Music
                                        newplayer.TrackData.IDSubcat = 0
                                        newplayer.TrackData.IDGenre = 0
                                        newplayer.TrackData.Enabled = True
                                        If newplayer.LoadInfo(newplayer.TrackData.Path, newplayer.TrackData.TrackType, True) Then
                                            ' With PlayerID 0 the file is skipped without import
                                            ' or message.
                                            If newplayer.TrackData.PlayerID = 0 Then Continue For
                                            newplayer.TrackData.Enabled = True
                                            If Tracks.ImportTrack(newplayer.TrackData) Then
                                                Dim Con As New MysqlClass
                                                Dim ds As New DataSet
                                                Dim query As String
                                                Dim foundRows As Integer
                                                query = "SELECT `ID` FROM `songs` WHERE `path` = '" & QueryFix(freetrack) & "' LIMIT 1;"
                                                foundRows = Con.MysqlQuery(query, ds)

                                                If foundRows > 0 Then
                                                    newplayer.LoadInfo(CInt(ds.Tables(0).Rows(0)("ID").ToString), False, True)
                                                    playlist.Add(newplayer)
                                                End If
                                                Con = Nothing
                                                ds.Dispose()
                                                query = Nothing
                                                foundRows = 0
                                            Else
                                                MsgBox("ERROR P002: Cannot import track: " & freetrack, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "Error")
                                            End If
                                            ' The player is disposed unless it is the last entry
                                            ' added, which happens only when the reload by ID
                                            ' above succeeded.
                                            If playlist.Count = 0 OrElse playlist(playlist.Count - 1) IsNot newplayer Then newplayer.Dispose()
                                            newplayer = Nothing
                                            Continue For
                                        Else
                                            MsgBox("ERROR P003: Cannot read track: " & freetrack, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "Error")
                                        End If
                                    Catch ex As Exception
                                        MsgBox("ERROR P004: " & ex.Message, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "Error")
                                    End Try
                                End If
                            End If
                        End If
                    Next
                End If
            End If
        End If

        Return playlist
    End Function

    ''' <summary>
    ''' Writes rdjPlaylist as an M3U file, one #EXTINF, path and #RDJDATA line per entry,
    ''' overwriting any file at playlistPath. An empty list writes nothing, a write error is logged
    ''' through LogMe, and True is returned in every case.
    ''' </summary>
    Public Shared Function SaveM3UPlaylist(ByVal playlistPath As String, ByVal rdjPlaylist As List(Of TrackPlayer)) As Boolean
        If rdjPlaylist.Count > 0 Then
            Dim sbFile As New StringBuilder
            sbFile.AppendLine("#EXTM3U")
            For Each track As garraVan.TrackPlayer In rdjPlaylist
                If track.TrackData.TrackType = Tracks.TrackTypes.PlaylistEvent Then
                    ' Event entries get "-100" in place of a path and an #RDJDATA line holding
                    ' only the ID, the two-part form LoadM3UPlaylist reads as an event.
                    sbFile.AppendLine("#EXTINF:" & Math.Round(track.TrackData.Duration, 0).ToString(System.Globalization.CultureInfo.InvariantCulture) & "," & track.TrackData.Artist & " - " & track.TrackData.Title)
                    sbFile.AppendLine("-100")
                    sbFile.AppendLine("#RDJDATA:" & track.TrackData.ID)
                Else
                    ' #EXTINF takes the duration rounded to whole seconds, so 179.6 is written as
                    ' 180.
                    sbFile.AppendLine("#EXTINF:" & Math.Round(track.TrackData.Duration, 0) & "," & track.TrackData.Artist & " - " & track.TrackData.Title)
                    sbFile.AppendLine(track.TrackData.Path)
                    Dim td As String = ""
                    td = "#RDJDATA:" & track.TrackData.ID & ":"
                    ' Values are rounded to 3 decimals with the invariant culture, so 12.34567
                    ' becomes 12.346 and the separator is a dot on any machine.
                    td &= Math.Round(track.TrackData.cueStart, 3).ToString(System.Globalization.CultureInfo.InvariantCulture) & ":"
                    td &= Math.Round(track.TrackData.cueIntro, 3).ToString(System.Globalization.CultureInfo.InvariantCulture) & ":"
                    td &= Math.Round(track.TrackData.cueNext, 3).ToString(System.Globalization.CultureInfo.InvariantCulture) & ":"
                    td &= Math.Round(track.TrackData.cueEnd, 3).ToString(System.Globalization.CultureInfo.InvariantCulture) & ":"
                    td &= Math.Round(track.TrackData.FadeIn, 3).ToString(System.Globalization.CultureInfo.InvariantCulture) & ":"
                    td &= Math.Round(track.TrackData.FadeOut, 3).ToString(System.Globalization.CultureInfo.InvariantCulture) & ":"
                    ' With no swID or vtID above 0, the pair is written as -100:-100. This keeps
                    ' the line at 12 parts, so LoadM3UPlaylist still accepts it.
                    If track.TrackData.swID > 0 Then
                        td &= track.TrackData.swID.ToString & ":"
                        td &= Math.Round(CDec(track.TrackData.swPlay), 3).ToString(System.Globalization.CultureInfo.InvariantCulture) & ":"
                    Else
                        td &= "-100:"
                        td &= "-100:"
                    End If
                    If track.TrackData.vtID > 0 Then
                        td &= track.TrackData.vtID.ToString & ":"
                        td &= Math.Round(CDec(track.TrackData.vtPlay), 3).ToString(System.Globalization.CultureInfo.InvariantCulture) & ":"
                    Else
                        td &= "-100:"
                        td &= "-100:"
                    End If
                    sbFile.AppendLine(td)
                    td = Nothing
                End If
            Next
            Try
                ' False opens the file to overwrite, not append.
                Using outfile As New StreamWriter(playlistPath, False)
                    outfile.Write(sbFile.ToString)
                End Using
            Catch ex As Exception
                LogMe(ex.Message & ":" & ex.StackTrace, True)
            End Try
        End If
        Return True
    End Function

    ''' <summary>
    ''' Shuffles the playlist in place (Fisher-Yates, as the teaser plug-in's ShufflePlaylist): each
    ''' slot draws from itself and the slots after it. The result is always True.
    ''' </summary>
    Public Shared Function ShufflePlaylist(ByVal plst As List(Of TrackPlayer)) As Boolean
        Dim random As New Random
        For lnIndex As Integer = 0 To plst.Count - 1
            ' Next excludes its upper bound, so with 3 entries the draws are 0 to 2, then 1 to 2,
            ' then 2 alone.
            Dim randomInt As Integer = random.Next(lnIndex, plst.Count)
            Dim temp As TrackPlayer = plst.Item(lnIndex)
            plst.Item(lnIndex) = plst.Item(randomInt)
            plst.Item(randomInt) = temp
        Next
        Return True
    End Function

    ''' <summary>
    ''' Makes a playlist from a rotation for later use; the rotation on air (Vars.RotationItems) is
    ''' left as it is.
    ''' </summary>
    Public Class AutoDJClass
        ''' <summary>
        ''' Takes the rotation's items in order from startItem, again and again, each giving one
        ''' track picked as Tracks.GetTrackFromCategory does for its subcategory, genre, selection
        ''' type and repeat rule, until the tracks last duration seconds. A track is used once; a
        ''' pass over the items that adds none ends the list early. Request, event and query items
        ''' (catID <= 0) give none, as in ModuleAutoDJ.
        ''' </summary>
        Public Function GeneratePlaylist(ByVal rotID As Integer, ByVal startItem As Integer, ByVal duration As Double) As List(Of TrackPlayer)
            Dim result As New List(Of TrackPlayer)
            Dim used As New List(Of Integer)
            Dim DS As New DataSet
            ' The items query of Rotations.LoadRotationID.
            Dim sSQL As String = "SELECT `catID`, `subID`, `genID`, `selType`, `sweeper`, `repeatRule`, `data` FROM `rotations_list` WHERE `pID`=@p0 ORDER BY `ord` ASC;"
            ' rotID goes with the query as the value for @p0, and recordCount is the number of
            ' items returned.
            Dim recordCount As Integer = New MysqlClass().MysqlQuery(sSQL, DS, rotID)
            Dim total As Double = 0
            Dim added As Boolean = True
            ' added starts True so the first pass runs. A rotation with no items never enters the
            ' loop.
            Do While recordCount > 0 AndAlso total < duration AndAlso added
                added = False
                For i As Integer = 0 To recordCount - 1
                    ' The modulo wraps around the items: with 4 items and startItem 2, a pass
                    ' visits rows 2, 3, 0, 1, and startItem 6 starts at row 2 as well.
                    Dim row As DataRow = DS.Tables(0).Rows((startItem + i) Mod recordCount)
                    If CInt(row("catID").ToString) <= 0 Then Continue For
                    ' Asks for used.Count + 1 IDs. used holds every ID already taken, so if that
                    ' many distinct IDs come back, at least one is new.
                    Dim picks As List(Of Integer) = Tracks.GetTrackFromCategory(CInt(row("subID").ToString), CInt(row("genID").ToString), CInt(row("selType").ToString), CBool(row("repeatRule").ToString), used.Count + 1)
                    ' Find returns 0 when every returned ID is already used, and the check below
                    ' treats that as nothing picked for this item.
                    Dim id As Integer = picks.Find(Function(x) Not used.Contains(x))
                    If id > 0 Then
                        Dim trk As New TrackPlayer
                        trk.LoadInfo(id, True, True)
                        used.Add(id)
                        result.Add(trk)
                        added = True
                        ' The track that reaches or passes duration is kept, so the list can run
                        ' past the requested length.
                        total += trk.TrackData.Duration
                        If total >= duration Then Exit For
                    End If
                Next
            Loop
            DS.Dispose()
            Return result
        End Function
    End Class
End Class
