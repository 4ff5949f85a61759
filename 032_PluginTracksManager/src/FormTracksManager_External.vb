' Event handlers for the tracks grid (dtSearch). Four bulk-edit buttons each check the "Track
' Edit" ACL, ask for an OK confirmation, then send one UPDATE per selected row through the host's
' MysqlInsert. Each then sets needsUpdate and reloads whichever view isShowingDuplicates names.
' Clicking a column header toggles the sort, stores a database column in _sortColumn with the
' direction in _sortOrder, and re-runs SearchResults; scrolling records the top visible row in
' firstResult. Other handlers list tracks whose artist and title both repeat, and open Explorer at
' a selected track's file or folder.
Imports System.IO
Imports System.ComponentModel

Partial Public Class FormTracksManager
    Inherits System.Windows.Forms.Form

    Private Sub ButChangeMood_Click(sender As Object, e As EventArgs) Handles butChangeMood.Click
        'Changes Mood
        If garraVan.Vars.currentUser.ACLExists("Main", "Track Edit", 1) = True Then
            Dim msgBoxResult As MsgBoxResult = MsgBox(garraVan.Lang.GetString(Plugin_TracksManager.Var.PluginFileName, "MoodConfirmation", ""), MsgBoxStyle.OkCancel, garraVan.Lang.GetString(Plugin_TracksManager.Var.PluginFileName, "ConfirmationTitle", ""))
            ' Cancel, or closing the box, leaves every row untouched; only OK goes on to the
            ' selection check.
            If msgBoxResult = MsgBoxResult.Ok Then
                If dtSearch.SelectedRows.Count > 0 AndAlso cbMood.SelectedItem IsNot Nothing Then
                    For i As Integer = 0 To dtSearch.SelectedRows.Count - 1
                        ' One UPDATE is sent per selected row. CInt turns the ID cell into a
                        ' whole number before it goes into the WHERE clause, so a non-numeric
                        ' ID throws instead of being sent. Rows are only updated when cbMood
                        ' has a selected item.
                        Dim query As String = "UPDATE `songs` SET `date_modified` = NOW(), `mood` = '" & garraVan.Utils.QueryFix(cbMood.SelectedItem.ToString) & "' WHERE `ID`='" & CInt(dtSearch.Rows(dtSearch.SelectedRows(i).Index).Cells(garraVan.Tracks.TrackFields.ID.ToString).Value.ToString()) & "';"
                        ' MysqlInsert also carries UPDATE statements here. Each row is a separate
                        ' statement, so if a call throws, the loop stops and rows already sent
                        ' keep their new value.
                        Plugin_TracksManager.Var.MyHost.MysqlInsert(query)
                    Next
                    ' The view is rebuilt by the same routine that built it: 1 and 2 re-run the
                    ' duplicate listings (matching DuplicateTypes.ArtistAndTitle and Title), and 0
                    ' reloads the normal results. The value 3, set by ShowDuplicatesFilenames,
                    ' matches no case, so that view is not reloaded here.
                    needsUpdate = True
                    Select Case Me.isShowingDuplicates
                        Case 1
                            ShowDuplicatesArtistAndTitles()
                        Case 2
                            ShowDuplicatesTitles()
                        Case 0
                            RefreshFiles()
                    End Select
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same flow as the mood button, but it writes the selected gender text into `gender`. Only the
    ''' selection count is checked before the loop, not cbGender.
    ''' </summary>
    Private Sub ButChangeGender_Click(sender As Object, e As EventArgs) Handles butChangeGender.Click
        'Changes gender
        If garraVan.Vars.currentUser.ACLExists("Main", "Track Edit", 1) = True Then
            Dim msgBoxResult As MsgBoxResult = MsgBox(garraVan.Lang.GetString(Plugin_TracksManager.Var.PluginFileName, "GenderConfirmation", ""), MsgBoxStyle.OkCancel, garraVan.Lang.GetString(Plugin_TracksManager.Var.PluginFileName, "ConfirmationTitle", ""))
            If msgBoxResult = MsgBoxResult.Ok Then
                If dtSearch.SelectedRows.Count > 0 Then
                    For i As Integer = 0 To dtSearch.SelectedRows.Count - 1
                        ' The combo's item text is passed through QueryFix and quoted.
                        ' date_modified is stamped with the database server's NOW(), not the
                        ' client clock.
                        Dim query As String = "UPDATE `songs` SET `date_modified` = NOW(), `gender` = '" & garraVan.Utils.QueryFix(cbGender.SelectedItem.ToString) & "' WHERE `ID`='" & CInt(dtSearch.Rows(dtSearch.SelectedRows(i).Index).Cells(garraVan.Tracks.TrackFields.ID.ToString).Value.ToString()) & "';"
                        Plugin_TracksManager.Var.MyHost.MysqlInsert(query)
                    Next
                    needsUpdate = True
                    Select Case Me.isShowingDuplicates
                        Case 1
                            ShowDuplicatesArtistAndTitles()
                        Case 2
                            ShowDuplicatesTitles()
                        Case 0
                            RefreshFiles()
                    End Select
                End If

            End If
        End If
    End Sub

    ''' <summary>
    ''' Same flow as the mood button, writing the selected cbLanguage text into the `lang` column.
    ''' </summary>
    Private Sub ButChangeLanguage_Click(sender As Object, e As EventArgs) Handles butChangeLanguage.Click
        'Changes language
        If garraVan.Vars.currentUser.ACLExists("Main", "Track Edit", 1) = True Then
            Dim msgBoxResult As MsgBoxResult = MsgBox(garraVan.Lang.GetString(Plugin_TracksManager.Var.PluginFileName, "LanguageConfirmation", ""), MsgBoxStyle.OkCancel, garraVan.Lang.GetString(Plugin_TracksManager.Var.PluginFileName, "ConfirmationTitle", ""))
            If msgBoxResult = MsgBoxResult.Ok Then
                If dtSearch.SelectedRows.Count > 0 Then
                    For i As Integer = 0 To dtSearch.SelectedRows.Count - 1
                        Dim query As String = "UPDATE `songs` SET `date_modified` = NOW(), `lang` = '" & garraVan.Utils.QueryFix(cbLanguage.SelectedItem.ToString) & "' WHERE `ID`='" & CInt(dtSearch.Rows(dtSearch.SelectedRows(i).Index).Cells(garraVan.Tracks.TrackFields.ID.ToString).Value.ToString()) & "';"
                        Plugin_TracksManager.Var.MyHost.MysqlInsert(query)
                    Next
                    needsUpdate = True
                    Select Case Me.isShowingDuplicates
                        Case 1
                            ShowDuplicatesArtistAndTitles()
                        Case 2
                            ShowDuplicatesTitles()
                        Case 0
                            RefreshFiles()
                    End Select
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same flow as the other bulk edits, but the rating is taken from the combo's position, not
    ''' its text.
    ''' </summary>
    Private Sub ButRatingChange_Click(sender As Object, e As EventArgs) Handles butRatingChange.Click
        'Changes Rating
        If garraVan.Vars.currentUser.ACLExists("Main", "Track Edit", 1) = True Then
            Dim msgBoxResult As MsgBoxResult = MsgBox(garraVan.Lang.GetString(Plugin_TracksManager.Var.PluginFileName, "RatingConfirmation", ""), MsgBoxStyle.OkCancel, garraVan.Lang.GetString(Plugin_TracksManager.Var.PluginFileName, "ConfirmationTitle", ""))
            If msgBoxResult = MsgBoxResult.Ok Then
                If dtSearch.SelectedRows.Count > 0 Then
                    For i As Integer = 0 To dtSearch.SelectedRows.Count - 1
                        ' SelectedIndex is stored as the rating, so picking the third entry writes
                        ' '2' whatever its caption says. With nothing selected the index is -1,
                        ' and '-1' is written.
                        Dim query As String = "UPDATE `songs` SET `date_modified` = NOW(), `rating` = '" & garraVan.Utils.QueryFix(cbRating.SelectedIndex.ToString) & "' WHERE `ID`='" & CInt(dtSearch.Rows(dtSearch.SelectedRows(i).Index).Cells(garraVan.Tracks.TrackFields.ID.ToString).Value.ToString()) & "';"
                        Plugin_TracksManager.Var.MyHost.MysqlInsert(query)
                    Next
                    needsUpdate = True
                    Select Case Me.isShowingDuplicates
                        Case 1
                            ShowDuplicatesArtistAndTitles()
                        Case 2
                            ShowDuplicatesTitles()
                        Case 0
                            RefreshFiles()
                    End Select
                End If
            End If
        End If

    End Sub

    ''' <summary>
    ''' Keeps firstResult in step with the top visible row while the user scrolls.
    ''' </summary>
    Private Sub DtSearch_Scroll(sender As Object, e As ScrollEventArgs) Handles dtSearch.Scroll
        Try
            ' FirstDisplayedCell is Nothing when no cell is on screen, for example in an empty
            ' grid. The exception is swallowed and firstResult keeps its previous value.
            firstResult = Me.dtSearch.FirstDisplayedCell.RowIndex
        Catch ex As Exception

        End Try

    End Sub

    Private Sub DisplayDuplicateFilenamesToolStripMenuItem_Click(sender As Object, e As EventArgs)
    End Sub

    ''' <summary>
    ''' Fills the grid with every song whose artist and title pair occurs more than once, and marks
    ''' the view as 3 in isShowingDuplicates.
    ''' </summary>
    Private Sub ShowDuplicatesFilenames()
        isShowingDuplicates = 3
        ' The inner query counts rows per artist and title and keeps groups of two or more;
        ' joining back to songs returns each member row. For example, three rows with the same
        ' artist and title give three result rows, each with NumDuplicates = 3, and they stay
        ' adjacent because of ORDER BY t.title.
        Dim query = "SELECT * FROM songs t JOIN 
     (SELECT artist, title, count(*) as NumDuplicates
      FROM songs
      GROUP BY artist, title 
      HAVING NumDuplicates > 1
     ) tsum
     ON t.artist = tsum.artist AND t.title = tsum.title ORDER BY t.title ASC;"
        ' GetDuplicates loads the rows into dtSearch and returns their count, which feeds the
        ' status label.
        Dim iResults As Integer = GetDuplicates(query, Me.dtSearch)
        ' No row starts selected, so a bulk edit clicked straight afterwards finds SelectedRows
        ' empty and changes nothing.
        dtSearch.ClearSelection()
        StatusLabel.Text = iResults & " Results."
    End Sub


    Private Sub DtSearch_ColumnHeaderMouseClick(sender As Object, e As DataGridViewCellMouseEventArgs) Handles dtSearch.ColumnHeaderMouseClick

        ' Every other header loses its arrow, so only the clicked column shows a sort direction.
        Dim selectedColumn As DataGridViewColumn = dtSearch.Columns(e.ColumnIndex)
        For Each column As DataGridViewColumn In dtSearch.Columns
            If (column.Index <> selectedColumn.Index) Then
                column.HeaderCell.SortGlyphDirection = SortOrder.None
            End If
        Next
        ' The direction toggles from the clicked column's current glyph. A column showing None or
        ' Descending sorts ascending, and one showing Ascending sorts descending. Clicking Year
        ' three times gives ASC, DESC, ASC.
        If (selectedColumn.HeaderCell.SortGlyphDirection = SortOrder.Ascending) Then
            ' dtSearch.Sort reorders only the rows already in the grid; _sortOrder records the
            ' same direction as text.
            dtSearch.Sort(selectedColumn, ListSortDirection.Descending)
            selectedColumn.HeaderCell.SortGlyphDirection = SortOrder.Descending
            _sortOrder = "DESC"

        Else
            dtSearch.Sort(selectedColumn, ListSortDirection.Ascending)
            selectedColumn.HeaderCell.SortGlyphDirection = SortOrder.Ascending
            _sortOrder = "ASC"
        End If

        ' Grid column names are mapped to the database column names of the songs table. For
        ' example, "DatePlayed" becomes "date_played", and any unlisted column becomes "".
        Select Case selectedColumn.Name
            Case "Artist"
                _sortColumn = "artist"
            Case "Title"
                _sortColumn = "title"
            Case "Year"
                _sortColumn = "year"
            Case "Bpm"
                _sortColumn = "bpm"
            Case "OriginalArtist"
                _sortColumn = "original_artist"
            Case "Composer"
                _sortColumn = "composer"
            Case "Publisher"
                _sortColumn = "publisher"
            Case "ID"
                _sortColumn = "ID"
            Case "Weight"
                _sortColumn = "weight"
            Case "DatePlayed"
                _sortColumn = "date_played"
            Case "ArtistPlayed"
                _sortColumn = "artist_played"
            Case "TitlePlayed"
                _sortColumn = "title_played"
            Case "AlbumPlayed"
                _sortColumn = "album_played"
            Case "DateAdded"
                _sortColumn = "date_added"
            Case "DateModified"
                _sortColumn = "date_modified"
            Case "StartDate"
                _sortColumn = "start_date"
            Case "EndDate"
                _sortColumn = "end_date"
            Case "Isrc"
                _sortColumn = "isrc"
            Case "CountPlayed"
                _sortColumn = "count_played"
            Case "Duration"
                _sortColumn = "duration"
            Case "DiscNo"
                _sortColumn = "disc_no"
            Case "TrackNo"
                _sortColumn = "track_no"
            Case Else
                _sortColumn = ""
        End Select
        ' Only mapped columns trigger a new search, run with the current search text and start
        ' position. For an unmapped column the in-grid sort from above is the only effect.
        If Not String.IsNullOrEmpty(_sortColumn) Then
            SearchResults(garraVan.Utils.QueryFix(txSearch.Text), searchResultsStart)
        End If
    End Sub

    Private Sub ShowInExplorerToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ShowInExplorerToolStripMenuItem.Click
        'Handles the right-click Show in Explorer button
        If dtSearch.SelectedRows.Count > 0 Then
            Try
                ' Disposing the Process object only releases its handle; the Explorer window it
                ' started stays open.
                Using myProcess As New Process
                    myProcess.StartInfo.FileName = "explorer.exe"
                    ' Only the first selected row is used. When the file exists, Explorer's
                    ' /select switch opens its folder with the file highlighted; the path is
                    ' wrapped in quotes so spaces survive.
                    If File.Exists(dtSearch.SelectedRows(0).Cells(garraVan.Tracks.TrackFields.Path.ToString).Value.ToString()) Then
                        myProcess.StartInfo.Arguments = "/select, """ & dtSearch.SelectedRows(0).Cells(garraVan.Tracks.TrackFields.Path.ToString).Value.ToString() & """"
                    Else
                        ' GetDirectoryName needs no file on disk, so a missing track still opens
                        ' the folder it was expected in.
                        Dim directory = System.IO.Path.GetDirectoryName(dtSearch.SelectedRows(0).Cells(garraVan.Tracks.TrackFields.Path.ToString).Value.ToString())
                        myProcess.StartInfo.Arguments = """" & directory & """"
                    End If
                    myProcess.Start()
                End Using
            Catch ex As Exception
                ' Any failure, such as a missing Path cell value or Explorer failing to start, is
                ' shown to the user instead of being thrown.
                MsgBox(ex.Message)
            End Try
        End If

    End Sub

    ''' <summary>
    ''' Same behaviour as ShowInExplorerToolStripMenuItem_Click, bound to a second menu item: it
    ''' highlights the first selected track's file, or opens its folder if the file is gone.
    ''' </summary>
    Private Sub ShowInWindowsExplorerToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ShowInWindowsExplorerToolStripMenuItem.Click
        If dtSearch.SelectedRows.Count > 0 Then
            Try
                Using myProcess As New Process
                    myProcess.StartInfo.FileName = "explorer.exe"
                    If File.Exists(dtSearch.SelectedRows(0).Cells(garraVan.Tracks.TrackFields.Path.ToString).Value.ToString()) Then
                        myProcess.StartInfo.Arguments = "/select, """ & dtSearch.SelectedRows(0).Cells(garraVan.Tracks.TrackFields.Path.ToString).Value.ToString() & """"
                    Else
                        Dim directory = System.IO.Path.GetDirectoryName(dtSearch.SelectedRows(0).Cells(garraVan.Tracks.TrackFields.Path.ToString).Value.ToString())
                        myProcess.StartInfo.Arguments = """" & directory & """"
                    End If
                    myProcess.Start()
                End Using
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        End If

    End Sub
End Class
