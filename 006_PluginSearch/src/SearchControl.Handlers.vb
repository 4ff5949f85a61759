Imports garraVan

Partial Public Class SearchControl
    Inherits UserControl

    Private Sub TlStripEditCue_Click(sender As Object, e As EventArgs) Handles tlStripEditCue.Click
        ' The ACL check runs before anything else, so a user without Track Edit never loads a
        ' track.
        If Not Vars.currentUser.ACLExists("Main", "Track Edit", True) Then Exit Sub
        If dtSearch.SelectedRows.Count <= 0 Then Exit Sub

        Dim tmpPlayer As New TrackPlayer
        ' The track id is read from the cell named after TrackFields.id, turned into a string and
        ' then converted with CInt; a cell that is not numeric makes CInt throw.
        tmpPlayer.LoadInfo(CInt(dtSearch.Rows(dtSearch.SelectedRows(0).Index).Cells(Tracks.TrackFields.id.ToString).Value.ToString), False, True)
        Select Case tmpPlayer.TrackData.TrackType
            ' These track types never reach the editor, and their temporary player is disposed
            ' here; for any other type the player goes to ShowTrackEditor and is not disposed in
            ' this method.
            Case Tracks.TrackTypes.InternetStream, Tracks.TrackTypes.Commercial, Tracks.TrackTypes.PlaylistEvent
                tmpPlayer.Dispose()
                Exit Sub
        End Select
        Var.MyHost.ShowTrackEditor(tmpPlayer, Var.PluginName, -1)
    End Sub

    Private Sub RefreshFiltersToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles RefreshFiltersToolStripMenuItem.Click
        PopulateTree(True)
    End Sub

    Private Sub DtSearch_Scroll(sender As Object, e As ScrollEventArgs) Handles dtSearch.Scroll
        If dtSearch.Rows.Count <= 0 Then Exit Sub

        Try
            ' Only records the first visible row index; any exception from
            ' FirstDisplayedScrollingRowIndex is swallowed.
            If dtSearch.Rows.Count > 0 Then firstSearchRow = dtSearch.FirstDisplayedScrollingRowIndex
        Catch ex As Exception

        End Try
    End Sub

    Private Sub ButSweeper_Click(sender As Object, e As EventArgs) Handles butSweeper.Click
        ' Copies the toggle state into the shared flag that both the Enter key and ButAddClick
        ' read before they add a sweeper.
        Vars.AddTrackAndSweeper = butSweeper.Selected
    End Sub

    Private Sub DtSearch_KeyDown(sender As Object, e As KeyEventArgs) Handles dtSearch.KeyDown
        If Not MouseOnMe Then Exit Sub
        If e.KeyCode = Keys.Enter AndAlso dtSearch.SelectedRows.Count > 0 Then
            ' Walks SelectedRows from the last index to the first, loading each track, appending
            ' it with Add2Playlist and disposing the local player.
            For i As Integer = dtSearch.SelectedRows.Count - 1 To 0 Step -1
                Dim tmpPlayer As New TrackPlayer
                tmpPlayer.LoadInfo(CInt(dtSearch.Rows(dtSearch.SelectedRows(i).Index).Cells(Tracks.TrackFields.id.ToString).Value.ToString), False, True)
                ' Always passes -20, whereas ButAddClick picks -20 or -10 based on the track's
                ' CueIntro.
                If Vars.AddTrackAndSweeper Then Tracks.GetSweeper(tmpPlayer.TrackData, 0, -20)
                Var.MyHost.Add2Playlist(tmpPlayer, 99999)
                tmpPlayer.Dispose()
            Next
        End If
        If e.KeyCode = Keys.Delete Then
            ' Delete needs both the Track Delete ACL and an OK in the confirmation box before any
            ' track is removed.
            If Not Vars.currentUser.ACLExists("Main", "Track Delete", True) Then Exit Sub
            If MsgBox(Lang.GetString(Var.PluginFileName, "txDeleteConfirmation", ""), MsgBoxStyle.OkCancel, "DorneLio") <> MsgBoxResult.Ok Then Exit Sub
            If dtSearch.SelectedRows.Count > 0 Then
                For i As Integer = 0 To dtSearch.SelectedRows.Count - 1
                    Tracks.DeleteTrack(CInt(dtSearch.Rows(dtSearch.SelectedRows(i).Index).Cells(Tracks.TrackFields.id.ToString).Value.ToString))
                Next
            End If
            ' Set after the confirmation even when no rows were selected.
            RefreshList = True
        End If
    End Sub

    Private Sub DtSearch_MouseEnter(sender As Object, e As EventArgs) Handles dtSearch.MouseEnter
        MouseOnMe = True
    End Sub

    Private Sub DtSearch_MouseLeave(sender As Object, e As EventArgs) Handles dtSearch.MouseLeave
        MouseOnMe = False
    End Sub

    Private Sub DtSearch_MouseUp(sender As Object, e As MouseEventArgs) Handles dtSearch.MouseUp
        MouseIsDown = False
    End Sub

    Private Sub DtSearch_ColumnHeaderMouseClick(sender As Object, e As DataGridViewCellMouseEventArgs) Handles dtSearch.ColumnHeaderMouseClick
        Dim newColumn As DataGridViewColumn = dtSearch.Columns.Item(e.ColumnIndex)

        ' Clears the glyph on every other column, so only the clicked column shows a sort arrow.
        For Each column As DataGridViewColumn In dtSearch.Columns
            If column.Index <> newColumn.Index Then
                column.HeaderCell.SortGlyphDirection = SortOrder.None
            End If
        Next
        ' A column already marked Ascending flips to Descending; one marked None or Descending
        ' becomes Ascending. For example, the first click on Title sorts A to Z, and the second
        ' sorts Z to A.
        If newColumn.HeaderCell.SortGlyphDirection = SortOrder.Ascending Then
            dtSearch.Sort(newColumn, System.ComponentModel.ListSortDirection.Descending)
            newColumn.HeaderCell.SortGlyphDirection = SortOrder.Descending
            _sortOrder = "DESC"
        Else
            dtSearch.Sort(newColumn, System.ComponentModel.ListSortDirection.Ascending)
            newColumn.HeaderCell.SortGlyphDirection = SortOrder.Ascending
            _sortOrder = "ASC"
        End If
        ' Maps grid column names to database field names; for example, DatePlayed becomes
        ' date_played. Any unlisted column leaves only the in-grid sort.
        Select Case newColumn.Name
            Case "Artist" : _sortColumn = "artist"
            Case "Title" : _sortColumn = "title"
            Case "Year" : _sortColumn = "year"
            Case "Bpm" : _sortColumn = "bpm"
            Case "OriginalArtist" : _sortColumn = "original_artist"
            Case "Composer" : _sortColumn = "composer"
            Case "Publisher" : _sortColumn = "publisher"
            Case "ID" : _sortColumn = "ID"
            Case "Weight" : _sortColumn = "weight"
            Case "DatePlayed" : _sortColumn = "date_played"
            Case "ArtistPlayed" : _sortColumn = "artist_played"
            Case "TitlePlayed" : _sortColumn = "title_played"
            Case "AlbumPlayed" : _sortColumn = "album_played"
            Case "DateAdded" : _sortColumn = "date_added"
            Case "DateModified" : _sortColumn = "date_modified"
            Case "StartDate" : _sortColumn = "start_date"
            Case "EndDate" : _sortColumn = "end_date"
            Case "Isrc" : _sortColumn = "isrc"
            Case "CountPlayed" : _sortColumn = "count_played"
            Case "Duration" : _sortColumn = "duration"
            Case "DiscNo" : _sortColumn = "disc_no"
            Case "TrackNo" : _sortColumn = "track_no"
            Case Else : _sortColumn = ""
        End Select
        If Not String.IsNullOrEmpty(_sortColumn) Then
            ' Reruns the query at the current offset, so the chosen field and direction apply
            ' beyond the rows already shown.
            DoSearch(SearchResultsStart)
        End If
    End Sub

    Private Sub ButSearchReset_Click(sender As Object, e As EventArgs) Handles butSearchReset.Click
        ' Only empties the text box; it does not run a new search.
        txSearch.Clear()
    End Sub

    Private Sub AddToRequestsQueueToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AddToRequestsQueueToolStripMenuItem.Click
        If dtSearch.SelectedRows.Count <= 0 Then Exit Sub

        ' Only the first selected row is queued.
        Dim row As Integer = dtSearch.SelectedRows(0).Index
        If row >= 0 Then
            Dim songId As Integer
            ' TryParse skips rows whose id is not an integer, so only a parsed integer is written
            ' into the SQL text.
            If Integer.TryParse(dtSearch.Rows(row).Cells(Tracks.TrackFields.id.ToString).Value.ToString, songId) Then
                ' Every request gets the same fixed username and IP, and the server's Now() as its
                ' time.
                Dim sqlQuery As String = "INSERT INTO `requests` SET `songID`=" & songId.ToString & ", `username` = 'Me', userIP='127.0.0.1', `requested` = Now();"
                Var.MyHost.MysqlInsert(sqlQuery)
            End If
        End If
    End Sub

    Private Sub ButAddClick(sender As Object, e As EventArgs) Handles butAdd.Click
        If dtSearch.SelectedRows.Count <= 0 Then Exit Sub

        For i As Integer = dtSearch.SelectedRows.Count - 1 To 0 Step -1
            Dim intID As Integer = CInt(dtSearch.Rows(dtSearch.SelectedRows(i).Index).Cells(Tracks.TrackFields.id.ToString).Value.ToString)
            Dim thePlayer As New TrackPlayer
            ' LoadInfo gets True, False here, whereas the Enter-key path passes False, True.
            thePlayer.LoadInfo(intID, True, False)

            If Vars.AddTrackAndSweeper Then
                ' A track with CueIntro above zero gets -20 as the last GetSweeper argument;
                ' otherwise it gets -10.
                If thePlayer.TrackData.CueIntro > 0 Then
                    Tracks.GetSweeper(thePlayer.TrackData, 0, -20)
                Else
                    Tracks.GetSweeper(thePlayer.TrackData, 0, -10)
                End If
            End If
            Var.MyHost.Add2Playlist(thePlayer, 99999)
            thePlayer.Dispose()
        Next
    End Sub

    Private Sub ButStopClick(sender As Object, e As EventArgs) Handles butStop.Click
        CuePlayer.Dispose()
    End Sub

    Private Sub ButPlayClick(sender As Object, e As EventArgs) Handles butPlay.Click
        ' The previous preview is disposed first, so starting a new one replaces it instead of
        ' playing over it.
        CuePlayer.Dispose()
        If dtSearch.SelectedRows.Count <= 0 Then Exit Sub

        ' Previews the first selected row.
        Dim intID As Integer = CInt(dtSearch.Rows(dtSearch.SelectedRows(0).Index).Cells(Tracks.TrackFields.id.ToString).Value.ToString)
        CuePlayer = New TrackPlayer
        CuePlayer.LoadInfo(intID, True, True)
        ' Creates the player on the Monitor card, so the preview goes to the cue output.
        CuePlayer.Create(SoundCards.Monitor, False, True)
        CuePlayer.Play(True, -1)
    End Sub

    Friend Sub CueSelectedTrack()
        ButPlayClick(butPlay, EventArgs.Empty)
    End Sub

    Private Sub ButFFDClick(sender As Object, e As EventArgs) Handles butFFD.Click
        CuePlayer.ForwardTenSeconds()
    End Sub

    Private Sub CbCategory_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbCategory.SelectedIndexChanged
        ' Once the control is loaded, a category change starts the results from offset 0. Filling
        ' the subcategory list is left to PopulateSubCatList.
        If isLoaded Then SearchResultsStart = 0
        idTrackType = CType(cbCategory.SelectedItem, Utils.TableData).TableID
        If idTrackType = Tracks.TrackTypes.Music Then
            Categories.PopulateSubCatList(idTrackType, cbSubcategory, True)
        Else
            Categories.PopulateSubCatList(idTrackType, cbSubcategory, False)
        End If
    End Sub

    Private Sub CbSubcategory_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbSubcategory.SelectedIndexChanged
        ' Also resets the offset when the user has the dropdown open, even before the control is
        ' loaded.
        If isLoaded Or cbSubcategory.DroppedDown Then SearchResultsStart = 0
        DoSearch(SearchResultsStart)
    End Sub

    Private Sub CbGenre_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbGenre.SelectedIndexChanged
        ' Once the control is loaded, a genre change starts the search again from offset 0.
        If isLoaded Then SearchResultsStart = 0
        DoSearch(SearchResultsStart)
    End Sub
End Class
