Imports System.Collections.Specialized
Imports System.IO
Imports System.Security.Permissions

Imports garraVan
Imports garraVan.Evritec.Forms
Imports System.ComponentModel


Partial Public Class SearchControl
    Inherits UserControl

    Private Sub DoSearch(ByVal NewStart As Integer)
        ' Returns early until the grid has its columns and isLoaded is set, so a search fired
        ' while the control is still being built does nothing. Every search rebuilds both filter
        ' lists and the grid rows from scratch.
        If dtSearch.ColumnCount <= 0 Or Not isLoaded Then Exit Sub
        filters.Clear()
        oldFilters.Clear()
        dtSearch.Rows.Clear()

        ' Both ids are reset to -1 before each search. After the search, DtSearchDragDrop reads
        ' them to decide whether dropped files may be imported, so they always describe the last
        ' query that ran.
        idSUB = -1
        idGENRE = -1

        ' The advanced branch builds its WHERE clause from the checked filter tree. The simple
        ' branch uses the subcategory and genre combo boxes instead.
        If Var.AdvancedFilters Then
            ' Only checked top-level nodes are kept in oldFilters. CreateFilters fills the filters
            ' list that the loop further down turns into SQL.
            For Each node As TreeNode In treeFilter.Nodes
                If node.Checked Then
                    oldFilters.Add(node)
                    CreateFilters(node)
                End If
            Next

            ' Each appended clause ends with a space, so the next piece can be concatenated
            ' directly. The end_date test passes when the date is in the future or equals the
            ' fixed literal in the query.
            Dim sSearch As String = "`enabled`=1 "
            sSearch &= "AND ((`start_date` <= Now()) AND (`end_date` >= NOW() OR `end_date` = '2002-01-01 00:00:01')) "
            ' The typed text is passed through Utils.QueryFix and matched anywhere inside artist
            ' or title with LIKE '%...%'. Album is included only when Var.AlbumSearch is set.
            If txSearch.Text.Length > 0 Then
                If Var.AlbumSearch Then
                    sSearch &= " AND (`artist` LIKE '%" & Utils.QueryFix(txSearch.Text) & "%' OR `title` LIKE '%" & Utils.QueryFix(txSearch.Text) & "%' OR `album` LIKE '%" & Utils.QueryFix(txSearch.Text) & "%') "
                Else
                    sSearch &= " AND (`artist` LIKE '%" & Utils.QueryFix(txSearch.Text) & "%' OR `title` LIKE '%" & Utils.QueryFix(txSearch.Text) & "%') "
                End If
            End If

            ' sOldField holds the field of the previous filter entry. groupOpen records that a
            ' parenthesised group is open and must be closed with ")" before the next field
            ' starts.
            Dim sOldField As String
            Dim groupOpen As Boolean

            sOldField = ""

            ' Consecutive entries with the same field are joined with OR inside one parenthesis,
            ' and each change of field opens a new AND group. For example, subcategory 3,
            ' subcategory 7, genre 2 gives "AND (`id_subcat`=3 OR `id_subcat`=7 ) AND
            ' (`id_genre`=2 )". If a field reappears after a different one, it starts a new AND
            ' group.
            For Each node As TreeNode In filters
                Dim dbf As DBFilter = CType(node.Tag, DBFilter)
                Select Case dbf.dbField
                    Case "subcategory"
                        ' Only the first subcategory and the first genre filter are kept in idSUB
                        ' and idGENRE. These become the targets for files dropped onto the grid.
                        If idSUB = -1 Then idSUB = dbf.itemID
                        If Not dbf.dbField = sOldField Then
                            If groupOpen Then sSearch &= ") "
                            sSearch &= "AND (`id_subcat`=" & dbf.itemID & " "
                        Else
                            sSearch &= "OR `id_subcat`=" & dbf.itemID & " "
                        End If
                        sOldField = dbf.dbField
                        groupOpen = True
                    Case "genre"
                        If idGENRE = -1 Then idGENRE = dbf.itemID
                        If Not dbf.dbField = sOldField Then
                            If groupOpen Then sSearch &= ") "
                            sSearch &= "AND (`id_genre`=" & dbf.itemID & " "
                        Else
                            sSearch &= "OR `id_genre`=" & dbf.itemID & " "
                        End If
                        sOldField = dbf.dbField
                        groupOpen = True
                    ' Text-valued filters compare the node's visible text. The subcategory, genre,
                    ' start_type and end_type filters use the DBFilter itemID instead.
                    Case "artist"
                        If Not dbf.dbField = sOldField Then
                            If groupOpen Then sSearch &= ") "
                            sSearch &= "AND (`artist`='" & Utils.QueryFix(node.Text) & "' "
                        Else
                            sSearch &= "OR `artist`='" & Utils.QueryFix(node.Text) & "' "
                        End If
                        sOldField = dbf.dbField
                        groupOpen = True
                    Case "album"
                        If Not dbf.dbField = sOldField Then
                            If groupOpen Then sSearch &= ") "
                            sSearch &= "AND (`album`='" & Utils.QueryFix(node.Text) & "' "
                        Else
                            sSearch &= "OR `album`='" & Utils.QueryFix(node.Text) & "' "
                        End If
                        sOldField = dbf.dbField
                        groupOpen = True
                    Case "year"
                        If Not dbf.dbField = sOldField Then
                            If groupOpen Then sSearch &= ") "
                            sSearch &= "AND (`year`='" & Utils.QueryFix(node.Text) & "' "
                        Else
                            sSearch &= "OR `year`='" & Utils.QueryFix(node.Text) & "' "
                        End If
                        sOldField = dbf.dbField
                        groupOpen = True
                    Case "bpm"
                        If Not dbf.dbField = sOldField Then
                            If groupOpen Then sSearch &= ") "
                            sSearch &= "AND (`bpm`='" & Utils.QueryFix(node.Text) & "' "
                        Else
                            sSearch &= "OR `bpm`='" & Utils.QueryFix(node.Text) & "' "
                        End If
                        sOldField = dbf.dbField
                        groupOpen = True
                    Case "mood"
                        If Not dbf.dbField = sOldField Then
                            If groupOpen Then sSearch &= ") "
                            sSearch &= "AND (`mood`='" & Utils.QueryFix(node.Text) & "' "
                        Else
                            sSearch &= "OR `mood`='" & Utils.QueryFix(node.Text) & "' "
                        End If
                        sOldField = dbf.dbField
                        groupOpen = True
                    Case "gender"
                        If Not dbf.dbField = sOldField Then
                            If groupOpen Then sSearch &= ") "
                            sSearch &= "AND (`gender`='" & Utils.QueryFix(node.Text) & "' "
                        Else
                            sSearch &= "OR `gender`='" & Utils.QueryFix(node.Text) & "' "
                        End If
                        sOldField = dbf.dbField
                        groupOpen = True
                    Case "rating"
                        If Not dbf.dbField = sOldField Then
                            If groupOpen Then sSearch &= ") "
                            sSearch &= "AND (`rating`='" & Utils.QueryFix(node.Text) & "' "
                        Else
                            sSearch &= "OR `rating`='" & Utils.QueryFix(node.Text) & "' "
                        End If
                        sOldField = dbf.dbField
                        groupOpen = True
                    Case "language"
                        If Not dbf.dbField = sOldField Then
                            If groupOpen Then sSearch &= ") "
                            sSearch &= "AND (`lang`='" & Utils.QueryFix(node.Text) & "' "
                        Else
                            sSearch &= "OR `lang`='" & Utils.QueryFix(node.Text) & "' "
                        End If
                        sOldField = dbf.dbField
                        groupOpen = True
                    Case "start_type"
                        If Not dbf.dbField = sOldField Then
                            If groupOpen Then sSearch &= ") "
                            sSearch &= "AND (`start_type`='" & Utils.QueryFix(dbf.itemID.ToString) & "' "
                        Else
                            sSearch &= "OR `start_type`='" & Utils.QueryFix(dbf.itemID.ToString) & "' "
                        End If
                        sOldField = dbf.dbField
                        groupOpen = True
                    Case "end_type"
                        If Not dbf.dbField = sOldField Then
                            If groupOpen Then sSearch &= ") "
                            sSearch &= "AND (`end_type`='" & Utils.QueryFix(dbf.itemID.ToString) & "' "
                        Else
                            sSearch &= "OR `end_type`='" & Utils.QueryFix(dbf.itemID.ToString) & "' "
                        End If
                        sOldField = dbf.dbField
                        groupOpen = True
                End Select
            Next
            ' Closes the last open group. The ORDER BY text below starts with a space because this
            ' ")" has no trailing space.
            If groupOpen Then sSearch &= ")"

            '** sort by column
            Dim iCount As Integer
            ' A separate COUNT query over the same WHERE clause gives the total number of matches.
            ' The page query below is limited, so it cannot supply this total.
            Dim dsCount As DataSet = New DataSet
            Dim sSQL As String = "SELECT COUNT( ID ) FROM `songs` WHERE " & sSearch
            Var.MyHost.MysqlQuery(sSQL, dsCount)

            ' Despite its name, SearchResultsEnd holds the total match count and serves as the
            ' denominator of the status label.
            SearchResultsEnd = CType(dsCount.Tables(0).Rows(0).Item(0), Integer)
            dsCount.Dispose()
            sSQL = Nothing

            ' Without a chosen sort column, results are ordered by artist ascending. LIMIT
            ' NewStart,SearchResults selects one page of rows.
            If String.IsNullOrEmpty(_sortColumn) Then
                iCount = Var.MyHost.GetSongs(" " & sSearch & " ORDER BY `artist` ASC LIMIT " & NewStart & "," & Var.MyHost.SearchResults, dtSearch)
            Else
                iCount = Var.MyHost.GetSongs(" " & sSearch & " ORDER BY `" & _sortColumn & "` " & _sortOrder & " LIMIT " & NewStart & "," & Var.MyHost.SearchResults, dtSearch)
            End If

            ' The label is built from SearchResultsStart, not NewStart, so the two must match for
            ' the range to describe the rows shown. For example, start 50 with 25 rows returned
            ' and 120 matches shows "51-75/120".
            lbStatus.Text = CType(SearchResultsStart + 1, String) & "-" & CType(SearchResultsStart + iCount, String) & "/" & CType(SearchResultsEnd, String)

            ' The advanced path restores the row that was last pressed with the mouse if it still
            ' exists on the new page. Otherwise it selects and scrolls to the first row.
            If rowIndexFromMouseDown >= 0 AndAlso rowIndexFromMouseDown < dtSearch.RowCount Then
                dtSearch.Rows(rowIndexFromMouseDown).Selected = True
                dtSearch.FirstDisplayedScrollingRowIndex = rowIndexFromMouseDown
            Else
                If dtSearch.RowCount > 0 Then
                    dtSearch.Rows(0).Selected = True
                    dtSearch.FirstDisplayedScrollingRowIndex = 0
                End If
            End If
        Else
            '* simple search
            idSUB = CType(cbSubcategory.SelectedItem, Utils.TableData).TableID
            ' Index 0 of the genre combo is treated as no genre filter, so idGENRE stays -1 and no
            ' genre clause is added.
            If cbGenre.SelectedIndex > 0 Then
                idGENRE = CType(cbGenre.SelectedItem, Utils.TableData).TableID
            Else
                idGENRE = -1
            End If

            Dim sSearch As String = "`enabled`=1 "
            sSearch &= "AND ((`start_date` <= Now()) AND (`end_date` >= NOW() OR `end_date` = '2002-01-01 00:00:01')) "
            If cbGenre.SelectedIndex > 0 Then sSearch &= "AND `id_genre`=" & idGENRE & " "
            ' Positive ids filter on id_subcat. Negative ids match the selected combo item's
            ' TableName against artist, album or year, and -1 matches tracks with id_subcat 0. Any
            ' non-positive id is then reset to -1 so a drop import cannot use it.
            If idSUB > 0 Then
                sSearch &= "AND `id_subcat`=" & idSUB & " "
            Else
                Select Case idSUB
                    Case -6
                        sSearch &= "AND `artist`='" & Utils.QueryFix(CType(cbSubcategory.SelectedItem, Utils.TableData).TableName) & "' "
                    Case -5
                        sSearch &= "AND `album`='" & Utils.QueryFix(CType(cbSubcategory.SelectedItem, Utils.TableData).TableName) & "' "
                    Case -4
                        sSearch &= "AND `year`='" & Utils.QueryFix(CType(cbSubcategory.SelectedItem, Utils.TableData).TableName) & "' "
                    Case -1
                        sSearch &= "AND `id_subcat`=0 "
                End Select
                idSUB = -1
            End If
            If txSearch.Text.Length > 0 Then
                If Var.AlbumSearch Then
                    sSearch &= " AND (`artist` LIKE '%" & Utils.QueryFix(txSearch.Text) & "%' OR `title` LIKE '%" & Utils.QueryFix(txSearch.Text) & "%' OR `album` LIKE '%" & Utils.QueryFix(txSearch.Text) & "%') "
                Else
                    sSearch &= " AND (`artist` LIKE '%" & Utils.QueryFix(txSearch.Text) & "%' OR `title` LIKE '%" & Utils.QueryFix(txSearch.Text) & "%') "
                End If

            End If

            '** sort by column
            Dim iCount As Integer
            Dim dsCount As DataSet = New DataSet
            Dim sSQL As String = "SELECT COUNT( ID ) FROM `songs` WHERE " & sSearch
            Var.MyHost.MysqlQuery(sSQL, dsCount)

            SearchResultsEnd = CType(dsCount.Tables(0).Rows(0).Item(0), Integer)
            dsCount.Dispose()
            sSQL = Nothing

            If String.IsNullOrEmpty(_sortColumn) Then
                ' Unlike the advanced path, no space precedes ORDER BY here. This relies on every
                ' clause added above ending with a space.
                iCount = Var.MyHost.GetSongs(" " & sSearch & "ORDER BY `artist` ASC LIMIT " & NewStart & "," & Var.MyHost.SearchResults, dtSearch)
            Else
                iCount = Var.MyHost.GetSongs(" " & sSearch & "ORDER BY `" & _sortColumn & "` " & _sortOrder & " LIMIT " & NewStart & "," & Var.MyHost.SearchResults, dtSearch)
            End If

            lbStatus.Text = CType(SearchResultsStart + 1, String) & "-" & CType(SearchResultsStart + iCount, String) & "/" & CType(SearchResultsEnd, String)

            ' Scrolling back to firstSearchRow and reselecting selectedTrack keep the user's place
            ' when the same page is reloaded. Any exception from an out-of-range index is ignored,
            ' leaving the grid as loaded.
            If dtSearch.Rows.Count > firstSearchRow Then
                Try
                    If dtSearch.Rows.Count > 0 Then
                        dtSearch.FirstDisplayedScrollingRowIndex = firstSearchRow
                    End If
                Catch ex As Exception

                End Try
            End If

            ' All rows are deselected first so that only the remembered row stays selected after
            ' the reload.
            If selectedTrack >= 0 Then
                Try
                    If dtSearch.Rows.Count - 1 >= selectedTrack Then
                        For i As Integer = 0 To dtSearch.Rows.Count - 1
                            dtSearch.Rows(i).Selected = False
                        Next
                        dtSearch.Rows(selectedTrack).Selected = True

                    End If
                Catch ex As Exception

                End Try
            End If

        End If
    End Sub

