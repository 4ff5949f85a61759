' Edits one scheduled event in a window. On load it sets localized captions, fills the category
' list from the database, and either reads the stored event whose id is in the shared
' garraVan.Vars.EventID or prepares a blank new event when that id is 0. Saving checks the name,
' time and action rows, gathers days, hours and actions into an EventDB record and passes it to
' AddEventRecord before closing. Deleting asks for confirmation and removes the record with the
' same shared id. That id must be set before the form loads, because loading, captions and saving
' all read it.
Partial Public Class EventEditorForm
    Inherits System.Windows.Forms.Form

    Private WithEvents EventCategoryBox As ComboBox
    Private WithEvents SmartTimingBox As CheckBox
    ''' <summary>
    ''' Lookup key for every localized string on this form; each caption call passes it with an
    ''' element name and an empty default.
    ''' </summary>
    Private ReadOnly _storageKey As String = "EventManagerWindow"

    Public Sub New()
        InitializeComponent()
        ' The global always-on-top setting is read once, at construction, so changing it later
        ' does not affect a form already open.
        Me.TopMost = garraVan.Vars.AlwaysOnTop
    End Sub

    ''' <summary>
    ''' Appends an action row numbered after the rows already in the grid, so with 3 rows the new
    ''' one is numbered 4. This matches the numbering used by LoadEventData.
    ''' </summary>
    Public WriteOnly Property LogLine As String
        Set(value As String)
            EventDataGrid.Rows.Add(New String() {CStr(EventDataGrid.Rows.Count + 1), value})
        End Set
    End Property

    Private Sub HandleLoad(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Captions run first because they rebuild EventTypeComboBox. Categories must be loaded
        ' before LoadEventData so the stored category id can be matched against the list items.
        ApplyLocalizedText()
        LoadCategories()

        If garraVan.Vars.EventID > 0 Then 'Editing an event.
            LoadEventData()
        Else 'New event.
            ' A new event has no stored record to delete.
            DeleteEventButton.Visible = False
            EventTypeComboBox.SelectedIndex = 0
        End If
    End Sub

    Private Sub ApplyLocalizedText()
        Me.Text = GetLocalizedText(_storageKey, "Text", "")
        _hoursLabel1.Text = GetLocalizedText(_storageKey, "Label10", "")
        _eventDetailsGroupBox.Text = GetLocalizedText(_storageKey, "GroupBox7", "")
        _ignoredLabel.Text = GetLocalizedText(_storageKey, "Label3", "")
        EventEnabledCheckBox.Text = GetLocalizedText(_storageKey, "ckEnabled", "")
        _eventGroupBox.Text = GetLocalizedText(_storageKey, "Label9", "")
        MondayCheckBox.Text = GetLocalizedText(_storageKey, "ckMonday", "")
        TuesdayCheckBox.Text = GetLocalizedText(_storageKey, "ckTuesday", "")
        WednesdayCheckBox.Text = GetLocalizedText(_storageKey, "ckWednesday", "")
        ThursdayCheckBox.Text = GetLocalizedText(_storageKey, "ckThursday", "")
        FridayCheckBox.Text = GetLocalizedText(_storageKey, "ckFriday", "")
        SaturdayCheckBox.Text = GetLocalizedText(_storageKey, "ckSaturday", "")
        SundayCheckBox.Text = GetLocalizedText(_storageKey, "ckSunday", "")
        EventCategoryLabel.Text = GetLocalizedText(_storageKey, "Label8", "")
        _groupThird.Text = GetLocalizedText(_storageKey, "GroupBox6", "")
        _hoursLabel3.Text = GetLocalizedText(_storageKey, "Label12", "")
        _groupSchedule.Text = GetLocalizedText(_storageKey, "Label3", "")
        _hoursLabel2.Text = GetLocalizedText(_storageKey, "Label11", "")
        EventTypeLabel.Text = GetLocalizedText(_storageKey, "Label1", "")
        _groupFirst.Text = GetLocalizedText(_storageKey, "GroupBox2", "")
        ' Items are re-added in a fixed order, so item index 0 to 6 is the stored event type value
        ' that LoadEventData assigns straight to SelectedIndex. Clearing also drops the selection,
        ' which is why index 0 is selected again below for a new event.
        EventTypeComboBox.Items.Clear()
        EventTypeComboBox.Items.Add(GetLocalizedText(_storageKey, "cbEventType1", ""))
        EventTypeComboBox.Items.Add(GetLocalizedText(_storageKey, "cbEventType2", ""))
        EventTypeComboBox.Items.Add(GetLocalizedText(_storageKey, "cbEventType3", ""))
        EventTypeComboBox.Items.Add(GetLocalizedText(_storageKey, "cbEventType4", ""))
        EventTypeComboBox.Items.Add(GetLocalizedText(_storageKey, "cbEventType5", ""))
        EventTypeComboBox.Items.Add(GetLocalizedText(_storageKey, "cbEventType6", ""))
        EventTypeComboBox.Items.Add(GetLocalizedText(_storageKey, "cbEventType7", ""))
        IgnoredHourLabel.Text = GetLocalizedText(_storageKey, "Label4", "")

        If garraVan.Vars.EventID = 0 Then
            EventTypeComboBox.SelectedIndex = 0
        End If

        _groupActions.Text = GetLocalizedText(_storageKey, "GroupBox3", "")
        _columnValue.HeaderText = GetLocalizedText(_storageKey, "ActionID", "")
        DeleteEventButton.Text = GetLocalizedText(_storageKey, "btnDelete", "")
        CancelButton.Text = GetLocalizedText(_storageKey, "btnClear", "")

        ' Both captions belong to the same button, which always runs SaveEvent. Only the text
        ' differs between new and existing events.
        If garraVan.Vars.EventID = 0 Then
            AddEventButton.Text = GetLocalizedText(_storageKey, "btnAddAction", "")
        Else
            AddEventButton.Text = GetLocalizedText(_storageKey, "btnDone", "")
        End If
    End Sub

    ''' <summary>
    ''' Lists categories whose TableType is 3, each wrapped as TableData holding its id and name.
    ''' The value returned by RunMysqlQuery is used as the row count.
    ''' </summary>
    Private Sub LoadCategories()
        Dim data As DataSet
        Dim r, i As Integer

        EventCategoryBox.Items.Clear()
        data = New DataSet()
        r = RunMysqlQuery(CreateMysqlClient(), "SELECT TableID,ListName FROM Categories WHERE TableType=3;", data)

        If r > 0 Then
            For i = 0 To r - 1
                EventCategoryBox.Items.Add(CreateTableData(CInt(data.Tables(0).Rows(i)("TableID").ToString()), data.Tables(0).Rows(i)("ListName").ToString()))
            Next

            ' The first category is preselected, so a new event gets a category unless the user
            ' picks another.
            EventCategoryBox.SelectedIndex = 0
        Else
            ' With no rows the box is disabled and has no selection, so SaveEvent leaves evCat
            ' unset.
            EventCategoryBox.Enabled = False
        End If

        data.Dispose()
    End Sub

    ''' <summary>
    ''' Copies the row whose TableID equals the shared EventID into the controls, using row 0 only.
    ''' It returns True whether or not a row was found; with no row the controls keep their
    ''' defaults.
    ''' </summary>
    Private Function LoadEventData() As Boolean
        Dim days As String() = Nothing
        Dim actionLines As String() = Nothing
        Dim dayIndex, actionIndex As Integer
        Dim mysqlClient As garraVan.MysqlClass = CreateMysqlClient()
        Dim data As DataSet = New DataSet()
        Dim sql As String = "SELECT * FROM events WHERE TableID = " & CStr(garraVan.Vars.EventID) & ";"

        If RunMysqlQuery(mysqlClient, sql, data) > 0 Then
            ' A Type value outside 0 to 6 is outside the seven items and makes the SelectedIndex
            ' assignment throw.
            EventTypeComboBox.SelectedIndex = CInt(data.Tables(0).Rows(0)("Type"))

            If EventCategoryBox.Items.Count > 0 Then
                EventCategoryBox.Enabled = True

                ' Categories are matched by TableID. If none matches, the first category chosen by
                ' LoadCategories stays selected.
                For Each category As garraVan.Utils.TableData In EventCategoryBox.Items
                    If category.TableID = CInt(data.Tables(0).Rows(0)("CatID")) Then
                        EventCategoryBox.SelectedItem = category
                        Exit For
                    End If
                Next
            Else
                EventCategoryBox.Enabled = False
            End If

            ' Days holds "&"-separated names, and each piece is tested with case-sensitive
            ' Contains, so "monday&friday" checks Monday and Friday but "Monday" checks nothing.
            ' Boxes are only ever set here, never cleared.
            days = CStr(data.Tables(0).Rows(0)("Days")).Split(New Char() {"&"c})

            For dayIndex = 0 To UBound(days)
                If days(dayIndex).Contains("monday") Then
                    MondayCheckBox.Checked = True
                End If

                If days(dayIndex).Contains("tuesday") Then
                    TuesdayCheckBox.Checked = True
                End If

                If days(dayIndex).Contains("wednesday") Then
                    WednesdayCheckBox.Checked = True
                End If

                If days(dayIndex).Contains("thursday") Then
                    ThursdayCheckBox.Checked = True
                End If

                If days(dayIndex).Contains("friday") Then
                    FridayCheckBox.Checked = True
                End If

                If days(dayIndex).Contains("saturday") Then
                    SaturdayCheckBox.Checked = True
                End If

                If days(dayIndex).Contains("sunday") Then
                    SundayCheckBox.Checked = True
                End If
            Next

            EventNameTextBox.Text = CStr(data.Tables(0).Rows(0)("Name"))
            EventTimePicker.Text = CStr(data.Tables(0).Rows(0)("Time"))
            EventEnabledCheckBox.Checked = CBool(data.Tables(0).Rows(0)("Enabled"))
            DatePicker.Value = CDate(data.Tables(0).Rows(0)("Date").ToString())

            ' Only emptiness matters here. Any non-empty DateChecked text, even "0", turns the
            ' date on, and a database null converts to an empty string and turns it off.
            If Not String.IsNullOrEmpty(data.Tables(0).Rows(0)("DateChecked").ToString()) Then
                DatePicker.Checked = True
            Else
                DatePicker.Checked = False
            End If

            ' Hours holds "&"-separated hour numbers from 0 to 23, and each box name is one higher
            ' than its hour: "0" sets _checkFlag01 and "23" sets _checkFlag24. Array.IndexOf needs
            ' an exact element match, so "09" would not set _checkFlag10.
            Dim hours As String() = CStr(data.Tables(0).Rows(0)("Hours")).Split(New Char() {"&"c})

            If Array.IndexOf(hours, "11") > -1 Then
                _checkFlag12.Checked = True
            End If

            If Array.IndexOf(hours, "10") > -1 Then
                _checkFlag11.Checked = True
            End If

            If Array.IndexOf(hours, "9") > -1 Then
                _checkFlag10.Checked = True
            End If

            If Array.IndexOf(hours, "8") > -1 Then
                _checkFlag09.Checked = True
            End If

            If Array.IndexOf(hours, "7") > -1 Then
                _checkFlag08.Checked = True
            End If

            If Array.IndexOf(hours, "6") > -1 Then
                _checkFlag07.Checked = True
            End If

            If Array.IndexOf(hours, "5") > -1 Then
                _checkFlag06.Checked = True
            End If

            If Array.IndexOf(hours, "4") > -1 Then
                _checkFlag05.Checked = True
            End If

            If Array.IndexOf(hours, "3") > -1 Then
                _checkFlag04.Checked = True
            End If

            If Array.IndexOf(hours, "2") > -1 Then
                _checkFlag03.Checked = True
            End If

            If Array.IndexOf(hours, "1") > -1 Then
                _checkFlag02.Checked = True
            End If

            If Array.IndexOf(hours, "0") > -1 Then
                _checkFlag01.Checked = True
            End If

            If Array.IndexOf(hours, "12") > -1 Then
                _checkFlag13.Checked = True
            End If

            If Array.IndexOf(hours, "13") > -1 Then
                _checkFlag14.Checked = True
            End If

            If Array.IndexOf(hours, "14") > -1 Then
                _checkFlag15.Checked = True
            End If

            If Array.IndexOf(hours, "15") > -1 Then
                _checkFlag16.Checked = True
            End If

            If Array.IndexOf(hours, "16") > -1 Then
                _checkFlag17.Checked = True
            End If

            If Array.IndexOf(hours, "17") > -1 Then
                _checkFlag18.Checked = True
            End If

            If Array.IndexOf(hours, "18") > -1 Then
                _checkFlag19.Checked = True
            End If

            If Array.IndexOf(hours, "19") > -1 Then
                _checkFlag20.Checked = True
            End If

            If Array.IndexOf(hours, "20") > -1 Then
                _checkFlag21.Checked = True
            End If

            If Array.IndexOf(hours, "21") > -1 Then
                _checkFlag22.Checked = True
            End If

            If Array.IndexOf(hours, "22") > -1 Then
                _checkFlag23.Checked = True
            End If

            If Array.IndexOf(hours, "23") > -1 Then
                _checkFlag24.Checked = True
            End If

            ' The column is parsed as an integer. Only 1 turns smart timing on, and any other
            ' number turns it off.
            If CInt(data.Tables(0).Rows(0)("Smart").ToString()) = 1 Then
                SmartTimingBox.Checked = True
            Else
                SmartTimingBox.Checked = False
            End If

            ' Data holds one action per line. CChar keeps only the first character of
            ' Environment.NewLine, so on Windows the split is on CR and the LF left at the start
            ' of each piece is removed below. Rows are numbered from 1, as LogLine numbers them.
            actionLines = CStr(data.Tables(0).Rows(0)("Data")).Split(New Char() {CChar(Environment.NewLine)})

            For actionIndex = 0 To UBound(actionLines)
                EventDataGrid.Rows.Add(New String() {CStr(actionIndex + 1), Replace(actionLines(actionIndex), vbLf, "")})
            Next
        End If

        data.Dispose()
        Return True
    End Function

    Private Sub ConfirmPendingChanges(sender As Object, e As EventArgs)
        ' The name error marker is removed as soon as the box has any text; an empty name leaves
        ' it in place.
        If Len(EventNameTextBox.Text) > 0 Then
            ValidationErrorProvider.SetError(EventNameTextBox, "")
        End If
    End Sub

    ''' <summary>
    ''' Checks run in order: the name, then a time containing ":", then at least one action. The
    ''' first failure shows its message and stops, so nothing is saved.
    ''' </summary>
    Private Sub SaveEvent(sender As Object, e As EventArgs) Handles AddEventButton.Click
        Dim actions As String
        Dim days As String
        Dim hours As String

        If String.IsNullOrEmpty(EventNameTextBox.Text) Then
            ValidationErrorProvider.SetError(EventNameTextBox, GetLocalizedText(_storageKey, "errName", ""))
            Exit Sub
        End If

        If Not EventTimePicker.Text.Contains(":") Then
            ValidationErrorProvider.SetError(EventTimePicker, GetLocalizedText(_storageKey, "errTime", ""))
            Exit Sub
        End If

        actions = BuildRowText()

        ' An empty action text means the grid produced no actions, so the user is warned and the
        ' form stays open.
        If String.IsNullOrEmpty(actions) Then
            MsgBox(GetLocalizedText(_storageKey, "d25", ""), MsgBoxStyle.Exclamation, GetLocalizedText(_storageKey, "e3", ""))
            Exit Sub
        End If

        days = BuildSelectedOptions()
        hours = BuildCheckedOptions()

        Dim record As New garraVan.Events.EventDB()
        ' The record carries the shared EventID, which is 0 when the form was opened for a new
        ' event.
        record.evID = garraVan.Vars.EventID
        record.evName = EventNameTextBox.Text
        record.evType = _currentState
        record.evTime = EventTimePicker.Text
        record.evName = EventNameTextBox.Text
        record.evDate = DatePicker.Value
        record.evDay = days
        record.evHours = hours
        record.evActions = actions
        record.evEnabled = EventEnabledCheckBox.Checked
        record.smartTiming = SmartTimingBox.Checked
        ' A category is assigned only when one is selected. With an empty category list, evCat
        ' keeps the record's default.
        If EventCategoryBox.SelectedItem IsNot Nothing Then
            record.evCat = CType(EventCategoryBox.SelectedItem, garraVan.Utils.TableData).TableID
        End If
        AddEventRecord(record)
        ' The form closes only after AddEventRecord returns.
        Close()
    End Sub

    ''' <summary>
    ''' Removes the event with the shared EventID only when the user chooses OK; Cancel leaves the
    ''' form open. The delete button is hidden for new events, whose id is 0.
    ''' </summary>
    Private Sub DeleteEvent(sender As Object, e As EventArgs)
        If MsgBox(GetLocalizedText(_storageKey, "b18", ""), MsgBoxStyle.OkCancel, GetLocalizedText(_storageKey, "e3", "")) = MsgBoxResult.Ok Then
            DeleteEventRecord(garraVan.Vars.EventID)
            Close()
        End If
    End Sub

    ''' <summary>
    ''' Closes without saving anything.
    ''' </summary>
    Private Sub CloseForm(sender As Object, e As EventArgs)
        Close()
    End Sub
End Class
