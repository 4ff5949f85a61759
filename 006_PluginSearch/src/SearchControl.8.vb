' Lets the user search the song library held in the host's SQL database, page through the results
' in a grid, and send chosen tracks to the playlist, the request queue, the track editors or a
' preview player. Grid columns are built from per-field settings when the control loads, and
' IsClosing writes them back. Every song query goes through DoSearch. It builds a WHERE clause
' from either the checked leaves of the advanced filter tree or the category, subcategory and
' genre combo boxes, adds the free-text box, counts the matches, and fetches one page in the
' current sort order. SearchResultsStart and SearchResultsEnd hold the paging window, and isLoaded
' holds off searches while PopulateTree or RefreshGUI rebuild the filters. Files dropped on the
' grid are imported on a background worker into the selected subcategory and genre, and the filter
' controls stay disabled until it finishes.
Imports garraVan
Public Class SearchControl

    Public Sub New()

        ' Overrides the field's True initializer, so that selection events raised while
        ' InitializeComponent builds the combo boxes cannot run DoSearch, which returns at once
        ' while isLoaded is False; SearchControlLoad sets it back to True.
        isLoaded = False

        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.

        dtSearch.DoubleBuffered(True)
    End Sub


    ''' <summary>
    ''' SearchResultsStart is the zero-based offset of the first row on the current page and goes
    ''' straight into the LIMIT clause; SearchResultsEnd is the total match count returned by the
    ''' last COUNT query in DoSearch.
    ''' </summary>
    Dim SearchResultsStart As Integer = 0, SearchResultsEnd As Integer
    ''' <summary>
    ''' Preview player driven by the play, stop and fast-forward buttons; ButPlayClick disposes it
    ''' and replaces it each time.
    ''' </summary>
    Dim CuePlayer As New TrackPlayer
    ''' <summary>
    ''' Grid row index that the combo-box branch of DoSearch reselects after reloading; MouseDown
    ''' sets it and the paging buttons reset it to 0.
    ''' </summary>
    Dim selectedTrack As Integer
    ''' <summary>
    ''' First visible grid row, saved by DtSearch_Scroll and restored by the combo-box branch of
    ''' DoSearch so that a refresh keeps the scroll position.
    ''' </summary>
    Dim firstSearchRow As Integer
    Dim ReadOnly SearchTimeout As Boolean = False
    ''' <summary>
    ''' True while the pointer is over the grid; DtSearch_KeyDown ignores Enter and Delete
    ''' otherwise.
    ''' </summary>
    Dim MouseOnMe As Boolean = False
    ''' <summary>
    ''' Database column names written directly into ORDER BY; DtSearch_ColumnHeaderMouseClick maps
    ''' grid column names onto them, and an empty column means artist ascending.
    ''' </summary>
    Dim _sortColumn As String = "artist", _sortOrder As String = "ASC"
    ''' <summary>
    ''' Re-entrancy guard for CheckAllChildNodes, whose own Checked changes would otherwise start
    ''' another propagation and another search.
    ''' </summary>
    Dim autoLoop As Boolean = False
    ''' <summary>
    ''' Checked leaf nodes collected by CreateFilters; DoSearch turns each one into a WHERE
    ''' condition.
    ''' </summary>
    Dim ReadOnly filters As New List(Of TreeNode)
    ''' <summary>
    ''' idSUB and idGENRE hold the first subcategory and genre id chosen by the last DoSearch, or -1
    ''' for none, and a drop import needs both to be positive. idTrackType is the category chosen in
    ''' cbCategory and picks the track type used for imports.
    ''' </summary>
    Dim idSUB As Integer = -1, idGENRE As Integer = -1, idTrackType As Integer = -1
    ''' <summary>
    ''' Every checked node at any depth, kept so that PopulateTree(True) can re-check the matching
    ''' nodes after it rebuilds the tree from new objects.
    ''' </summary>
    Dim ReadOnly oldFilters As New List(Of TreeNode)
    Dim isLoaded As Boolean = True
    ''' <summary>
    ''' Rectangle of the system drag size centred on the mouse-down point; a drag starts only when
    ''' the pointer leaves it with the left button held.
    ''' </summary>
    Private dragBoxFromMouseDown As Rectangle
    ''' <summary>
    ''' Row under the last mouse press, -1 when the press was on a header or empty space; the
    ''' advanced branch of DoSearch also uses it to restore the selection.
    ''' </summary>
    Private rowIndexFromMouseDown As Integer
    ''' <summary>
    ''' Holds the pressed row's track ID as the single file-drop entry; it is set to Nothing once a
    ''' drag starts, so each press starts at most one drag.
    ''' </summary>
    Private DropList As New Specialized.StringCollection
    ''' <summary>
    ''' Set by MouseDown and cleared by MouseUp on the grid; DtSearchDragDrop returns early while it
    ''' is True.
    ''' </summary>
    Dim MouseIsDown As Boolean = True
    ''' <summary>
    ''' Copies of idSUB and idGENRE taken when a drop starts, so the background import keeps its
    ''' targets even if a later search changes the originals.
    ''' </summary>
    Dim selSubcat As Integer = 0, selGenre As Integer = 0

