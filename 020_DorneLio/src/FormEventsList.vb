''' <summary>
''' A WinForms window that lists events in a grid, either read from the `events` table (optionally
''' filtered by a category chosen in a combo box filled from `events_categories`) or taken from the
''' in-memory `garraVan.Vars.EventsList` when `showActivEvents` is set. Every grid row keeps the
''' event ID in cell 3, which the double-click, duplicate and delete handlers read. Changes made
''' here go through `garraVan.Events`, then `LoadEvents` and `LoadEventsList` run in that order to
''' rebuild the grid. Editing and creating events is handed to `FormNewEvent`, with the chosen ID
''' passed through `garraVan.Vars.EventID`.
''' </summary>
Public Class FormEventsList
    Dim newFile As String = "Event List.xml"
    Dim showActivEvents As Boolean

    Private Sub FormEventsListLoad(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.TopMost = garraVan.Vars.AlwaysOnTop
        LoadLanguage()
        LoadEventCategories()
        LoadEvents()
        LoadEventsList()
        ' At load this is True only if `OnlyActiveEvents` was set before the form was shown. In
        ' that case the context menu with new, duplicate and delete is removed.
        If showActivEvents = True Then
            contextEventsMenu.Dispose()
        End If
        ' If this changes the checkbox, CheckedChanged fires and routes through
        ' `OnlyActiveEvents`, so the grid switches to the in-memory list.
        ckUpcomingOnly.Checked = True
    End Sub

    Private Sub LoadEventCategories()
        cbEventCategory.Items.Clear()
        ' The first entry carries ID 0. `LoadEventsList` reads `CatID` 0 as "no category filter".
        cbEventCategory.Items.Add(New garraVan.Utils.TableData(0, garraVan.Lang.GetString(newFile, "txAllEvents", "")))

        Dim DS As New DataSet()
        Dim mysql = New garraVan.MysqlClass()
        Dim sql, x As Integer
        Dim query As String = "SELECT `ID`, `name` FROM `events_categories` ORDER BY `name` ASC;"
        ' The return value is used as the number of rows in `DS.Tables(0)`. Zero or less adds
        ' nothing.
        sql = mysql.MysqlQuery(query, DS)
        If sql > 0 Then
            For x = 0 To sql - 1
                cbEventCategory.Items.Add(New garraVan.Utils.TableData(CInt(DS.Tables(0).Rows(x)("ID").ToString), DS.Tables(0).Rows(x)("name").ToString))
            Next
        Else
            ' With no categories only the catch-all entry is left, so filtering is pointless and
            ' the box is disabled.
            cbEventCategory.Enabled = False
        End If
        ' Setting the index can raise SelectedIndexChanged, which reloads the grid through
        ' `LoadEventsList`.
        If cbEventCategory.Items.Count > 0 Then cbEventCategory.SelectedIndex = 0
        DS.Dispose()
        mysql = Nothing
        query = Nothing
        sql = Nothing
    End Sub

    Private Sub LoadLanguage()
        Me.Text = garraVan.Lang.GetString(newFile, "MainTitle.Text", "")
        topLabel.Text = garraVan.Lang.GetString(newFile, "MainTitle.Text", "")
        ButCategories.Text = garraVan.Lang.GetString(newFile, "ButCategories", "")
        butClose.Text = garraVan.Lang.GetString(newFile, "butClose.Text", "")
        cEventTime.HeaderText = garraVan.Lang.GetString(newFile, "cEventTime.HeaderText", "")
        EventName.HeaderText = garraVan.Lang.GetString(newFile, "EventName.HeaderText", "")
        cEventEnabled.HeaderText = garraVan.Lang.GetString(newFile, "cEventEnabled.HeaderText", "")
        newEventToolStripMenuItem.Text = garraVan.Lang.GetString(newFile, "newEventToolStripMenuItem.Text", "")
        duplicateEventToolStripMenuItem.Text = garraVan.Lang.GetString(newFile, "duplicateEventToolStripMenuItem.Text", "")
        deleteEventToolStripMenuItem.Text = garraVan.Lang.GetString(newFile, "deleteEventToolStripMenuItem.Text", "")
        ckUpcomingOnly.Text = garraVan.Lang.GetString(newFile, "ckUpcomingOnly", "")
    End Sub

    ''' <summary>
    ''' Each assignment reloads the grid at once, in whichever mode it selects.
    ''' </summary>
    Public WriteOnly Property OnlyActiveEvents() As Boolean
        Set(value As Boolean)
            showActivEvents = value
            LoadEventsList()
        End Set
    End Property

    Friend Sub LoadEventsList()
        ' Rows are cleared before both branches, so neither mode appends to stale rows.
        dtEvents.Rows.Clear()

        ' Active mode ignores the category filter and the database. Its Enabled column is always
        ' the string "True".
        If showActivEvents = True Then
            cbEventCategory.Enabled = False
            Dim i As Integer
            For i = 0 To garraVan.Vars.EventsList.Count - 1
                ' Column order is time, name, enabled, ID. The handlers depend on the ID staying
                ' at index 3.
                dtEvents.Rows.Add(New String() {CStr(garraVan.Vars.EventsList(i).EventTime), garraVan.Vars.EventsList(i).EventName, "True", CStr(garraVan.Vars.EventsList(i).EventID)})
            Next
        Else
            Dim DS As New DataSet()
            Dim mysql = New garraVan.MysqlClass()
            Dim sql, x, CatID As Integer
            ' More than one item means at least one real category exists beside the catch-all.
            ' Otherwise `CatID` keeps its default of 0. For example, three categories give four
            ' items, and picking one whose TableID is 5 yields `WHERE catID = '5'`.
            If cbEventCategory.Items.Count > 1 Then
                cbEventCategory.Enabled = True
                CatID = CType(cbEventCategory.SelectedItem, garraVan.Utils.TableData).TableID
            Else
                cbEventCategory.Enabled = False
            End If
            Dim query As String = ""
            If CatID = 0 Then
                query = "SELECT `ID`, `time`, `name`, `enabled` FROM `events` ORDER BY `name` ASC;"
            Else
                query = "SELECT `ID`, `time`, `name`, `enabled` FROM `events` WHERE `catID`= '" & CatID & "' ORDER BY `name` ASC;"
            End If
            sql = mysql.MysqlQuery(query, DS)
            If sql > 0 Then
                For x = 0 To sql - 1
                    dtEvents.Rows.Add(New String() {CStr(DS.Tables(0).Rows(x)("time")), CStr(DS.Tables(0).Rows(x)("name")), CStr(DS.Tables(0).Rows(x)("enabled")), CStr(DS.Tables(0).Rows(x)("ID"))})
                Next
            End If
            mysql = Nothing
            DS.Dispose()
            query = Nothing
            sql = Nothing
        End If
    End Sub

    Private Sub ButAddEventClick(sender As Object, e As EventArgs) Handles butAddEvent.Click
        FormNewEvent.Show()
    End Sub

    Private Sub ButCloseClick(sender As Object, e As EventArgs) Handles butClose.Click
        Me.Close()
    End Sub

    Private Sub DTEventsCellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles dtEvents.CellDoubleClick
        If dtEvents.SelectedRows.Count > 0 Then
            ' The shared ID tells `FormNewEvent` which event to open. It is set before the form is
            ' shown.
            garraVan.Vars.EventID = CInt(dtEvents.SelectedRows(0).Cells(3).Value)
            FormNewEvent.Show()
        End If
    End Sub

    Private Sub NewEventToolStripMenuItemClick(sender As Object, e As EventArgs) Handles newEventToolStripMenuItem.Click
        FormNewEvent.Show()
    End Sub

    Private Sub DuplicateEventToolStripMenuItemClick(sender As Object, e As EventArgs) Handles duplicateEventToolStripMenuItem.Click
        If dtEvents.SelectedRows.Count > 0 Then
            ' The change is saved first. Then `LoadEvents` runs and then the grid is rebuilt, so
            ' the copy appears at once.
            garraVan.Events.DuplicateEvent(CInt(dtEvents.SelectedRows(0).Cells(3).Value))
            LoadEvents()
            LoadEventsList()
        End If
    End Sub

    Private Sub DeleteEventToolStripMenuItemClick(sender As Object, e As EventArgs) Handles deleteEventToolStripMenuItem.Click
        ' `AndAlso` short-circuits, so the confirmation box appears only when a row is selected.
        ' Cancel leaves everything untouched.
        If (dtEvents.SelectedRows.Count > 0) AndAlso (MsgBox(garraVan.Lang.GetString(newFile, "Confirmation.DeleteEvent.Text", ""), MsgBoxStyle.OkCancel, garraVan.Lang.GetString(newFile, "Confirmation.DeleteEvent.Title", "")) = MsgBoxResult.Ok) Then
            garraVan.Events.DeleteEvent(CInt(dtEvents.SelectedRows(0).Cells(3).Value))
            LoadEvents()
            LoadEventsList()
        End If
    End Sub

    Private Sub CkActiveOnlyCheckedChanged(sender As Object, e As EventArgs) Handles ckUpcomingOnly.CheckedChanged
        ' Going through the property rather than the field makes the grid reload on every toggle.
        Me.OnlyActiveEvents = ckUpcomingOnly.Checked
    End Sub

    Private Sub FormEventsList_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        ' The Delete key repeats the same confirm, delete and reload sequence as the menu item and
        ' the delete button.
        If e.KeyCode = Keys.Delete Then
            If (dtEvents.SelectedRows.Count > 0) AndAlso (MsgBox(garraVan.Lang.GetString(newFile, "Confirmation.DeleteEvent.Text", ""), MsgBoxStyle.OkCancel, garraVan.Lang.GetString(newFile, "Confirmation.DeleteEvent.Title", "")) = MsgBoxResult.Ok) Then
                garraVan.Events.DeleteEvent(CInt(dtEvents.SelectedRows(0).Cells(3).Value))
                LoadEvents()
                LoadEventsList()
            End If
        End If
    End Sub

    Private Sub butRefresh_Click(sender As Object, e As EventArgs) Handles butRefreshz.Click
        ' Categories are rebuilt first, which resets the selection to the catch-all entry before
        ' the list reloads.
        LoadEventCategories()
        LoadEventsList()
    End Sub

    Private Sub cbEventCategory_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbEventCategory.SelectedIndexChanged
        LoadEventsList()
    End Sub

    Private Sub ButCategories_Click(sender As Object, e As EventArgs) Handles ButCategories.Click
        Dim FC As New FormEventCategories
        ' The dialog is modal. The category combo is not refreshed afterwards, so new categories
        ' appear only after the refresh button is used.
        FC.ShowDialog()
    End Sub

    Private Sub butDelete_Click(sender As Object, e As EventArgs) Handles butDelete.Click
        ' This is the same confirm, delete and reload sequence, triggered from the button.
        If (dtEvents.SelectedRows.Count > 0) AndAlso (MsgBox(garraVan.Lang.GetString(newFile, "Confirmation.DeleteEvent.Text", ""), MsgBoxStyle.OkCancel, garraVan.Lang.GetString(newFile, "Confirmation.DeleteEvent.Title", "")) = MsgBoxResult.Ok) Then
            garraVan.Events.DeleteEvent(CInt(dtEvents.SelectedRows(0).Cells(3).Value))
            LoadEvents()
            LoadEventsList()
        End If
    End Sub

End Class
