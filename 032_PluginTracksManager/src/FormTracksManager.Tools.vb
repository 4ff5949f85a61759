' Adds three maintenance tools to the tracks manager form: cue-point analysis of tracks, listing
' of duplicate songs in the search grid, and export of embedded cover art to the artwork folder.
' Analysis and artwork export run on BackgroundWorkers. Their click handlers disable dtSearch and
' grAnalyzeTracks before starting, and their completed handlers enable them again. In analysis,
' the worker loads each track into a TrackPlayer and SaveTrackData detects cues and writes the
' track back, while the form field maxResults carries the total to the progress handler. The
' duplicate views fill dtSearch through GetDuplicates, which builds each row and colours it.
Imports System.IO

Imports Un4seen.Bass
Imports Un4seen.Bass.AddOn.Tags
Imports System.Drawing.Imaging

Partial Public Class FormTracksManager
    Inherits System.Windows.Forms.Form

#Region " Analyzer "
    Private Sub ButAnalyze_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butAnalyze.Click
        ' Without the "Track Edit" right, the click does nothing and no message is shown.
        If garraVan.Vars.currentUser.ACLExists("Main", "Track Edit", True) Then
            Select MsgBox(garraVan.Lang.GetString(Var.PluginFileName, "AnalyzeConfirmation", "Do you want to analyze only the selected tracks?" & Environment.NewLine & "Select NO to analyze all tracks from the database." & Environment.NewLine & "Cancel to quit without analyzing."), MsgBoxStyle.YesNoCancel, garraVan.Lang.GetString(Var.PluginFileName, "ConfirmationTitle", ""))
                ' Yes analyses only the grid's selected rows and No analyses the whole database.
                ' The Boolean passed to RunWorkerAsync tells DoWork which one to do.
                Case vbYes
                    ' RunWorkerAsync throws while the worker is running, so a click during a run
                    ' is ignored.
                    If bwAnalyzeTracks.IsBusy <> True Then
                        ' The grid is locked so the selection that DoWork reads from dtSearch
                        ' cannot change while the run is going.
                        dtSearch.Enabled = False
                        grAnalyzeTracks.Enabled = False
                        bwAnalyzeTracks.RunWorkerAsync(True)
                    End If
                Case vbNo
                    If Not bwAnalyzeTracks.IsBusy Then
                        dtSearch.Enabled = False
                        grAnalyzeTracks.Enabled = False
                        bwAnalyzeTracks.RunWorkerAsync(False)
                    End If
                Case Else
                    Return
            End Select

        End If
    End Sub
    ''' <summary>
    ''' Runs on the worker thread. It sets the form field maxResults before the first
    ''' ReportProgress, because BwAnalyzeTracks_ProgressChanged uses it as the bar maximum.
    ''' </summary>
    Private Sub BwAnalyzeTracks_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles bwAnalyzeTracks.DoWork
        Dim tmpFile As garraVan.TrackPlayer

        'Check the argument passed to RunWorkerAsync.
        'If it is False we'll analyze all records.
        If e.Argument Then
            'Get how many rows we selected into the DataGridView and store the selected rows count.
            maxResults = dtSearch.SelectedRows.Count

            ' Each selected row is mapped back through its Index to the grid row, and that row's
            ' id cell is parsed as the track ID.
            For i As Integer = 0 To maxResults - 1
                tmpFile = New garraVan.TrackPlayer()
                tmpFile.LoadInfo(CInt(dtSearch.Rows(dtSearch.SelectedRows(i).Index).Cells(garraVan.Tracks.TrackFields.id.ToString).Value.ToString), False, True)
                ' The result of SaveTrackData is ignored, so skipped or failed tracks still
                ' advance the progress count.
                SaveTrackData(tmpFile)
                tmpFile.Dispose()
                ' Reports a running count of tracks done, not a percentage. For example, the third
                ' track reports 3.
                bwAnalyzeTracks.ReportProgress(i + 1)
            Next
        Else
            Dim analysisSQL As String
            Dim ds As New DataSet

            ' Excludes the same six track types that SaveTrackData refuses, so only file-based
            ' tracks are loaded. The enum values are concatenated into the IN list as numbers.
            analysisSQL = "SELECT `ID` FROM `songs` WHERE `song_type` NOT IN (" & garraVan.Tracks.TrackTypes.Podcast & "," & garraVan.Tracks.TrackTypes.VDF & "," & garraVan.Tracks.TrackTypes.NewestFromFolder & "," & garraVan.Tracks.TrackTypes.InternetStream & "," & garraVan.Tracks.TrackTypes.PlaylistEvent & "," & garraVan.Tracks.TrackTypes.FileByDate & ");"

            ' MysqlQuery fills ds and returns the row count. That count becomes the progress
            ' maximum and the loop bound.
            maxResults = Var.MyHost.MysqlQuery(analysisSQL, ds)

            ' A count of zero or less skips the loop, so nothing is analysed or reported.
            If (maxResults > 0) Then
                For i As Integer = 0 To maxResults - 1
                    tmpFile = New garraVan.TrackPlayer()
                    tmpFile.LoadInfo(CInt(ds.Tables(0).Rows(i)("ID").ToString), False, True)
                    SaveTrackData(tmpFile)
                    tmpFile.Dispose()
                    bwAnalyzeTracks.ReportProgress(i + 1)
                Next
            End If

            ds.Dispose()

        End If
    End Sub
    ''' <summary>
    ''' Runs on the UI thread. The maximum is set on every report because only the worker knows the
    ''' total. The guard keeps Value from exceeding Maximum, which the progress bar would reject.
    ''' </summary>
    Private Sub BwAnalyzeTracks_ProgressChanged(ByVal sender As System.Object, ByVal e As System.ComponentModel.ProgressChangedEventArgs) Handles bwAnalyzeTracks.ProgressChanged
        ToolStripProgressBar1.Maximum = maxResults
        If e.ProgressPercentage <= maxResults Then
            ToolStripProgressBar1.Value = e.ProgressPercentage
        End If
    End Sub
    ''' <summary>
    ''' Resets the progress bar and unlocks the controls. It sets needsUpdate before RefreshFiles so
    ''' the refresh picks up the changed tracks. Any exception thrown in DoWork arrives here as
    ''' e.Error and is shown instead of the success message.
    ''' </summary>
    Private Sub BwAnalyzeTracks_RunWorkerCompleted(ByVal sender As System.Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles bwAnalyzeTracks.RunWorkerCompleted
        ToolStripProgressBar1.Value = 0
        dtSearch.Enabled = True
        grAnalyzeTracks.Enabled = True
        needsUpdate = True
        RefreshFiles()
        If e.Error IsNot Nothing Then MsgBox(e.Error.Message, MsgBoxStyle.Critical, "Error") Else MsgBox("Tracks analyzis completed!", MsgBoxStyle.Information, "Done")
    End Sub
    ''' <summary>
    ''' Returns False for stream, podcast, event and similar non-file types, for a missing file, or
    ''' when SetCuePoints fails. Otherwise it returns the result of ImportTrack. SetCuePoints
    ''' receives the current CueStart, CueNext and CueEnd together with the three dB thresholds from
    ''' selDbIn, selDbNext and selDbOut. The cue string is then built from the fields as they are
    ''' after that call.
    ''' </summary>
    Private Function SaveTrackData(ByVal tmpFile As garraVan.TrackPlayer) As Boolean
        Dim result As Boolean = False
        Select Case tmpFile.TrackData.TrackType
            Case garraVan.Tracks.TrackTypes.FileByDate, garraVan.Tracks.TrackTypes.Podcast, garraVan.Tracks.TrackTypes.PlaylistEvent, garraVan.Tracks.TrackTypes.InternetStream, garraVan.Tracks.TrackTypes.VDF, garraVan.Tracks.TrackTypes.NewestFromFolder
                Return result
        End Select
        If File.Exists(tmpFile.TrackData.Path) Then
            If garraVan.Tracks.SetCuePoints(tmpFile.TrackData.Path, tmpFile.TrackData.CueStart, tmpFile.TrackData.CueNext, tmpFile.TrackData.CueEnd, selDbIn.Value, selDbNext.Value, selDbOut.Value) Then
                'Check each time entry: if is > 0ms then add to the cue string.

                tmpFile.TrackData.CueTimes = ""
                ' Each cue is written as a "&key=value" pair in milliseconds, and any value of
                ' zero or less is written as 0. For example, CueStart 1200 and CueIntro -5 give
                ' "&sta=1200&int=0".
                If tmpFile.TrackData.CueStart > 0 Then tmpFile.TrackData.CueTimes &= "&sta=" & tmpFile.TrackData.CueStart Else tmpFile.TrackData.CueTimes &= "&sta=0"
                If tmpFile.TrackData.CueIntro > 0 Then tmpFile.TrackData.CueTimes &= "&int=" & tmpFile.TrackData.CueIntro Else tmpFile.TrackData.CueTimes &= "&int=0"
                If tmpFile.TrackData.CueLoopIn > 0 Then tmpFile.TrackData.CueTimes &= "&pin=" & tmpFile.TrackData.CueLoopIn Else tmpFile.TrackData.CueTimes &= "&pin=0"
                If tmpFile.TrackData.CueLoopOut > 0 Then tmpFile.TrackData.CueTimes &= "&pou=" & tmpFile.TrackData.CueLoopOut Else tmpFile.TrackData.CueTimes &= "&pou=0"
                If tmpFile.TrackData.CueHookIN > 0 Then tmpFile.TrackData.CueTimes &= "&hin=" & tmpFile.TrackData.CueHookIN Else tmpFile.TrackData.CueTimes &= "&hin=0"
                If tmpFile.TrackData.CueHookOut > 0 Then tmpFile.TrackData.CueTimes &= "&hou=" & tmpFile.TrackData.CueHookOut Else tmpFile.TrackData.CueTimes &= "&hou=0"
                If tmpFile.TrackData.CueOutro > 0 Then tmpFile.TrackData.CueTimes &= "&out=" & tmpFile.TrackData.CueOutro Else tmpFile.TrackData.CueTimes &= "&out=0"
                If tmpFile.TrackData.CueNext > 0 Then tmpFile.TrackData.CueTimes &= "&xta=" & tmpFile.TrackData.CueNext Else tmpFile.TrackData.CueTimes &= "&xta=0"
                If tmpFile.TrackData.CueEnd > 0 Then tmpFile.TrackData.CueTimes &= "&end=" & tmpFile.TrackData.CueEnd Else tmpFile.TrackData.CueTimes &= "&end=0"
                ' The fade-in is written as it stands, with no clamp to zero.
                tmpFile.TrackData.CueTimes &= "&fin=" & tmpFile.TrackData.FadeIn
                ' The fade-out is the gap from the next-track cue to the end. For example, CueNext
                ' 180000 and CueEnd 185000 give "&fou=5000".
                tmpFile.TrackData.CueTimes &= "&fou=" & (tmpFile.TrackData.CueEnd - tmpFile.TrackData.CueNext)
                ' The stored duration runs from the start cue to the next-track cue. With the
                ' numbers above it is 180000 - 1200 = 178800 ms.
                tmpFile.TrackData.Duration = (tmpFile.TrackData.CueNext - tmpFile.TrackData.CueStart)
                ' Saves the updated TrackData, including the new CueTimes and Duration, and
                ' returns whether the import succeeded.
                result = garraVan.Tracks.ImportTrack(tmpFile.TrackData)
            End If
        End If
        Return result
    End Function
