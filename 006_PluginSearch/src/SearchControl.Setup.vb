Imports System.Collections.Specialized
Imports garraVan
Imports garraVan.ExtensionMethods
Imports garraVan.Vars

Partial Public Class SearchControl : Inherits UserControl

#Region "## CONTROLS ##"

    Private WithEvents BookmarkBtn6 As Lybra.Forms.Controls.HoverGradientButton
    Private WithEvents BookmarkBtn8 As Lybra.Forms.Controls.HoverGradientButton
    Private WithEvents BookmarkBtn1 As Lybra.Forms.Controls.HoverGradientButton
    Private WithEvents BookmarkBtn5 As Lybra.Forms.Controls.HoverGradientButton

#End Region

#Region "## VARS ##"

    ''' <summary>
    ''' Offset of the first result on the current page, handed to DoSearch. The navigation buttons
    ''' move it, and a new text search resets it to 0.
    ''' </summary>
    Private SearchResultsStart As Integer = 0
    Private CuePlayer As New TrackPlayer
    Private ReadOnly SearchTimeout As Boolean = False
    Private MouseOnMe As Boolean = False
    ''' <summary>
    ''' The default ordering is by artist, ascending.
    ''' </summary>
    Private _sortColumn As String = "artist"
    Private _sortOrder As String = "ASC"
    Private autoLoop As Boolean = False
    Private ReadOnly filters As New List(Of TreeNode)
    Private idSUB As Integer = -1
    Private idGENRE As Integer = -1
    Private idTrackType As Integer = -1
    Private ReadOnly oldFilters As New List(Of TreeNode)
    ''' <summary>
    ''' Marks whether setup is complete. The constructor clears it before the designer code runs,
    ''' and Load sets it once colours, columns and tree are in place. RefreshGUI clears it again
    ''' while it rebuilds.
    ''' </summary>
    Private isLoaded As Boolean = True


    Private DropList As New StringCollection

    Private MouseIsDown As Boolean = True
    Private selSubcat As Integer = 0
    Private selGenre As Integer = 0


#End Region

