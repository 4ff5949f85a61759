' Runs the track search grid of a tracks manager form: it builds grid columns from saved settings,
' turns the filter controls into SQL conditions on the songs table, pages the results, and applies
' bulk edits to the selected rows. Filter handlers reset the paging state (searchResultsStart,
' rowIndexFromMouseDown, isShowingDuplicates) and then call SearchResults. Text search waits on
' Timer1 before it queries. Each bulk edit sets needsUpdate and re-runs whichever view is showing,
' either the normal search or a duplicates view. On close, the column layout is saved for
' SetupColumns to read back, and needsUpdate asks the host to refresh its GUI.
Imports System.ComponentModel
Imports System.IO
Imports garraVan
Imports garraVan.Utils
Imports garraVan.Categories
Imports garraVan.Lang
Imports garraVan.Vars

Partial Public Class FormTracksManager
    Inherits System.Windows.Forms.Form

    ' Member variables  

    ' this is a *rowIndex* not an *ID*

    ' number of first result number for paging

    ' if the form is loaded

    Friend Sub SetupColumns()
        ' Clearing columns and rows first lets this method run again without adding the same
        ' columns twice.
        dtSearch.Columns.Clear()
        dtSearch.Rows.Clear()

        dtSearch.AllowUserToResizeColumns = True
        dtSearch.ReadOnly = False

        For Each col As String In [Enum].GetNames(GetType(garraVan.Tracks.TrackFields))
            Try
                ' The stored value is the display index that FormTracksManagerFormClosing saved,
                ' or -1 for a hidden column, with "0" when nothing was saved; e.g. Artist saved as
                ' "3" gives AddColumn("Artist", True, 3), while a value CInt cannot convert throws
                ' and skips the field.
                Dim curIdx As Integer = CInt(garraVan.Settings.Item(PluginFileName, col, "0"))
                If curIdx >= 0 Then
                    AddColumn(col, True, curIdx)
                Else
                    ' ID and Path are kept in the grid even when saved as hidden. The state,
                    ' date, delete, reset, play and edit actions all read cells by these two
                    ' column names.
                    If col = garraVan.Tracks.TrackFields.ID.ToString Or 
                        col = garraVan.Tracks.TrackFields.Path.ToString Then
                        ' Hidden ID and Path are appended, using the current column count as their
                        ' index.
                        AddColumn(col, False, dtSearch.ColumnCount)
                    End If
                End If
            Catch ex As Exception
                ' silently fail and not add this column
            End Try
        Next

        For Each dc As DataGridViewColumn In dtSearch.Columns
            ' Programmatic mode stops the grid from sorting its own page; ordering comes from
            ' _sortColumn and _sortOrder in the SQL that SearchResults builds.
            dc.SortMode = DataGridViewColumnSortMode.Programmatic

            Select Case dc.Name

                ' Text-heavy fields share the spare width, each at least 100 pixels wide.
                Case garraVan.Tracks.TrackFields.Album.ToString,
                    garraVan.Tracks.TrackFields.Copyright.ToString,
                    garraVan.Tracks.TrackFields.Artist.ToString,
                    garraVan.Tracks.TrackFields.Composer.ToString,
                    garraVan.Tracks.TrackFields.DatePlayed.ToString,
                    garraVan.Tracks.TrackFields.ArtistPlayed.ToString,
                    garraVan.Tracks.TrackFields.OriginalArtist.ToString,
                    garraVan.Tracks.TrackFields.Path.ToString,
                    garraVan.Tracks.TrackFields.Publisher.ToString,
                    garraVan.Tracks.TrackFields.Title.ToString

                    dc.MinimumWidth = 100
                    dc.AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill

                Case garraVan.Tracks.TrackFields.Bpm.ToString,
                    garraVan.Tracks.TrackFields.Isrc.ToString,
                    garraVan.Tracks.TrackFields.TrackNo.ToString,
                    garraVan.Tracks.TrackFields.ID.ToString,
                    CType(25, garraVan.Tracks.TrackFields).ToString,
                    garraVan.Tracks.TrackFields.DiscNo.ToString,
                    garraVan.Tracks.TrackFields.Weight.ToString,
                    garraVan.Tracks.TrackFields.Year.ToString

                    ' These short fields are centred and start at 50 pixels, then size to the rows
                    ' on screen.
                    Dim dataGridViewCellStyle2 As New DataGridViewCellStyle With {
                        .Alignment = DataGridViewContentAlignment.MiddleCenter,
                        .Format = Format("N"),
                        .NullValue = Nothing
                    }
                    dc.DefaultCellStyle = dataGridViewCellStyle2
                    dc.DefaultCellStyle = dataGridViewCellStyle2
                    dc.AutoSizeMode = DataGridViewAutoSizeColumnMode.DisplayedCells
                    dc.Width = 50

                Case CType(26, garraVan.Tracks.TrackFields).ToString,
                        CType(27, garraVan.Tracks.TrackFields).ToString,
                        CType(28, garraVan.Tracks.TrackFields).ToString,
                        CType(29, garraVan.Tracks.TrackFields).ToString,
                        CType(30, garraVan.Tracks.TrackFields).ToString,
                        CType(31, garraVan.Tracks.TrackFields).ToString,
                        garraVan.Tracks.TrackFields.AlbumArt.ToString
                    ' The same centred, displayed-cells layout as above, differing only in the
                    ' format string.
                    Dim dataGridViewCellStyle2 As New DataGridViewCellStyle With {
                        .Alignment = DataGridViewContentAlignment.MiddleCenter,
                        .Format = Format("y"),
                        .NullValue = Nothing
                    }
                    dc.DefaultCellStyle = dataGridViewCellStyle2
                    dc.DefaultCellStyle = dataGridViewCellStyle2
                    dc.AutoSizeMode = DataGridViewAutoSizeColumnMode.DisplayedCells
                    dc.Width = 50

                Case Else
                    ' Any other field is centred with the "t" format and sized across all rows,
                    ' not only the displayed ones.
                    Dim dataGridViewCellStyle2 As New DataGridViewCellStyle With {
                        .Alignment = DataGridViewContentAlignment.MiddleCenter,
                        .Format = "t",
                        .NullValue = Nothing
                    }
                    dc.DefaultCellStyle = dataGridViewCellStyle2
                    dc.AutoSizeMode = DataGridViewAutoSizeColumnMode.AllCells
            End Select
        Next

        ' The category and genre lists are filled only after the grid columns exist.
        PopulateCategories()
        PopulateGenre()
    End Sub

    Private Sub PopulateCategories()
        ' The same source fills both combos; True is passed only for cbCategory, the one
        ' SearchResults reads as a filter.
        PopulateCatList(cbCategory, True)
        PopulateCatList(cbCategoryChange, False)
    End Sub

    ''' <summary>
    ''' Category 0 is the one case that gets True; any other ID, negative ones included, gets False.
    ''' </summary>
    Private Sub PopulateSubcategory(ByVal CategoryID As Integer)
        If CategoryID = 0 Then
            PopulateSubCatList(CategoryID, cbSubcategory, True)
        Else
            PopulateSubCatList(CategoryID, cbSubcategory, False)
        End If
    End Sub

    Private Sub PopulateGenre()
        PopulateGenreList(cbGenre, True)
        PopulateGenreList(cbGenreChange, False)
    End Sub

    Private Sub RefreshFiles()
        ' Re-runs the current search at the current page, so an edit keeps the user on the page
        ' they were viewing.
        SearchResults(QueryFix(txSearch.Text), searchResultsStart)
    End Sub

    ''' <summary>
    ''' Collects conditions into tmpEnabled, each starting with " AND", then counts all matches and
    ''' loads one page of MyHost.SearchResults rows starting at NewStart.
    ''' </summary>
    Private Sub SearchResults(ByVal Keyword As String, ByVal NewStart As Integer)
        ' check for presence of mandatory fields to run query
        If cbGenre.Items.Count = 0 Or cbSubcategory.Items.Count = 0 Or isLoaded = False Then
            ' Returns with no query until isLoaded is set and both the genre and subcategory lists
            ' have items, which lets handlers fire safely while the form fills its lists.
            Return
        End If

        Dim sNV As Integer = CType(cbSubcategory.SelectedItem, TableData).TableID
        Dim sGenre As Integer = CType(cbGenre.SelectedItem, TableData).TableID

        Dim tmpEnabled As String = Nothing
        ' Index 0 adds no state filter; indexes 1, 2 and 3 match enabled values '1', '0' and '-1'.
        Select Case cbEnabled.SelectedIndex
            Case 1
                tmpEnabled = tmpEnabled & " AND enabled = '1'"
            Case 2
                tmpEnabled = tmpEnabled & " AND enabled = '0'"
            Case 3
                tmpEnabled = tmpEnabled & " AND enabled = '-1'"
            Case Else
        End Select

        If cbTrType.SelectedIndex > 0 Then
            ' The song_type value is the index minus one, so index 0 means any type and index 3
            ' filters song_type=2.
            tmpEnabled = tmpEnabled & " AND `song_type`=" & (cbTrType.SelectedIndex - 1)
        End If

        ' A positive subcategory ID filters id_subcat only when a real category (index above 0) is
        ' chosen.
        If sNV > 0 Then
            If cbCategory.SelectedIndex > 0 Then tmpEnabled = tmpEnabled & " AND `id_subcat`=" & sNV
        Else
            ' Non-positive IDs are special entries: -6, -5 and -4 match artist, album or year
            ' against the entry's own name, e.g. an entry with ID -5 named Blue adds AND
            ' `album`='Blue'. -1 finds tracks with id_subcat=0, and any other value, 0 included,
            ' adds nothing.
            Select Case sNV
                Case -6
                    tmpEnabled = tmpEnabled & " AND `artist`='" & QueryFix(CType(cbSubcategory.SelectedItem, TableData).TableName) & "'"
                Case -5
                    tmpEnabled = tmpEnabled & " AND `album`='" & QueryFix(CType(cbSubcategory.SelectedItem, TableData).TableName) & "'"
                Case -4
                    tmpEnabled = tmpEnabled & " AND `year`='" & QueryFix(CType(cbSubcategory.SelectedItem, TableData).TableName) & "'"
                Case -1
                    tmpEnabled = tmpEnabled & " AND `id_subcat`=0"
                Case Else
                    ' Something unknown
            End Select
        End If

        ' Genre index 0 leaves genre unfiltered.
        If cbGenre.SelectedIndex > 0 Then
            tmpEnabled = tmpEnabled & " AND `id_genre`=" & sGenre
        End If

        If Not Keyword Is "" And Keyword IsNot Nothing Then
            ' Callers pass the keyword through QueryFix, and it matches as a substring of either
            ' artist or title.
            Dim artistORtitle As String = " AND (artist LIKE '%" & Keyword & "%' OR title LIKE '%" & Keyword & "%')"

            tmpEnabled += artistORtitle
        End If

        ' get total result set
        Dim ds As New DataSet
        ' The constant `ID` > 0 base lets every collected condition begin with AND, and the count
        ' covers the whole filtered set rather than the page.
        Dim strSQL = "SELECT COUNT( ID ) FROM `songs` WHERE `ID` > 0" & tmpEnabled

        MyHost.MysqlQuery(strSQL, ds)
        ' searchResultsEnd holds the total match count, used by the paging buttons and the status
        ' label.
        searchResultsEnd = ds.Tables(0).Rows(0)(0)
        ds.Dispose()

        If String.IsNullOrEmpty(_sortColumn) Then
            Dim iSizeResults As Integer
            ' With no sort column chosen, rows come back by artist ascending; LIMIT start,count
            ' skips NewStart rows.
            iSizeResults = MyHost.GetSongs("`ID` > 0 " & tmpEnabled & " ORDER BY `artist` ASC LIMIT " & NewStart & "," & MyHost.SearchResults,
                                                   dtSearch)
            ' The label shows a 1-based range over the total, e.g. start 50, 25 rows and 120
            ' matches give "51-75/120"; it reads searchResultsStart, which every caller here also
            ' passes as NewStart.
            StatusLabel.Text = (searchResultsStart + 1 & "-" & (searchResultsStart + iSizeResults)) & "/" & searchResultsEnd
        Else
            Dim iSizeResults As Integer = MyHost.GetSongs("`ID` > 0 " & tmpEnabled & " ORDER BY `" & _sortColumn & "` " & _sortOrder & " LIMIT " & NewStart & "," & MyHost.SearchResults,
                                                   dtSearch)
            StatusLabel.Text = (searchResultsStart + 1 & "-" & (searchResultsStart + iSizeResults)) & "/" & searchResultsEnd
        End If

        If dtSearch.RowCount > 0 Then
            dtSearch.ClearSelection()
            ' highlight the first row
            If rowIndexFromMouseDown >= 0 AndAlso
                    rowIndexFromMouseDown < dtSearch.RowCount Then
                dtSearch.Rows(rowIndexFromMouseDown).Selected = True
            ElseIf dtSearch.RowCount > 0 Then
                dtSearch.Rows(0).Selected = True
            End If

            ' The saved scroll position is applied only when it falls within the loaded rows.
            If firstResult < dtSearch.Rows.Count AndAlso dtSearch.Rows.Count > 0 Then
                dtSearch.FirstDisplayedScrollingRowIndex = firstResult
            End If
        End If
    End Sub

    Private Sub CbCategorySelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) _
        Handles cbCategory.SelectedIndexChanged
        ' A new category reloads the subcategories, and selecting the first one fires
        ' CbSubcategorySelectedIndexChanged, which runs the search.
        PopulateSubcategory(CType(cbCategory.SelectedItem, TableData).TableID)
        rowIndexFromMouseDown = 0

        isShowingDuplicates = DuplicateTypes.None

        If cbSubcategory.Items.Count > 0 Then
            cbSubcategory.SelectedIndex = 0
        End If
    End Sub

    Private Sub CbSubcategorySelectedIndexChanged(sender As Object, e As EventArgs) _
        Handles cbSubcategory.SelectedIndexChanged
        ' Each filter handler goes back to the first page and first row and leaves any duplicates
        ' view before searching.
        searchResultsStart = 0
        rowIndexFromMouseDown = 0
        isShowingDuplicates = DuplicateTypes.None
        SearchResults(QueryFix(txSearch.Text), searchResultsStart)
    End Sub

    Private Sub CbGenreSelectedIndexChanged(sender As Object, e As EventArgs) Handles cbGenre.SelectedIndexChanged
        searchResultsStart = 0
        rowIndexFromMouseDown = 0
        isShowingDuplicates = DuplicateTypes.None
        SearchResults(QueryFix(txSearch.Text), searchResultsStart)
    End Sub

    Private Sub CbEnabledSelectedIndexChanged(sender As Object, e As EventArgs) Handles cbEnabled.SelectedIndexChanged
        oldEnabled = cbEnabled.SelectedIndex
        searchResultsStart = 0
        rowIndexFromMouseDown = 0
        isShowingDuplicates = DuplicateTypes.None
        SearchResults(QueryFix(txSearch.Text), searchResultsStart)
    End Sub

    Private Sub TxSearchTextChanged(sender As Object, e As EventArgs) Handles txSearch.TextChanged
        ' allow user to type before querying
        isShowingDuplicates = DuplicateTypes.None

        ' Switching the timer off and on restarts its countdown on each keystroke, so Timer1_Tick
        ' runs once after typing stops.
        Timer1.Enabled = False
        Timer1.Enabled = True
    End Sub

    Private Sub CbTrTypeSelectedIndexChanged(sender As Object, e As EventArgs) Handles cbTrType.SelectedIndexChanged
        oldType = cbTrType.SelectedIndex
        searchResultsStart = 0
        rowIndexFromMouseDown = 0
        isShowingDuplicates = DuplicateTypes.None
        SearchResults(QueryFix(txSearch.Text), searchResultsStart)
    End Sub

    Private Sub BTForwardClick(sender As Object, e As EventArgs) Handles btForward.Click
        ' Paging works only in the normal search view. SearchNextPage returns the new start, and
        ' an unchanged value means there is no page to move to, so no query runs.
        If isShowingDuplicates = DuplicateTypes.None Then
            Dim tmpStartAt As Integer = SearchNextPage(searchResultsStart, searchResultsEnd, True)
            rowIndexFromMouseDown = 0
            If tmpStartAt <> searchResultsStart Then
                searchResultsStart = tmpStartAt
                SearchResults(QueryFix(txSearch.Text), searchResultsStart)
            End If
        End If
    End Sub

    Private Sub BtBackClick(sender As Object, e As EventArgs) Handles btBack.Click
        If isShowingDuplicates = DuplicateTypes.None Then
            ' Mirrors BTForwardClick, passing False to SearchNextPage for the previous page.
            Dim tmpStartAt As Integer = SearchNextPage(searchResultsStart, searchResultsEnd, False)
            rowIndexFromMouseDown = 0
            If tmpStartAt <> searchResultsStart Then
                searchResultsStart = tmpStartAt
                SearchResults(QueryFix(txSearch.Text), searchResultsStart)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Needs the Track Edit right and a confirmation, then writes enabled 1 or 0 and a new
    ''' date_modified to each selected row; the -1 state that the filter offers is never written
    ''' here.
    ''' </summary>
    Private Sub TrackState(ByVal tEnabled As Boolean)
        If Vars.currentUser.ACLExists("Main", "Track Edit", True) = False Then
            Return
        End If

        If MsgBox(GetString(PluginFileName, "StateConfirmation", ""), MsgBoxStyle.OkCancel,
                  GetString(PluginFileName, "ConfirmationTitle", "")) = MsgBoxResult.Ok Then
            ' change state in all the currently selected rows

            If dtSearch.SelectedRows.Count <= 0 Then Exit Sub

            For i As Integer = 0 To dtSearch.SelectedRows.Count - 1
                Dim tmpSQL As String
                If tEnabled = True Then
                    ' The ID is read by column name, which works because SetupColumns keeps the ID
                    ' column even when it is hidden.
                    tmpSQL = "UPDATE `songs` SET `date_modified` = NOW(), `enabled` = 1 WHERE `ID` = '" & CInt(dtSearch.Rows(dtSearch.SelectedRows(i).Index).Cells(Tracks.TrackFields.ID.ToString).Value.
                        ToString) & "';"
                Else
                    tmpSQL = "UPDATE `songs` SET `date_modified` = NOW(), `enabled` = 0 WHERE `ID` = '" & CInt(dtSearch.Rows(dtSearch.SelectedRows(i).Index).Cells(Tracks.TrackFields.ID.ToString).Value.
                        ToString) & "';"
                End If

                MyHost.MysqlInsert(tmpSQL)
            Next i

            ' needsUpdate makes closing the form ask the host to refresh its GUI.
            needsUpdate = True

            ' The view that was showing is rebuilt, so a duplicates list stays a duplicates list
            ' after the edit.
            Select Case isShowingDuplicates

                Case DuplicateTypes.None
                    RefreshFiles()
                Case DuplicateTypes.ArtistAndTitle
                    ShowDuplicatesArtistAndTitles()
                Case DuplicateTypes.Title
                    ShowDuplicatesTitles()
            End Select
        End If
    End Sub

    ''' <summary>
    ''' Whether each date is written is decided by the dpStart and dpEnd checkboxes, not by the
    ''' arguments; an unchecked picker writes the fixed value 2002-01-01 00:00:01 instead.
    ''' </summary>
    Private Sub TrackStartEndDate(ByVal StartDate As Date, ByVal EndDate As Date)
        If Vars.currentUser.ACLExists("Main", "Track Edit", True) = False Then
            Return
        End If

        If MsgBox(GetString(PluginFileName, "StateConfirmation", ""), MsgBoxStyle.OkCancel,
                  GetString(PluginFileName, "ConfirmationTitle", "")) = MsgBoxResult.Ok Then
            ' change state in all the currently selected rows
            Dim sDateStart As Date
            Dim sDateEnd As Date

            If dpStart.Checked Then
                sDateStart = StartDate
            Else
                sDateStart = "2002-01-01 00:00:01"
            End If
            If dpEnd.Checked Then
                sDateEnd = EndDate
            Else
                sDateEnd = "2002-01-01 00:00:01"
            End If
            If dtSearch.SelectedRows.Count <= 0 Then Exit Sub

            For i As Integer = 0 To dtSearch.SelectedRows.Count - 1
                Dim tmpSQL As String = "UPDATE `songs` SET "
                tmpSQL = tmpSQL & "`date_modified` = NOW(), "
                ' Dates are written as yyyy-MM-dd HH:mm:ss in invariant culture, so the SQL text
                ' does not change with the user's locale.
                tmpSQL = tmpSQL & "`start_date` = '" & sDateStart.ToString("yyyy-MM-dd HH:mm:ss", Globalization.CultureInfo.InvariantCulture) & "', "
                tmpSQL = tmpSQL & "`end_date` = '" & sDateEnd.ToString("yyyy-MM-dd HH:mm:ss", Globalization.CultureInfo.InvariantCulture) & "' "
                tmpSQL = tmpSQL & "WHERE `ID` = '" & CInt(dtSearch.Rows(dtSearch.SelectedRows(i).Index).Cells(Tracks.TrackFields.ID.ToString).Value.
                    ToString) & "';"
                MyHost.MysqlInsert(tmpSQL)
            Next i

            needsUpdate = True

            Select Case isShowingDuplicates
                Case DuplicateTypes.None
                    RefreshFiles()
                Case DuplicateTypes.ArtistAndTitle
                    ShowDuplicatesArtistAndTitles()
                Case DuplicateTypes.Title
                    ShowDuplicatesTitles()
            End Select
        End If
    End Sub

    ''' <summary>
    ''' Needs the Track Delete right, which is separate from Track Edit. With deleteFromDrive set,
    ''' each file goes to the recycle bin before its database row is removed.
    ''' </summary>
    Private Sub DeleteTracks(ByVal deleteFromDrive As Boolean)
        ' Check ACLs here
        If Vars.currentUser.ACLExists("Main", "Track Delete", True) = False Then
            Return
        End If
        If MsgBox(GetString(PluginFileName, "DeleteConfirmation", ""), MsgBoxStyle.OkCancel,
                  GetString(PluginFileName, "ConfirmationTitle", "")) = MsgBoxResult.Ok Then
            ' change state in all the currently selected rows

            If dtSearch.SelectedRows.Count <= 0 Then Exit Sub

            For i As Integer = 0 To dtSearch.SelectedRows.Count - 1
                If deleteFromDrive Then
                    Dim trackPath As String = dtSearch.Rows(dtSearch.SelectedRows(i).Index).
                        Cells(Tracks.TrackFields.Path.ToString).Value.ToString
                    Try
                        If Not String.IsNullOrEmpty(trackPath) AndAlso
                            File.Exists(trackPath) Then

                            ' The recycle-bin option means the file is moved, not erased, and only
                            ' error dialogs are shown.
                            My.Computer.FileSystem.DeleteFile(trackPath, FileIO.UIOption.OnlyErrorDialogs,
                                                                  FileIO.RecycleOption.SendToRecycleBin)
                        End If
                    Catch ex As Exception
                        ' This is already an option in tracks editor so i'll just dump to the log for the moment
                        LogMe("Tracks Manager File Delete Error: " & ex.Message, True)
                    End Try
                    trackPath = Nothing
                End If
                ' The row is deleted whether or not the file step ran or succeeded.
                Dim tmpSQL As String = "DELETE FROM `songs` WHERE `ID`='" & CInt(dtSearch.Rows(dtSearch.SelectedRows(i).Index).Cells(Tracks.TrackFields.ID.ToString).Value.
                    ToString) & "';"
                MyHost.MysqlInsert(tmpSQL)
                tmpSQL = Nothing
            Next i

            needsUpdate = True

            Select Case isShowingDuplicates
                Case DuplicateTypes.None
                    RefreshFiles()
                Case DuplicateTypes.ArtistAndTitle
                    ShowDuplicatesArtistAndTitles()
                Case DuplicateTypes.Title
                    ShowDuplicatesTitles()
            End Select
        End If
    End Sub

    Private Sub BEnableClick(sender As Object, e As EventArgs)
        TrackState(True)
    End Sub

    Private Sub BDisableClick(sender As Object, e As EventArgs)
        TrackState(False)
    End Sub

    Private Sub BDeleteClick(sender As Object, e As EventArgs)
        ' Passes False, so only database rows go and the audio files stay on disk.
        DeleteTracks(False)
    End Sub

    Private Sub BCloseClick(ByVal sender As Object, ByVal e As EventArgs) Handles butClose.Click
        Close()
    End Sub

    Private Sub ButStopClick(ByVal sender As Object, ByVal e As EventArgs) Handles butStop.Click
        ' The stop button works by disposing the cue player.
        CueSong.Dispose()
    End Sub

    Private Sub ButPlayClick(ByVal sender As Object, ByVal e As EventArgs) Handles butPlay.Click
        If dtSearch.SelectedRows.Count <= 0 Then Exit Sub

        ' The old player is disposed before a new one is made, so at most one cue player is held;
        ' the first selected row picks the track and it plays on the Cue sound card.
        CueSong.Dispose()

        CueSong = New garraVan.TrackPlayer
        CueSong.LoadInfo(CType(dtSearch.SelectedRows(0).Cells(Tracks.TrackFields.ID.ToString).Value.ToString,
                                Integer), False, True)
        CueSong.Create(SoundCards.Cue, False, True)
        CueSong.Play(True, -1)
    End Sub

    Private Sub ButFFDClick(ByVal sender As Object, ByVal e As EventArgs) Handles butFFD.Click
        ' Skipping ahead is left to the current cue player.
        CueSong.ForwardTenSeconds()
    End Sub

    Private Sub FormTracksManagerFormClosing(ByVal sender As Object, ByVal e As FormClosingEventArgs) _
        Handles Me.FormClosing
        ' columns order
        Dim tCount As Integer

        ' Each column's position is saved under its name, and a hidden column is saved as -1, the
        ' value SetupColumns reads back; e.g. Title at position 2 is saved as "2".
        tCount = dtSearch.ColumnCount - 1

        For col As Integer = 0 To tCount
            If dtSearch.Columns(col).Visible Then
                MyHost.SaveSetting(PluginFileName, dtSearch.Columns(col).Name, dtSearch.Columns(col).DisplayIndex.ToString)
            Else
                MyHost.SaveSetting(PluginFileName, dtSearch.Columns(col).Name, "-1")
            End If
        Next

        ' Disposing the cue player stops preview playback when the form closes.
        CueSong.Dispose()

        ' got to refresh all ( user can modify track infos in player, listview, category and genre )
        If needsUpdate Then MyHost.RefreshGUI = True
    End Sub

    Private Sub Timer1_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles Timer1.Tick
        ' The timer turns itself off, so each restart by TxSearchTextChanged gives one search.
        Timer1.Enabled = False

        ' The search runs only after SetupColumns has built the grid, starting again from the
        ' first page.
        If dtSearch.Columns.Count > 0 Then

            searchResultsStart = 0

            SearchResults(QueryFix(txSearch.Text), searchResultsStart)
        End If
    End Sub

    Private Sub ResetPlaycountToolStripMenuItem_Click(sender As Object, e As EventArgs) _
        Handles ResetPlaycountToolStripMenuItem.Click
        ' Unlike TrackState, these resets ask for no confirmation and always refresh the normal
        ' search, even in a duplicates view.
        If Vars.currentUser.ACLExists("Main", "Track Edit", True) = False Then Exit Sub

        ' change playcount in all the currently selected rows

        If dtSearch.SelectedRows.Count <= 0 Then Exit Sub

        For i As Integer = 0 To dtSearch.SelectedRows.Count - 1
            ' Each selected row's count_played goes to 0 and its date_modified is updated.
            Dim tmpSQL As String = "UPDATE `songs` SET `date_modified` = NOW(), `count_played` = '0' WHERE `ID` = '" _
                & CInt(dtSearch.Rows(dtSearch.SelectedRows(i).Index).Cells(Tracks.TrackFields.ID.ToString).Value.
                    ToString) & "';"
            MyHost.MysqlInsert(tmpSQL)
        Next i

        needsUpdate = True

        RefreshFiles()
    End Sub

    Private Sub ResetPriorityToolStripMenuItem_Click(sender As Object, e As EventArgs) _
        Handles ResetPriorityToolStripMenuItem.Click
        If Vars.currentUser.ACLExists("Main", "Track Edit", True) = False Then Exit Sub

        If dtSearch.SelectedRows.Count <= 0 Then Exit Sub

        For i As Integer = 0 To dtSearch.SelectedRows.Count - 1
            ' DefaultTrackPriority is written in invariant culture, so the SQL gets the same
            ' number text on any locale.
            Dim tmpSQL As String = "UPDATE `songs` SET `date_modified` = NOW(), `weight` = '" & DefaultTrackPriority.
                ToString(Globalization.CultureInfo.InvariantCulture) & "' WHERE `ID` = '" _
                & CInt(dtSearch.Rows(dtSearch.SelectedRows(i).Index).Cells(Tracks.TrackFields.ID.ToString).Value.
                    ToString) & "';"
            MyHost.MysqlInsert(tmpSQL)
        Next i

        needsUpdate = True

        RefreshFiles()
    End Sub

    Private Sub DtSearch_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs) Handles dtSearch.MouseDown
        ' HitTest gives -1 when the pointer is over a header or empty area; the value is kept so
        ' SearchResults can reselect this row.
        rowIndexFromMouseDown = dtSearch.HitTest(e.X, e.Y).RowIndex

        If rowIndexFromMouseDown < dtSearch.Rows.Count Then
            If e.Button = MouseButtons.Left Then
                ' A left double-click on a row opens the details of the first selected row, not
                ' the row under the pointer.
                If rowIndexFromMouseDown <> -1 AndAlso
                    e.Clicks = 2 AndAlso
                    dtSearch.SelectedRows.Count > 0 Then
                    CueSong.Dispose()

                    CueSong = New garraVan.TrackPlayer
                    CueSong.LoadInfo(CType(dtSearch.SelectedRows(0).Cells(Tracks.TrackFields.ID.ToString).Value.
                                            ToString, Integer), False, False)
                    MyHost.ShowTrackDetails(CueSong, False, -1)
                End If
            Else
                ' For other buttons, the context menu is attached only over a row, so clicking
                ' empty space shows none.
                If rowIndexFromMouseDown <> -1 Then
                    dtSearch.ContextMenuStrip = menuTracks
                Else
                    dtSearch.ContextMenuStrip = Nothing
                End If
            End If
        End If
    End Sub

    Private Sub CloseToolStripMenuItem_Click(sender As Object, e As EventArgs) _
        Handles CloseToolStripMenuItem.Click
        Close()
    End Sub

    Private Sub EditToolStripMenuItemClick(sender As Object, e As EventArgs) Handles editToolStripMenuItem.Click
        ' Does the same as a double-click: a fresh player is loaded for the first selected row and
        ' handed to the host's details view.
        If dtSearch.SelectedRows.Count <= 0 Then Exit Sub

        CueSong.Dispose()

        CueSong = New garraVan.TrackPlayer
        CueSong.LoadInfo(CType(dtSearch.SelectedRows(0).Cells(Tracks.TrackFields.ID.ToString).Value.ToString,
                                Integer), False, False)
        MyHost.ShowTrackDetails(CueSong, False, -1)
    End Sub
End Class