#End Region

#Region "Duplicate Titles Search"
    ''' <summary>
    ''' Lists songs that share both artist and title.
    ''' </summary>
    Private Sub DisplayDuplicateTitlesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DisplayDuplicateTitlesToolStripMenuItem.Click
        ShowDuplicatesArtistAndTitles()
    End Sub
    ''' <summary>
    ''' Lists songs that share a title, whatever their artists.
    ''' </summary>
    Private Sub DisplayDuplicateTitlesToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DisplayDuplicateTitlesToolStripMenuItem1.Click
        ShowDuplicatesTitles()
    End Sub
    ''' <summary>
    ''' Mode 1 in isShowingDuplicates marks the grid as showing artist-and-title duplicates. The
    ''' query joins songs to a per-pair count, so every copy of a repeated artist/title pair is
    ''' returned, sorted by title.
    ''' </summary>
    Private Sub ShowDuplicatesArtistAndTitles()
        Dim numResults As Integer
        Dim tmpSQL As String
        isShowingDuplicates = 1
        tmpSQL = "SELECT * FROM songs t JOIN " & vbCrLf &
                     "     (SELECT artist, title, count(*) as NumDuplicates" & vbCrLf &
                     "      FROM songs" & vbCrLf &
                     "      GROUP BY artist, title " & vbCrLf &
                     "      HAVING NumDuplicates > 1" & vbCrLf &
                     "     ) tsum" & vbCrLf &
                     "     ON t.artist = tsum.artist AND t.title = tsum.title ORDER BY t.title ASC;"
        numResults = GetDuplicates(tmpSQL, dtSearch)
        ' Clears the selection after filling, so no row starts out selected.
        dtSearch.ClearSelection()
        StatusLabel.Text = numResults & " Results."
    End Sub
    Private Sub ShowDuplicatesTitles()
        Dim numResults As Integer
        Dim tmpSQL As String
        ' Mode 2 marks the title-only view. Here the join matches on title alone, so the same
        ' title by different artists is listed as duplicates.
        isShowingDuplicates = 2
        tmpSQL = "SELECT * FROM songs t JOIN " & vbCrLf &
                     "     (SELECT artist, title, count(*) as NumDuplicates" & vbCrLf &
                     "      FROM songs" & vbCrLf &
                     "      GROUP BY title " & vbCrLf &
                     "      HAVING NumDuplicates > 1" & vbCrLf &
                     "     ) tsum" & vbCrLf &
                     "     ON t.title = tsum.title ORDER BY t.title ASC;"

        numResults = GetDuplicates(tmpSQL, dtSearch)
        dtSearch.ClearSelection()
        StatusLabel.Text = numResults & " Results."
    End Sub

    ''' <summary>
    ''' Clears dgv and runs sqlFilter through a new MysqlClass. For each record it builds one row in
    ''' the grid's column order, then colours it as recently played or out of schedule. It returns
    ''' the number of records, which the callers show in StatusLabel.
    ''' </summary>
    Private Function GetDuplicates(ByVal sqlFilter As String, ByRef dgv As DataGridView) As Integer
        Dim numResults As Integer
        dgv.Rows.Clear()

        Dim ds As New DataSet
        Dim dbc As New garraVan.MysqlClass

        Dim trackTime As Date
        Dim timeSinceLastTrack As Long

        numResults = dbc.MysqlQuery(sqlFilter, ds)

        For i As Integer = 0 To numResults - 1
            Dim tmpCues As String = ds.Tables(0).Rows(i)("cue_times").ToString()

            ' SplitSongCue reads the value after the given key in the stored cue string. Because
            ' this parses as (tmpSTA > 0) = False, any value that is not positive becomes 0.
            Dim tmpSTA As Double = garraVan.Tracks.SplitSongCue(tmpCues, "sta=")
            If tmpSTA > 0 = False Then tmpSTA = 0

            Dim tmpXTA As Double = garraVan.Tracks.SplitSongCue(tmpCues, "xta=")
            If tmpXTA > 0 = False Then tmpXTA = 0

            ' The Intro column shows the intro cue minus the start cue. For example, sta=1200 and
            ' int=15000 display 13.8 seconds. A missing or non-positive intro cue shows 0.
            Dim tmpSongLen As Double = garraVan.Tracks.SplitSongCue(tmpCues, "int=")
            If ((tmpSTA >= 0) And (tmpSongLen > 0)) Then
                tmpSongLen -= tmpSTA
            Else
                tmpSongLen = 0
            End If

            'insert the string into number 'i' (total count) in the DataGridView.
            Dim tmpString As String = ""
            ' Values are appended in grid column order with '‡' between them. The fields line up
            ' with the columns only when each column name matches one of these cases.
            For f As Integer = 0 To dgv.ColumnCount - 1
                Select Case dgv.Columns(f).Name
                    Case garraVan.Tracks.TrackFields.artist.ToString : tmpString &= ds.Tables(0).Rows(i)("artist").ToString & "‡"
                    Case garraVan.Tracks.TrackFields.title.ToString : tmpString &= ds.Tables(0).Rows(i)("title").ToString & "‡"
                    Case garraVan.Tracks.TrackFields.album.ToString : tmpString &= ds.Tables(0).Rows(i)("album").ToString & "‡"
                    Case garraVan.Tracks.TrackFields.Intro.ToString : tmpString &= garraVan.Utils.FixThisTimespan(tmpSongLen, "HHMMSS") & "‡"
                    ' Duration is shown as the next-track cue minus the start cue.
                    Case garraVan.Tracks.TrackFields.Duration.ToString : tmpString &= garraVan.Utils.FixThisTimespan((tmpXTA - tmpSTA), "HHMMSS") & "‡"
                    Case garraVan.Tracks.TrackFields.bpm.ToString : tmpString &= ds.Tables(0).Rows(i)("bpm").ToString & "‡"
                    Case garraVan.Tracks.TrackFields.OriginalArtist.ToString : tmpString &= ds.Tables(0).Rows(i)("original_artist").ToString & "‡"
                    Case garraVan.Tracks.TrackFields.composer.ToString : tmpString &= ds.Tables(0).Rows(i)("composer").ToString & "‡"
                    Case garraVan.Tracks.TrackFields.year.ToString : tmpString &= ds.Tables(0).Rows(i)("year").ToString & "‡"
                    Case garraVan.Tracks.TrackFields.publisher.ToString : tmpString &= ds.Tables(0).Rows(i)("publisher").ToString & "‡"
                    Case garraVan.Tracks.TrackFields.enabled.ToString : tmpString &= ds.Tables(0).Rows(i)("enabled").ToString & "‡"
                    Case garraVan.Tracks.TrackFields.weight.ToString : tmpString &= ds.Tables(0).Rows(i)("weight").ToString & "‡"
                    Case garraVan.Tracks.TrackFields.TrackNo.ToString : tmpString &= ds.Tables(0).Rows(i)("track_no").ToString & "‡"
                    Case garraVan.Tracks.TrackFields.DiscNo.ToString : tmpString &= ds.Tables(0).Rows(i)("disc_no").ToString & "‡"
                    ' Date columns are parsed from the database text and re-rendered in iCulture.
                    ' A value that Date.Parse cannot read throws and stops the fill.
                    Case garraVan.Tracks.TrackFields.DatePlayed.ToString : tmpString &= Date.Parse(ds.Tables(0).Rows(i)("date_played").ToString).ToString(garraVan.Vars.iCulture) & "‡"
                    Case garraVan.Tracks.TrackFields.ArtistPlayed.ToString : tmpString &= Date.Parse(ds.Tables(0).Rows(i)("artist_played").ToString).ToString(garraVan.Vars.iCulture) & "‡"
                    Case garraVan.Tracks.TrackFields.copyright.ToString : tmpString &= ds.Tables(0).Rows(i)("copyright").ToString & "‡"
                    Case garraVan.Tracks.TrackFields.isrc.ToString : tmpString &= ds.Tables(0).Rows(i)("isrc").ToString & "‡"
                    Case garraVan.Tracks.TrackFields.AlbumArt.ToString : tmpString &= ds.Tables(0).Rows(i)("album_art").ToString & "‡"
                    Case garraVan.Tracks.TrackFields.CountPlayed.ToString : tmpString &= ds.Tables(0).Rows(i)("count_played").ToString & "‡"
                    Case garraVan.Tracks.TrackFields.StartDate.ToString : tmpString &= Date.Parse(ds.Tables(0).Rows(i)("start_date").ToString).ToString(garraVan.Vars.iCulture) & "‡"
                    Case garraVan.Tracks.TrackFields.EndDate.ToString : tmpString &= Date.Parse(ds.Tables(0).Rows(i)("end_date").ToString).ToString(garraVan.Vars.iCulture) & "‡"
                    Case garraVan.Tracks.TrackFields.id.ToString : tmpString &= ds.Tables(0).Rows(i)("ID").ToString & "‡"
                    Case garraVan.Tracks.TrackFields.path.ToString : tmpString &= ds.Tables(0).Rows(i)("path").ToString & "‡"
                End Select
            Next

            ' The trailing separator is cut off, so Split gives no value past the last column.
            Dim g As DataGridViewRow = dgv.Rows(dgv.Rows.Add(tmpString.TrimEnd("‡"c).Split("‡")))

            ' The round trip through a string drops the milliseconds from the current time.
            trackTime = Date.Parse(Date.Now.ToString)
            ' Whole minutes since the song was last played, compared below against the repeat
            ' interval.
            timeSinceLastTrack = DateDiff(DateInterval.Minute, Date.Parse(ds.Tables(0).Rows(i)("date_played").ToString), trackTime)

            ' When HighPlayedArtists is off, only the track interval counts. When it is on, a
            ' recent play of the artist also marks the row. For example, with RepeatTrackInterval
            ' 60, a song played 45 minutes ago gets ColorPlayed.
            If garraVan.Vars.HighPlayedArtists = False Then
                If (timeSinceLastTrack <= garraVan.Vars.RepeatTrackInterval) = True Then
                    If g Is Nothing = False Then

                        With g
                            .DefaultCellStyle.BackColor = Color.FromArgb(garraVan.Vars.ColorScheme.Tracks.ColorPlayed)
                            .DefaultCellStyle.ForeColor = Color.White
                        End With
                    End If
                End If
            Else
                Dim timeSinceLastArtist As Long = DateDiff(DateInterval.Minute, Date.Parse(ds.Tables(0).Rows(i)("artist_played").ToString), trackTime)
                If (timeSinceLastTrack <= garraVan.Vars.RepeatTrackInterval) Or (timeSinceLastArtist <= garraVan.Vars.RepeatArtistInteval) = True Then
                    If g Is Nothing = False Then
                        With g
                            .DefaultCellStyle.BackColor = Color.FromArgb(garraVan.Vars.ColorScheme.Tracks.ColorPlayed)
                            .DefaultCellStyle.ForeColor = Color.White
                        End With
                    End If
                End If
            End If

            '''''Check if we need to flag the tracks as disabled.
            Dim songStartDate As Date = Date.Parse(ds.Tables(0).Rows(i)("start_date").ToString)
            Dim songEndDate As Date = Date.Parse(ds.Tables(0).Rows(i)("end_date").ToString)
            ' Both schedule dates are compared with this fixed date to tell whether they were set.
            Dim defNull As Date = Date.Parse("2002-01-01 00:00:01")

            ' Rows qualify for the disabled colour when both schedule dates differ from defNull,
            ' or when enabled is "0". They get it only when the current time is outside the
            ' start–end window. An enabled "0" row with both dates left at defNull still
            ' qualifies, because its end date lies before now. This check runs last, so the
            ' disabled colour replaces the played colour.
            If ((Date.Compare(songStartDate, defNull) <> 0) And (Date.Compare(songEndDate, defNull) <> 0)) Or (ds.Tables(0).Rows(i)("enabled").ToString = "0") Then
                If (g Is Nothing = False) Then
                    If ((Date.Compare(songStartDate, trackTime) > 0) Or (Date.Compare(songEndDate, trackTime) < 0)) = True Then
                        With g
                            .DefaultCellStyle.BackColor = Color.FromArgb(garraVan.Vars.ColorScheme.Tracks.ColorDisabled)
                            .DefaultCellStyle.ForeColor = Color.White
                        End With
                    End If
                End If
            End If
        Next
        ds.Dispose()

        ds = Nothing
        dbc = Nothing

        ' Returns the query's row count, which equals the number of rows added.
        Return numResults
    End Function
#End Region

#Region "Artwork Import"
    ''' <summary>
    ''' Starts only when artwork is enabled in the options, and ignores clicks while an export is
    ''' already running.
    ''' </summary>
    Private Sub ScanFileTagsForArtworkToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ScanFileTagsForArtworkToolStripMenuItem.Click
        If Not bwArtwork.IsBusy Then
            If garraVan.Vars.EnableArtwork Then
                dtSearch.Enabled = False
                grAnalyzeTracks.Enabled = False
                bwArtwork.RunWorkerAsync(True)
            Else
                MsgBox("Please enable artwork in DorneLio options, set the artwork path and try again!")
            End If
        End If
    End Sub
    ''' <summary>
    ''' Exports the first embedded picture of each song_type 0 song as a JPEG in ArtworkPath. Songs
    ''' with no album, or whose JPEG already exists, are skipped. The local maxResults hides the
    ''' form field, so the analyzer's total is left untouched. No progress is reported.
    ''' </summary>
    Private Sub BwArtwork_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles bwArtwork.DoWork

        Dim mysql As New garraVan.MysqlClass
        Dim ds As New DataSet
        Dim maxResults As Integer

        maxResults = mysql.MysqlQuery("SELECT path, album FROM songs WHERE song_type = 0;", ds)

        For i As Integer = 0 To maxResults - 1
            Dim tagReader As New Un4seen.Bass.AddOn.Tags.TAG_INFO(ds.Tables(0).Rows(i)("path").ToString)
            ' The tags, pictures included, are read from a decoding stream of the file.
            Dim tagStream As Integer = Bass.BASS_StreamCreateFile(ds.Tables(0).Rows(i)("path").ToString, 0, 0, BASSFlag.BASS_STREAM_DECODE)
            BassTags.BASS_TAG_GetFromFile(tagStream, tagReader)
            Bass.BASS_StreamFree(tagStream)

            If tagReader.PictureCount > 0 Then
                ' A failure to create the folder is swallowed. The Save below then fails and is
                ' swallowed as well.
                If Not IO.Directory.Exists(garraVan.Vars.ArtworkPath) Then
                    Try
                        IO.Directory.CreateDirectory(garraVan.Vars.ArtworkPath)
                    Catch ex As Exception
                    End Try
                End If

                If Not String.IsNullOrEmpty(ds.Tables(0).Rows(i)("album").ToString) Then
                    ' The JPEG takes the audio file's name without its extension, so "Song A.mp3"
                    ' becomes "Song A.jpg". Two tracks with the same file name in different
                    ' folders share one image, and the one exported first is kept.
                    Dim tmpArtworkFilename As String = IO.Path.GetFileNameWithoutExtension(ds.Tables(0).Rows(i)("path").ToString) & ".jpg"
                    If Not File.Exists(garraVan.Vars.ArtworkPath & "\" & tmpArtworkFilename) Then
                        Dim tmpImage As Image = Nothing
                        Try
                            ' An image that cannot be read leaves tmpImage as Nothing, and the
                            ' track is skipped.
                            tmpImage = tagReader.PictureGetImage(0)
                        Catch ex As Exception
                        End Try

                        If tmpImage Is Nothing = False Then
                            Try
                                tmpImage.Save(IO.Path.Combine(garraVan.Vars.ArtworkPath, tmpArtworkFilename), Imaging.ImageFormat.Jpeg)
                                tagReader.PictureGetImage(0).Dispose()
                            Catch ex As Exception
                            Finally
                                ' The Finally block disposes the image whether or not the save
                                ' succeeded.
                                tmpImage.Dispose()
                            End Try
                        End If
                    End If
                End If
            End If

        Next

    End Sub
    Private Sub BwArtwork_ProgressChanged(ByVal sender As System.Object, ByVal e As System.ComponentModel.ProgressChangedEventArgs) Handles bwArtwork.ProgressChanged

    End Sub
    ''' <summary>
    ''' Unlocks the grid and the analysis group. The grid is not refreshed and no message is shown.
    ''' </summary>
    Private Sub BwArtwork_RunWorkerCompleted(ByVal sender As System.Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles bwArtwork.RunWorkerCompleted
        dtSearch.Enabled = True
        grAnalyzeTracks.Enabled = True
    End Sub
#End Region

End Class