#Region " Generic "
    ''' <summary>
    ''' Setting ReloadLanguage runs LoadLanguage and PopulateTree. The tree is then populated a
    ''' second time after the columns are set up, because SetupColumns always returns True.
    ''' </summary>
    Private Sub SearchControlLoad(sender As Object, e As EventArgs) Handles MyBase.Load
        ReloadLanguage = True
        LoadColorScheme()
        If SetupColumns() Then PopulateTree()

        isLoaded = True
    End Sub

    ''' <summary>
    ''' Adds the first selected row's track to the host playlist, with a sweeper when
    ''' AddTrackAndSweeper is set; callable from outside the control.
    ''' </summary>
    Friend Sub AddSelectedTrack()
        If dtSearch.SelectedRows.Count > 0 Then
            Dim p As New TrackPlayer
            ' Reads the ID cell by name, as the other handlers do.
            p.LoadInfo(CInt(dtSearch.Rows(dtSearch.SelectedRows(0).Index).Cells(Tracks.TrackFields.ID.ToString).Value.ToString), False, True)
            If AddTrackAndSweeper Then Tracks.GetSweeper(p.TrackData, 0, -20)
            MyHost.Add2Playlist(p, 99999)
            p.Dispose()
        End If

    End Sub

    ''' <summary>
    ''' Applies the colours of the current ColorScheme to the control and its children. Any
    ''' exception is shown in a message box, so the controls before the failing one keep their new
    ''' colours.
    ''' </summary>
    Private Sub LoadColorScheme()
        Try
            BackColor = Color.FromArgb(ColorScheme.MainColor)
            ForeColor = Color.FromArgb(ColorScheme.ColorMainText)
            tblMonitorDown.BackColor = Color.FromArgb(ColorScheme.MainColor)
            tblSearch.BackColor = Color.FromArgb(ColorScheme.Lists.ColorBackLists)

            ColorScheme.SetControlStyle(panelSearch)
            ColorScheme.SetControlStyle(dtSearch)
            ColorScheme.SetControlStyle(butAdd, False)
            ColorScheme.SetControlStyle(butSweeper, False)
            ColorScheme.SetControlStyle(butStart, False)
            ColorScheme.SetControlStyle(butPrevious, False)
            ColorScheme.SetControlStyle(butNext, False)
            ColorScheme.SetControlStyle(butEnd, False)
            ColorScheme.SetControlStyle(butStop, False)
            ColorScheme.SetControlStyle(butPlay, False)
            ColorScheme.SetControlStyle(butFFD, False)

            lbStatus.ForeColor = Color.FromArgb(ColorScheme.ColorMainText)
            treeFilter.BackColor = Color.FromArgb(ColorScheme.Lists.ColorBackListsSelected)
            treeFilter.ForeColor = Color.FromArgb(ColorScheme.Lists.ColorListTextSelected)

            ColorScheme.SetControlStyle(cbCategory)
            ColorScheme.SetControlStyle(cbSubcategory)
            ColorScheme.SetControlStyle(cbGenre)
            ColorScheme.SetControlStyle(txSearch)

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Menu item captions are set one by one because ToolStripMenuItems are not Controls, so the
    ''' GetNextControl walk below never reaches them. It also reapplies the advanced-filter layout.
    ''' </summary>
    Private Sub LoadLanguage()
        PlayNextToolStripMenuItem.Text = GetString(PluginFileName, "PlayNextToolStripMenuItem", "")
        tlStripAddtoPlaylist.Text = GetString(PluginFileName, "tlStripAddtoPlaylist", "")
        tlStripEditTrack.Text = GetString(PluginFileName, "tlStripEditTrack", "")
        tlStripDisableTrack.Text = GetString(PluginFileName, "tlStripDisableTrack", "")
        tlStripDeleteTrack.Text = GetString(PluginFileName, "tlStripDeleteTrack", "")
        AddToRequestsQueueToolStripMenuItem.Text = GetString(PluginFileName, "AddToRequestsQueueToolStripMenuItem", "")
        SetAdvancedFilters = AdvancedFilters
        ' GetNextControl with forward True, starting from the control itself, visits every
        ' descendant in tab order until it returns Nothing.
        Dim ctl As Control = Me.GetNextControl(Me, True) 'or set parent control
        Try
            Do While ctl IsNot Nothing
                If TypeOf ctl Is Button Or TypeOf ctl Is Label Or TypeOf ctl Is TextBox Or TypeOf ctl Is CheckBox Or
TypeOf ctl Is PictureBox Or TypeOf ctl Is Lybra.Forms.Controls.HoverGradientButton Or TypeOf ctl Is Lybra.Forms.Controls.GradientLabel Then
                    ' The text is replaced only when the language file has a non-empty entry for
                    ' the control name, so the designer text stays as the fallback.
                    If GetString(PluginFileName, ctl.Name, "").Length > 0 Then
                        ctl.Text = GetString(PluginFileName, ctl.Name, "")
                    End If
                    ' Tooltips use the key of the control name plus "_tip", and are set only when
                    ' that entry exists.
                    If Not String.IsNullOrEmpty(GetString(PluginFileName, ctl.Name & "_tip", "")) Then
                        ToolTip1.SetToolTip(ctl, GetString(PluginFileName, ctl.Name & "_tip", ""))
                    End If
                End If
                ctl = Me.GetNextControl(ctl, True)
            Loop
        Catch ex As Exception
            Utils.LogMe("#ERROR002 " & ex.Message, True)
        Finally
            ctl = Nothing
        End Try

    End Sub

    ''' <summary>
    ''' Builds one read-only grid column named after a TrackFields member, with its header text from
    ''' the "Track List Fields" language section. Sorting is Programmatic, so a header click sorts
    ''' nothing by itself and DtSearch_ColumnHeaderMouseClick takes over.
    ''' </summary>
    Private Sub AddColumn(ColumnName As String, Visible As Boolean, DisplayIndex As Integer)
        Dim FieldColumn As New DataGridViewTextBoxColumn
        With FieldColumn
            .Visible = Visible
            .HeaderText = GetString("Track List Fields", ColumnName, "")
            .MinimumWidth = 50
            .Name = ColumnName
            .ReadOnly = True
            .SortMode = DataGridViewColumnSortMode.Programmatic
            ' The saved display index is applied only to visible columns; hidden ones keep the
            ' position they were added at.
            If Visible Then .DisplayIndex = DisplayIndex

            ' Text fields fill the free width with a 200-pixel minimum. Numeric fields and date
            ' fields get centred 50-pixel columns with their own format strings, and every other
            ' field gets the "t" format.
            Select Case ColumnName
                Case Tracks.TrackFields.Artist.ToString, Tracks.TrackFields.Title.ToString,
                 Tracks.TrackFields.OriginalArtist.ToString, Tracks.TrackFields.Album.ToString,
                 Tracks.TrackFields.ArtistPlayed.ToString, Tracks.TrackFields.TitlePlayed.ToString,
                 Tracks.TrackFields.AlbumPlayed.ToString, Tracks.TrackFields.Genre.ToString, Tracks.TrackFields.Category.ToString,
                 Tracks.TrackFields.Subcategory.ToString, Tracks.TrackFields.Path.ToString

                    .MinimumWidth = 200
                    .AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
                Case Tracks.TrackFields.Weight.ToString,
                    Tracks.TrackFields.Bpm.ToString,
                 Tracks.TrackFields.Year.ToString,
                 Tracks.TrackFields.PlayedCount.ToString, Tracks.TrackFields.Rating.ToString,
                 Tracks.TrackFields.TrackNo.ToString, Tracks.TrackFields.DiscNo.ToString, Tracks.TrackFields.Duration.ToString, Tracks.TrackFields.ID.ToString
                    Dim newcellstyle As New DataGridViewCellStyle
                    With newcellstyle
                        .Alignment = DataGridViewContentAlignment.MiddleCenter
                        .Format = Format("N", "")
                        .NullValue = Nothing
                    End With
                    .DefaultCellStyle = newcellstyle
                    .DefaultCellStyle = newcellstyle
                    .AutoSizeMode = DataGridViewAutoSizeColumnMode.DisplayedCells
                    .Width = 50
                Case Tracks.TrackFields.DateAdded.ToString, Tracks.TrackFields.DateModified.ToString,
                     Tracks.TrackFields.ExpireDate.ToString, Tracks.TrackFields.StartDate.ToString, Tracks.TrackFields.DatePlayed.ToString,
                     Tracks.TrackFields.EndDate.ToString
                    Dim newcellstyle As New DataGridViewCellStyle
                    With newcellstyle
                        .Alignment = DataGridViewContentAlignment.MiddleCenter
                        .Format = Format("y", "")
                        .NullValue = Nothing
                    End With
                    .DefaultCellStyle = newcellstyle
                    .DefaultCellStyle = newcellstyle
                    .AutoSizeMode = DataGridViewAutoSizeColumnMode.DisplayedCells
                    .Width = 50
                Case Else
                    Dim newcellstyle As New DataGridViewCellStyle
                    With newcellstyle
                        .Alignment = DataGridViewContentAlignment.MiddleCenter
                        .Format = "t"
                        .NullValue = Nothing
                    End With

                    .DefaultCellStyle = newcellstyle
                    .AutoSizeMode = DataGridViewAutoSizeColumnMode.DisplayedCells
                    .Width = 50
            End Select
        End With

        dtSearch.Columns.Add(FieldColumn)
    End Sub

    ''' <summary>
    ''' Rebuilds the grid columns from the TrackFields enum names. Each name's plugin setting is its
    ''' display index, and a missing setting defaults to "0", so a field with no setting is shown. A
    ''' value below 0 leaves the field out, except for ID and Path, which are still added as hidden
    ''' columns because the handlers read the ID cell by name. For example, Artist = "-1" drops the
    ''' Artist column, while ID = "-1" adds a hidden ID column.
    ''' </summary>
    Friend Function SetupColumns() As Boolean
        'Remove Columns
        dtSearch.Columns.Clear()
        dtSearch.Rows.Clear()
        For Each Tname As String In [Enum].GetNames(GetType(Tracks.TrackFields))
            'Add Columns
            Try
                Dim DisplayIndex As Integer = CInt(Settings.Item(PluginFileName, Tname, "0"))
                If DisplayIndex >= 0 Then
                    AddColumn(Tname, True, DisplayIndex)
                ElseIf Tname = Tracks.TrackFields.ID.ToString Or Tname = Tracks.TrackFields.Path.ToString Then
                    AddColumn(Tname, False, dtSearch.ColumnCount)
                End If
            Catch ex As Exception

            End Try
        Next
        Return True

    End Function
    ''' <summary>
    ''' Write-only trigger: assigning True reloads the language strings and the filter tree, and
    ''' assigning False does nothing. The three properties below follow the same pattern.
    ''' </summary>
    Friend WriteOnly Property ReloadLanguage As Boolean
        Set(value As Boolean)
            If value Then
                LoadLanguage()
                PopulateTree()
            End If
        End Set
    End Property

    ''' <summary>
    ''' Re-runs the search at the current page offset, for example after tracks are disabled or
    ''' deleted.
    ''' </summary>
    Friend WriteOnly Property RefreshList As Boolean
        Set(value As Boolean)
            If value Then DoSearch(SearchResultsStart)
        End Set
    End Property

    Friend WriteOnly Property ReloadCategories() As Boolean
        Set(value As Boolean)
            If value Then
                PopulateTree(True)
            End If
        End Set
    End Property
    ''' <summary>
    ''' Clears isLoaded while the colours and filters are rebuilt, so the combo boxes' change events
    ''' cannot search part-way through; it then runs a single search at the current offset.
    ''' </summary>
    Friend WriteOnly Property RefreshGUI As Boolean
        Set(value As Boolean)
            If value Then
                isLoaded = False
                LoadColorScheme()
                SetAdvancedFilters = Var.AdvancedFilters
                PopulateTree(True)
                isLoaded = True
                DoSearch(SearchResultsStart)
            End If
        End Set
    End Property

    ''' <summary>
    ''' True shows the filter tree in the split container's first panel at 225 pixels and hides the
    ''' combo-box table; False does the reverse. DoSearch and PopulateTree pick their branch from
    ''' AdvancedFilters.
    ''' </summary>
    Friend WriteOnly Property SetAdvancedFilters As Boolean

        Set(value As Boolean)
            If value Then
                tblFilters.Visible = False
                SplitFilters.Panel1Collapsed = False
                SplitFilters.SplitterDistance = 225
            Else
                tblFilters.Visible = True
                SplitFilters.Panel1Collapsed = True
            End If
        End Set
    End Property
    ''' <summary>
    ''' Saves each column's display index, or "-1" when it is hidden, under the column name;
    ''' SetupColumns reads these values on the next load.
    ''' </summary>
    Friend Sub IsClosing()
        For c As Integer = 0 To dtSearch.ColumnCount - 1
            If dtSearch.Columns(c).Visible Then
                MyHost.SaveSetting(PluginFileName, dtSearch.Columns(c).Name, dtSearch.Columns(c).DisplayIndex.ToString)
            Else
                MyHost.SaveSetting(PluginFileName, dtSearch.Columns(c).Name, "-1")
            End If
        Next
    End Sub

#End Region