#Region " Drag and Drop Code "

    Sub DtSearchMouseDown(ByVal sender As Object, ByVal e As MouseEventArgs) Handles dtSearch.MouseDown
        ' HitTest returns -1 for headers and empty space. selectedTrack is updated only when an
        ' actual row is hit, so it keeps the previous value otherwise.
        rowIndexFromMouseDown = Me.dtSearch.HitTest(e.X, e.Y).RowIndex
        ' This flag is what DtSearchDragDrop checks to decide whether a drop should be treated as
        ' a file import.
        MouseIsDown = True
        If rowIndexFromMouseDown >= 0 Then selectedTrack = rowIndexFromMouseDown
        If rowIndexFromMouseDown < Me.dtSearch.Rows.Count Then
            If e.Button = Windows.Forms.MouseButtons.Left Then
                If rowIndexFromMouseDown <> -1 Then
                    'Get the dragged data
                    Dim dragSize As Size = SystemInformation.DragSize
                    ' The drag payload is the track's ID cell as text, stored in a new DropList.
                    ' DtSearch_MouseMove consumes and clears that list once the drag begins.
                    Dim strData As String = dtSearch.Rows(rowIndexFromMouseDown).Cells(Tracks.TrackFields.ID.ToString).Value.ToString
                    dragBoxFromMouseDown = New Rectangle(New Point([e].X - CInt(dragSize.Width / 2), CInt([e].Y - dragSize.Height / 2)), dragSize)
                    DropList = New StringCollection
                    DropList.Add(strData)
                Else
                    ' Pressing outside any row empties the drag box, so DtSearch_MouseMove cannot
                    ' start a drag.
                    dragBoxFromMouseDown = Rectangle.Empty
                End If
                'Double Click Handle
                If e.Clicks = 2 AndAlso rowIndexFromMouseDown <> -1 Then
                    ' Double-clicking a row loads the first selected row, not the hit-tested one,
                    ' and passes it to Add2Playlist with 99999 as the second argument.
                    Dim intSearchID As Integer
                    Dim trk As TrackPlayer
                    intSearchID = dtSearch.Rows(dtSearch.SelectedRows(0).Index).Cells(Tracks.TrackFields.ID.ToString).Value.ToString
                    trk = New TrackPlayer
                    trk.LoadInfo(intSearchID, False, True)
                    ' When the sweeper button is selected, Tracks.GetSweeper is applied to the
                    ' loaded track data before it is added.
                    If butSweeper.Selected Then Tracks.GetSweeper(trk.TrackData, 0, -20L)
                    Var.MyHost.Add2Playlist(trk, 99999)
                    trk = Nothing
                End If

            ElseIf rowIndexFromMouseDown <> -1 Then
                'context menu handle
                dtSearch.ClearSelection()
                dtSearch.Rows(rowIndexFromMouseDown).Selected = True
                dtSearch.ContextMenuStrip = SearchContextMenu
            Else
                dtSearch.ContextMenuStrip = Nothing
            End If
        End If
    End Sub

    Private Sub DtSearch_MouseMove(ByVal sender As Object, ByVal e As MouseEventArgs) Handles dtSearch.MouseMove
        If (e.Button And MouseButtons.Left) = MouseButtons.Left Then
            ' A drag starts only after a left-button press on a row has filled DropList and the
            ' mouse has left the drag box. Clearing DropList afterwards prevents a second drag
            ' from the same press.
            If DropList IsNot Nothing AndAlso dragBoxFromMouseDown <> Rectangle.Empty AndAlso Not dragBoxFromMouseDown.Contains(e.X, e.Y) Then
                ' If the mouse moves outside the rectangle, start the drag action
                Dim data As DataObject = New DataObject
                data.SetFileDropList(DropList)
                ' The data carries the ID as a file drop list and the text "SEARCH", so a drop
                ' target can tell an ID from this grid apart from real files.
                data.SetText("SEARCH")
                dtSearch.DoDragDrop(data, DragDropEffects.Copy) ' the only effect is to be copy

                DropList = Nothing
                data = Nothing
            End If
        End If
    End Sub

