' Lists events in a grid in one of three modes picked in DisplayComboBox. Mode 0 shows the cached
' Vars.EventsList, mode 1 queries EventQueries.GetEventsForDate with the category, search and day
' filters, and mode 2 runs a direct SQL query on the events table. RefreshEventList is the one
' place the grid is rebuilt, and each row keeps the event ID as a string in cell 3, which every
' row handler reads. Handlers that change an event call garraVan.Events, reload Vars.EventsList
' for today with no filters, then rebuild in the current mode. Filter values and the sort column
' are kept in fields so they can be restored after a reload.
Imports System.ComponentModel
Imports garraVan

Partial Public Class EventsForm
    Private ReadOnly ME_NAME As String = "EventsForm"
    ''' <summary>
    ''' Mirrors DisplayComboBox.SelectedIndex and is passed to RefreshEventList as its mode (0, 1 or
    ''' 2).
    ''' </summary>
    Private EventTypeSelected As Integer = 0
    Private FillLoadingLists As Boolean
    ''' <summary>
    ''' DateTime.MinValue means no day filter to restore; butRefreshz_Click sets it and
    ''' LoadCategoriesInComboBox puts it back into dtpDay.
    ''' </summary>
    Private EventMinDate As DateTime = DateTime.MinValue
    ''' <summary>
    ''' Search text to restore after the category list is rebuilt; an empty string means nothing is
    ''' restored.
    ''' </summary>
    Private EventSearchText As String = ""
    ''' <summary>
    ''' Starts at -1, so the first load selects the "all" entry; a positive ID makes
    ''' LoadCategoriesInComboBox reselect that category.
    ''' </summary>
    Private intEventCategoryID As Integer = -1
    ''' <summary>
    ''' Stays Nothing until a column header is clicked; after that RefreshEventList sorts every
    ''' rebuilt grid by this column.
    ''' </summary>
    Private EventsSortCol As DataGridViewColumn = Nothing
    Private EventsSortDirection As SortOrder = SortOrder.Ascending

    ''' <summary>
    ''' Constructor
    ''' </summary>
    Public Sub New()
        InitializeComponent()
        Me.TopMost = Vars.AlwaysOnTop
    End Sub

    ''' <summary>
    ''' SetControlsLabels must run first because it fills DisplayComboBox, which is indexed just
    ''' after; setting SelectedIndex raises FilterByTypeChanged, and the explicit
    ''' RefreshEventList(0) then rebuilds the grid from the freshly loaded list.
    ''' </summary>
    Private Sub EventsForm_Load(sender As Object, e As EventArgs) Handles Me.Load
        SetControlsLabels()
        LoadCategoriesInComboBox()
        DisplayComboBox.SelectedIndex = 0
        Vars.EventsList = EventQueries.GetEventsForDate(DateTime.Now, 0, Nothing)
        FillLoadingLists = True
        RefreshEventList(0)
    End Sub

    ''' <summary>
    ''' Rebuilds the category combo with an "all" entry (ID 0) at index 0, followed by one entry per
    ''' events_categories row sorted by name. The saved category is reselected by position: if
    ''' intEventCategoryID is 5 and ID 5 is the third row (p = 2), ido becomes 3 because "all" takes
    ''' index 0. When the query returns no rows the combo is disabled but keeps "all", so index 0 is
    ''' still selected.
    ''' </summary>
    Private Sub LoadCategoriesInComboBox()
        cbEventCategory.Items.Clear()
        Dim dts As DataSet
        Dim ido As Integer
        Dim cnt As Int32
        cbEventCategory.Items.Add(New Utils.TableData(0, Lang.GetString(ME_NAME, "all", "")))
        dts = New DataSet()
        Dim mysql As New MysqlClass()
        Dim mainfield As String = "EventCategoryName"
        cnt = mysql.MysqlQuery("SELECT * FROM events_categories order by EventCategoryName", dts)
        If cnt > 0 Then
            ido = 0
            For p = 0 To cnt - 1
                cbEventCategory.Items.Add(New Utils.TableData(CInt(dts.Tables(0).Rows(p).Item("ID").ToString), dts.Tables(0).Rows(p).Item(mainfield).ToString))
                If intEventCategoryID > 0 AndAlso intEventCategoryID = CInt(dts.Tables(0).Rows(p).Item("ID").ToString) Then
                    ido = p + 1
                End If
            Next
        Else
            cbEventCategory.Enabled = False
        End If
        ' Setting SelectedIndex raises FilterByCategoryChanged, so the grid refreshes here as
        ' well.
        If cbEventCategory.Items.Count > 0 Then
            cbEventCategory.SelectedIndex = ido
        End If
        dts.Dispose()
        ' Assigning txSearch.Text raises FilterByTitleChanged, which refreshes again in modes 1
        ' and 2.
        If EventSearchText.Length > 0 Then
            txSearch.Text = EventSearchText
        End If
        If DateTime.Compare(EventMinDate, DateTime.MinValue) <> 0 Then
            dtpDay.Value = EventMinDate
        End If
    End Sub

    Private Sub SetControlsLabels()
        Me.Text = Lang.GetString(ME_NAME, "win_title", "")
        Label2.Text = Lang.GetString(ME_NAME, "cat", "")
        ButCategories.Text = Lang.GetString(ME_NAME, "cats", "")
        butClose.Text = Lang.GetString(ME_NAME, "close", "")
        EventTimeColumn.HeaderText = Lang.GetString(ME_NAME, "time", "")
        EventNameColumn.HeaderText = Lang.GetString(ME_NAME, "title", "")
        EventEnabledColumn.HeaderText = Lang.GetString(ME_NAME, "enabled", "")
        newEventToolStripMenuItem.Text = Lang.GetString(ME_NAME, "new", "")
        duplicateEventToolStripMenuItem.Text = Lang.GetString(ME_NAME, "copy", "")
        deleteEventToolStripMenuItem.Text = Lang.GetString(ME_NAME, "delete", "")
        DisplayComboBox.Items.Clear()
        DisplayComboBox.Items.Add(Lang.GetString(ME_NAME, "messages", "Messages"))
        DisplayComboBox.Items.Add(Lang.GetString(ME_NAME, "events", "Events"))
        DisplayComboBox.Items.Add(Lang.GetString(ME_NAME, "prayers", "Prayers"))
    End Sub

    ''' <summary>
    ''' tballow picks the source: 0 uses the cached list and hides the filters, 1 uses EventQueries
    ''' with the filters, and 2 queries the events table directly. Each grid row is time, name,
    ''' enabled text and ID string, in that order.
    ''' </summary>
    Friend Sub RefreshEventList(ByVal tballow As Integer)
        Dim data As DataSet
        Dim fltrg As String
        Dim idcat As Integer = 0
        Dim evcount As Integer
        Dim arrEv As List(Of garraVan.Events.EventData)
        Dim catID As Integer
        Dim searchText As String
        Dim selDate As DateTime
        Dim eventsDate As Date
        Select Case tballow
            Case 0
                dtEvents.Rows.Clear()
                cbEventCategory.Visible = False
                txSearch.Visible = False
                dtpDay.Visible = False
                tblFilters.Visible = False
                ' GetEventEnabledText runs one query per row, so the enabled column comes from the
                ' database and not from the cached list.
                For q = 0 To Vars.EventsList.Count - 1
                    dtEvents.Rows.Add(New Object() {Vars.EventsList(q).EventTime, Vars.EventsList(q).EventName, GetEventEnabledText(CInt(Vars.EventsList(q).EventID)), CStr(Vars.EventsList(q).EventID)})
                Next
            Case 1
                dtEvents.Rows.Clear()
                arrEv = New List(Of garraVan.Events.EventData)
                cbEventCategory.Visible = True
                txSearch.Visible = True
                dtpDay.Visible = True
                tblFilters.Visible = True
                ' A category ID of 0 (the "all" entry) is passed unchanged to GetEventsForDate,
                ' and an empty search box becomes Nothing.
                catID = 0
                If cbEventCategory.Items.Count > 0 Then
                    cbEventCategory.Enabled = True
                    catID = CType(cbEventCategory.SelectedItem, Utils.TableData).TableID
                Else
                    cbEventCategory.Enabled = False
                End If
                searchText = Nothing
                If txSearch.Text.Length > 0 Then
                    searchText = txSearch.Text
                End If
                ' Formatting to yyyy-MM-dd and parsing back drops the time of day, so a picker
                ' value at 14:30 becomes midnight of that day; an unchecked picker means today.
                If dtpDay.Checked Then
                    selDate = dtpDay.Value
                    eventsDate = CDate(selDate.ToString("yyyy-MM-dd"))
                Else
                    selDate = DateTime.Now
                    eventsDate = CDate(selDate.ToString("yyyy-MM-dd"))
                End If
                arrEv = EventQueries.GetEventsForDate(eventsDate, catID, searchText)
                For p = 0 To arrEv.Count - 1
                    dtEvents.Rows.Add(New Object() {arrEv(p).EventTime, arrEv(p).EventName, GetEventEnabledText(CInt(arrEv(p).EventID)), CStr(arrEv(p).EventID)})
                Next
            Case 2
                dtEvents.Rows.Clear()
                cbEventCategory.Visible = True
                txSearch.Visible = True
                dtpDay.Visible = True
                tblFilters.Visible = True
                Dim mysql As New MysqlClass()
                data = New DataSet()
                idcat = 0
                If cbEventCategory.Items.Count > 0 Then
                    cbEventCategory.Enabled = True
                    idcat = CType(cbEventCategory.SelectedItem, Utils.TableData).TableID
                Else
                    cbEventCategory.Enabled = False
                End If
                ' Each filter adds an " AND ..." clause after "EventType=0", so with no filters
                ' every EventType 0 event is listed in EventOrder. For example, category 3 with
                ' search text x adds " AND EventCategoryID=3 AND EventName LIKE '%x%'".
                fltrg = ""
                If (idcat > 0) Then
                    fltrg += " AND EventCategoryID=" & idcat & ""
                End If
                If (txSearch.Text.Length > 0) Then
                    fltrg += " AND EventName LIKE '%" & Utils.QueryFix(txSearch.Text) & "%'"
                End If
                If (dtpDay.Checked = True) Then
                    fltrg += "  AND EventDay = '" & dtpDay.Value.ToString("yyyy-MM-dd") & "'"
                End If
                evcount = mysql.MysqlQuery("SELECT * FROM events  WHERE EventType=0 " & fltrg & " ORDER BY EventOrder", data)
                If evcount > 0 Then
                    For p = 0 To evcount - 1
                        ' In this mode the enabled value is read straight from the query row
                        ' rather than through GetEventEnabledText.
                        dtEvents.Rows.Add(New Object() {data.Tables(0).Rows(p).Item("EventTime"), CStr(data.Tables(0).Rows(p).Item("EventName")), CStr(data.Tables(0).Rows(p).Item("EventEnabled")), CStr(data.Tables(0).Rows(p).Item("ID"))})
                    Next
                End If
                data.Dispose()
        End Select
        ' The rows are re-added in query order, so the saved column and direction are applied
        ' again, with SortOrder mapped onto ListSortDirection.
        If EventsSortCol IsNot Nothing Then
            If EventsSortDirection = SortOrder.Ascending Then
                dtEvents.Sort(EventsSortCol, ListSortDirection.Ascending)
            Else
                dtEvents.Sort(EventsSortCol, ListSortDirection.Descending)
            End If
        End If
    End Sub

    Private Function GetEventEnabledText(ByVal eventID As Integer) As String
        Dim ds As New DataSet()
        Dim mysql As New MysqlClass()
        Dim result As String = "False"
        If mysql.MysqlQuery("SELECT EventEnabled FROM events WHERE ID=@p0", ds, eventID) > 0 Then
            result = CStr(ds.Tables(0).Rows(0).Item("EventEnabled"))
        End If
        ds.Dispose()
        Return result
    End Function

    Private Sub butClose_Click(sender As Object, e As EventArgs) Handles butClose.Click
        Me.Close()
    End Sub

    Private Sub butAddEvent_Click(sender As Object, e As EventArgs) Handles butAddEvent.Click
        App.Core.EventEditor.Show()
    End Sub

    Private Sub dtEvents_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles dtEvents.CellDoubleClick
        If (dtEvents.SelectedRows.Count > 0) Then
            ' Cell 3 holds the event ID, and it is stored in Vars.EventID before the editor opens.
            Vars.EventID = CInt(dtEvents.SelectedRows(0).Cells(3).Value)
            App.Core.EventEditor.Show()
        End If
    End Sub

    Private Sub NewEventToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles newEventToolStripMenuItem.Click
        App.Core.EventEditor.Show()
    End Sub

    Private Sub DuplicateEventToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles duplicateEventToolStripMenuItem.Click
        If (dtEvents.SelectedRows.Count > 0) Then
            garraVan.Events.DuplicateEvent(CInt(dtEvents.SelectedRows(0).Cells(3).Value))
            ' The cached list is reloaded for today with no filters, so mode 0 shows the
            ' duplicate, and the grid is rebuilt in the current mode.
            Vars.EventsList = EventQueries.GetEventsForDate(DateTime.Now, 0, Nothing)
            RefreshEventList(EventTypeSelected)
        End If
    End Sub

    Private Sub DeleteEventToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles deleteEventToolStripMenuItem.Click
        If (dtEvents.SelectedRows.Count > 0) Then
            ' The grid is changed only when the user confirms with OK; the list is then reloaded
            ' and rebuilt, as after a duplicate.
            If (MsgBox(Lang.GetString(ME_NAME, "confr", ""), MsgBoxStyle.OkCancel, Lang.GetString(ME_NAME, "conf", "")) = vbOK) Then
                garraVan.Events.DeleteEvent(CInt(dtEvents.SelectedRows.Item(0).Cells.Item(3).Value))
                Vars.EventsList = EventQueries.GetEventsForDate(DateTime.Now, 0, Nothing)
                RefreshEventList(EventTypeSelected)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Disparado cuando se selecciona algún filtro
    ''' </summary>
    Private Sub FilterByCategoryChanged(sender As Object, e As EventArgs) Handles cbEventCategory.SelectedIndexChanged
        RefreshEventList(EventTypeSelected)
    End Sub

    Private Sub ButCategories_Click(sender As Object, e As EventArgs) Handles ButCategories.Click
        Dim f As New CategoryForm
        f.ShowDialog()
    End Sub

    Private Sub butDelete_Click(sender As Object, e As EventArgs) Handles butDelete.Click
        If (dtEvents.SelectedRows.Count > 0) Then
            If (MsgBox(Lang.GetString(ME_NAME, "confr", ""), MsgBoxStyle.OkCancel, Lang.GetString(ME_NAME, "del", "")) = vbOK) Then
                garraVan.Events.DeleteEvent(CInt(dtEvents.SelectedRows.Item(0).Cells.Item(3).Value))
                Vars.EventsList = EventQueries.GetEventsForDate(DateTime.Now, 0, Nothing)
                RefreshEventList(EventTypeSelected)
            End If
        End If
    End Sub

    Private Sub EventsForm_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        ' Follows the same confirm, delete, reload and rebuild sequence as butDelete_Click.
        If (e.KeyCode = Keys.Delete) Then
            If (dtEvents.SelectedRows.Count > 0) Then
                If (MsgBox(Lang.GetString(ME_NAME, "conf", ""), MsgBoxStyle.OkCancel, Lang.GetString(ME_NAME, "del", "")) = vbOK) Then
                    garraVan.Events.DeleteEvent(CInt(dtEvents.SelectedRows.Item(0).Cells.Item(3).Value))
                    Vars.EventsList = EventQueries.GetEventsForDate(DateTime.Now, 0, Nothing)
                    RefreshEventList(EventTypeSelected)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' The current filters are copied into fields before LoadCategoriesInComboBox clears and
    ''' refills the combo, so the category, search text and day can be put back afterwards.
    ''' </summary>
    Private Sub butRefreshz_Click(sender As Object, e As EventArgs) Handles butRefreshz.Click
        If (dtpDay.Checked = True) Then
            EventMinDate = dtpDay.Value
        Else
            EventMinDate = DateTime.MinValue
        End If
        If txSearch.TextLength > 0 Then
            EventSearchText = txSearch.Text
        Else
            EventSearchText = ""
        End If
        ' Stores the selected category ID, where 0 means "all", so the rebuilt combo reselects the
        ' same entry.
        intEventCategoryID = CType(cbEventCategory.SelectedItem, Utils.TableData).TableID
        LoadCategoriesInComboBox()
        RefreshEventList(EventTypeSelected)
    End Sub

    Private Sub EnableEventToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles EnableEventToolStripMenuItem.Click
        If (dtEvents.SelectedRows.Count > 0) Then
            ' The ID is read from cell 3 as text and converted back to an integer before the state
            ' is set.
            garraVan.Events.EventState(CInt(dtEvents.SelectedRows(0).Cells(3).Value.ToString), True)
            Vars.EventsList = EventQueries.GetEventsForDate(DateTime.Now, 0, Nothing)
            RefreshEventList(EventTypeSelected)
        End If
    End Sub

    Private Sub DisableEventToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles DisableEventToolStripMenuItem.Click
        If (dtEvents.SelectedRows.Count > 0) Then
            garraVan.Events.EventState(CInt(dtEvents.SelectedRows(0).Cells(3).Value.ToString), False)
            Vars.EventsList = EventQueries.GetEventsForDate(DateTime.Now, 0, Nothing)
            RefreshEventList(EventTypeSelected)
        End If
    End Sub

    Private Sub FilterByTitleChanged(sender As Object, e As EventArgs) Handles txSearch.TextChanged
        ' Filters only matter in modes 1 and 2; mode 0 always shows the cached list, so no refresh
        ' is needed.
        If EventTypeSelected > 0 Then RefreshEventList(EventTypeSelected)
    End Sub

    Private Sub FilterByDateTimeChanged(sender As Object, e As EventArgs) Handles dtpDay.ValueChanged
        If EventTypeSelected > 0 Then RefreshEventList(EventTypeSelected)
    End Sub

    Private Sub dtEvents_ColumnHeaderMouseClick(sender As Object, e As DataGridViewCellMouseEventArgs) Handles dtEvents.ColumnHeaderMouseClick
        ' Reads the grid's current sort column and order so RefreshEventList can apply them again
        ' after the next rebuild.
        EventsSortCol = dtEvents.SortedColumn
        EventsSortDirection = dtEvents.SortOrder
    End Sub

    ''' <summary>
    ''' Clicking the Enabled cell flips the event's state: cell text "True" leads to EventState(id,
    ''' False) and anything CBool reads as false leads to True. Header clicks have RowIndex -1 and
    ''' are ignored.
    ''' </summary>
    Private Sub dtEvents_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles dtEvents.CellClick
        If (e.ColumnIndex = EventEnabledColumn.Index AndAlso e.RowIndex >= 0) Then
            If (dtEvents.SelectedRows.Count > 0) Then
                If CBool(dtEvents.Rows(e.RowIndex).Cells(e.ColumnIndex).Value.ToString) Then
                    garraVan.Events.EventState(CInt(dtEvents.Rows(e.RowIndex).Cells(3).Value.ToString), False)
                Else
                    garraVan.Events.EventState(CInt(dtEvents.Rows(e.RowIndex).Cells(3).Value.ToString), True)
                End If
                Vars.EventsList = EventQueries.GetEventsForDate(DateTime.Now, 0, Nothing)
                RefreshEventList(EventTypeSelected)
            End If
        End If
    End Sub

    Private Sub FilterByTypeChanged(sender As Object, e As EventArgs) Handles DisplayComboBox.SelectedIndexChanged
        EventTypeSelected = DisplayComboBox.SelectedIndex
        ' Switching mode unchecks the day picker, so the new mode starts without a day filter
        ' before the grid is rebuilt.
        dtpDay.Checked = False
        RefreshEventList(EventTypeSelected)
    End Sub
End Class