#Region " Database Searching "

    Private Sub ButStart_Click(sender As Object, e As EventArgs) Handles butStart.Click
        ' Re-queries only when the page is not already the first one.
        If SearchResultsStart <> 0 Then
            SearchResultsStart = 0
            firstSearchRow = 0
            selectedTrack = 0
            DoSearch(SearchResultsStart)
        End If
    End Sub

    Private Sub ButEnd_Click(sender As Object, e As EventArgs) Handles butEnd.Click

        ' Starts the last page one page-size before the total, clamped at 0. For example, 230
        ' results with a page size of 100 give a start of 130, showing rows 131-230, so the last
        ' page is always full rather than aligned to page multiples.
        Dim nextResult As Integer = SearchResultsEnd - MyHost.SearchResults
        If nextResult < 0 Then nextResult = 0
        If nextResult <> SearchResultsStart Then
            SearchResultsStart = nextResult
            firstSearchRow = 0
            selectedTrack = 0
            DoSearch(SearchResultsStart)
        End If


    End Sub

    Private Sub ButPreviousClick(sender As Object, e As EventArgs) Handles butPrevious.Click
        ' Utils.SearchNextPage works out the new offset from the current one and the total; no
        ' query runs when the offset does not change.
        Dim nextResult As Integer = Utils.SearchNextPage(SearchResultsStart, SearchResultsEnd, False)
        If nextResult <> SearchResultsStart Then
            SearchResultsStart = nextResult
            firstSearchRow = 0
            selectedTrack = 0
            DoSearch(SearchResultsStart)
        End If


    End Sub

    Private Sub ButNextClick(sender As Object, e As EventArgs) Handles butNext.Click
        Dim nextResult As Integer = Utils.SearchNextPage(SearchResultsStart, SearchResultsEnd, True)
        If nextResult <> SearchResultsStart Then
            SearchResultsStart = nextResult
            firstSearchRow = 0
            selectedTrack = 0
            DoSearch(SearchResultsStart)
        End If


    End Sub

    ''' <summary>
    ''' Restarting the timer on every keystroke holds the search back until typing pauses for
    ''' Timer1's interval.
    ''' </summary>
    Private Sub TxSearchTextChanged(sender As Object, e As EventArgs) Handles txSearch.TextChanged
        Timer1.Enabled = False
        Timer1.Enabled = True
    End Sub

    ''' <summary>
    ''' One-shot: the timer stops itself, the search restarts from the first page, and nothing runs
    ''' before SetupColumns has created the columns.
    ''' </summary>
    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        Timer1.Enabled = False
        Timer1.Stop()
        If dtSearch.Columns.Count > 0 Then
            SearchResultsStart = 0
            DoSearch(SearchResultsStart)
        End If
    End Sub

    ''' <summary>
    ''' Builds and runs the song query for the page that starts at NewStart. It first counts all
    ''' matches into SearchResultsEnd, then has MyHost.GetSongs fill dtSearch with one page of at
    ''' most MyHost.SearchResults rows. Callers pass SearchResultsStart, so the status label matches
    ''' the fetched page.
    ''' </summary>
    Private Sub DoSearch(NewStart As Integer)
        If dtSearch.ColumnCount > 0 And isLoaded Then
            ' Both lists are rebuilt from the tree's current check state on every search.
            filters.Clear()
            oldFilters.Clear()
            dtSearch.Rows.Clear()
            Dim AllQueries As String
            idSUB = -1
            idGENRE = -1
            If AdvancedFilters Then
                ' Only checked root nodes are walked. CheckAllChildNodes checks every ancestor of
                ' a checked node, so any checked leaf sits under a checked root.
                For Each TN In treeFilter.Nodes
                    Dim Treenode = CType(TN, TreeNode)
                    If Treenode.Checked Then
                        oldFilters.Add(Treenode)
                        CreateFilters(Treenode)
                    End If
                Next

                ' Base conditions: the track is enabled, its start_date has passed, and its
                ' end_date is either still ahead or equal to the single fixed value written into
                ' the query.
                AllQueries = "`enabled`=1 "
                AllQueries += "AND ((`start_date` <= Now()) AND (`end_date` >= NOW() OR `end_date` = '2002-01-01 00:00:01')) "

                If txSearch.Text.Length > 0 Then

                    If AlbumSearch Then
                        AllQueries &= " AND (`artist` LIKE '%" & Utils.QueryFix(txSearch.Text) & "%' OR `title` LIKE '%" & Utils.QueryFix(txSearch.Text) & "%' OR `album` LIKE '%" & Utils.QueryFix(txSearch.Text) & "%') "
                    Else
                        AllQueries &= " AND (`artist` LIKE '%" & Utils.QueryFix(txSearch.Text) & "%' OR `title` LIKE '%" & Utils.QueryFix(txSearch.Text) & "%') "
                    End If
                End If

                ' Consecutive filters on the same field are ORed inside one bracket, and a change
                ' of field closes that bracket and opens a new "AND (". For example, subcategories
                ' 3 and 5 plus genre 2 give "AND (`id_subcat`=3 OR `id_subcat`=5 ) AND
                ' (`id_genre`=2 )". This grouping works because all the leaves of one root field
                ' come together in tree order.
                Dim currField As String = "", closeBracket As Boolean = False
                For Each TN In filters
                    Dim Treenode = CType(TN, TreeNode)
                    Dim theFilter As DBFilter = CType(Treenode.Tag, DBFilter)
                    Select Case theFilter.dbField
                        ' This case never emits a closing bracket before it opens one; it relies
                        ' on subcategory leaves coming first, since PopulateTree adds the Category
                        ' root before any other root.
                        Case "subcategory"
                            closeBracket = True
                            ' Only the first subcategory and genre ids are kept, because the drop
                            ' import uses a single target for each.
                            If idSUB = -1 Then idSUB = theFilter.itemID
                            If theFilter.dbField <> currField Then
                                AllQueries &= "AND (`id_subcat`=" & CStr(theFilter.itemID) & " "
                            Else
                                AllQueries &= "OR `id_subcat`=" & CStr(theFilter.itemID) & " "
                            End If
                            currField = theFilter.dbField
                        Case "genre"
                            If idGENRE = -1 Then idGENRE = theFilter.itemID
                            If theFilter.dbField <> currField Then
                                If closeBracket Then AllQueries &= ") "
                                AllQueries &= "AND (`id_genre`=" & CStr(theFilter.itemID) & " "
                            Else
                                AllQueries &= "OR `id_genre`=" & CStr(theFilter.itemID) & " "
                            End If
                            currField = theFilter.dbField
                            closeBracket = True
                        Case "artist"
                            If theFilter.dbField <> currField Then
                                If closeBracket Then AllQueries &= ") "
                                AllQueries &= "AND (`artist`='" & Utils.QueryFix(Treenode.Text) & "' "
                            Else
                                AllQueries &= "OR `artist`='" & Utils.QueryFix(Treenode.Text) & "' "
                            End If
                            currField = theFilter.dbField
                            closeBracket = True
                        Case "album"
                            If theFilter.dbField <> currField Then
                                If closeBracket Then AllQueries &= ") "
                                AllQueries &= "AND (`album`='" & Utils.QueryFix(Treenode.Text) & "' "
                            Else
                                AllQueries &= "OR `album`='" & Utils.QueryFix(Treenode.Text) & "' "
                            End If
                            currField = theFilter.dbField
                            closeBracket = True
                        Case "year"
                            If theFilter.dbField <> currField Then
                                If closeBracket Then AllQueries &= ") "
                                AllQueries &= "AND (`year`='" & Utils.QueryFix(Treenode.Text) & "' "
                            Else
                                AllQueries &= "OR `year`='" & Utils.QueryFix(Treenode.Text) & "' "
                            End If
                            currField = theFilter.dbField
                            closeBracket = True
                        Case "bpm"
                            If theFilter.dbField <> currField Then
                                If closeBracket Then AllQueries &= ") "
                                AllQueries &= "AND (`bpm`='" & Utils.QueryFix(Treenode.Text) & "' "
                            Else
                                AllQueries &= "OR `bpm`='" & Utils.QueryFix(Treenode.Text) & "' "
                            End If
                            currField = theFilter.dbField
                            closeBracket = True
                        Case "mood"
                            If theFilter.dbField <> currField Then
                                If closeBracket Then AllQueries &= ") "
                                AllQueries &= "AND (`mood`='" & Utils.QueryFix(Treenode.Text) & "' "
                            Else
                                AllQueries &= "OR `mood`='" & Utils.QueryFix(Treenode.Text) & "' "
                            End If
                            currField = theFilter.dbField
                            closeBracket = True
                        Case "gender"
                            If theFilter.dbField <> currField Then
                                If closeBracket Then AllQueries &= ") "
                                AllQueries &= "AND (`gender`='" & Utils.QueryFix(Treenode.Text) & "' "
                            Else
                                AllQueries &= "OR `gender`='" & Utils.QueryFix(Treenode.Text) & "' "
                            End If
                            currField = theFilter.dbField
                            closeBracket = True
                        Case "rating"
                            If theFilter.dbField <> currField Then
                                If closeBracket Then AllQueries &= ") "
                                AllQueries &= "AND (`rating`='" & Utils.QueryFix(Treenode.Text) & "' "
                            Else
                                AllQueries &= "OR `rating`='" & Utils.QueryFix(Treenode.Text) & "' "
                            End If
                            currField = theFilter.dbField
                            closeBracket = True
                        Case "language"
                            If theFilter.dbField <> currField Then
                                If closeBracket Then AllQueries &= ") "
                                AllQueries &= "AND (`lang`='" & Utils.QueryFix(Treenode.Text) & "' "
                            Else
                                AllQueries &= "OR `lang`='" & Utils.QueryFix(Treenode.Text) & "' "
                            End If
                            currField = theFilter.dbField
                            closeBracket = True
                        Case "start_type"
                            If theFilter.dbField <> currField Then
                                If closeBracket Then AllQueries &= ") "
                                ' Start and end types are matched on the stored type code in
                                ' itemID, not the node text, because PopulateTree labels these
                                ' nodes with words such as "Soft" or "Hard".
                                AllQueries &= "AND (`start_type`='" & Utils.QueryFix(theFilter.itemID.ToString) & "' "
                            Else
                                AllQueries &= "OR `start_type`='" & Utils.QueryFix(theFilter.itemID.ToString) & "' "
                            End If
                            currField = theFilter.dbField
                            closeBracket = True
                        Case "end_type"
                            If theFilter.dbField <> currField Then
                                If closeBracket Then AllQueries &= ") "
                                AllQueries &= "AND (`end_type`='" & Utils.QueryFix(theFilter.itemID.ToString) & "' "
                            Else
                                AllQueries &= "OR `end_type`='" & Utils.QueryFix(theFilter.itemID.ToString) & "' "
                            End If
                            currField = theFilter.dbField
                            closeBracket = True
                    End Select
                Next
                ' Closes the bracket of the last field group, if any filter opened one.
                If closeBracket Then
                    AllQueries &= ")"
                End If

                Dim ds = New DataSet
                Dim query As String = "SELECT COUNT( ID ) FROM `songs` WHERE " & AllQueries
                MyHost.MysqlQuery(query, ds)
                ' The count becomes the page bound that the Next and End buttons use.
                SearchResultsEnd = CInt(ds.Tables(0).Rows(0)(0))
                ds.Dispose()
                query = Nothing
                Dim updatedRows As Integer
                If String.IsNullOrEmpty(_sortColumn) Then
                    updatedRows = MyHost.GetSongs(" " & AllQueries & " ORDER BY `artist` ASC LIMIT " & NewStart & "," & MyHost.SearchResults, dtSearch)
                Else
                    updatedRows = MyHost.GetSongs(" " & AllQueries & " ORDER BY `" & _sortColumn & "` " & _sortOrder & " LIMIT " & NewStart & "," & MyHost.SearchResults, dtSearch)

                End If
                ' For example, offset 100 with 50 rows returned out of 150 shows "101-150/150"; an
                ' empty result shows "1-0/0".
                lbStatus.Text = CStr(SearchResultsStart + 1) & "-" & CStr(SearchResultsStart + updatedRows) & "/" & CStr(SearchResultsEnd)
                ' Reselects and scrolls to the row last pressed with the mouse when it still
                ' exists on the new page; otherwise it selects the first row.
                If rowIndexFromMouseDown >= 0 AndAlso rowIndexFromMouseDown < dtSearch.RowCount Then
                    dtSearch.Rows(rowIndexFromMouseDown).Selected = True
                    dtSearch.FirstDisplayedScrollingRowIndex = rowIndexFromMouseDown
                ElseIf dtSearch.RowCount > 0 Then
                    dtSearch.Rows(0).Selected = True
                    dtSearch.FirstDisplayedScrollingRowIndex = 0
                End If

            Else
                ' Combo-box mode: the subcategory item's TableID is the filter, and genre index 0
                ' means no genre condition.
                idSUB = CType(cbSubcategory.SelectedItem, Utils.TableData).TableID
                If cbGenre.SelectedIndex > 0 Then
                    idGENRE = CType(cbGenre.SelectedItem, Utils.TableData).TableID
                Else
                    idGENRE = -1
                End If
                AllQueries = "`enabled`=1 "
                AllQueries += "AND ((`start_date` <= Now()) AND (`end_date` >= NOW() OR `end_date` = '2002-01-01 00:00:01')) "
                If cbGenre.SelectedIndex > 0 Then AllQueries &= "AND `id_genre`=" & idGENRE & " "
                ' Positive ids filter by subcategory. The negative entries instead match the
                ' item's name against artist (-6), album (-5) or year (-4), and -1 selects tracks
                ' whose id_subcat is 0. idSUB is then reset to -1, so a drop import is refused
                ' unless a real subcategory is chosen.
                If idSUB > 0 Then
                    AllQueries &= "AND `id_subcat`=" & idSUB & " "
                Else
                    Select Case idSUB
                        Case -6
                            AllQueries &= "AND `artist`='" & Utils.QueryFix(CType(cbSubcategory.SelectedItem, Utils.TableData).TableName) & "' "
                        Case -5
                            AllQueries &= "AND `album`='" & Utils.QueryFix(CType(cbSubcategory.SelectedItem, Utils.TableData).TableName) & "' "
                        Case -4
                            AllQueries &= "AND `year`='" & Utils.QueryFix(CType(cbSubcategory.SelectedItem, Utils.TableData).TableName) & "' "
                        Case -1
                            AllQueries &= "AND `id_subcat`=0 "
                    End Select
                    idSUB = -1
                End If
                If txSearch.Text.Length > 0 Then
                    If AlbumSearch Then
                        AllQueries &= " AND (`artist` LIKE '%" & Utils.QueryFix(txSearch.Text) & "%' OR `title` LIKE '%" & Utils.QueryFix(txSearch.Text) & "%' OR `album` LIKE '%" & Utils.QueryFix(txSearch.Text) & "%') "
                    Else
                        AllQueries &= " AND (`artist` LIKE '%" & Utils.QueryFix(txSearch.Text) & "%' OR `title` LIKE '%" & Utils.QueryFix(txSearch.Text) & "%') "
                    End If
                End If

                Dim ds = New DataSet
                Dim query As String = "SELECT COUNT( ID ) FROM `songs` WHERE " & AllQueries
                MyHost.MysqlQuery(query, ds)
                SearchResultsEnd = CInt(ds.Tables(0).Rows(0)(0))
                ds.Dispose()
                query = Nothing
                Dim updatedRows As Integer
                If String.IsNullOrEmpty(_sortColumn) Then
                    updatedRows = MyHost.GetSongs(" " & AllQueries & "ORDER BY `artist` ASC LIMIT " & NewStart & "," & MyHost.SearchResults, dtSearch)
                Else
                    updatedRows = MyHost.GetSongs(" " & AllQueries & "ORDER BY `" & _sortColumn & "` " & _sortOrder & " LIMIT " & NewStart & "," & MyHost.SearchResults, dtSearch)

                End If

                lbStatus.Text = CStr(SearchResultsStart + 1) & "-" & CStr(SearchResultsStart + updatedRows) & "/" & CStr(SearchResultsEnd)
                ' Restores the saved scroll position and row selection. Index errors from a
                ' shorter page are swallowed, and the defaults are kept.
                If dtSearch.Rows.Count > firstSearchRow Then
                    Try
                        If dtSearch.Rows.Count > 0 Then dtSearch.FirstDisplayedScrollingRowIndex = firstSearchRow
                    Catch
                    End Try
                End If
                ' Every row is deselected first, so only the remembered row stays selected after
                ' the reload.
                If selectedTrack >= 0 Then
                    Try
                        If dtSearch.Rows.Count - 1 >= selectedTrack Then
                            For a As Integer = 0 To dtSearch.Rows.Count - 1
                                dtSearch.Rows(a).Selected = False
                            Next
                            dtSearch.Rows(selectedTrack).Selected = True
                        End If
                    Catch
                    End Try

                End If
            End If

        End If

    End Sub
