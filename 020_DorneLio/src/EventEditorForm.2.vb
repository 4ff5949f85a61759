Imports garraVan
Imports garraVan.DM
Imports garraVan.Events
Imports garraVan.Utils
Imports garraVan.Vars

Partial Public Class EventEditorForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Declared WithEvents so that SaveEvent can attach to its Click through a Handles clause.
    ''' </summary>
    Private WithEvents AddEventButton As Button
    Private WithEvents EventCategoryLabel As Label
    Private WithEvents EventCategoryComboBox As ComboBox
    Private WithEvents SmartTimingCheckBox As CheckBox
    ''' <summary>
    ''' Relative path of the text resource passed as the first argument to every LookupText call in
    ''' this form.
    ''' </summary>
    Private ReadOnly _eventDataFile As String = "Playlist\Events.xml"

    ''' <summary>
    ''' InitializeComponent must run first, because it creates the controls the later methods use;
    ''' TopMost then follows the AlwaysOnTop setting.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
        Me.TopMost = AlwaysOnTop
    End Sub

    ''' <summary>
    ''' Appends one row to the grid, numbered one past the current row count; for example, with 3
    ''' rows present the new message gets the number "4".
    ''' </summary>
    Public WriteOnly Property LogMessage As String
        Set(value As String)
            EventDataGrid.Rows.Add(New String() {CStr(EventDataGrid.Rows.Count + 1), value})
        End Set
    End Property