#Region "## INIT ##"

    Public Sub New()
        ' Cleared before InitializeComponent, so anything that reads it while the controls are
        ' being created sees setup as incomplete.
        isLoaded = False
        InitializeComponent()
        ' Turns on double buffering for the grid, which is redrawn on every page change.
        dtSearch.DoubleBuffered(True)
    End Sub

    ''' <summary>
    ''' Load applies the language first (which also fills the tree), then colours, then builds the
    ''' columns. SetupColumns always returns True, so the tree is filled a second time once the grid
    ''' has its columns, and only then is isLoaded set.
    ''' </summary>
    Private Sub SearchControlLoad(sender As Object, e As EventArgs) Handles MyBase.Load
        ReloadLanguage = True
        LoadColorScheme()
        If SetupColumns() Then
            PopulateTree(False)
        End If
        isLoaded = True
    End Sub


#End Region

#Region "## COLORS AND LANGUAGE ##"

    ''' <summary>
    ''' Adds only the first selected row to the playlist. The track id is read from the ID
    ''' column, which SetupColumns always creates. A non-numeric or empty cell makes the
    ''' conversion throw, and that exception is not caught here, so nothing is added.
    ''' </summary>
    Friend Sub AddSelectedTrack()
        If dtSearch.SelectedRows.Count > 0 Then
            Dim track As New TrackPlayer
            track.LoadInfo(CInt(dtSearch.Item(Tracks.TrackFields.ID.ToString, dtSearch.SelectedRows.Item(0).Index).Value.ToString), False, True)
            ' When the AddTrackAndSweeper setting is on, a sweeper is requested for the loaded
            ' track before the track goes to the playlist.
            If AddTrackAndSweeper Then
                Tracks.GetSweeper(track.TrackData, 0, -20L)
            End If
            MyHost.Add2Playlist(track, 99999)
            ' The local TrackPlayer is only a carrier for the track data, so it is disposed
            ' straight after the host has taken the track.
            track.Dispose()
        End If
    End Sub

    ''' <summary>
    ''' Converts the scheme's ARGB integers to colours and applies them to the panel, the grid, the
    ''' buttons, the tree and the filters. Any exception shows a message box and stops the method,
    ''' so controls later in the list keep their previous colours.
    ''' </summary>
    Private Sub LoadColorScheme()
        Try
            BackColor = Color.FromArgb(ColorScheme.MainColor)
            ForeColor = Color.FromArgb(ColorScheme.ColorMainText)

            tblMonitorDown.BackColor = Color.FromArgb(ColorScheme.MainColor)
            tblSearch.BackColor = Color.FromArgb(ColorScheme.Lists.ColorBackLists)

            ColorScheme.SetControlStyle(panelSearch)

            ColorScheme.SetControlStyle(dtSearch)
            ColorScheme.SetControlStyle(butAdd,False)
            ColorScheme.SetControlStyle(butSweeper,False)
            ColorScheme.SetControlStyle(butStart,False)
            ColorScheme.SetControlStyle(butPrevious,False)
            ColorScheme.SetControlStyle(butNext,False)
            ColorScheme.SetControlStyle(butEnd,False)
            ColorScheme.SetControlStyle(butStop,False)
            ColorScheme.SetControlStyle(butPlay,False)
            ColorScheme.SetControlStyle(butFFD,False)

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

    Private Sub LoadLanguage()
        ' Menu items are set one by one because ToolStripMenuItems are not Controls, and the
        ' GetNextControl walk below never reaches them.
        PlayNextToolStripMenuItem.Text = Lang.GetString(PluginFileName, "PlayNextToolStripMenuItem", "")

        tlStripAddtoPlaylist.Text = Lang.GetString(PluginFileName, "tlStripAddtoPlaylist", "")
        tlStripEditTrack.Text = Lang.GetString(PluginFileName, "tlStripEditTrack", "")
        tlStripDisableTrack.Text = Lang.GetString(PluginFileName, "tlStripDisableTrack", "")
        tlStripDeleteTrack.Text = Lang.GetString(PluginFileName, "tlStripDeleteTrack", "")
        AddToRequestsQueueToolStripMenuItem.Text = Lang.GetString(PluginFileName, "AddToRequestsQueueToolStripMenuItem", "")
        ' Reapplies the filter layout so it matches the current AdvancedFilters setting after a
        ' language reload.
        SetAdvancedFilters = AdvancedFilters

        ' GetNextControl walks every child control in tab order, so controls nested inside panels
        ' and tables are translated as well.
        Dim ctrl As Control = GetNextControl(Me, True)
        Try
            While ctrl IsNot Nothing
                If TypeOf ctrl Is Button Or
                   TypeOf ctrl Is Label Or
                   TypeOf ctrl Is TextBox Or
                   TypeOf ctrl Is CheckBox Or
                   TypeOf ctrl Is PictureBox Or
                   TypeOf ctrl Is Lybra.Forms.Controls.HoverGradientButton Or
                   TypeOf ctrl Is Lybra.Forms.Controls.GradientLabel Then
                    ' The control's name is the translation key. The text is replaced only when a
                    ' translation exists, so controls without an entry keep their designer text.
                    If Lang.GetString(PluginFileName, ctrl.Name, "").Length > 0 Then ctrl.Text = Lang.GetString(PluginFileName, ctrl.Name, "")
                    ' An optional tooltip is stored under the control name plus "_tip".
                    If Not String.IsNullOrEmpty(Lang.GetString(PluginFileName, ctrl.Name & "_tip", "")) Then
                        ToolTip1.SetToolTip(ctrl, Lang.GetString(PluginFileName, ctrl.Name & "_tip", ""))
                    End If
                End If
                ctrl = GetNextControl(ctrl, True)
            End While
        Catch ex As Exception
            ' An error is logged, and it ends the walk at the control that failed.
            Utils.LogMe("#ERROR002 " & ex.Message, True)
        Finally
            ctrl = Nothing
        End Try

    End Sub

#End Region

#Region "## GRID SETUP ##"

    ''' <summary>
    ''' Builds one read-only grid column for a track field. Its name is the enum name, which
    ''' IsClosing also uses as the settings key, and its header comes from the "Track List Fields"
    ''' language section. Programmatic sort mode means clicking a header never reorders rows; any
    ''' sorting has to be done by code.
    ''' </summary>
    Private Sub AddColumn(ColumnName As String, Visible As Boolean, DisplayIndex As Integer)
        Dim datetimeCol As New DataGridViewTextBoxColumn

        With datetimeCol
            .Visible = Visible
            .HeaderText = Lang.GetString("Track List Fields", ColumnName, "")
            .MinimumWidth = 50
            .Name = ColumnName
            .ReadOnly = True
            .SortMode = DataGridViewColumnSortMode.Programmatic

            ' A display index is applied only to visible columns.
            If Visible Then .DisplayIndex = DisplayIndex
            Select Case ColumnName
                ' Free-text fields fill the remaining width and are never narrower than 200
                ' pixels.
                Case Tracks.TrackFields.ARTIST.ToString,
                     Tracks.TrackFields.TITLE.ToString,
                     Tracks.TrackFields.Isrc.ToString,
                     Tracks.TrackFields.OriginalArtist.ToString,
                     Tracks.TrackFields.PUBLISHER.ToString,
                     Tracks.TrackFields.ArtistPlayed.ToString
                    .MinimumWidth = 200
                    .AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
                Case Tracks.TrackFields.ALBUM.ToString,
                     Tracks.TrackFields.COMPOSER.ToString,
                     Tracks.TrackFields.Path.ToString,
                     Tracks.TrackFields.Copyright.ToString,
                     Tracks.TrackFields.DURATION.ToString
                    Dim dataGridViewCellStyle6 As New DataGridViewCellStyle With {.Alignment = DataGridViewContentAlignment.MiddleCenter, .NullValue = Nothing, .Format = Format("N")}
                    .DefaultCellStyle = dataGridViewCellStyle6
                    .DefaultCellStyle = dataGridViewCellStyle6
                    .AutoSizeMode = DataGridViewAutoSizeColumnMode.DisplayedCells
                    .Width = 50
                Case Tracks.TrackFields.Year.ToString,
                     Tracks.TrackFields.DatePlayed.ToString,
                     Tracks.TrackFields.StartDate.ToString,
                     Tracks.TrackFields.EndDate.ToString,
                     Tracks.TrackFields.CountPlayed.ToString
                    Dim dataGridViewCellStyle6 As New DataGridViewCellStyle With {.Alignment = DataGridViewContentAlignment.MiddleCenter, .NullValue = Nothing, .Format = Format("y")}
                    .DefaultCellStyle = dataGridViewCellStyle6
                    .DefaultCellStyle = dataGridViewCellStyle6
                    .AutoSizeMode = DataGridViewAutoSizeColumnMode.DisplayedCells
                    .Width = 50
                ' Any field not listed above gets the short-time format "t" and is centred.
                Case Else
                    Dim h As New DataGridViewCellStyle With {.Alignment = DataGridViewContentAlignment.MiddleCenter, .NullValue = Nothing, .Format = "t"}
                    .DefaultCellStyle = h
                    .AutoSizeMode = DataGridViewAutoSizeColumnMode.DisplayedCells
                    .Width = 50
            End Select
        End With

        dtSearch.Columns.Add(datetimeCol)
    End Sub

    ''' <summary>
    ''' Rebuilds the grid's columns from the saved layout; it clears columns and rows first, so it
    ''' can safely run again. Each enum field's saved value is its display index, and a missing
    ''' setting defaults to "0", so that field is shown. For example, ARTIST=2 gives a visible
    ''' column at display index 2, while TITLE=-1 creates no column at all.
    ''' </summary>
    Friend Function SetupColumns() As Boolean
        dtSearch.Columns.Clear()
        dtSearch.Rows.Clear()

        For Each ColName As String In [Enum].GetNames(GetType(Tracks.TrackFields))
            Try
                Dim res As Integer = CInt(Settings.Item(PluginFileName, ColName, "0"))
                If res >= 0 Then
                    AddColumn(ColName, True, res)
                ElseIf ColName = Tracks.TrackFields.ID.ToString Or ColName = Tracks.TrackFields.Path.ToString Then
                    AddColumn(ColName, False, dtSearch.ColumnCount)
                End If
            Catch ex As Exception
            End Try
        Next
        Return True
    End Function

    ''' <summary>
    ''' These write-only properties act as triggers for the host: assigning True performs the
    ''' action, and assigning False does nothing.
    ''' </summary>
    Friend WriteOnly Property ReloadLanguage As Boolean
        Set
            If Value Then
                LoadLanguage()
                PopulateTree(False)
            End If
        End Set
    End Property

    Friend WriteOnly Property RefreshList As Boolean
        Set
            ' Reruns the search at the current offset, so the same page is redisplayed with fresh
            ' data.
            If Value Then DoSearch(SearchResultsStart)
        End Set
    End Property
    Friend WriteOnly Property ReloadCategories As Boolean
        Set
            If Value Then
                PopulateTree(True)
            End If
        End Set
    End Property
    Friend WriteOnly Property RefreshGUI As Boolean
        Set
            If Value Then
                ' isLoaded stays false while colours, filter layout and tree are rebuilt. One
                ' search at the current offset then follows.
                isLoaded = False
                LoadColorScheme()
                SetAdvancedFilters = AdvancedFilters
                PopulateTree(True)
                isLoaded = True
                DoSearch(SearchResultsStart)
            End If
        End Set
    End Property
    Friend WriteOnly Property SetAdvancedFilters As Boolean
        Set
            ' In advanced mode the tree panel is shown at a 225-pixel splitter and the combo-box
            ' filter table is hidden. In simple mode it is the other way round.
            If Value Then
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
    ''' Saves the column layout under each column's name: the display index for visible columns, -1
    ''' for hidden ones. SetupColumns reads these values back, so a hidden column is not recreated
    ''' after a restart unless it is ID or Path.
    ''' </summary>
    Friend Sub IsClosing()
        For x As Integer = 0 To dtSearch.ColumnCount - 1
            If dtSearch.Columns(x).Visible Then
                MyHost.SaveSetting(PluginFileName, dtSearch.Columns(x).Name, dtSearch.Columns(x).DisplayIndex.ToString)
            Else
                MyHost.SaveSetting(PluginFileName, dtSearch.Columns(x).Name, "-1")
            End If
        Next
    End Sub

#End Region

#Region "## NAVIGATION BUTTONS ##"

    Private Sub ButStart_Click(sender As Object, e As EventArgs) Handles butStart.Click
        ' Searches again only when not already at offset 0.
        If SearchResultsStart <> 0 Then
            SearchResultsStart = 0
            firstSearchRow = 0
            selectedTrack = 0
            DoSearch(SearchResultsStart)
        End If
    End Sub

    Private Sub ButEnd_Click(sender As Object, e As EventArgs) Handles butEnd.Click
        ' Last page offset is the upper bound minus the host's page size. For example, 250 - 100 =
        ' 150.
        Dim NewSearchResultsStart As Integer = SearchResultsEnd - MyHost.SearchResults
        If NewSearchResultsStart <> SearchResultsStart Then
            SearchResultsStart = NewSearchResultsStart
            firstSearchRow = 0
            selectedTrack = 0
            DoSearch(SearchResultsStart)
        End If
    End Sub

    Private Sub ButPreviousClick(sender As Object, e As EventArgs) Handles butPrevious.Click
        ' Utils.SearchNextPage computes the new offset. If it equals the current one, for example
        ' at the first or last page, nothing is reloaded.
        Dim NewSearchResultsStart As Integer = Utils.SearchNextPage(SearchResultsStart, SearchResultsEnd, False)
        If NewSearchResultsStart <> SearchResultsStart Then
            SearchResultsStart = NewSearchResultsStart
            firstSearchRow = 0
            selectedTrack = 0
            DoSearch(SearchResultsStart)
        End If
    End Sub

    Private Sub ButNextClick(sender As Object, e As EventArgs) Handles butNext.Click
        Dim NewSearchResultsStart As Integer = Utils.SearchNextPage(SearchResultsStart, SearchResultsEnd, True)
        If NewSearchResultsStart <> SearchResultsStart Then
            SearchResultsStart = NewSearchResultsStart
            firstSearchRow = 0
            selectedTrack = 0
            DoSearch(SearchResultsStart)
        End If
    End Sub

#End Region

#Region "## SEARCH TIMER ##"

    Private Sub TxSearchTextChanged(sender As Object, e As EventArgs) Handles txSearch.TextChanged
        ' Turning the timer off and on restarts its countdown. The search therefore runs only
        ' after typing pauses for the timer's interval.
        Timer1.Enabled = False
        Timer1.Enabled = True
    End Sub

    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        ' Stopped first, so each pause in typing triggers just one search.
        Timer1.Enabled = False
        Timer1.Stop()
        ' A search needs columns to fill. The text changed, so results restart from offset 0.
        If dtSearch.Columns.Count > 0 Then
            SearchResultsStart = 0
            DoSearch(SearchResultsStart)
        End If
    End Sub

#End Region

End Class