#End Region

#Region " Filters Logic "

    Private Sub CbCategory_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbCategory.SelectedIndexChanged
        ' Returns to the first page only for user changes after loading; while PopulateTree
        ' restores the selection, the current offset is kept.
        If isLoaded Then SearchResultsStart = 0
        idTrackType = CType(cbCategory.SelectedItem, Utils.TableData).TableID
        ' Category id 0 is the only one that passes True to PopulateSubCatList.
        If idTrackType = 0 Then
            Categories.PopulateSubCatList(idTrackType, cbSubcategory, True)
        Else
            Categories.PopulateSubCatList(idTrackType, cbSubcategory, False)
        End If
    End Sub

    Private Sub CbSubcategory_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbSubcategory.SelectedIndexChanged
        ' Also resets the page while the user has the list open, even if isLoaded is False;
        ' DoSearch itself still does nothing until isLoaded is True.
        If isLoaded Or cbSubcategory.DroppedDown Then SearchResultsStart = 0
        DoSearch(SearchResultsStart)
    End Sub


    Private Sub CbGenre_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbGenre.SelectedIndexChanged
        If isLoaded Then SearchResultsStart = 0
        DoSearch(SearchResultsStart)
    End Sub
#End Region

#Region " Track Management "

    ''' <summary>
    ''' Records the pressed row and prepares either a drag, a double-click add or the context menu.
    ''' HitTest returns -1 for headers and empty space, so those presses leave selectedTrack
    ''' unchanged.
    ''' </summary>
    Private Sub DtSearchMouseDown(sender As Object, e As MouseEventArgs) Handles dtSearch.MouseDown
        rowIndexFromMouseDown = dtSearch.HitTest(e.X, e.Y).RowIndex
        MouseIsDown = True
        If rowIndexFromMouseDown >= 0 Then selectedTrack = rowIndexFromMouseDown
        If rowIndexFromMouseDown < dtSearch.Rows.Count Then
            If e.Button = MouseButtons.Left Then
                If rowIndexFromMouseDown <> -1 Then
                    Dim dragSize As Size = SystemInformation.DragSize
                    Dim theID = dtSearch.Rows(rowIndexFromMouseDown).Cells(Tracks.TrackFields.ID.ToString).Value.ToString()
                    ' The drag box is SystemInformation.DragSize centred on the press point, so
                    ' small movements while clicking do not start a drag.
                    dragBoxFromMouseDown = New Rectangle(New Point(e.X - CInt(dragSize.Width / 2), CInt(e.Y - (dragSize.Height / 2))), dragSize)
                    DropList = New Specialized.StringCollection From {theID}
                Else
                    dragBoxFromMouseDown = Rectangle.Empty
                End If
                ' A double click adds the first selected row to the playlist, with a sweeper when
                ' butSweeper is selected.
                If e.Clicks = 2 Then
                    If rowIndexFromMouseDown = -1 Then Exit Sub
                    Dim theID As Integer = CInt(dtSearch.Rows(dtSearch.SelectedRows(0).Index).Cells(Tracks.TrackFields.ID.ToString).Value.ToString())
                    Dim p As New TrackPlayer
                    p.LoadInfo(theID, False, True)
                    If butSweeper.Selected = True Then Tracks.GetSweeper(p.TrackData, 0, -20)
                    MyHost.Add2Playlist(p, 99999)
                    p = Nothing
                End If
            Else

                ' A press with another button selects only the row under the pointer and attaches
                ' the context menu, so its actions apply to that row. A press on empty space
                ' removes the menu, so no menu opens there.
                If rowIndexFromMouseDown <> -1 Then
                    dtSearch.ClearSelection()
                    dtSearch.Rows(rowIndexFromMouseDown).Selected = True
                    dtSearch.ContextMenuStrip = SearchContextMenu
                Else
                    dtSearch.ContextMenuStrip = Nothing
                End If
            End If
        End If

    End Sub

    ''' <summary>
    ''' Starts a copy drag once the left button is held outside the drag box. The data carries the
    ''' track ID as a file-drop entry and the text "SEARCH".
    ''' </summary>
    Private Sub DtSearch_MouseMove(sender As Object, e As MouseEventArgs) Handles dtSearch.MouseMove
        If (e.Button And MouseButtons.Left) = MouseButtons.Left Then
            If DropList IsNot Nothing AndAlso dragBoxFromMouseDown <> Rectangle.Empty AndAlso Not dragBoxFromMouseDown.Contains(e.X, e.Y) Then
                Dim myData As New DataObject()
                myData.SetFileDropList(DropList)
                myData.SetText("SEARCH")

                dtSearch.DoDragDrop(myData, DragDropEffects.Copy)
                ' Clearing DropList stops further moves in the same press from starting a second
                ' drag.
                DropList = Nothing
                myData = Nothing
            End If
        End If
    End Sub

    ''' <summary>
    ''' Imports dropped files into the subcategory and genre chosen by the last search. It needs the
    ''' "File or Folder Import" permission, and it does nothing while MouseIsDown is still set by a
    ''' press on this grid.
    ''' </summary>
    Private Sub DtSearchDragDrop(sender As Object, e As DragEventArgs) Handles dtSearch.DragDrop
        If MouseIsDown Then Exit Sub
        If Vars.currentUser.ACLExists("Main", "File or Folder Import", True) Then
            If idSUB > 0 And idGENRE > 0 Then
                Dim MyFiles() As String
                ' Assign the files to an array.
                MyFiles = CType(e.Data.GetData(DataFormats.FileDrop, True), String())
                ' Loop through the array and add the files to the list.
                If MyFiles IsNot Nothing Then
                    If MyFiles.Length > 0 Then
                        ' The targets are copied before the worker starts, so later searches that
                        ' change idSUB or idGENRE do not affect the running import.
                        selSubcat = idSUB
                        selGenre = idGENRE
                        If BackgroundWorker1.IsBusy Then
                            MsgBox("Please wait to finish importing curent files!", MsgBoxStyle.Exclamation, "Notice")
                            Exit Sub
                        Else
                            ' The search and filter controls stay disabled until
                            ' RunWorkerCompleted, so the user cannot change the view during the
                            ' import.
                            txSearch.Enabled = False
                            dtSearch.Enabled = False
                            cbCategory.Enabled = False
                            cbSubcategory.Enabled = False
                            cbGenre.Enabled = False
                            BackgroundWorker1.RunWorkerAsync(MyFiles)
                        End If

                    End If
                End If
            Else
                MsgBox("Please select Category and Genre to import files!", MsgBoxStyle.Exclamation, "Notice")
            End If
        End If
    End Sub

    ''' <summary>
    ''' Accepts any drag over the grid as a move; DtSearchDragDrop decides what happens on drop.
    ''' </summary>
    Private Sub DTSearch_DragOver(sender As Object, e As System.Windows.Forms.DragEventArgs) Handles dtSearch.DragOver
        e.Effect = DragDropEffects.Move
    End Sub


    ''' <summary>
    ''' Runs on the worker thread. For each path not already in the library, it reads the file's
    ''' tags as the track type that fits the chosen category, stamps the drop targets and fixed
    ''' defaults on it, and imports it.
    ''' </summary>
    Private Sub BackgroundWorker1_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker1.DoWork
        Dim MyFiles As String() = CType(e.Argument, String())
        Dim totalFiles As Integer = MyFiles.Length
        Dim currentFile As Integer = 0
        If MyFiles IsNot Nothing AndAlso totalFiles > 0 Then
            For Each Trackinfile As String In MyFiles
                currentFile += 1
                ' Progress is reported before each file, so 4 files report 25, 50, 75 and 100
                ' percent.
                BackgroundWorker1.ReportProgress(CInt(currentFile / totalFiles * 100))
                If BackgroundWorker1.CancellationPending Then
                    e.Cancel = True
                    Exit For
                Else
                    Try
                        If Not Tracks.TrackExists(Trackinfile) Then
                            Dim ImportedTrack As New SongData With {.PlayerID = 0, .ID = 0}
                            Select Case idTrackType
                                Case 3 'Jingle & Vocals
                                    ImportedTrack = Tracks.GetFileInfo(Trackinfile, Tracks.TrackTypes.Vocals, True)
                                Case 4, 5 'contest
                                    ImportedTrack = Tracks.GetFileInfo(Trackinfile, Tracks.TrackTypes.Contest, True)
                                Case 6 'advertising
                                    ImportedTrack = Tracks.GetFileInfo(Trackinfile, Tracks.TrackTypes.Advertising, True)
                                Case 7 'sweepers
                                    ImportedTrack = Tracks.GetFileInfo(Trackinfile, Tracks.TrackTypes.Sweepers, True)
                                Case 8
                                    ImportedTrack = Tracks.GetFileInfo(Trackinfile, Tracks.TrackTypes.JinglesLang, True)
                                Case Else
                                    ImportedTrack = Tracks.GetFileInfo(Trackinfile, Tracks.TrackTypes.Music, True)
                            End Select
                            ImportedTrack.IDSubcat = selSubcat
                            ImportedTrack.IDGenre = selGenre
                            ImportedTrack.Path = Trackinfile
                            ImportedTrack.Enabled = True
                            ImportedTrack.Weight = DefaultTrackPriority
                            ImportedTrack.PlayLimit = 0
                            ImportedTrack.LimitAction = 0
                            ImportedTrack.HighPrecision = 0

                            ' GetFileInfo replaces the placeholder record, and a result with
                            ' PlayerID 0 is skipped rather than imported.
                            If ImportedTrack.PlayerID <> 0 Then
                                Tracks.ImportTrack(ImportedTrack)
                            End If
                            ImportedTrack = Nothing

                        End If
                    Catch
                        Continue For
                    End Try
                    ' Pauses 100 ms between files.
                    Threading.Thread.Sleep(100)
                End If
            Next
        Else
            e.Cancel = True
        End If
    End Sub

    ''' <summary>
    ''' Runs on the UI thread after the import ends, cancelled or not. It re-enables the controls
    ''' and reloads the current page so the new tracks appear.
    ''' </summary>
    Private Sub BackgroundWorker1_RunWorkerCompleted(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorker1.RunWorkerCompleted
        txSearch.Enabled = True
        dtSearch.Enabled = True
        cbCategory.Enabled = True
        cbSubcategory.Enabled = True
        cbGenre.Enabled = True

        DoSearch(SearchResultsStart)
    End Sub

    ''' <summary>
    ''' Replaces the page status with the import percentage until the next search rewrites it.
    ''' </summary>
    Private Sub BackgroundWorker1_ProgressChanged(sender As Object, e As System.ComponentModel.ProgressChangedEventArgs) Handles BackgroundWorker1.ProgressChanged
        lbStatus.Text = "Importing: " & CStr(e.ProgressPercentage) & "%"
    End Sub


    Private Sub TlStripAddtoPlaylist_Click(sender As Object, e As EventArgs) Handles tlStripAddtoPlaylist.Click
        If dtSearch.SelectedRows.Count > 0 Then
            ' Walks SelectedRows from the last entry to the first, adding each track to the host
            ' playlist and disposing its TrackPlayer after Add2Playlist returns.
            For x As Integer = dtSearch.SelectedRows.Count - 1 To 0 Step -1
                Dim theID As Integer = CInt(dtSearch.Rows(dtSearch.SelectedRows(x).Index).Cells(Tracks.TrackFields.ID.ToString).Value.ToString())
                Dim p As New TrackPlayer
                p.LoadInfo(theID, False, True)
                If butSweeper.Selected = True Then Tracks.GetSweeper(p.TrackData, 0, -20)
                MyHost.Add2Playlist(p, 99999)
                p.Dispose()
            Next
        End If
    End Sub

    ''' <summary>
    ''' Same as the add-to-playlist handler, except that it passes 0 instead of 99999 to
    ''' Add2Playlist.
    ''' </summary>
    Private Sub PlayNextToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles PlayNextToolStripMenuItem.Click
        If dtSearch.SelectedRows.Count > 0 Then
            For x As Integer = dtSearch.SelectedRows.Count - 1 To 0 Step -1
                Dim theID As Integer = CInt(dtSearch.Rows(dtSearch.SelectedRows(x).Index).Cells(Tracks.TrackFields.ID.ToString).Value.ToString())
                Dim p As New TrackPlayer
                p.LoadInfo(theID, False, True)
                If butSweeper.Selected = True Then Tracks.GetSweeper(p.TrackData, 0, -20)
                MyHost.Add2Playlist(p, 0)
                p.Dispose()
            Next
        End If
    End Sub

    ''' <summary>
    ''' Needs the "Track Edit" permission, and opens the host's detail editor for the first selected
    ''' row only.
    ''' </summary>
    Private Sub TlStripEditTrack_Click(sender As Object, e As EventArgs) Handles tlStripEditTrack.Click
        If Vars.currentUser.ACLExists("Main", "Track Edit", True) Then
            If dtSearch.SelectedRows.Count > 0 Then
                Dim theID As Integer = CInt(dtSearch.Rows(dtSearch.SelectedRows(0).Index).Cells(Tracks.TrackFields.ID.ToString).Value.ToString())
                Dim p As New TrackPlayer
                p.LoadInfo(theID, False, True)
                MyHost.ShowTrackDetails(p, False, -1)

            End If
        End If
    End Sub

    ''' <summary>
    ''' After confirmation, disables every selected track. The refresh then drops them from the
    ''' grid, because DoSearch matches only rows with enabled=1.
    ''' </summary>
    Private Sub TlStripDisableTrack_Click(sender As Object, e As EventArgs) Handles tlStripDisableTrack.Click
        If Vars.currentUser.ACLExists("Main", "Track Edit", True) Then

            If dtSearch.SelectedRows.Count > 0 Then
                If MsgBox(GetString(PluginFileName, "txDisableConfirmation", ""), vbOKCancel, "DorneLio") = vbOK Then
                    For i As Integer = 0 To dtSearch.SelectedRows.Count - 1
                        Tracks.EnableTrack(CInt(dtSearch.Rows(dtSearch.SelectedRows(i).Index).Cells(Tracks.TrackFields.ID.ToString).Value.ToString), False)
                    Next
                    RefreshList = True
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Asks for confirmation before checking the selection; it deletes every selected track and
    ''' refreshes only when rows were selected.
    ''' </summary>
    Private Sub TlStripDeleteTrack_Click(sender As Object, e As EventArgs) Handles tlStripDeleteTrack.Click
        If Vars.currentUser.ACLExists("Main", "Track Delete", True) Then
            If MsgBox(GetString(PluginFileName, "txDeleteConfirmation", ""), vbOKCancel, "DorneLio") = vbOK Then
                If dtSearch.SelectedRows.Count > 0 Then
                    For i As Integer = 0 To dtSearch.SelectedRows.Count - 1
                        Tracks.DeleteTrack(CInt(dtSearch.Rows(dtSearch.SelectedRows(i).Index).Cells(Tracks.TrackFields.ID.ToString).Value.ToString))
                    Next
                    RefreshList = True
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Opens the host's track editor for the first selected row unless its track type is one of
    ''' those listed, in which case the player is disposed and nothing opens.
    ''' </summary>
    Private Sub TlStripEditCue_Click(sender As Object, e As EventArgs) Handles tlStripEditCue.Click
        If Vars.currentUser.ACLExists("Main", "Track Edit", True) Then
            If dtSearch.SelectedRows.Count > 0 Then
                Dim P As New TrackPlayer
                P.LoadInfo(CInt(dtSearch.Rows(dtSearch.SelectedRows(0).Index).Cells(Tracks.TrackFields.ID.ToString).Value.ToString), False, True)
                Select Case P.TrackData.TrackType
                    Case Tracks.TrackTypes.CommerBroken,
                     Tracks.TrackTypes.Contest,
                     Tracks.TrackTypes.JinglesAds,
                     Tracks.TrackTypes.JinglesLang,
                     Tracks.TrackTypes.NewsBulletin,
                     Tracks.TrackTypes.Sweepers,
                     Tracks.TrackTypes.Vocals
                        P.Dispose()
                        Exit Sub
                End Select

                MyHost.ShowTrackEditor(P, PluginName, -1)
            End If
        End If
    End Sub

    Private Sub RefreshFiltersToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles RefreshFiltersToolStripMenuItem.Click
        PopulateTree(True)
    End Sub

    ''' <summary>
    ''' Saves the first visible row, so the combo-box branch of DoSearch can restore the scroll
    ''' position after a refresh.
    ''' </summary>
    Private Sub DtSearch_Scroll(sender As Object, e As ScrollEventArgs) Handles dtSearch.Scroll
        If dtSearch.Rows.Count > 0 Then
            Try
                If dtSearch.Rows.Count > 0 Then firstSearchRow = dtSearch.FirstDisplayedScrollingRowIndex
            Catch ex As Exception
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Mirrors the button state into AddTrackAndSweeper, which AddSelectedTrack, ButAddClick and
    ''' the Enter key read. The double-click and context-menu handlers read butSweeper.Selected
    ''' directly instead.
    ''' </summary>
    Private Sub ButSweeper_Click(sender As Object, e As EventArgs) Handles butSweeper.Click
        AddTrackAndSweeper = butSweeper.Selected
    End Sub

    Private Sub DtSearch_KeyDown(sender As Object, e As KeyEventArgs) Handles dtSearch.KeyDown
        ' Keys act only while the pointer is over the grid. Enter adds every selected track, like
        ' ButAddClick but without the cue-intro choice, and Delete deletes them after a permission
        ' check and confirmation.
        If MouseOnMe Then
            If e.KeyCode = Keys.Enter Then
                If dtSearch.SelectedRows.Count > 0 Then
                    For x As Integer = dtSearch.SelectedRows.Count - 1 To 0 Step -1
                        Dim theID As Integer = CInt(dtSearch.Rows(dtSearch.SelectedRows(x).Index).Cells(Tracks.TrackFields.ID.ToString).Value.ToString())
                        Dim p As New TrackPlayer
                        p.LoadInfo(theID, False, True)
                        If AddTrackAndSweeper Then Tracks.GetSweeper(p.TrackData, 0, -20)
                        MyHost.Add2Playlist(p, 99999)
                        p.Dispose()
                    Next
                End If
            End If
            If e.KeyCode = Keys.Delete Then
                If Vars.currentUser.ACLExists("Main", "Track Delete", True) Then
                    If MsgBox(GetString(PluginFileName, "txDeleteConfirmation", ""), vbOKCancel, "DorneLio") = vbOK Then
                        If dtSearch.SelectedRows.Count > 0 Then
                            For i As Integer = 0 To dtSearch.SelectedRows.Count - 1
                                Tracks.DeleteTrack(CInt(dtSearch.Rows(dtSearch.SelectedRows(i).Index).Cells(Tracks.TrackFields.ID.ToString).Value.ToString))
                            Next
                        End If
                        RefreshList = True
                    End If
                End If
            End If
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

    ''' <summary>
    ''' Toggles the clicked column between ascending and descending, clears the glyphs on all other
    ''' columns, and sorts the loaded page locally. It then maps the column to a database column so
    ''' the next query keeps that order. Clicking Title twice gives "title DESC".
    ''' </summary>
    Private Sub DtSearch_ColumnHeaderMouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles dtSearch.ColumnHeaderMouseClick
        Dim newColumn As DataGridViewColumn = dtSearch.Columns(e.ColumnIndex)
        Dim oldColumn As DataGridViewColumn

        For Each oldColumn In dtSearch.Columns
            If oldColumn.Index <> newColumn.Index Then
                oldColumn.HeaderCell.SortGlyphDirection = SortOrder.None
            End If
        Next

        If newColumn.HeaderCell.SortGlyphDirection = SortOrder.Ascending Then
            dtSearch.Sort(newColumn, System.ComponentModel.ListSortDirection.Descending)
            newColumn.HeaderCell.SortGlyphDirection = SortOrder.Descending
            _sortOrder = "DESC"
        Else
            dtSearch.Sort(newColumn, System.ComponentModel.ListSortDirection.Ascending)
            newColumn.HeaderCell.SortGlyphDirection = SortOrder.Ascending
            _sortOrder = "ASC"
        End If
        Select Case newColumn.Name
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
            Case "PlayedCount"
                _sortColumn = "count_played"
            Case "Duration"
                _sortColumn = "duration"
            Case "DiscNo"
                _sortColumn = "disc_no"
            Case "TrackNo"
                _sortColumn = "track_no"
            ' Unmapped columns leave _sortColumn empty and do not re-query, so only the current
            ' page is sorted; the next search then orders by artist ascending.
            Case Else
                _sortColumn = ""
        End Select
        If Not String.IsNullOrEmpty(_sortColumn) Then
            DoSearch(SearchResultsStart)
        End If
    End Sub

    Private Sub ButSearchReset_Click(sender As Object, e As EventArgs) Handles butSearchReset.Click
        ' Clearing the text raises TextChanged, so the debounce timer runs a fresh search.
        txSearch.Clear()
    End Sub

    ''' <summary>
    ''' Inserts one request row for the first selected track, with a fixed username and local IP and
    ''' the current database time.
    ''' </summary>
    Private Sub AddToRequestsQueueToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AddToRequestsQueueToolStripMenuItem.Click
        If dtSearch.SelectedRows.Count > 0 Then
            Dim RowSelected As Integer = dtSearch.SelectedRows(0).Index
            If RowSelected >= 0 Then
                Dim cmd As String = "INSERT INTO `requests` SET `songID`=" & dtSearch.Rows(RowSelected).Cells(Tracks.TrackFields.ID.ToString).Value.ToString & ", `username` = 'Me', userIP='127.0.0.1', `requested` = Now();"
                MyHost.MysqlInsert(cmd)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Adds each selected track, walking the selection in reverse. When sweepers are on, it passes
    ''' -20 to GetSweeper for tracks with a positive CueIntro and -10 otherwise. Its LoadInfo flags
    ''' differ from the other add handlers.
    ''' </summary>
    Private Sub ButAddClick(sender As Object, e As EventArgs) Handles butAdd.Click
        If dtSearch.SelectedRows.Count > 0 Then
            For x As Integer = dtSearch.SelectedRows.Count - 1 To 0 Step -1
                Dim theID As Integer = CInt(dtSearch.Rows(dtSearch.SelectedRows(x).Index).Cells(Tracks.TrackFields.ID.ToString).Value.ToString())
                Dim p As New TrackPlayer
                p.LoadInfo(theID, True, False)
                If AddTrackAndSweeper Then
                    If p.TrackData.CueIntro > 0 Then
                        Tracks.GetSweeper(p.TrackData, 0, -20)
                    Else
                        Tracks.GetSweeper(p.TrackData, 0, -10)
                    End If
                End If
                MyHost.Add2Playlist(p, 99999)
                p.Dispose()
            Next
        End If

    End Sub
    ''' <summary>
    ''' Disposing the player stops the preview; ButPlayClick creates a new one for the next play.
    ''' </summary>
    Private Sub ButStopClick(sender As Object, e As EventArgs) Handles butStop.Click
        CuePlayer.Dispose()
    End Sub

    ''' <summary>
    ''' Disposes any running preview before loading the first selected row into a new player and
    ''' starting it.
    ''' </summary>
    Private Sub ButPlayClick(sender As Object, e As EventArgs) Handles butPlay.Click
        CuePlayer.Dispose()
        If dtSearch.Rows.Count > 0 Then
            Dim theID As Integer = CInt(dtSearch.Rows(dtSearch.SelectedRows(0).Index).Cells(Tracks.TrackFields.ID.ToString).Value.ToString())
            CuePlayer = New TrackPlayer
            CuePlayer.LoadInfo(theID, True, True)
            CuePlayer.Create(SoundCard.CardTypes.Player, False, True)
            CuePlayer.Play(True, -1)
        End If
    End Sub
    Private Sub ButFFDClick(sender As Object, e As EventArgs) Handles butFFD.Click
        CuePlayer.ForwardTenSeconds()

    End Sub

#End Region

#Region " Filters "


    ''' <summary>
    ''' Rebuilds the filter UI with isLoaded cleared, so no search runs mid-rebuild. In advanced
    ''' mode it recreates the whole tree from the database: a Category root with categories and
    ''' their subcategories, then one root per distinct song field. With KeepSelection, each new
    ''' node is re-checked when it matches a node in oldFilters.
    ''' </summary>
    Private Sub PopulateTree(Optional KeepSelection As Boolean = False)
        isLoaded = False
        If AdvancedFilters Then
            Dim ds As New DataSet
            Dim totalcount As Integer = MyHost.MysqlQuery("SELECT * FROM category ORDER BY ID ASC;", ds)
            If totalcount > 0 Then
                treeFilter.Nodes.Clear()
                If Not KeepSelection Then
                    oldFilters.Clear()
                End If
                Dim mn As New TreeNode
                ' Root nodes carry itemID -1. Value nodes for text fields carry 0 and are matched
                ' by their text, both in DoSearch and in CheckOldFilter.
                mn.Tag = New DBFilter("category", -1)
                mn.Text = "Category"
                ' Checked is set before the node joins the tree, so no AfterCheck event fires and
                ' no search is triggered.
                If KeepSelection Then CheckOldFilter(mn)
                treeFilter.Nodes.Add(mn)
                ' Category nodes are tagged as subcategory filters with the category's ID, and
                ' each one gets its subcategories as children, read from a second query on
                ' parentid.
                For i As Integer = 0 To totalcount - 1
                    mn = New TreeNode With {
                        .Tag = New DBFilter("subcategory", CInt(ds.Tables(0).Rows(i)("ID").ToString)),
                        .Text = CStr(ds.Tables(0).Rows(i)("name").ToString)
                    }
                    If KeepSelection Then CheckOldFilter(mn)
                    Dim catind As Integer = treeFilter.Nodes(0).Nodes.Add(mn)

                    Dim ds0 As New DataSet
                    Dim subcount As Integer = MyHost.MysqlQuery("SELECT * FROM `subcategory` WHERE `parentid`=" & CInt(ds.Tables(0).Rows(i)("ID").ToString) & " ORDER BY `name` ASC;", ds0)

                    If subcount > 0 Then
                        For j As Integer = 0 To subcount - 1
                            mn = New TreeNode With {
                                .Tag = New DBFilter("subcategory", CInt(ds0.Tables(0).Rows(j)("ID").ToString)),
                                .Text = CStr(ds0.Tables(0).Rows(j)("name").ToString)
                            }
                            If KeepSelection Then CheckOldFilter(mn)
                            treeFilter.Nodes(0).Nodes(catind).Nodes.Add(mn)
                        Next
                    End If
                    ds0.Dispose()
                    subcount = 0

                Next
            End If
            ds.Dispose()
            ds = New DataSet
            totalcount = MyHost.MysqlQuery("SELECT * FROM `genre` ORDER BY `name` ASC;", ds)
            If totalcount > 0 Then
                Dim mn As New TreeNode With {
                    .Tag = New DBFilter("genre", -1),
                    .Text = "Genre"
                }
                If KeepSelection Then CheckOldFilter(mn)
                Dim pos As Integer = treeFilter.Nodes.Add(mn)
                For i = 0 To totalcount - 1
                    mn = New TreeNode With {
                        .Tag = New DBFilter("genre", CInt(ds.Tables(0).Rows(i)("ID").ToString)),
                        .Text = CStr(ds.Tables(0).Rows(i)("name").ToString)
                    }
                    If KeepSelection Then CheckOldFilter(mn)
                    treeFilter.Nodes(pos).Nodes.Add(mn)

                Next
            End If
            ds.Dispose()
            ds = New DataSet
            totalcount = MyHost.MysqlQuery("SELECT DISTINCT `artist` FROM `songs` WHERE `artist` <> '' ORDER BY `artist` ASC;", ds)
            If totalcount > 0 Then
                Dim mn As New TreeNode With {
                    .Tag = New DBFilter("artist", -1),
                    .Text = "Artist"
                }
                If KeepSelection Then CheckOldFilter(mn)
                Dim pos As Integer = treeFilter.Nodes.Add(mn)
                For i = 0 To totalcount - 1
                    mn = New TreeNode With {
                        .Tag = New DBFilter("artist", 0),
                        .Text = CStr(ds.Tables(0).Rows(i)("artist").ToString)
                    }
                    If KeepSelection Then CheckOldFilter(mn)
                    treeFilter.Nodes(pos).Nodes.Add(mn)

                Next
            End If
            ds.Dispose()
            ds = New DataSet
            totalcount = MyHost.MysqlQuery("SELECT DISTINCT `album` FROM `songs` WHERE `album` <> '' ORDER BY `album` ASC;", ds)
            If totalcount > 0 Then
                Dim mn As New TreeNode With {
                    .Tag = New DBFilter("album", -1),
                    .Text = "Album"
                }
                If KeepSelection Then CheckOldFilter(mn)
                Dim pos As Integer = treeFilter.Nodes.Add(mn)
                For i = 0 To totalcount - 1
                    mn = New TreeNode With {
                        .Tag = New DBFilter("album", 0),
                        .Text = CStr(ds.Tables(0).Rows(i)("album").ToString)
                    }
                    If KeepSelection Then CheckOldFilter(mn)
                    treeFilter.Nodes(pos).Nodes.Add(mn)

                Next
            End If
            ds.Dispose()
            ds = New DataSet
            totalcount = MyHost.MysqlQuery("SELECT DISTINCT `year` FROM `songs` WHERE `year` <> '' ORDER BY `year` ASC;", ds)
            If totalcount > 0 Then
                Dim mn As New TreeNode With {
                    .Tag = New DBFilter("year", -1),
                    .Text = "Year"
                }
                If KeepSelection Then CheckOldFilter(mn)
                Dim pos As Integer = treeFilter.Nodes.Add(mn)
                For i = 0 To totalcount - 1
                    mn = New TreeNode With {
                        .Tag = New DBFilter("year", 0),
                        .Text = CStr(ds.Tables(0).Rows(i)("year").ToString)
                    }
                    If KeepSelection Then CheckOldFilter(mn)
                    treeFilter.Nodes(pos).Nodes.Add(mn)

                Next
            End If
            ds.Dispose()
            ds = New DataSet
            totalcount = MyHost.MysqlQuery("SELECT DISTINCT `bpm` FROM `songs` WHERE `bpm` <> '' ORDER BY `bpm` ASC;", ds)
            If totalcount > 0 Then
                Dim mn As New TreeNode With {
                    .Tag = New DBFilter("bpm", -1),
                    .Text = "BPM"
                }
                If KeepSelection Then CheckOldFilter(mn)
                Dim pos As Integer = treeFilter.Nodes.Add(mn)
                For i = 0 To totalcount - 1
                    mn = New TreeNode With {
                        .Tag = New DBFilter("bpm", 0),
                        .Text = CStr(ds.Tables(0).Rows(i)("bpm").ToString)
                    }
                    If KeepSelection Then CheckOldFilter(mn)
                    treeFilter.Nodes(pos).Nodes.Add(mn)

                Next
            End If
            ds.Dispose()
            ds = New DataSet
            totalcount = MyHost.MysqlQuery("SELECT DISTINCT `mood` FROM `songs` WHERE `mood` <> '' ORDER BY `mood` ASC;", ds)
            If totalcount > 0 Then
                Dim mn As New TreeNode With {
                    .Tag = New DBFilter("mood", -1),
                    .Text = "Mood"
                }
                If KeepSelection Then CheckOldFilter(mn)
                Dim pos As Integer = treeFilter.Nodes.Add(mn)
                For i = 0 To totalcount - 1
                    mn = New TreeNode With {
                        .Tag = New DBFilter("mood", 0),
                        .Text = CStr(ds.Tables(0).Rows(i)("mood").ToString)
                    }
                    If KeepSelection Then CheckOldFilter(mn)
                    treeFilter.Nodes(pos).Nodes.Add(mn)

                Next
            End If
            ds.Dispose()
            ds = New DataSet
            totalcount = MyHost.MysqlQuery("SELECT DISTINCT `gender` FROM `songs` WHERE `gender` <> '' ORDER BY `gender` ASC;", ds)
            If totalcount > 0 Then
                Dim mn As New TreeNode With {
                    .Tag = New DBFilter("gender", -1),
                    .Text = "Gender"
                }
                If KeepSelection Then CheckOldFilter(mn)
                Dim pos As Integer = treeFilter.Nodes.Add(mn)
                For i = 0 To totalcount - 1
                    mn = New TreeNode With {
                        .Tag = New DBFilter("gender", 0),
                        .Text = CStr(ds.Tables(0).Rows(i)("gender").ToString)
                    }
                    If KeepSelection Then CheckOldFilter(mn)
                    treeFilter.Nodes(pos).Nodes.Add(mn)

                Next
            End If
            ds.Dispose()
            ds = New DataSet
            totalcount = MyHost.MysqlQuery("SELECT DISTINCT `lang` FROM `songs` WHERE `lang` <> '' ORDER BY `lang` ASC;", ds)
            If totalcount > 0 Then
                Dim mn As New TreeNode With {
                    .Tag = New DBFilter("language", -1),
                    .Text = "Language"
                }
                If KeepSelection Then CheckOldFilter(mn)
                Dim pos As Integer = treeFilter.Nodes.Add(mn)
                For i = 0 To totalcount - 1
                    mn = New TreeNode With {
                        .Tag = New DBFilter("language", 0),
                        .Text = CStr(ds.Tables(0).Rows(i)("lang").ToString)
                    }
                    If KeepSelection Then CheckOldFilter(mn)
                    treeFilter.Nodes(pos).Nodes.Add(mn)

                Next
            End If
            ds.Dispose()
            ds = New DataSet
            totalcount = MyHost.MysqlQuery("SELECT DISTINCT `rating` FROM `songs` WHERE `rating` <> '' ORDER BY `rating` ASC;", ds)
            If totalcount > 0 Then
                Dim mn As New TreeNode With {
                    .Tag = New DBFilter("rating", -1),
                    .Text = "Rating"
                }
                If KeepSelection Then CheckOldFilter(mn)
                Dim pos As Integer = treeFilter.Nodes.Add(mn)
                For i = 0 To totalcount - 1
                    mn = New TreeNode With {
                        .Tag = New DBFilter("rating", 0),
                        .Text = CStr(ds.Tables(0).Rows(i)("rating").ToString)
                    }
                    If KeepSelection Then CheckOldFilter(mn)
                    treeFilter.Nodes(pos).Nodes.Add(mn)

                Next
            End If
            ds.Dispose()
            ds = New DataSet
            totalcount = MyHost.MysqlQuery("SELECT DISTINCT `start_type` FROM `songs` WHERE `start_type` <> '' ORDER BY `start_type` ASC;", ds)
            If totalcount > 0 Then
                Dim mn As New TreeNode With {
                    .Tag = New DBFilter("start_type", -1),
                    .Text = "Start Type"
                }
                If KeepSelection Then CheckOldFilter(mn)
                Dim pos As Integer = treeFilter.Nodes.Add(mn)
                For i = 0 To totalcount - 1
                    mn = New TreeNode With {
                        .Tag = New DBFilter("start_type", CInt(ds.Tables(0).Rows(i)("start_type").ToString))
                    }
                    ' Stored type codes 0 to 4 get word labels; any other code is labelled "Not
                    ' Set" and tagged 0, so it filters as code 0.
                    Select Case CInt(ds.Tables(0).Rows(i)("start_type").ToString)
                        Case 0
                            mn.Text = "Not Set"
                            mn.Tag = New DBFilter("start_type", 0)
                        Case 1
                            mn.Text = "Soft"
                            mn.Tag = New DBFilter("start_type", 1)
                        Case 2
                            mn.Text = "Hard"
                            mn.Tag = New DBFilter("start_type", 2)
                        Case 3
                            mn.Text = "Fade"
                            mn.Tag = New DBFilter("start_type", 3)
                        Case 4
                            mn.Text = "Voice"
                            mn.Tag = New DBFilter("start_type", 4)
                        Case Else
                            mn.Text = "Not Set"
                            mn.Tag = New DBFilter("start_type", 0)
                    End Select
                    If KeepSelection Then CheckOldFilter(mn)
                    treeFilter.Nodes(pos).Nodes.Add(mn)

                Next
            End If
            ds.Dispose()
            ds = New DataSet
            totalcount = MyHost.MysqlQuery("SELECT DISTINCT `end_type` FROM `songs` WHERE `end_type` <> '' ORDER BY `end_type` ASC;", ds)
            If totalcount > 0 Then
                Dim mn As New TreeNode With {
                    .Tag = New DBFilter("end_type", -1),
                    .Text = "End Type"
                }
                If KeepSelection Then CheckOldFilter(mn)
                Dim pos As Integer = treeFilter.Nodes.Add(mn)
                For i = 0 To totalcount - 1
                    mn = New TreeNode With {
                        .Tag = New DBFilter("end_type", CInt(ds.Tables(0).Rows(i)("end_type").ToString))
                    }
                    Select Case CInt(ds.Tables(0).Rows(i)("end_type").ToString)
                        Case 0
                            mn.Text = "Not Set"
                            mn.Tag = New DBFilter("end_type", 0)
                        Case 1
                            mn.Text = "Soft"
                            mn.Tag = New DBFilter("end_type", 1)
                        Case 2
                            mn.Text = "Hard"
                            mn.Tag = New DBFilter("end_type", 2)
                        Case 3
                            mn.Text = "Fade"
                            mn.Tag = New DBFilter("end_type", 3)
                        Case 4
                            mn.Text = "Voice"
                            mn.Tag = New DBFilter("end_type", 4)
                        Case Else
                            mn.Text = "Not Set"
                            mn.Tag = New DBFilter("end_type", 0)
                    End Select
                    If KeepSelection Then CheckOldFilter(mn)
                    treeFilter.Nodes(pos).Nodes.Add(mn)
                Next
            End If
            ds.Dispose()
            ds = Nothing
        Else

            ' Combo-box mode: remembers the selected ids, repopulates the lists and reselects the
            ' items with the same TableID. If a list is empty or a cast fails, that id stays 0 and
            ' its selection is not restored.
            If KeepSelection Then
                Dim catID As Integer = 0, subcatID As Integer = 0, genreID As Integer = 0
                Try
                    catID = CType(cbCategory.SelectedItem, Utils.TableData).TableID
                    subcatID = CType(cbSubcategory.SelectedItem, Utils.TableData).TableID
                    genreID = CType(cbGenre.SelectedItem, Utils.TableData).TableID
                Catch ex As Exception
                End Try
                Categories.PopulateCatList(cbCategory, True)

                If catID > 0 Then
                    For i As Integer = 0 To cbCategory.Items.Count - 1
                        If CType(cbCategory.Items(i), Utils.TableData).TableID = catID Then
                            cbCategory.SelectedIndex = i
                        End If
                    Next
                End If
                Categories.PopulateSubCatList(catID, cbSubcategory, True)
                If subcatID > 0 Then
                    For i As Integer = 0 To cbSubcategory.Items.Count - 1
                        If CType(cbSubcategory.Items(i), Utils.TableData).TableID = subcatID Then
                            cbSubcategory.SelectedIndex = i
                        End If
                    Next
                End If
                Categories.PopulateGenreList(cbGenre, True)
                If genreID > 0 Then
                    For i As Integer = 0 To cbGenre.Items.Count - 1
                        If CType(cbGenre.Items(i), Utils.TableData).TableID = genreID Then
                            cbGenre.SelectedIndex = i
                        End If
                    Next
                End If
            Else
                Categories.PopulateCatList(cbCategory, True)
                Categories.PopulateGenreList(cbGenre, True)
            End If
        End If
        isLoaded = True
    End Sub

    ''' <summary>
    ''' Nodes are new objects after a rebuild, so a match needs both equal text and equal itemID.
    ''' </summary>
    Private Sub CheckOldFilter(ByRef node As TreeNode)
        For Each Sfilter As TreeNode In oldFilters
            If node.Text = Sfilter.Text And CType(node.Tag, DBFilter).itemID = CType(Sfilter.Tag, DBFilter).itemID Then
                node.Checked = True
            End If
        Next

    End Sub

    ''' <summary>
    ''' Sets every descendant to the new state, then walks up from the clicked node. Each node on
    ''' the way is checked when any of its children is checked; otherwise it takes the clicked
    ''' node's state. So unchecking the last checked genre unchecks the Genre root, while unchecking
    ''' one of two keeps it checked. A single search runs at the end, and re-entry returns False
    ''' without doing anything.
    ''' </summary>
    Private Function CheckAllChildNodes(ByRef treeNode As TreeNode, ByVal nodeChecked As Boolean) As Boolean
        If autoLoop Then Return False
        autoLoop = True
        RecurseDown(treeNode, nodeChecked)

        If treeNode.Parent IsNot Nothing Then
            Dim currentnode As TreeNode = treeNode
            While currentnode IsNot Nothing
                Dim AtLeastOneChecked As Boolean = False
                If currentnode.Nodes.Count > 0 Then
                    For Each TN As TreeNode In currentnode.Nodes
                        If TN.Checked Then
                            AtLeastOneChecked = True
                            Exit For
                        End If
                    Next
                End If
                If Not AtLeastOneChecked Then
                    currentnode.Checked = treeNode.Checked
                Else
                    currentnode.Checked = True
                End If
                currentnode = currentnode.Parent
            End While
        End If
        DoSearch(SearchResultsStart)
        autoLoop = False
        Return True
    End Function

    ''' <summary>
    ''' Depth-first; sets every descendant, not only direct children, to the given state.
    ''' </summary>
    Private Sub RecurseDown(ByVal tNode As TreeNode, ByVal nodeChecked As Boolean)
        If tNode.Nodes.Count > 0 Then
            For Each TN As TreeNode In tNode.Nodes
                TN.Checked = nodeChecked
                If TN.Nodes.Count > 0 Then
                    RecurseDown(TN, nodeChecked)
                End If
            Next
        End If
    End Sub

    ''' <summary>
    ''' oldFilters receives every checked node at any depth, while filters receives only checked
    ''' leaves, because only leaves produce WHERE conditions.
    ''' </summary>
    Private Sub CreateFilters(ByVal tNode As TreeNode)
        For Each TN As TreeNode In tNode.Nodes
            If TN.Checked Then oldFilters.Add(TN)
            If TN.Nodes.Count > 0 Then
                CreateFilters(TN)
            Else
                If TN.Checked Then filters.Add(TN)
            End If
        Next
    End Sub

    Private Sub TreeView1_AfterCheck(sender As Object, e As TreeViewEventArgs) Handles treeFilter.AfterCheck
        ' Programmatic check changes arrive with Action Unknown and are ignored, so only user
        ' clicks and key presses start propagation and a search.
        If e.Action = TreeViewAction.Unknown Then Exit Sub
        If Not autoLoop Then CheckAllChildNodes(e.Node, e.Node.Checked)
    End Sub

    ''' <summary>
    ''' Pairs the field name that DoSearch switches on with an id: -1 for roots, 0 for text-matched
    ''' values, and otherwise a database id or a stored type code. ToString returns the field name.
    ''' </summary>
    Private Class DBFilter
        Public dbField As String
        Public itemID As Integer
        Public Sub New(db_Field As String, db_ID As Integer)
            dbField = db_Field
            itemID = db_ID
        End Sub
        Public Overrides Function ToString() As String
            Return dbField
        End Function
    End Class

    ''' <summary>
    ''' TreeView that handles a double-click on a node's check box itself instead of passing it on,
    ''' so quick clicks on a check box do not also expand or collapse the node; all other messages
    ''' go to the base class.
    ''' </summary>
    Public Class NewTreeView
        Inherits TreeView

        Protected Overrides Sub WndProc(ByRef m As System.Windows.Forms.Message)
            If m.Msg = &H203 Then ' WM_LBUTTONDBLCLK
                ' Is this a doubleclick on the state image
                Dim vntPoint As Point
                ' The message is checked against the current cursor position, converted to client
                ' coordinates, to see whether it lands on the state image.
                vntPoint = PointToClient(Cursor.Position)
                If Me.HitTest(vntPoint).Location = TreeViewHitTestLocations.StateImage Then
                    ' Prevent the node from being expanded
                    m.Result = System.IntPtr.Zero
                Else
                    MyBase.WndProc(m)

                End If
            Else
                MyBase.WndProc(m)
            End If
        End Sub
    End Class

    ''' <summary>
    ''' Selecting a node expands it, so its child filters show without clicking the expander.
    ''' </summary>
    Private Sub TreeFilter_AfterSelect(sender As Object, e As TreeViewEventArgs) Handles treeFilter.AfterSelect
        e.Node.Expand()
    End Sub

#End Region


End Class