#Region "Event Subs"

    ''' <summary>
    ''' Order matters here. PopulateControls fills the seven type items before LoadEventDetails
    ''' selects one by index, and the categories are loaded before the details so the stored
    ''' category can be found in the list. An EventID that is not greater than zero is treated as a
    ''' new event, so the delete button is hidden.
    ''' </summary>
    Private Sub HandleFormLoad(ByVal sb As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        PopulateControls()
        LoadEventCategories()
        If EventID > 0 Then
            LoadEventDetails()
        Else
            DeleteEventButton.Visible = False
            EventTypeComboBox.SelectedIndex = 0
        End If
    End Sub

    Private Sub PopulateControls()
        Me.Text = LookupText(_eventDataFile, "", "")
        _timeLabel1.Text = LookupText(_eventDataFile, "", "")
        _categoryGroupBox.Text = LookupText(_eventDataFile, "", "")
        _categoryLabel.Text = LookupText(_eventDataFile, "", "")
        EventEnabledCheckBox.Text = LookupText(_eventDataFile, "", "")
        TertiaryGroup.Text = LookupText(_eventDataFile, "", "")
        MondayCheckBox.Text = LookupText(_eventDataFile, "", "")
        TuesdayCheckBox.Text = LookupText(_eventDataFile, "", "")
        WednesdayCheckBox.Text = LookupText(_eventDataFile, "", "")
        ThursdayCheckBox.Text = LookupText(_eventDataFile, "", "")
        FridayCheckBox.Text = LookupText(_eventDataFile, "", "")
        SaturdayCheckBox.Text = LookupText(_eventDataFile, "", "")
        SundayCheckBox.Text = LookupText(_eventDataFile, "", "")
        EventCategoryLabel.Text = LookupText(_eventDataFile, "", "")
        ToggleGroup.Text = LookupText(_eventDataFile, "", "")
        _hoursLabel.Text = LookupText(_eventDataFile, "", "")
        _hoursGroupBox.Text = LookupText(_eventDataFile, "", "")
        _descriptionLabel.Text = LookupText(_eventDataFile, "", "")
        EventTypeLabel.Text = LookupText(_eventDataFile, "", "")
        PrimaryGroup.Text = LookupText(_eventDataFile, "", "")
        ' Clearing first keeps the items from doubling if this runs again. The index of each item
        ' is the number LoadEventDetails reads back from the database as the type.
        EventTypeComboBox.Items.Clear()
        EventTypeComboBox.Items.Add(LookupText(_eventDataFile, "", ""))
        EventTypeComboBox.Items.Add(LookupText(_eventDataFile, "", ""))
        EventTypeComboBox.Items.Add(LookupText(_eventDataFile, "", ""))
        EventTypeComboBox.Items.Add(LookupText(_eventDataFile, "", ""))
        EventTypeComboBox.Items.Add(LookupText(_eventDataFile, "", ""))
        EventTypeComboBox.Items.Add(LookupText(_eventDataFile, "", ""))
        EventTypeComboBox.Items.Add(LookupText(_eventDataFile, "", ""))
        HourIgnoredLabel.Text = LookupText(_eventDataFile, "", "")
        ' A new event starts on the first type, so SaveEvent never sees an unselected type box.
        If EventID = 0 Then
            EventTypeComboBox.SelectedIndex = 0
        End If
        _daysGroupBox.Text = LookupText(_eventDataFile, "", "")
        _gridTextColumn.HeaderText = LookupText(_eventDataFile, "", "")
        DeleteEventButton.Text = LookupText(_eventDataFile, "", "")
        CancelButton.Text = LookupText(_eventDataFile, "", "")
        ' The save button caption depends on whether the form is creating a new event or editing
        ' an existing one.
        If EventID = 0 Then
            AddEventButton.Text = LookupText(_eventDataFile, "", "")
        Else
            AddEventButton.Text = LookupText(_eventDataFile, "", "")
        End If
    End Sub

    ''' <summary>
    ''' Reads every category in the EVENTS group, ordered by category_date. Each row becomes a
    ''' TableData built from an integer and a text; LoadEventDetails and SaveEvent later use its
    ''' TableID.
    ''' </summary>
    Private Sub LoadEventCategories()
        EventCategoryComboBox.Items.Clear()
        Dim DT As New DataSet
        Dim db As New MysqlClass
        Dim SQL As String = "SELECT * FROM categories WHERE category_group='EVENTS' ORDER BY category_date"
        Dim numRows As Integer = RunMysqlQuery(db, SQL, DT)
        ' With no rows the combo box is disabled and has no selection; otherwise the first
        ' category becomes the default.
        If numRows > 0 Then
            Dim i, lu As Integer
            i = 0
            lu = numRows - 1
            ' The loop walks row indexes 0 through numRows - 1; for example, 3 rows give i = 0, 1,
            ' 2.
            Do Until i > lu
                EventCategoryComboBox.Items.Add(New TableData(CInt(DT.Tables(0).Rows(i)("").ToString()), DT.Tables(0).Rows(i)("").ToString()))
                i = i + 1
            Loop
            EventCategoryComboBox.SelectedIndex = 0
        Else
            EventCategoryComboBox.Enabled = False
        End If
        ' The DataSet is disposed on both paths once its rows have been copied into TableData
        ' items.
        DT.Dispose()

    End Sub

    ''' <summary>
    ''' Loads the row whose ev_id equals EventID and copies its fields into the controls. It reads
    ''' only the first returned row and returns True whether or not a row was found.
    ''' </summary>
    Private Function LoadEventDetails() As Boolean
        Dim db As New MysqlClass
        Dim DT As New DataSet
        Dim SQL As String = "SELECT * FROM playlist_events WHERE ev_id= " & CStr(EventID) & ""
        If RunMysqlQuery(db, SQL, DT) > 0 Then
            ' The stored type is used directly as an index into the seven items added by
            ' PopulateControls.
            EventTypeComboBox.SelectedIndex = CInt(DT.Tables(0).Rows(0)(""))
            If EventCategoryComboBox.Items.Count > 0 Then
                EventCategoryComboBox.Enabled = True
                ' A linear search for the item whose TableID matches the stored category. If none
                ' matches, the default first category chosen in LoadEventCategories stays
                ' selected.
                For Each item As TableData In EventCategoryComboBox.Items
                    If item.TableID = CInt(DT.Tables(0).Rows(0)("")) Then
                        EventCategoryComboBox.SelectedItem = item
                        Exit For
                    End If
                Next
            Else
                EventCategoryComboBox.Enabled = False
            End If

            ' The stored days are split on '&', and each piece is tested against every weekday, so
            ' one piece can tick more than one box. Boxes are only ever set to True here, never
            ' cleared.
            Dim days As String() = CStr(DT.Tables(0).Rows(0)("")).Split("&"c)
            For i As Integer = 0 To UBound(days)
                If days(i).Contains("") Then
                    MondayCheckBox.Checked = True
                End If
                If days(i).Contains("") Then
                    TuesdayCheckBox.Checked = True
                End If
                If days(i).Contains("") Then
                    WednesdayCheckBox.Checked = True
                End If
                If days(i).Contains("") Then
                    ThursdayCheckBox.Checked = True
                End If
                If days(i).Contains("") Then
                    FridayCheckBox.Checked = True
                End If
                If days(i).Contains("") Then
                    SaturdayCheckBox.Checked = True
                End If
                If days(i).Contains("") Then
                    SundayCheckBox.Checked = True
                End If
            Next

            ' Name, time text and enabled flag are copied straight from the row.
            EventNameBox.Text = CStr(DT.Tables(0).Rows(0)(""))
            EventTimePicker.Text = CStr(DT.Tables(0).Rows(0)(""))
            EventEnabledCheckBox.Checked = CBool(DT.Tables(0).Rows(0)(""))
            ' The picker value is parsed from the stored text when it is not empty. Its Checked
            ' state follows whether that stored text is empty.
            If Not String.IsNullOrEmpty(DT.Tables(0).Rows(0)("").ToString()) Then
                DatePicker.Value = CDate(DT.Tables(0).Rows(0)("").ToString())
                DatePicker.Checked = True
            Else
                DatePicker.Checked = False
            End If

            ' The hours are also split on '&', but Array.IndexOf needs a whole-element match,
            ' unlike the Contains test used for days; for example, "1&13" splits into {"1", "13"}.
            Dim hours As String() = CStr(DT.Tables(0).Rows(0)("")).Split("&"c)
            If Array.IndexOf(hours, "") > -1 Then
                PageOption12.Checked = True
            End If
            If Array.IndexOf(hours, "") > -1 Then
                PageOption11.Checked = True
            End If
            If Array.IndexOf(hours, "") > -1 Then
                PageOption10.Checked = True
            End If
            If Array.IndexOf(hours, "") > -1 Then
                PageOption09.Checked = True
            End If
            If Array.IndexOf(hours, "") > -1 Then
                PageOption08.Checked = True
            End If
            If Array.IndexOf(hours, "") > -1 Then
                PageOption07.Checked = True
            End If
            If Array.IndexOf(hours, "") > -1 Then
                PageOption06.Checked = True
            End If
            If Array.IndexOf(hours, "") > -1 Then
                PageOption05.Checked = True
            End If
            If Array.IndexOf(hours, "") > -1 Then
                PageOption04.Checked = True
            End If
            If Array.IndexOf(hours, "") > -1 Then
                PageOption03.Checked = True
            End If
            If Array.IndexOf(hours, "") > -1 Then
                PageOption02.Checked = True
            End If
            If Array.IndexOf(hours, "") > -1 Then
                PageOption01.Checked = True
            End If
            If Array.IndexOf(hours, "") > -1 Then
                PageOption13.Checked = True
            End If
            If Array.IndexOf(hours, "") > -1 Then
                PageOption14.Checked = True
            End If
            If Array.IndexOf(hours, "") > -1 Then
                PageOption15.Checked = True
            End If
            If Array.IndexOf(hours, "") > -1 Then
                PageOption16.Checked = True
            End If
            If Array.IndexOf(hours, "") > -1 Then
                PageOption17.Checked = True
            End If
            If Array.IndexOf(hours, "") > -1 Then
                PageOption18.Checked = True
            End If
            If Array.IndexOf(hours, "") > -1 Then
                PageOption19.Checked = True
            End If
            If Array.IndexOf(hours, "") > -1 Then
                PageOption20.Checked = True
            End If
            If Array.IndexOf(hours, "") > -1 Then
                PageOption21.Checked = True
            End If
            If Array.IndexOf(hours, "") > -1 Then
                PageOption22.Checked = True
            End If
            If Array.IndexOf(hours, "") > -1 Then
                PageOption23.Checked = True
            End If
            If Array.IndexOf(hours, "") > -1 Then
                PageOption24.Checked = True
            End If

            ' The flag is stored as an integer. Only 1 ticks Smart Timing; any other number clears
            ' it.
            If CInt(DT.Tables(0).Rows(0)("").ToString()) = 1 Then
                SmartTimingCheckBox.Checked = True
            Else
                SmartTimingCheckBox.Checked = False
            End If

            ' CChar keeps only the first character of Environment.NewLine, so on Windows the text
            ' is split on the carriage return alone. Each piece becomes a grid row numbered from
            ' 1, the same way LogMessage numbers rows.
            Dim actions As String() = CStr(DT.Tables(0).Rows(0)("")).Split(CChar(Environment.NewLine))
            For j As Integer = 0 To UBound(actions)
                EventDataGrid.Rows.Add(New String() {CStr(j + 1), actions(j).Replace("", "")})
            Next
        End If
        DT.Dispose()
        Return True
    End Function

    ''' <summary>
    ''' Updates the error shown on the name box once it has text. SaveEvent sets an error on the
    ''' same box when the name is empty.
    ''' </summary>
    Private Sub ShowNameWarning(ByVal sb As Object, ByVal e As System.EventArgs)
        If EventNameBox.Text.Length > 0 Then
            InputErrorProvider.SetError(EventNameBox, "")
        End If
    End Sub

    ''' <summary>
    ''' The checks run in order: name, then time, then actions. Any failure shows its message and
    ''' returns, which leaves the dialog open with nothing saved. Only after all three pass is an
    ''' EventDB filled in, handed to AddEvent, and the form closed.
    ''' </summary>
    Private Sub SaveEvent(ByVal sb As Object, ByVal e As System.EventArgs) Handles AddEventButton.Click
        Dim dbAction As String
        Dim dbDays As String
        If String.IsNullOrEmpty(EventNameBox.Text) Then
            InputErrorProvider.SetError(EventNameBox, LookupText(_eventDataFile, "", ""))
            Exit Sub
        End If
        If EventTimePicker.Text.Contains("") Then
            InputErrorProvider.SetError(EventTimePicker, LookupText(_eventDataFile, "", ""))
            Exit Sub
        End If
        ' An empty actions string stops the save with a warning box instead of an error-provider
        ' mark.
        dbAction = GetEventActions()
        If String.IsNullOrEmpty(dbAction) Then
            MsgBox(LookupText(_eventDataFile, "", ""), MsgBoxStyle.Exclamation, LookupText(_eventDataFile, "", ""))
            Exit Sub
        End If
        dbDays = GetSelectedDays()
        Dim dbHours As String = GetSelectedHours()
        Dim EF As EventDB = New EventDB
        ' EventID is carried into the record, so the same path serves both a new event and an
        ' edited one.
        EF.evID = EventID
        EF.evName = EventNameBox.Text
        EF.evType = _eventType
        EF.evTime = EventTimePicker.Text
        EF.evName = EventNameBox.Text
        ' The date is taken from DatePicker.Value whether or not the picker is checked.
        EF.evDate = DatePicker.Value
        EF.evDay = dbDays
        EF.evHours = dbHours
        EF.evActions = dbAction
        EF.evEnabled = EventEnabledCheckBox.Checked
        EF.smartTiming = SmartTimingCheckBox.Checked
        ' The category comes from the TableID of the selected TableData item added in
        ' LoadEventCategories.
        If EventCategoryComboBox.SelectedItem IsNot Nothing Then
            EF.evCat = CType(EventCategoryComboBox.SelectedItem, TableData).TableID
        End If
        AddEvent(EF)
        Me.Close()
    End Sub

    ''' <summary>
    ''' Only OK deletes the event by EventID and closes the form; Cancel leaves the dialog open and
    ''' unchanged.
    ''' </summary>
    Private Sub HandleDelete(ByVal sb As Object, ByVal e As System.EventArgs)
        If MsgBox(LookupText(_eventDataFile, "", ""), MsgBoxStyle.OkCancel, LookupText(_eventDataFile, "", "")) = MsgBoxResult.Ok Then
            DeleteEvent(EventID)
            Me.Close()
        End If
    End Sub

    ''' <summary>
    ''' Closes the dialog without calling AddEvent, so any edits are discarded.
    ''' </summary>
    Private Sub HandleCancel(ByVal sb As Object, ByVal e As System.EventArgs)
        Me.Close()

    End Sub

#End Region

End Class