#End Region

#Region " Drop into Search "

    Sub DtSearchDragDrop(ByVal sender As Object, ByVal e As DragEventArgs) Handles dtSearch.DragDrop
        If MouseIsDown = False Then
            ' Import requires the "File or Folder Import" permission. It also needs both a
            ' positive subcategory id and a positive genre id from the last search, because
            ' imported tracks take those values.
            If Vars.currentUser.ACLExists("Main", "File or Folder Import", True) = False Then Return
            If idSUB > 0 And idGENRE > 0 Then
                Dim fileList() As String = CType(e.Data.GetData("FileDrop", True), String())
                If fileList IsNot Nothing AndAlso fileList.Length > 0 Then
                    ' The ids are copied into selSubcat and selGenre. The worker then uses this
                    ' snapshot even if another search changes idSUB or idGENRE during the import.
                    selSubcat = idSUB
                    selGenre = idGENRE
                    If BackgroundWorker1.IsBusy Then
                        MsgBox("Please wait to finish importing curent files!", MsgBoxStyle.Exclamation, "Notice")
                        Exit Sub
                    Else
                        ' The search inputs and the grid are disabled while the worker runs, so
                        ' the ids and the list cannot change mid-import.
                        ' BackgroundWorker1_RunWorkerCompleted re-enables them.
                        txSearch.Enabled = False
                        dtSearch.Enabled = False
                        cbCategory.Enabled = False
                        cbSubcategory.Enabled = False
                        cbGenre.Enabled = False
                        BackgroundWorker1.RunWorkerAsync(fileList)
                    End If
                End If
            Else
                MsgBox("Please select Category and Genre to import files!", MsgBoxStyle.Exclamation, "Notice")
            End If
        End If
    End Sub

    Sub DTSearch_DragOver(ByVal sender As Object, ByVal e As DragEventArgs) Handles dtSearch.DragOver
        ' Every drag over the grid is accepted as Move, whatever it carries. The checks happen in
        ' DtSearchDragDrop.
        e.Effect = DragDropEffects.Move
    End Sub

    Private Sub BackgroundWorker1_DoWork(ByVal sender As Object, ByVal e As DoWorkEventArgs) Handles BackgroundWorker1.DoWork
        Dim fileList() As String = CType(e.Argument, String())
        Dim TrackLength As Integer = fileList.Length
        Dim iProg As Integer = 0

        If fileList IsNot Nothing AndAlso fileList.Length > 0 Then
            For Each str As String In fileList
                iProg = iProg + 1
                ' Progress is reported before each file is processed, as a rounded percentage.
                ' With 3 files this reports 33, 67 and 100.
                BackgroundWorker1.ReportProgress(CType((iProg / TrackLength) * 100, Integer))
                ' Cancellation is checked once per file. Files already imported stay in the
                ' database.
                If BackgroundWorker1.CancellationPending Then
                    e.Cancel = True
                    Return
                Else
                    Try
                        ' Paths for which Tracks.TrackExists returns true are skipped, so dropping
                        ' the same files again adds nothing.
                        If Not Tracks.TrackExists(str) Then

                            Dim trk As SongData = New SongData() With {.PlayerID = 0, .ID = 0}
                            ' idTrackType selects the TrackTypes value passed to
                            ' Tracks.GetFileInfo. Any value not listed falls back to Music.
                            Select Case idTrackType
                                Case 3
                                    trk = Tracks.GetFileInfo(str, Tracks.TrackTypes.Jingle, True)
                                Case 4, 5
                                    trk = Tracks.GetFileInfo(str, Tracks.TrackTypes.Commercial, True)
                                Case 6
                                    trk = Tracks.GetFileInfo(str, Tracks.TrackTypes.Other, True)
                                Case 7
                                    trk = Tracks.GetFileInfo(str, Tracks.TrackTypes.Podcast, True)
                                Case 8
                                    trk = Tracks.GetFileInfo(str, Tracks.TrackTypes.InternetStream, True)
                                Case Else
                                    trk = Tracks.GetFileInfo(str, Tracks.TrackTypes.Music, True)
                            End Select

                            ' Values from the file are overwritten with the snapshot category and
                            ' genre, the dropped path, the enabled state, the default priority
                            ' from Vars, and zeroed limit and precision settings.
                            trk.IDSubcat = selSubcat
                            trk.IDGenre = selGenre
                            trk.Path = str
                            trk.Enabled = True
                            trk.Weight = CType(Vars.DefaultTrackPriority, Decimal)
                            trk.PlayLimit = 0
                            trk.LimitAction = 0
                            trk.HighPrecision = 0
                            ' The placeholder created above has PlayerID 0. A track is imported
                            ' only if the value returned by GetFileInfo carries a non-zero
                            ' PlayerID.
                            If trk.PlayerID <> 0 Then Tracks.ImportTrack(trk)
                            trk = Nothing
                        End If

                    Catch ex As Exception
                        ' A file that throws is skipped without a message, and the loop moves on
                        ' to the next path. The 100 ms sleep below runs only after files that do
                        ' not throw.
                        Continue For
                    End Try
                    System.Threading.Thread.Sleep(100)
                End If
            Next
        Else
            e.Cancel = True
            Return
        End If
    End Sub

    ''' <summary>
    ''' This runs after success, cancellation or an error alike. It re-enables the inputs and
    ''' reloads the current page so that new tracks appear.
    ''' </summary>
    Private Sub BackgroundWorker1_RunWorkerCompleted(ByVal sender As Object, ByVal e As RunWorkerCompletedEventArgs) _
     Handles BackgroundWorker1.RunWorkerCompleted
        txSearch.Enabled = True
        dtSearch.Enabled = True
        cbCategory.Enabled = True
        cbSubcategory.Enabled = True
        cbGenre.Enabled = True
        DoSearch(SearchResultsStart)
    End Sub

    Private Sub BackgroundWorker1_ProgressChanged(ByVal sender As Object, ByVal e As ProgressChangedEventArgs) _
    Handles BackgroundWorker1.ProgressChanged
        ' This runs on the UI thread through BackgroundWorker, so the label can be updated
        ' directly. The next DoSearch overwrites the text with the result range.
        lbStatus.Text = "Importing: " & CType(e.ProgressPercentage, String) & "%"
    End Sub

