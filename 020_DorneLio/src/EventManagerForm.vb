Imports System.ComponentModel
Imports garraVan

Partial Public Class EventManagerForm

    ''' <summary>
    ''' Section name passed to every Lang.GetString call on this form, so all captions and prompts
    ''' are looked up under one language section.
    ''' </summary>
    Private ReadOnly langSection As String = Go.dp(Of String)(2945586867UI)
    ''' <summary>
    ''' Index of the active view (0, 1 or 2); it mirrors DisplayEventsBox.SelectedIndex and selects
    ''' the branch taken in LoadEvents.
    ''' </summary>
    Private currentView As Integer = 0
    Private formLoaded As Boolean
    ''' <summary>
    ''' Day kept across a category-list rebuild; Date.MinValue, which is also what assigning Nothing
    ''' gives, means no day filter, and FillDates then leaves dtpDay alone.
    ''' </summary>
    Private filterDate As New Date
    ''' <summary>
    ''' Search text kept by butRefreshz_Click and written back into txSearch by FillDates; an empty
    ''' value leaves the box untouched.
    ''' </summary>
    Private searchText As String = ""
    ''' <summary>
    ''' Category to reselect after FillDates rebuilds the combo; values of zero or below mean none,
    ''' so the first entry is chosen.
    ''' </summary>
    Private categoryId As Integer = -1
    ''' <summary>
    ''' Column and direction of the user's last header sort, reapplied at the end of every
    ''' LoadEvents because clearing and re-adding rows leaves the grid unsorted.
    ''' </summary>
    Private sortColumn As DataGridViewColumn = Nothing
    Private sortDirection As SortOrder = SortOrder.Ascending

    Public Sub New()
        InitializeComponent()
        ' Runs after InitializeComponent so the controls exist before the form's topmost flag is
        ' taken from Vars.AlwaysOnTop.
        TopMost = Vars.AlwaysOnTop
    End Sub

    Private Sub TabEvents_Load(sender As System.Object, e As System.EventArgs) Handles Me.Load
        ' Captions and the three view entries must be in place before
        ' DisplayEventsBox.SelectedIndex is set below, otherwise there is no index 0 to select.
        FillCategories()
        FillDates()
        ' Setting the index raises cbDisplayEvents_SelectedIndexChanged, which sets currentView
        ' and loads the grid for view 0.
        DisplayEventsBox.SelectedIndex = 0
        ' Today's events for all categories with no search text; view 0 shows this cached list as
        ' it stands, and every edit handler refreshes it with the same arguments.
        Vars.EventsList = DatabaseHelpers.GetEvents(Date.Now, 0, Nothing)
        formLoaded = True
        LoadEvents(0)
    End Sub

    ''' <summary>
    ''' Rebuilds the category combo from a database query, with a leading entry of id 0 that means
    ''' no category filter, then restores saved search, day and category values.
    ''' </summary>
    Private Sub FillDates()
        Dim i, z, selIndex As Integer

        cbEventCategory.Items.Clear()
        ' Entry at index 0 carries id 0, which LoadEvents treats as no category filter, so every
        ' database category sits one index higher than its row.
        cbEventCategory.Items.Add(New Utils.TableData(0, Lang.GetString(langSection, Go.dq(Of String)(2927569778UI), "")))
        Dim cList As New DataSet
        Dim db As New MysqlClass
        Dim query As String = Go.dm(Of String)(462064928UI)
        Dim cCount As Integer = db.MysqlQuery(query, cList)
        selIndex = 0
        If cCount > 0 Then
            z = cCount - 1
            For i = 0 To z
                ' Each row becomes a TableData pairing the numeric id with its display text; CInt
                ' throws if the id column cannot be read as an integer.
                cbEventCategory.Items.Add(New Utils.TableData(CInt(cList.Tables(0).Rows(i)(Go.dm(Of String)(1310389283UI)).ToString()), cList.Tables(0).Rows(i)(Go.dl(Of String)(930678258UI)).ToString()))
                If categoryId > 0 Then
                    If categoryId = CInt(cList.Tables(0).Rows(i)(Go.dm(Of String)(1310389283UI)).ToString()) Then
                        ' The +1 skips the leading entry; for example, if categoryId is 7 and the
                        ' third row (i = 2) holds id 7, selIndex becomes 3.
                        selIndex = i + 1
                    End If
                End If
            Next i
        End If
        cList.Dispose()
        If searchText.Length > 0 Then
            ' Assigning Text raises txSearch_TextChanged, which reloads the grid when a filtered
            ' view is active.
            txSearch.Text = searchText
        End If
        If filterDate <> Date.MinValue Then
            dtpDay.Value = filterDate
        End If
        If cbEventCategory.Items.Count > 0 Then
            ' Items.Clear reset the selection to -1, so this assignment always changes the index
            ' and raises cbEventCategory_SelectedIndexChanged, reloading the current view.
            cbEventCategory.SelectedIndex = selIndex
        Else
            cbEventCategory.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Applies the language-file captions to the form, header, buttons, grid columns and context
    ''' menu, and refills DisplayEventsBox with the three view choices, each with a fallback text if
    ''' the key is missing.
    ''' </summary>
    Sub FillCategories()
        Me.Text = Lang.GetString(langSection, Go.dl(Of String)(2268977017UI), "")
        Label2.Text = Lang.GetString(langSection, Go.dp(Of String)(1936282325UI), "")
        ButCategories.Text = Lang.GetString(langSection, Go.dm(Of String)(890130454UI), "")
        butClose.Text = Lang.GetString(langSection, Go.dq(Of String)(1525296389UI), "")
        EventTimeColumn.HeaderText = Lang.GetString(langSection, Go.dq(Of String)(628726112UI), "")
        EventNameColumn.HeaderText = Lang.GetString(langSection, Go.dq(Of String)(1778147945UI), "")
        EventEnabledColumn.HeaderText = Lang.GetString(langSection, Go.dm(Of String)(4119748089UI), "")
        newEventToolStripMenuItem.Text = Lang.GetString(langSection, Go.dp(Of String)(1915014875UI), "")
        duplicateEventToolStripMenuItem.Text = Lang.GetString(langSection, Go.dq(Of String)(1096150575UI), "")
        deleteEventToolStripMenuItem.Text = Lang.GetString(langSection, Go.dq(Of String)(3900697353UI), "")
        ' Clearing first keeps the list at exactly three entries even if this runs again; their
        ' order fixes which LoadEvents branch each choice reaches.
        DisplayEventsBox.Items.Clear()
        DisplayEventsBox.Items.Add(Lang.GetString(langSection, Go.dn(Of String)(1722708678UI), Go.dm(Of String)(3402922692UI)))
        DisplayEventsBox.Items.Add(Lang.GetString(langSection, Go.dp(Of String)(3537478135UI), Go.dm(Of String)(3063592950UI)))
        DisplayEventsBox.Items.Add(Lang.GetString(langSection, Go.dp(Of String)(578762857UI), Go.dp(Of String)(1893747425UI)))
    End Sub

    ''' <summary>
    ''' Clears and refills the grid for the given view: 0 shows the cached Vars.EventsList with the
    ''' filters hidden, 1 asks DatabaseHelpers.GetEvents for one day with category and text filters,
    ''' and 2 runs its own query built from whichever filters are set.
    ''' </summary>
    Friend Sub LoadEvents(view As Integer)
        Select Case view
            Case 0
                Dim i, z As Integer

                dtEvents.Rows.Clear()
                cbEventCategory.Visible = False
                txSearch.Visible = False
                dtpDay.Visible = False
                tblFilters.Visible = False

                ' An empty list gives z = -1, so the loop body never runs and the grid stays
                ' empty.
                z = CInt(Vars.EventsList.Count - 1)
                For i = 0 To z
                    ' Values are added in column order time, name, enabled, id; the id lands in
                    ' the hidden fourth column, which the handlers read as Cells(3).
                    dtEvents.Rows.Add(Vars.EventsList.Item(i).EventTime, Vars.EventsList.Item(i).EventName, Go.dl(Of String)(796713291UI), CStr(Vars.EventsList.Item(i).EventID))
                Next i

            Case 1
                Dim el As New List(Of garraVan.Events.EventData)
                Dim i, z As Integer
                Dim catId As Integer
                Dim searchFor As String
                Dim selDate, eventDay As Date

                dtEvents.Rows.Clear()
                cbEventCategory.Visible = True
                txSearch.Visible = True
                dtpDay.Visible = True
                tblFilters.Visible = True
                ' Zero is the no-category value, used when the combo has no items or its leading
                ' entry is selected.
                catId = 0
                If cbEventCategory.Items.Count > 0 Then
                    cbEventCategory.Enabled = True
                    If cbEventCategory.SelectedItem IsNot Nothing Then catId = CType(cbEventCategory.SelectedItem, Utils.TableData).TableID
                Else
                    cbEventCategory.Enabled = False
                End If
                If txSearch.Text.Length > 0 Then
                    searchFor = txSearch.Text
                Else
                    ' Nothing rather than an empty string is passed when the box is blank.
                    searchFor = Nothing
                End If
                If dtpDay.Checked Then
                    selDate = dtpDay.Value
                    ' The date is written out with a fixed format and parsed back by CDate before
                    ' the lookup; an unchecked picker falls back to the current date, so this view
                    ' always shows a single day.
                    eventDay = CDate(selDate.ToString(Go.dq(Of String)(805020370UI)))
                Else
                    selDate = Date.Now
                    eventDay = CDate(selDate.ToString(Go.dq(Of String)(805020370UI)))
                End If
                el = DatabaseHelpers.GetEvents(eventDay, catId, searchFor)
                z = el.Count - 1
                For i = 0 To z
                    dtEvents.Rows.Add(el(i).EventTime, el(i).EventName, Go.dl(Of String)(796713291UI), CStr(el(i).EventID))
                Next i

            Case 2
                dtEvents.Rows.Clear()
                cbEventCategory.Visible = True
                txSearch.Visible = True
                dtpDay.Visible = True
                tblFilters.Visible = True
                Dim DClass As New MysqlClass
                Dim i2, z2 As Integer
                Dim SQL As String = ""
                Dim evl As New DataSet
                Dim dt As Date

                Dim FilterID As Integer = 0
                If cbEventCategory.Items.Count > 0 Then
                    cbEventCategory.Enabled = True
                    If cbEventCategory.SelectedItem IsNot Nothing Then FilterID = CType(cbEventCategory.SelectedItem, Utils.TableData).TableID
                Else
                    cbEventCategory.Enabled = False
                End If
                'the WHERE codition
                SQL = ""
                ' Each filter adds its own fragment only when set: a category above zero,
                ' non-empty search text, and a checked day; with none set the fragment string
                ' stays empty.
                If FilterID > 0 Then
                    SQL = SQL & Go.dl(Of String)(2860663513UI) & FilterID & Go.dp(Of String)(1029347170UI)
                End If
                If txSearch.Text.Length > 0 Then
                    ' The search text goes through Utils.QueryFix before it is joined into the
                    ' query text.
                    SQL = SQL & Go.dn(Of String)(3820300938UI) & Utils.QueryFix(txSearch.Text) & Go.dp(Of String)(1379360762UI)
                End If

                If dtpDay.Checked = True Then
                    dt = dtpDay.Value
                    SQL = SQL & Go.dp(Of String)(1050614620UI) & dt.ToString(Go.dn(Of String)(1980780011UI)) & Go.dn(Of String)(2505178076UI)
                End If
                ' The filter fragment is placed between a fixed start and end of the query, so
                ' each fragment must fit in that position whether or not others are present.
                Dim eQuery As String = Go.dq(Of String)(3483141370UI) & SQL & Go.dl(Of String)(3330526127UI)

                Dim eCount As Integer = DClass.MysqlQuery(eQuery, evl)
                If eCount > 0 Then
                    z2 = eCount - 1
                    For i2 = 0 To z2
                        ' Row values are read by column name and converted with CStr, so the
                        ' enabled cell holds text that dtEvents_CellClick later turns back into a
                        ' Boolean.
                        dtEvents.Rows.Add(evl.Tables(0).Rows(i2)(Go.dq(Of String)(1268935677UI)), CStr(evl.Tables(0).Rows(i2)(Go.dq(Of String)(1402379767UI))), CStr(evl.Tables(0).Rows(i2)(Go.dp(Of String)(3755919164UI))), CStr(evl.Tables(0).Rows(i2)(Go.dq(Of String)(3954074989UI))))
                    Next i2
                End If
                evl.Dispose()
        End Select

        ' Reapplies the remembered header sort; any direction other than Ascending is sorted
        ' descending.
        If sortColumn IsNot Nothing Then
            If sortDirection = SortOrder.Ascending Then
                dtEvents.Sort(sortColumn, ListSortDirection.Ascending)
            Else
                dtEvents.Sort(sortColumn, ListSortDirection.Descending)
            End If
        End If
    End Sub

    Private Sub butAddEvent_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butAddEvent.Click
        My.Forms.EventEditorForm.Show()
    End Sub

    Private Sub butClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butClose.Click
        Me.Close()
    End Sub

    Private Sub dtEvents_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dtEvents.CellDoubleClick
        If dtEvents.SelectedRows.Count > 0 Then
            ' Cells(3) is the hidden id column; the id is handed to the editor through
            ' Vars.EventID before the form opens.
            Vars.EventID = CInt(Me.dtEvents.SelectedRows.Item(0).Cells(3).Value)
            My.Forms.EventEditorForm.Show()
        End If
    End Sub

    Private Sub newEventToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles newEventToolStripMenuItem.Click
        My.Forms.EventEditorForm.Show()
    End Sub

    Private Sub duplicateEventToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles duplicateEventToolStripMenuItem.Click
        If dtEvents.SelectedRows.Count > 0 Then
            garraVan.Events.DuplicateEvent(CInt(Me.dtEvents.SelectedRows.Item(0).Cells(3).Value))
            ' The cached list is refreshed after every change so view 0 reflects it, then the
            ' current view is reloaded.
            Vars.EventsList = DatabaseHelpers.GetEvents(Date.Now, 0, Nothing)
            LoadEvents(currentView)
        End If
    End Sub

    Private Sub DeleteEventToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles deleteEventToolStripMenuItem.Click
        If dtEvents.SelectedRows.Count > 0 Then
            ' A MsgBox result of 1 is MsgBoxResult.Ok; Cancel or closing the box leaves the event
            ' in place.
            If MsgBox(Lang.GetString(langSection, Go.dm(Of String)(932893628UI), ""), MsgBoxStyle.OkCancel, Lang.GetString(langSection, Go.dl(Of String)(1327487846UI), "")) = 1 Then
                garraVan.Events.DeleteEvent(CInt(Me.dtEvents.SelectedRows.Item(0).Cells(3).Value))
                Vars.EventsList = DatabaseHelpers.GetEvents(Date.Now, 0, Nothing)
                LoadEvents(currentView)
            End If
        End If
    End Sub

    Private Sub TabEvents_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' KeyPreview is on, so the form sees the Delete key before the focused control does.
        If e.KeyCode = Keys.Delete Then
            If dtEvents.SelectedRows.Count > 0 Then
                If MsgBox(Lang.GetString(langSection, Go.dm(Of String)(932893628UI), ""), MsgBoxStyle.OkCancel, Lang.GetString(langSection, Go.dq(Of String)(3265059307UI), "")) = 1 Then
                    garraVan.Events.DeleteEvent(CInt(Me.dtEvents.SelectedRows.Item(0).Cells(3).Value))
                    Vars.EventsList = DatabaseHelpers.GetEvents(Date.Now, 0, Nothing)
                    LoadEvents(currentView)
                End If
            End If
        End If
    End Sub

    Private Sub butRefreshz_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butRefreshz.Click
        If dtpDay.Checked Then
            filterDate = dtpDay.Value
        Else
            ' Nothing converts to Date.MinValue, which FillDates reads as no day filter.
            filterDate = Nothing
        End If
        If txSearch.TextLength > 0 Then
            searchText = txSearch.Text
        Else
            searchText = ""
        End If
        ' Stored before FillDates clears the combo, so the chosen category can be reselected in
        ' the rebuilt list.
        categoryId = CType(cbEventCategory.SelectedItem, Utils.TableData).TableID
        FillDates()
        LoadEvents(currentView)
    End Sub

    Private Sub cbEventCategory_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbEventCategory.SelectedIndexChanged
        LoadEvents(currentView)
    End Sub

    Private Sub ButCategories_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButCategories.Click
        Dim propEdit As New CategoryManagerForm
        ' Shown modally; the category combo is not rebuilt when the dialog closes, and
        ' butRefreshz_Click is the handler that reloads categories from the database.
        Dim dialogResult = propEdit.ShowDialog()
    End Sub

    Private Sub butDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butDelete.Click
        If dtEvents.SelectedRows.Count > 0 Then
            If MsgBox(Lang.GetString(langSection, Go.dq(Of String)(2544783288UI), ""), MsgBoxStyle.OkCancel, Lang.GetString(langSection, Go.dl(Of String)(1327487846UI), "")) = 1 Then
                garraVan.Events.DeleteEvent(CInt(Me.dtEvents.SelectedRows.Item(0).Cells(3).Value))
                Vars.EventsList = DatabaseHelpers.GetEvents(Date.Now, 0, Nothing)
                LoadEvents(currentView)
            End If
        End If
    End Sub

    Private Sub EnableEventToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EnableEventToolStripMenuItem.Click
        If dtEvents.SelectedRows.Count > 0 Then
            garraVan.Events.EventState(CInt(Me.dtEvents.SelectedRows.Item(0).Cells(3).Value.ToString()), True)
            Vars.EventsList = DatabaseHelpers.GetEvents(Date.Now, 0, Nothing)
            LoadEvents(currentView)
        End If
    End Sub

    Private Sub DisableEventToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DisableEventToolStripMenuItem.Click
        If dtEvents.SelectedRows.Count > 0 Then
            garraVan.Events.EventState(CInt(Me.dtEvents.SelectedRows.Item(0).Cells(3).Value.ToString()), False)
            Vars.EventsList = DatabaseHelpers.GetEvents(Date.Now, 0, Nothing)
            LoadEvents(currentView)
        End If
    End Sub

    Private Sub txSearch_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txSearch.TextChanged
        ' View 0 hides the filters and ignores them, so text changes only reload views 1 and 2.
        If currentView > 0 Then
            LoadEvents(currentView)
        End If
    End Sub

    Private Sub dtpDay_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtpDay.ValueChanged
        If currentView > 0 Then LoadEvents(currentView)
    End Sub

    Private Sub dtEvents_ColumnHeaderMouseClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles dtEvents.ColumnHeaderMouseClick
        ' Header clicks trigger the grid's automatic sort, so SortedColumn and SortOrder already
        ' hold the new sort that LoadEvents will reapply.
        sortColumn = dtEvents.SortedColumn
        sortDirection = dtEvents.SortOrder
    End Sub

    Private Sub dtEvents_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dtEvents.CellClick
        If e.ColumnIndex = EventEnabledColumn.Index Then
            If e.RowIndex >= 0 AndAlso dtEvents.SelectedRows.Count > 0 Then
                ' The cell value is read before the change and the opposite state is sent, so a
                ' click toggles the stored state; the reload afterwards redraws the checkbox from
                ' the refreshed data.
                If CBool(dtEvents.Rows(e.RowIndex).Cells(e.ColumnIndex).Value.ToString()) Then
                    garraVan.Events.EventState(CInt(dtEvents.Rows(e.RowIndex).Cells(3).Value.ToString()), False)
                Else
                    garraVan.Events.EventState(CInt(dtEvents.Rows(e.RowIndex).Cells(3).Value.ToString()), True)
                End If
                Vars.EventsList = DatabaseHelpers.GetEvents(Date.Now, 0, Nothing)
                LoadEvents(currentView)
            End If
        End If
    End Sub

    Private Sub cbDisplayEvents_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles DisplayEventsBox.SelectedIndexChanged
        currentView = DisplayEventsBox.SelectedIndex
        ' Switching view clears the day filter, so views 1 and 2 start from the current date with
        ' no day chosen.
        dtpDay.Checked = False
        LoadEvents(currentView)
    End Sub
End Class
