' Shows scheduled events in a grid, filled either from the in-memory Vars.EventsList when
' AutoReload is set, or from a MySQL query filtered by category, name text and start date. On load
' the form applies language strings, fills the category list, reloads EventStore and then loads
' events. Row actions (edit, duplicate, delete, enable, disable) read the event ID from grid
' column 3, call garraVan.Events, then run EventStore.Reload and LoadEvents so the store and grid
' show the change. The Last* fields keep filter and sort choices so that a refresh or reload can
' put them back.
Imports garraVan

Public Class EventsForm


    ''' <summary>
    ''' Section key passed to every Lang.GetString lookup on this form.
    ''' </summary>
    Dim EventsLocation As String = "TrackEvents"
    ''' <summary>
    ''' True makes LoadEvents read Vars.EventsList and hide the filter controls, and stops text and
    ''' date changes from reloading.
    ''' </summary>
    Dim AutoReload As Boolean
    ''' <summary>
    ''' MinValue means there is no remembered date for LoadCategories to restore.
    ''' </summary>
    Dim LastUpdate As DateTime = DateTime.MinValue
    Dim LastSearch As String = ""
    ''' <summary>
    ''' Only a positive ID is matched when the category list is rebuilt; -1 and 0 leave the first
    ''' entry selected.
    ''' </summary>
    Dim LastCategory As Integer = -1
    ''' <summary>
    ''' Column and direction captured on a header click, applied again at the end of every
    ''' LoadEvents.
    ''' </summary>
    Dim LastColumn As DataGridViewColumn = Nothing
    Dim LastOrder As SortOrder = SortOrder.Ascending
    Sub New()

        InitializeComponent()
        Me.TopMost = Vars.AlwaysOnTop
    End Sub
    Private Sub EventsForm_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        LoadLanguage()
        LoadCategories()
        EventStore.Reload()
        Call LoadEvents()
        ' If UpcomingOnly was set before the form loaded, the row context menu is disposed, so its
        ' actions are gone in that mode.
        If AutoReload = True Then
            ContextMenuStrip1.Dispose()
        End If
        ' When this changes the box's state, CheckedChanged sets UpcomingOnly, which reloads the
        ' grid.
        Me.ckUpcomingOnly.Checked = True


    End Sub

    Private Sub LoadCategories()

        cbEventCategory.Items.Clear()
        ' The first entry carries ID 0, and LoadEvents adds no category filter for 0.
        cbEventCategory.Items.Add(New Utils.TableData(0, Lang.GetString(EventsLocation, "AllCategories", "")))

        Dim dt As New DataSet
        Dim db As New MysqlClass
        Dim sql As String = "SELECT `ID`, `Name` FROM `events_categories` ORDER BY `Name` ASC;"
        Dim RowsCount As Integer = db.MysqlQuery(sql, dt)
        Dim FirstRow As Integer = 0
        If RowsCount > 0 Then
            For i As Integer = 0 To RowsCount - 1
                cbEventCategory.Items.Add(New Utils.TableData(CInt(dt.Tables(0).Rows(i).Item("ID").ToString), dt.Tables(0).Rows(i).Item("Name").ToString))
                ' The match is offset by one because index 0 is the all-categories entry;
                ' LastCategory 7 found at row 2 gives FirstRow 3.
                If LastCategory > 0 Then
                    If LastCategory = CInt(dt.Tables(0).Rows(i).Item("ID").ToString) Then
                        FirstRow = i + 1
                    End If
                End If
            Next
        Else
            ' With no categories only the all-categories entry exists, so the combo is disabled.
            cbEventCategory.Enabled = False
        End If
        If cbEventCategory.Items.Count > 0 Then
            ' Changing SelectedIndex raises SelectedIndexChanged, which calls LoadEvents.
            cbEventCategory.SelectedIndex = FirstRow
        End If
        dt.Dispose()
        sql = Nothing
        RowsCount = 0

        ' Putting the text back raises TextChanged, which reloads the grid in database mode.
        If LastSearch.Length > 0 Then
            txSearch.Text = LastSearch
        End If
        If LastUpdate <> DateTime.MinValue Then
            dtpDay.Value = LastUpdate
        End If

    End Sub

    Private Sub LoadLanguage()

        Me.Text = Lang.GetString(EventsLocation, "FormTitle", "")
        Label3.Text = Lang.GetString(EventsLocation, "EventsList", "")
        ButCategories.Text = Lang.GetString(EventsLocation, "ButCategories", "")
        butClose.Text = Lang.GetString(EventsLocation, "Close", "")
        EventTimeColumn.HeaderText = Lang.GetString(EventsLocation, "Time", "")
        EventNameColumn.HeaderText = Lang.GetString(EventsLocation, "Event", "")
        EnabledColumn.HeaderText = Lang.GetString(EventsLocation, "Active", "")
        newEventToolStripMenuItem.Text = Lang.GetString(EventsLocation, "NewEvent", "")
        duplicateEventToolStripMenuItem.Text = Lang.GetString(EventsLocation, "Duplicate", "")
        deleteEventToolStripMenuItem.Text = Lang.GetString(EventsLocation, "Delete", "")
        ckUpcomingOnly.Text = Lang.GetString(EventsLocation, "UpcomingOnly", "")


    End Sub

    ''' <summary>
    ''' Setting this switches the event source and reloads the grid at once.
    ''' </summary>
    Public WriteOnly Property UpcomingOnly As Boolean
        Set(ByVal value As Boolean)
            AutoReload = value
            LoadEvents()
        End Set
    End Property
    Friend Sub LoadEvents()


        ' The grid is emptied first so both branches append to an empty grid.
        dtEvents.Rows.Clear()
        If AutoReload = True Then
            cbEventCategory.Visible = False
            txSearch.Visible = False
            dtpDay.Visible = False
            tblFilters.Visible = False
            For i As Integer = 0 To Vars.EventsList.Count - 1
                ' Rows from the in-memory list are always marked active; column 3 holds the ID as
                ' text for the row handlers.
                dtEvents.Rows.Add(Vars.EventsList(i).EventTime, Vars.EventsList(i).EventName, "True", CStr(Vars.EventsList(i).EventID))
            Next
        Else
            Dim db As New MysqlClass
            Dim dt As New DataSet
            cbEventCategory.Visible = True
            txSearch.Visible = True
            dtpDay.Visible = True
            tblFilters.Visible = True
            Dim CategoryID As Integer = 0
            If cbEventCategory.Items.Count > 0 Then
                cbEventCategory.Enabled = True
                CategoryID = CType(cbEventCategory.SelectedItem, Utils.TableData).TableID
            Else
                cbEventCategory.Enabled = False
            End If
            Dim sql As String = ""
            Dim Filter As String = ""
            ' Each filter starts with AND after "WHERE 1=1"; category 4 and text "rock" give
            ' "WHERE 1=1 AND `catID`='4' AND `name` LIKE '%rock%'".
            If CategoryID > 0 Then
                Filter = Filter & " AND `catID`='" & CStr(CategoryID) & "'"
            End If
            If txSearch.Text.Length > 0 Then
                ' The search text goes through Utils.QueryFix before it is joined into the SQL.
                Filter = Filter & " AND `name` LIKE '%" & Utils.QueryFix(txSearch.Text) & "%'"
            End If
            If dtpDay.Checked Then
                ' The date filter applies only while the picker's checkbox is ticked, and compares
                ' a yyyy-MM-dd string.
                Filter = Filter & " AND `date`>='" & dtpDay.Value.ToString("yyyy-MM-dd", Nothing) & "'"
            End If
            sql = "SELECT `ID`, `name`, `time`, `enabled` FROM `events` WHERE 1=1" & Filter & " ORDER BY `time` ASC;"
            Dim RowsCount As Integer = db.MysqlQuery(sql, dt)
            If RowsCount > 0 Then
                For i As Integer = 0 To RowsCount - 1
                    dtEvents.Rows.Add(dt.Tables(0).Rows(i).Item("time"), CStr(dt.Tables(0).Rows(i).Item("name")), CStr(dt.Tables(0).Rows(i).Item("enabled")), CStr(dt.Tables(0).Rows(i).Item("ID")))
                Next
            End If
            dt.Dispose()
            sql = Nothing
            RowsCount = 0
        End If

        ' The sort is applied again here because the rows were just cleared and re-added.
        If LastColumn IsNot Nothing Then
            If LastOrder = SortOrder.Ascending Then
                dtEvents.Sort(LastColumn, System.ComponentModel.ListSortDirection.Ascending)
            Else
                dtEvents.Sort(LastColumn, System.ComponentModel.ListSortDirection.Descending)
            End If
        End If

    End Sub


    Private Sub butClose_Click(sender As Object, e As EventArgs) Handles butClose.Click

        Me.Close()
    End Sub

    Private Sub butAddEvent_Click(sender As Object, e As EventArgs) Handles butAddEvent.Click

        EventSong.Show()

    End Sub

    Private Sub dtEvents_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles dtEvents.CellDoubleClick

        If dtEvents.SelectedRows.Count > 0 Then
            ' The selected ID is put in Vars.EventID before EventSong is shown.
            Vars.EventID = CInt(dtEvents.SelectedRows(0).Cells(3).Value)
            EventSong.Show()
        End If

    End Sub

    Private Sub NewEventToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles newEventToolStripMenuItem.Click
        EventSong.Show()
    End Sub

    Private Sub DuplicateEventToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles duplicateEventToolStripMenuItem.Click

        If dtEvents.SelectedRows.Count > 0 Then
            ' EventStore is reloaded before LoadEvents so that both reflect the duplicated event.
            garraVan.Events.DuplicateEvent(CInt(dtEvents.SelectedRows(0).Cells(3).Value))
            EventStore.Reload()
            LoadEvents()
        End If

    End Sub

    Private Sub DeleteEventToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles deleteEventToolStripMenuItem.Click

        If dtEvents.SelectedRows.Count > 0 Then
            ' The same language string is used for both the prompt and the title; the event is
            ' deleted only on OK.
            If MsgBox(Lang.GetString(EventsLocation, "DeleteConfirm", ""), MsgBoxStyle.OkCancel, Lang.GetString(EventsLocation, "DeleteConfirm", "")) = MsgBoxResult.Ok Then
                garraVan.Events.DeleteEvent(CInt(dtEvents.SelectedRows(0).Cells(3).Value))
                EventStore.Reload()
                LoadEvents()
            End If
        End If

    End Sub

    Private Sub ckUpcomingOnly_CheckedChanged(sender As Object, e As EventArgs) Handles ckUpcomingOnly.CheckedChanged

        UpcomingOnly = ckUpcomingOnly.Checked

    End Sub

    Private Sub EventsForm_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown

        ' Pressing Delete takes the same confirm-and-delete path as the menu item and the delete
        ' button.
        If e.KeyCode = Keys.Delete Then
            If dtEvents.SelectedRows.Count > 0 Then
                If MsgBox(Lang.GetString(EventsLocation, "DeleteConfirm", ""), MsgBoxStyle.OkCancel, Lang.GetString(EventsLocation, "DeleteConfirm", "")) = MsgBoxResult.Ok Then
                    garraVan.Events.DeleteEvent(CInt(dtEvents.SelectedRows(0).Cells(3).Value))
                    EventStore.Reload()
                    LoadEvents()
                End If
            End If
        End If

    End Sub

    ''' <summary>
    ''' Saves the current filters into the Last* fields, rebuilds the category list so it reselects
    ''' and restores them, then reloads events.
    ''' </summary>
    Private Sub butRefreshz_Click(sender As Object, e As EventArgs) Handles butRefreshz.Click

        If dtpDay.Checked Then
            LastUpdate = dtpDay.Value
        Else
            LastUpdate = DateTime.MinValue
        End If
        If txSearch.TextLength > 0 Then
            LastSearch = txSearch.Text
        Else
            LastSearch = ""
        End If
        ' Stores the TableID of the selected item; the all-categories entry gives 0, which is not
        ' restored.
        LastCategory = CType(cbEventCategory.SelectedItem, Utils.TableData).TableID
        LoadCategories()
        LoadEvents()

    End Sub

    Private Sub cbEventCategory_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbEventCategory.SelectedIndexChanged
        ' Each category change reloads the grid from its source.
        LoadEvents()
    End Sub

    Private Sub ButCategories_Click(sender As Object, e As EventArgs) Handles ButCategories.Click
        Call New EventDialog().ShowDialog()
    End Sub

    Private Sub butDelete_Click(sender As Object, e As EventArgs) Handles butDelete.Click

        If dtEvents.SelectedRows.Count > 0 Then
            If MsgBox(Lang.GetString(EventsLocation, "DeleteConfirm", ""), MsgBoxStyle.OkCancel, Lang.GetString(EventsLocation, "DeleteConfirm", "")) = MsgBoxResult.Ok Then
                garraVan.Events.DeleteEvent(CInt(dtEvents.SelectedRows(0).Cells(3).Value))
                EventStore.Reload()
                LoadEvents()
            End If
        End If

    End Sub

    Private Sub EnableEventToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles EnableEventToolStripMenuItem.Click

        If dtEvents.SelectedRows.Count > 0 Then

            garraVan.Events.EventState(CInt(dtEvents.SelectedRows(0).Cells(3).Value.ToString), True)
            EventStore.Reload()
            LoadEvents()
        End If

    End Sub

    Private Sub DisableEventToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles DisableEventToolStripMenuItem.Click


        If dtEvents.SelectedRows.Count > 0 Then

            garraVan.Events.EventState(CInt(dtEvents.SelectedRows(0).Cells(3).Value.ToString), False)
            EventStore.Reload()
            LoadEvents()

        End If

    End Sub


    Private Sub txSearch_TextChanged(sender As Object, e As EventArgs) Handles txSearch.TextChanged

        ' In database mode every keystroke runs a new query.
        If AutoReload = False Then
            LoadEvents()
        End If

    End Sub

    Private Sub dtpDay_ValueChanged(sender As Object, e As EventArgs) Handles dtpDay.ValueChanged
        If AutoReload = False Then
            LoadEvents()
        End If
    End Sub

    Private Sub dtEvents_ColumnHeaderMouseClick(sender As Object, e As DataGridViewCellMouseEventArgs) Handles dtEvents.ColumnHeaderMouseClick

        ' Reads the sort the grid has just applied from the header click, so LoadEvents can apply
        ' it again.
        LastColumn = dtEvents.SortedColumn
        LastOrder = dtEvents.SortOrder

    End Sub

    Private Sub dtEvents_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles dtEvents.CellClick
        ' A click on the Active column of a data row flips the event's state; the header row,
        ' index -1, is ignored.
        If e.ColumnIndex = EnabledColumn.Index AndAlso e.RowIndex >= 0 Then
            If dtEvents.SelectedRows.Count > 0 Then
                ' The cell text is read as a Boolean and the opposite state is sent, so "True"
                ' leads to EventState(id, False).
                If Not CBool(dtEvents.Rows(e.RowIndex).Cells(e.ColumnIndex).Value.ToString) Then
                    garraVan.Events.EventState(CInt(dtEvents.Rows(e.RowIndex).Cells(3).Value.ToString), True)
                Else
                    garraVan.Events.EventState(CInt(dtEvents.Rows(e.RowIndex).Cells(3).Value.ToString), False)
                End If
                ' The store and grid are reloaded so the Active cell shows the new state.
                EventStore.Reload()
                LoadEvents()
            End If
        End If

    End Sub


End Class
