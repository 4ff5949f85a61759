' Drives a window for searching the song library and building a playlist. On load it styles
' controls, fills the category and genre lists and sets captions through Lang. The filter handlers
' rebuild a paged query against the songs table and fill dtSearch. Rows move into the shared
' xPlaylist list by Enter, double-click or drag, and most changes to xPlaylist here are followed
' by RefreshPlaylist. SearchResults and SearchNextPage share the paging state: SearchResultsStart
' holds the offset of the first row shown and SearchResultsEnd the total match count. Write-only
' properties let other code push playlists, tracks, durations, names and layout into the form.
Imports System.IO
Imports System.Security.Cryptography
Imports System.Text
Imports System.Data

Imports Un4seen.Bass
Imports garraVan
Imports garraVan.Tracks
Imports garraVan.FileIO
Imports garraVan.Utils
Imports garraVan.Categories
Imports garraVan.Playlist
Imports garraVan.Events

Imports Un4seen.Bass.AddOn.Tags


Partial Public Class FormMain
    Inherits Form

#Region "Form Events"
    ''' <summary>
    ''' Captions are looked up by key in the plugin's language strings through Lang.GetString. The
    ''' search grid and playlist grid reuse the same keys, so each pair of matching columns shows
    ''' the same header text.
    ''' </summary>
    Private Sub FormMainLoad(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        'Turns on DoubleBuffer to avoid flickering while drawing
        dtPlayList.DoubleBuffered(True)
        dtSearch.DoubleBuffered(True)
        'Sets controls style
        ColorScheme.SetControlStyle(butAddTrack)
        ColorScheme.SetControlStyle(butRemoveTrack)
        ColorScheme.SetControlStyle(butStart)
        ColorScheme.SetControlStyle(butIntro)
        ColorScheme.SetControlStyle(butEnd)
        ColorScheme.SetControlStyle(butPlay)
        ColorScheme.SetControlStyle(butStop)
        ColorScheme.SetControlStyle(butFFD)
        ColorScheme.SetControlStyle(butPrevious)
        ColorScheme.SetControlStyle(butNext)
        ColorScheme.SetControlStyle(butRecord)
        ColorScheme.SetControlStyle(topPanel, True)
        ' SearchResults does nothing while cbGenre or cbSubcategory is empty, so no search can run
        ' until these lists have items.
        PopulateCategories()
        PopulateGenres()
        'loads language strings
        Me.Text = Lang.GetString(Var.PluginFileName, "MainTitle")
        TopLabel.Text = Lang.GetString(Var.PluginFileName, "MainTitle")
        ' Form Panels:
        butStart.Text = Lang.GetString(Var.PluginFileName, "txtStart")
        butStart.ToolTipText = Lang.GetString(Var.PluginFileName, "txtStart")
        butIntro.Text = Lang.GetString(Var.PluginFileName, "txtIntro")
        butIntro.ToolTipText = Lang.GetString(Var.PluginFileName, "txtIntro")
        butEnd.Text = Lang.GetString(Var.PluginFileName, "txtEnd")
        butEnd.ToolTipText = Lang.GetString(Var.PluginFileName, "txtEnd")

        ' Datagrids Header Texts
        colTime.HeaderText = Lang.GetString(Var.PluginFileName, "colTime")
        colArtist.HeaderText = Lang.GetString(Var.PluginFileName, "colArtist")
        colArtist2.HeaderText = Lang.GetString(Var.PluginFileName, "colArtist")
        colTitle.HeaderText = Lang.GetString(Var.PluginFileName, "colTitle")
        colTitle2.HeaderText = Lang.GetString(Var.PluginFileName, "colTitle")
        colIntro.HeaderText = Lang.GetString(Var.PluginFileName, "colIntro")
        colIntro2.HeaderText = Lang.GetString(Var.PluginFileName, "colIntro")
        colDuration.HeaderText = Lang.GetString(Var.PluginFileName, "colDuration")
        ColDuration2.HeaderText = Lang.GetString(Var.PluginFileName, "colDuration")
        colSW.HeaderText = Lang.GetString(Var.PluginFileName, "colSW")
        colSwTrigger.HeaderText = Lang.GetString(Var.PluginFileName, "colTrigger")
        colVT.HeaderText = Lang.GetString(Var.PluginFileName, "colVT")
        colVtTrigg.HeaderText = Lang.GetString(Var.PluginFileName, "colTrigger")
        ' menus texts:
        tsImport.Text = Lang.GetString(Var.PluginFileName, "tsImport")
        tsEvents.Text = Lang.GetString(Var.PluginFileName, "tsEvents")
        tsOptions.Text = Lang.GetString(Var.PluginFileName, "tsOptions")

        tsSidebySide.Text = Lang.GetString(Var.PluginFileName, "tsSidebySide")
        ' topbottom:
        tsTopBottom.Text = Lang.GetString(Var.PluginFileName, "tsTopBottom")

        ' TOOLSTRIPS TEXT:
        ' FILE / LOAD:
        For Each obj As Object In tsFile.DropDownItems
            If TypeOf obj Is ToolStripMenuItem Then
                Dim itm As ToolStripMenuItem = CType(obj, ToolStripMenuItem)
                itm.Text = Lang.GetString(Var.PluginFileName, itm.Name)
            End If
        Next

        For Each obj As Object In tsEdit.DropDownItems
            If TypeOf obj Is ToolStripMenuItem Then
                Dim itm As ToolStripMenuItem = CType(obj, ToolStripMenuItem)
                itm.Text = Lang.GetString(Var.PluginFileName, itm.Name)
            End If
        Next

        For Each obj As Object In tsImport.DropDownItems
            If TypeOf obj Is ToolStripMenuItem Then
                Dim itm As ToolStripMenuItem = CType(obj, ToolStripMenuItem)
                itm.Text = Lang.GetString(Var.PluginFileName, itm.Name)
            End If
        Next

        For Each obj As Object In tsEvents.DropDownItems
            If TypeOf obj Is ToolStripMenuItem Then
                Dim itm As ToolStripMenuItem = CType(obj, ToolStripMenuItem)
                itm.Text = Lang.GetString(Var.PluginFileName, itm.Name)
            End If
        Next

        For Each obj As Object In tsOptions.DropDownItems
            If TypeOf obj Is ToolStripMenuItem Then
                Dim itm As ToolStripMenuItem = CType(obj, ToolStripMenuItem)
                itm.Text = Lang.GetString(Var.PluginFileName, itm.Name)
            End If
        Next

        tlEdit.Text = Lang.GetString(Var.PluginFileName, "tsEdit")
        tlTempEdit.Text = Lang.GetString(Var.PluginFileName, "tsTempEdit")
        tlReloadTrack.Text = Lang.GetString(Var.PluginFileName, "tsReload")
        tlShufflePlaylist.Text = Lang.GetString(Var.PluginFileName, "tsShuffle")
        tlDelete.Text = Lang.GetString(Var.PluginFileName, "tsDeleteFromPlaylist")
        tlClearPlaylist.Text = Lang.GetString(Var.PluginFileName, "tsClearPlaylist")
        tlEdit2.Text = Lang.GetString(Var.PluginFileName, "tsEdit")
        tlDelete2.Text = Lang.GetString(Var.PluginFileName, "tlDelete2")

        'Paint custom control
        ColorScheme.SetControlStyle(dtSearch)
        ColorScheme.SetControlStyle(dtPlayList)
        ColorScheme.SetControlStyle(panelSearchBottom)
        ColorScheme.SetControlStyle(panelPlaylistBottom)
        ' menu initial orientation:
        If splitContainer1.Orientation = Orientation.Vertical Then
            tsTopBottom.Checked = False
            tsSidebySide.Checked = True
        Else
            tsTopBottom.Checked = True
            tsSidebySide.Checked = False
        End If
    End Sub

    ''' <summary>
    ''' One handler serves both grids. Delete always acts on the playlist selection and Enter on the
    ''' search selection, whichever grid has focus. No key does anything unless the current user
    ''' passes the "Main"/"Track Edit" check.
    ''' </summary>
    Private Sub DtSearch_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles dtSearch.KeyDown, dtPlayList.KeyDown
        If Vars.currentUser.ACLExists("Main", "Track Edit", True) Then
            Select Case e.KeyCode

                Case Keys.Delete
                    If dtPlayList.SelectedRows.Count > 0 Then
                        If MsgBox(Lang.GetString(Var.PluginFileName, "DeleteFromPlaylistConfirmation"), MsgBoxStyle.OkCancel, Lang.GetString(Var.PluginFileName, "WarningTitle")) = MsgBoxResult.Ok Then
                            ' The row index of every selected playlist row is collected in
                            ' selection order and handed to DeleteSelection.
                            Dim rList As New List(Of Integer)
                            For Each Row As DataGridViewRow In dtPlayList.SelectedRows
                                rList.Add(Row.Index)
                            Next
                            DeleteSelection(rList)
                            ' LastRow is set from the rows left after deletion. With 5 rows left
                            ' it becomes 4; with one row or none it becomes 0, so an empty grid
                            ' gives 0 rather than -1.
                            If dtPlayList.Rows.Count > 1 Then
                                LastRow = dtPlayList.Rows.Count - 1
                            Else
                                LastRow = 0
                            End If
                        End If
                    End If

                Case Keys.Enter
                    If dtSearch.Rows.Count > 0 AndAlso dtSearch.SelectedRows.Count > 0 Then
                        For i = 0 To dtSearch.SelectedRows.Count - 1
                            ' Column 4 holds the song ID that SearchResults writes. Rows whose
                            ' value is not numeric are skipped; every other selected ID is loaded
                            ' into a new TrackPlayer and appended.
                            If IsNumeric(dtSearch.SelectedRows(i).Cells(4).Value.ToString) Then
                                Dim Trk As New TrackPlayer
                                Trk.LoadInfo(CInt(dtSearch.SelectedRows(i).Cells(4).Value.ToString), , True)
                                xPlaylist.Add(Trk)
                            End If
                        Next
                        ' LastRow is read from dtPlayList before RefreshPlaylist runs, so it uses
                        ' the grid's row count as it stood before the refresh.
                        LastRow = dtPlayList.Rows.Count - 1
                        RefreshPlaylist()
                    End If

            End Select
        End If

    End Sub

    ''' <summary>
    ''' Builds one filter string, AddQuery, that both the count query and the page query use, so the
    ''' total and the page see the same rows. Keyword is placed inside the LIKE patterns exactly as
    ''' given; every caller here passes it through QueryFix first.
    ''' </summary>
    Private Sub SearchResults(ByVal Keyword As String, ByVal NewStart As Integer)
        If Not (cbGenre.Items.Count = 0 Or cbSubcategory.Items.Count = 0) Then

            ' declare local variables
            Dim CatID As Integer = CType(cbSubcategory.SelectedItem, TableData).TableID
            Dim GenID As Integer = CType(cbGenre.SelectedItem, TableData).TableID
            dtSearch.Rows.Clear()
            Dim AddQuery As String = Nothing
            ' handles subcategory selected index
            ' if subcategory has been selected
            ' adds a condition against the subcat id to the query
            If CatID > 0 Then
                AddQuery &= " AND `id_subcat`=" & CatID
            Else
                ' handles special categories "suggestions etc"
                Select Case CatID
                    Case -6
                        AddQuery &= " AND `artist`='" & QueryFix(CType(cbSubcategory.SelectedItem, TableData).TableName) & "'"
                    Case -5
                        AddQuery &= " AND `album`='" & QueryFix(CType(cbSubcategory.SelectedItem, TableData).TableName) & "'"
                    Case -4
                        AddQuery &= " AND `year`='" & QueryFix(CType(cbSubcategory.SelectedItem, TableData).TableName) & "'"

                    Case -1
                        AddQuery &= " AND `id_subcat`=0"
                    Case Else
                End Select
            End If
            ' This tests the selected index, not GenID. The first genre entry therefore never
            ' filters, whatever its ID is.
            If cbGenre.SelectedIndex > 0 Then AddQuery &= " AND `id_genre`=" & GenID
            ' The keyword may match anywhere inside either the artist or the title.
            If Keyword IsNot "" And Keyword IsNot Nothing Then AddQuery &= " AND (artist LIKE '%" & Keyword & "%' OR title LIKE '%" & Keyword & "%')"
            ' run query to get total results to be displayed
            Dim DTs As New DataSet
            ' The count runs first, so SearchResultsEnd holds the total number of matches. The
            ' results label and SearchNextPage both rely on that value.
            Dim CountQuery As String = "SELECT COUNT( ID ) FROM `songs` WHERE `enabled`='1'" & AddQuery
            MyHost.MysqlQuery(CountQuery, DTs)
            SearchResultsEnd = DTs.Tables(0).Rows(0).Item(0)
            DTs.Dispose()
            Dim myQuery As String = "SELECT `ID`, `path`, `cue_times`, `artist`, `title` FROM `songs` WHERE `enabled`=1"
            ' The offset comes from NewStart and the page size from MyHost.SearchResults. For
            ' example, offset 40 with page size 20 gives "LIMIT 40,20", which is rows 41 to 60 in
            ' artist order.
            myQuery &= AddQuery & " ORDER BY `artist` ASC LIMIT " & NewStart & "," & MyHost.SearchResults

            Dim myData As New DataSet
            Dim DtCount As Integer = MyHost.MysqlQuery(myQuery, myData)

            ' The label uses SearchResultsStart, not NewStart; every caller sets it to the same
            ' value before the call. With offset 40, 17 rows returned and 57 in total, it shows
            ' "41-57/57". With no matches it shows "1-0/0".
            lbResults.Text = SearchResultsStart + 1 & "-" & SearchResultsStart + DtCount & "/" & SearchResultsEnd
            If DtCount > 0 Then
                For x = 0 To DtCount - 1
                    ' SplitSongCue extracts the start, end and intro cue values from the cue_times
                    ' text using the "sta=", "xta=" and "int=" keys. A negative start or end is
                    ' clamped to 0.
                    Dim cueTimes As String = myData.Tables(0).Rows(x).Item("cue_times")
                    Dim IntvalStart As Double = SplitSongCue(cueTimes, "sta=")
                    If IntvalStart <= 0 Then IntvalStart = 0
                    Dim IntvalEnd As Double = SplitSongCue(cueTimes, "xta=")
                    If IntvalEnd <= 0 Then IntvalEnd = 0
                    Dim IntvalIntro As Double = SplitSongCue(cueTimes, "int=")

                    ' After the clamp the start is never below 0, so only the intro value decides
                    ' this branch. The intro is shown relative to the start: a start of 2.5 and an
                    ' intro of 12.5 give 10 seconds. An intro of 0 or less shows 0.
                    If IntvalStart >= 0 And IntvalIntro > 0 Then
                        IntvalIntro = IntvalIntro - IntvalStart
                    Else
                        IntvalIntro = 0
                    End If

                    ' The columns are artist, title, intro, duration (end minus start), ID and
                    ' path. A start of 2.5 and an end of 182.5 give a 180-second duration. The ID
                    ' in column 4 is what Enter, double-click and drag read later.
                    dtSearch.Rows.Add(myData.Tables(0).Rows(x).Item("artist").ToString, myData.Tables(0).Rows(x).Item("title").ToString, FixThisTimespan(IntvalIntro, "HHMMSS"), FixThisTimespan(IntvalEnd - IntvalStart, "HHMMSS"), myData.Tables(0).Rows(x).Item("ID").ToString, myData.Tables(0).Rows(x).Item("path").ToString)
                Next
            End If
        End If
    End Sub

    ''' <summary>
    ''' Returns the new page offset. Forward moves one page only while a further page starts before
    ''' the total; otherwise the offset stays. Backward moves one page back, never below 0. With
    ''' page size 20 and a total of 57, forward goes 0, 20, 40 and then stays at 40, since 40 &lt;
    ''' 37 is false. Backward from 40 gives 20, and from 20 or 15 gives 0.
    ''' </summary>
    Private Function SearchNextPage(ByVal currStart As Integer, ByVal MaxValue As Integer, ByVal ForWard As Boolean) As Integer
        Dim newStart As Integer
        If ForWard Then
            If currStart < (MaxValue - MyHost.SearchResults) Then
                newStart = currStart + MyHost.SearchResults
            Else
                newStart = currStart
            End If
        Else
            If currStart <= MyHost.SearchResults Then
                newStart = 0
            Else
                newStart = currStart - MyHost.SearchResults
            End If
        End If
        Return newStart
    End Function
    Private Sub ButPrevious_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butPrevious.Click
        Dim newStart As Integer = SearchNextPage(SearchResultsStart, SearchResultsEnd, False)
        ' The query reruns only when the offset actually changes, so pressing Previous on the
        ' first page does nothing.
        If newStart <> SearchResultsStart Then
            SearchResultsStart = newStart
            SearchResults(QueryFix(txSearch.Text), SearchResultsStart)
        End If
    End Sub

    Private Sub ButNext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butNext.Click
        Dim newStart As Integer = SearchNextPage(SearchResultsStart, SearchResultsEnd, True)
        ' On the last page SearchNextPage returns the same offset, so pressing Next there runs no
        ' query.
        If newStart <> SearchResultsStart Then
            SearchResultsStart = newStart
            SearchResults(QueryFix(txSearch.Text), SearchResultsStart)
        End If
    End Sub

    ''' <summary>
    ''' This handler only refills the subcategory list and runs no search itself. Searches start
    ''' from the subcategory, genre and text handlers.
    ''' </summary>
    Private Sub CbCategorySelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbCategory.SelectedIndexChanged
        PopulateSubcategories(CType(cbCategory.SelectedItem, TableData).TableID)
    End Sub

    Private Sub CbSubcategorySelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbSubcategory.SelectedIndexChanged
        ' Any change to a filter resets the view to the first page before searching, because the
        ' old offset may lie beyond the new total.
        SearchResultsStart = 0
        SearchResults(QueryFix(txSearch.Text), SearchResultsStart)
    End Sub

    Private Sub CbGenreSelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbGenre.SelectedIndexChanged
        SearchResultsStart = 0
        SearchResults(QueryFix(txSearch.Text), SearchResultsStart)
    End Sub

    Private Sub TxSearchTextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txSearch.TextChanged
        SearchResultsStart = 0
        SearchResults(QueryFix(txSearch.Text), SearchResultsStart)
    End Sub

    Private Sub DtSearch_MouseUp(ByVal sender As Object, ByVal e As MouseEventArgs) Handles dtSearch.MouseUp
        MouseIsDown = False
    End Sub

    ''' <summary>
    ''' Records the row under the pointer. A left press prepares a possible drag and, on a
    ''' double-click, appends a track. Any other button selects the row under the pointer and
    ''' attaches the cxSongs menu, or removes the menu when the press is outside the rows.
    ''' </summary>
    Private Sub DtSearch_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs) Handles dtSearch.MouseDown
        MouseIsDown = True
        Dim hti As DataGridView.HitTestInfo = dtSearch.HitTest(e.X, e.Y)
        rowIndexFromMouseDown = hti.RowIndex
        If rowIndexFromMouseDown >= 0 Then
            selectedTrack = rowIndexFromMouseDown
        End If
        If rowIndexFromMouseDown < dtSearch.Rows.Count Then
            If e.Button = MouseButtons.Left Then
                If rowIndexFromMouseDown <> -1 Then
                    Dim dragSize As Size = SystemInformation.DragSize
                    ' The drag box is centred on the press point and sized by the system drag
                    ' threshold. For example, a 4x4 size at (100,50) gives a box from (98,48).
                    ' DtSearch_MouseMove starts a drag only once the pointer leaves this box.
                    dragBoxFromMouseDown = New Rectangle(New Point(e.X - CInt(dragSize.Width / 2), e.Y - (dragSize.Height / 2)), dragSize)
                    DropList = New Specialized.StringCollection
                    ' The drag payload holds the song ID from column 4 of the pressed row.
                    DropList.Add(dtSearch.Rows(rowIndexFromMouseDown).Cells(4).Value.ToString)
                Else
                    dragBoxFromMouseDown = Rectangle.Empty
                End If

                If e.Clicks = 2 Then

                    Dim Trk As New TrackPlayer
                    ' loads info in class
                    Trk.LoadInfo(CInt(dtSearch.SelectedRows(0).Cells(4).Value.ToString), , True)
                    xPlaylist.Add(Trk)
                    RefreshPlaylist()
                End If

            Else
                If rowIndexFromMouseDown <> -1 Then
                    dtSearch.ClearSelection()
                    dtSearch.Rows(rowIndexFromMouseDown).Selected = True
                    dtSearch.ContextMenuStrip = cxSongs
                Else
                    dtSearch.ContextMenuStrip = Nothing
                End If

            End If
        End If

    End Sub

    ''' <summary>
    ''' A drag starts only while the left button is held and the pointer has left the drag box. The
    ''' data carries the song ID in the file-drop list and the text "SEARCH". DoDragDrop returns
    ''' only after the drag ends, and then the payload list is cleared.
    ''' </summary>
    Private Sub DtSearch_MouseMove(ByVal sender As Object, ByVal e As MouseEventArgs) Handles dtSearch.MouseMove
        If MouseIsDown Then
            If ((e.Button And MouseButtons.Left) = MouseButtons.Left) Then
                If (dragBoxFromMouseDown <> Rectangle.Empty _
                    AndAlso Not dragBoxFromMouseDown.Contains(e.X, e.Y)) Then
                    Dim drg As DataObject = New DataObject
                    drg.SetFileDropList(DropList)
                    drg.SetText("SEARCH")
                    dtSearch.DoDragDrop(drg, DragDropEffects.Copy)
                    DropList = Nothing
                End If
            End If
        End If
    End Sub

#End Region

#Region "Add new events/Tracks"

    ''' <summary>
    ''' Position 0 puts the loaded M3U tracks at the front, 1 appends them, and any other value
    ''' replaces the whole playlist. The grid is then redrawn.
    ''' </summary>
    Friend WriteOnly Property LoadM3uPlaylist(ByVal Position As Integer) As String
        Set(ByVal value As String)
            Select Case Position
                Case 0
                    xPlaylist.InsertRange(0, Playlist.LoadM3UPlaylist(value))
                Case 1
                    xPlaylist.AddRange(Playlist.LoadM3UPlaylist(value))
                Case Else
                    xPlaylist = Playlist.LoadM3UPlaylist(value)
            End Select
            RefreshPlaylist()
        End Set
    End Property

    ''' <summary>
    ''' The next cue, end cue and duration of the track at rowID all receive the same value. The
    ''' window title is then reset to the main title.
    ''' </summary>
    Friend WriteOnly Property SetStreamDuration(ByVal rowID As Integer) As Double
        Set(ByVal value As Double)
            xPlaylist.Item(rowID).TrackData.CueNext = value
            xPlaylist.Item(rowID).TrackData.CueEnd = value
            xPlaylist.Item(rowID).TrackData.Duration = value
            RefreshPlaylist()
            Me.Text = Lang.GetString(Var.PluginFileName, "MainTitle")
        End Set
    End Property

    Friend WriteOnly Property SetTrackData(ByVal targetPosition As Integer) As TrackPlayer
        Set(ByVal value As TrackPlayer)
            xPlaylist.Item(targetPosition) = value
            RefreshPlaylist()
        End Set
    End Property

    ''' <summary>
    ''' When IgnoreCount is True the label is always set. When it is False, the label changes only
    ''' if the playlist is empty, so a list that already has tracks keeps its name.
    ''' </summary>
    Friend WriteOnly Property SetPlaylistName(ByVal IgnoreCount As Boolean) As String
        Set(ByVal value As String)
            If IgnoreCount Then
                lbPlaylistName.Text = value
            Else
                If xPlaylist.Count = 0 Then lbPlaylistName.Text = value
            End If
        End Set
    End Property

    ''' <summary>
    ''' This is the form's default property, so it is set as form(Position) = value. A positive
    ''' value loads that playlist through Playlist.LoadPlaylist; zero or a negative value uses
    ''' MyHost.MainPlaylist. Position works as in LoadM3uPlaylist: 0 puts the tracks at the front, 1
    ''' appends them, and any other value replaces the list.
    ''' </summary>
    Default Friend WriteOnly Property LoadPlaylist(ByVal Position As Integer) As Integer
        Set(ByVal value As Integer)
            If value > 0 Then
                Select Case Position
                    Case 0
                        xPlaylist.InsertRange(0, Playlist.LoadPlaylist(value))
                    Case 1
                        xPlaylist.AddRange(Playlist.LoadPlaylist(value))
                    Case Else
                        xPlaylist = Playlist.LoadPlaylist(value)
                End Select
                RefreshPlaylist()
            Else
                Select Case Position
                    Case 0
                        xPlaylist.InsertRange(0, MyHost.MainPlaylist)
                    Case 1
                        xPlaylist.AddRange(MyHost.MainPlaylist)
                    Case Else
                        xPlaylist = MyHost.MainPlaylist
                End Select
                RefreshPlaylist()
            End If
        End Set
    End Property

    Friend WriteOnly Property AddEvent() As TrackPlayer
        Set(ByVal value As TrackPlayer)
            xPlaylist.Add(value)
            RefreshPlaylist()
        End Set
    End Property

    ''' <summary>
    ''' Any value other than "SideBySide" gives the top-and-bottom layout. The splitter goes to half
    ''' the width or height; a width of 800 gives 400.
    ''' </summary>
    Friend WriteOnly Property PanelsOrientation() As String
        Set(ByVal value As String)
            If value = "SideBySide" Then
                splitContainer1.Orientation = Orientation.Vertical
                splitContainer1.SplitterDistance = splitContainer1.Width / 2
                tsTopBottom.Checked = False
                tsSidebySide.Checked = True
            Else
                splitContainer1.Orientation = Orientation.Horizontal
                splitContainer1.SplitterDistance = splitContainer1.Height / 2
                tsTopBottom.Checked = True
                tsSidebySide.Checked = False
            End If
        End Set
    End Property

    Private Sub PopulateCategories()
        PopulateCatList(cbCategory, True)
    End Sub

    Private Sub PopulateSubcategories(ByVal CategoryID As Integer)
        ' Category 0 lists its subcategories with the Any entry; other categories without it.
        If CategoryID = 0 Then
            PopulateSubCatList(CategoryID, cbSubcategory, True)
        Else
            PopulateSubCatList(CategoryID, cbSubcategory, False)
        End If
    End Sub

    Private Sub PopulateGenres()
        PopulateGenreList(cbGenre, True)
    End Sub

#End Region

#Region "This Should be in a Seperate Class"

    ''' <summary>
    ''' When trPosition is at or past the end of the list, a song ID above 0 is loaded and appended,
    ''' and LastRow is taken before the refresh. Otherwise TargetType 2 sets the Sw fields and
    ''' TargetType 3 sets the Vt fields of the track at trPosition. Other TargetType values change
    ''' nothing, but the grid is still refreshed.
    ''' </summary>
    Friend Function Add2Playlist(ByVal sid As Integer, ByVal TriggerOn As Long, ByVal trPosition As Integer) As Boolean
        If trPosition >= xPlaylist.Count Then
            If sid > 0 Then
                Dim itm As New TrackPlayer
                'loads song's info
                itm.LoadInfo(sid, , True)
                xPlaylist.Add(itm)
                LastRow = dtPlayList.Rows.Count - 1
            End If
        Else
            Select Case TargetType
                Case 2
                    If sid <> 0 Then
                        Dim itm As TrackPlayer = New TrackPlayer
                        'loads song's info
                        itm.LoadInfo(sid, , True)
                        ' The attached track's display name comes from TrackData.ToString of a
                        ' separate TrackPlayer loaded for sid. TriggerOn is stored as its play
                        ' point.
                        xPlaylist.Item(trPosition).TrackData.SwID = sid
                        xPlaylist.Item(trPosition).TrackData.SwName = itm.TrackData.ToString()
                        xPlaylist.Item(trPosition).TrackData.SwPlay = TriggerOn
                    Else
                        ' A sid of 0 clears the attachment by setting the ID and play point to
                        ' -100 and the name to an empty string.
                        xPlaylist.Item(trPosition).TrackData.SwID = -100
                        xPlaylist.Item(trPosition).TrackData.SwName = ""
                        xPlaylist.Item(trPosition).TrackData.SwPlay = -100
                    End If
                Case 3
                    If sid <> 0 Then
                        Dim itm As TrackPlayer = New TrackPlayer
                        'loads song's info
                        itm.LoadInfo(sid, , True)
                        ' Same steps as the Sw case above, but applied to the Vt fields of the
                        ' track.
                        xPlaylist.Item(trPosition).TrackData.VtID = sid
                        xPlaylist.Item(trPosition).TrackData.VtName = itm.TrackData.ToString()
                        xPlaylist.Item(trPosition).TrackData.VtPlay = TriggerOn
                    Else
                        xPlaylist.Item(trPosition).TrackData.VtID = -100
                        xPlaylist.Item(trPosition).TrackData.VtName = ""
                        xPlaylist.Item(trPosition).TrackData.VtPlay = -100
                    End If
            End Select
        End If
        RefreshPlaylist()
    End Function

#End Region

End Class