#End Region

#Region " Context Menu code "

    Private Sub TlStripAddtoPlaylist_Click(ByVal sender As Object, ByVal e As EventArgs) Handles tlStripAddtoPlaylist.Click
        If dtSearch.SelectedRows.Count <= 0 Then Return
        ' Walks the selected rows from the last entry to the first. Each one is loaded into a
        ' fresh TrackPlayer, optionally given a sweeper, added with 99999 as the second argument
        ' and then disposed.
        For i As Integer = dtSearch.SelectedRows.Count - 1 To 0 Step -1
            Dim intSearchID As Integer
            Dim trk As TrackPlayer
            intSearchID = dtSearch.Rows(dtSearch.SelectedRows(i).Index).Cells(Tracks.TrackFields.ID.ToString).Value.ToString
            trk = New TrackPlayer
            trk.LoadInfo(intSearchID, False, True)
            If butSweeper.Selected Then Tracks.GetSweeper(trk.TrackData, 0, -20L)
            Var.MyHost.Add2Playlist(trk, 99999)
            trk.Dispose()
        Next
    End Sub

    Private Sub PlayNextToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles PlayNextToolStripMenuItem.Click
        If dtSearch.SelectedRows.Count <= 0 Then Return
        For i As Integer = dtSearch.SelectedRows.Count - 1 To 0 Step -1
            Dim intSearchID As Integer
            Dim trk As TrackPlayer
            intSearchID = dtSearch.Rows(dtSearch.SelectedRows(i).Index).Cells(Tracks.TrackFields.ID.ToString).Value.ToString
            trk = New TrackPlayer
            trk.LoadInfo(intSearchID, False, True)
            If butSweeper.Selected Then Tracks.GetSweeper(trk.TrackData, 0, -20L)
            ' Identical to adding to the playlist, except that Add2Playlist receives 0 as its
            ' second argument.
            Var.MyHost.Add2Playlist(trk, 0)
            trk.Dispose()

        Next
    End Sub

    Private Sub TlStripEditTrack_Click(ByVal sender As Object, ByVal e As EventArgs) Handles tlStripEditTrack.Click
        ' Requires the "Track Edit" permission. Only the first selected row is loaded and passed
        ' to ShowTrackDetails.
        If Vars.currentUser.ACLExists("Main", "Track Edit", True) = False Then Return
        If dtSearch.SelectedRows.Count <= 0 Then Return
        Dim intSearchID As Integer
        Dim trk As TrackPlayer
        intSearchID = dtSearch.Rows(dtSearch.SelectedRows(0).Index).Cells(Tracks.TrackFields.ID.ToString).Value.ToString
        trk = New TrackPlayer
        trk.LoadInfo(intSearchID, False, True)
        Var.MyHost.ShowTrackDetails(trk, False, -1)

    End Sub

    Private Sub TlStripDisableTrack_Click(ByVal sender As Object, ByVal e As EventArgs) Handles tlStripDisableTrack.Click
        If Vars.currentUser.ACLExists("Main", "Track Edit", True) = False Then Return
        If dtSearch.SelectedRows.Count <= 0 Then Return
        ' Disabling needs the "Track Edit" permission and a confirmation. Every selected ID is
        ' then passed to Tracks.EnableTrack with False.
        If MsgBox(Lang.GetString(Var.PluginFileName, "txDisableConfirmation", ""), vbOKCancel, "DorneLio") <> vbOK Then Exit Sub

        For i As Integer = 0 To dtSearch.SelectedRows.Count - 1
            Tracks.EnableTrack(dtSearch.Rows(dtSearch.SelectedRows(i).Index).Cells(Tracks.TrackFields.ID.ToString).Value.ToString, False)
        Next
        ' The list is not reloaded here. Setting RefreshList leaves the reload to whatever code
        ' reads that flag.
        RefreshList = True
    End Sub

    Private Sub TlStripDeleteTrack_Click(ByVal sender As Object, ByVal e As EventArgs) Handles tlStripDeleteTrack.Click
        If Vars.currentUser.ACLExists("Main", "Track Delete", True) = False Then Return
        ' The confirmation is asked before the selection is checked, so it also appears when no
        ' row is selected. Deletion needs the "Track Delete" permission.
        If MsgBox(Lang.GetString(Var.PluginFileName, "txDeleteConfirmation", ""), vbOKCancel, "DorneLio") <> vbOK Then Exit Sub
        If dtSearch.SelectedRows.Count <= 0 Then Return
        For i As Integer = 0 To dtSearch.SelectedRows.Count - 1
            Tracks.DeleteTrack(dtSearch.Rows(dtSearch.SelectedRows(i).Index).Cells(Tracks.TrackFields.ID.ToString).Value.ToString)
        Next
        RefreshList = True

    End Sub

#End Region

End Class
