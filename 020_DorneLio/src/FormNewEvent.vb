' Edits one scheduled event in a dialog, or creates one when Vars.EventID is 0, and saves it
' through garraVan.Events. On load it fills the captions from the language file, fills the
' category list from the events_categories table, and then, for an existing event, reads its row
' from the events table into the controls. Days and hours are kept as "&"-joined numbers and the
' actions as one text separated by new lines. The Build* functions rebuild those strings when the
' add button is clicked. Closing resets Vars.EventID and reloads every open event list, and the
' action grid can be reordered by dragging rows.
Imports garraVan

Partial Public Class FormNewEvent
    ''' <summary>
    ''' Index of the action row under the mouse when a drag starts, read again by the drop handler;
    ''' -1 when the press was not on a row.
    ''' </summary>
    Dim oldRow As Integer
    Dim targetRow As Integer
    ''' <summary>
    ''' Event type to save: the selected index of cbEventType (0 to 4), copied by the type change
    ''' handler.
    ''' </summary>
    Dim EvType As Integer
    ''' <summary>
    ''' Language file name that every Lang.GetString call in this form reads its captions from.
    ''' </summary>
    Dim newFile As String = "New Event.xml"

    Public Sub New()
        ' Chiamata necessaria per la finestra di progettazione
        InitializeComponent()
        ' Aggiungere qualunque inizializzazione dopo la chiamata a InitializeComponent()
    End Sub
    ''' <summary>
    ''' Writing a value appends an action row numbered Count + 1; Timer1Tick renumbers the rows
    ''' later anyway.
    ''' </summary>
    Public WriteOnly Property SetAction As String
        Set(value As String)
            lsEvData.Rows.Add(New String() {lsEvData.Rows.Count + 1, value})
        End Set
    End Property

    ''' <summary>
    ''' Order matters: LoadLanguage must fill cbEventType before any SelectedIndex is set, and the
    ''' categories must be loaded before LoadEvent tries to match the stored catID against them.
    ''' </summary>
    Private Sub FormEventsLoad(sender As Object, e As EventArgs) Handles MyBase.Load
        TopMost = Vars.AlwaysOnTop

        LoadLanguage()
        LoadEventCategories()

        If Vars.EventID > 0 Then
            LoadEvent()
        Else
            bDeleteEvent.Visible = False
            cbEventType.SelectedIndex = 0
        End If
    End Sub
    Private Sub LoadLanguage()
        Text = Lang.GetString(newFile, "MainTitle.Text", "")
        topLabel.Text = Lang.GetString(newFile, "MainTitle.Text", "")

        grDetails.Text = Lang.GetString(newFile, "Group.Details.Text", "")
        lbEventName.Text = Lang.GetString(newFile, "Label.EventName.Text", "")
        ckEventEnabled.Text = Lang.GetString(newFile, "Check.Enabled.Text", "")

        grDays.Text = Lang.GetString(newFile, "Group.Days.Text", "")
        ckLun.Text = Lang.GetString(newFile, "Check.Mon.Text", "")
        ckMar.Text = Lang.GetString(newFile, "Check.Tue.Text", "")
        ckMie.Text = Lang.GetString(newFile, "Check.Wed.Text", "")
        ckJoi.Text = Lang.GetString(newFile, "Check.Thu.Text", "")
        ckVin.Text = Lang.GetString(newFile, "Check.Fri.Text", "")
        ckSam.Text = Lang.GetString(newFile, "Check.Sat.Text", "")
        ckDum.Text = Lang.GetString(newFile, "Check.Sun.Text", "")

        lbEventCategory.Text = Lang.GetString(newFile, "lbEventCategory", "")
        grSelDate.Text = Lang.GetString(newFile, "Group.SelectedDate.Text", "")
        lbSelectDate.Text = Lang.GetString(newFile, "Label.SelectDate.Text", "")

        grTiming.Text = Lang.GetString(newFile, "Group.Timing.Text", "")
        lbEventTime.Text = Lang.GetString(newFile, "Label.EventTime.Text", "")
        lbEvType.Text = Lang.GetString(newFile, "lbEvType.Text", "")

        grHours.Text = Lang.GetString(newFile, "grHours.Text", "")

        ' Clearing and refilling keeps five types, in the same order as the cases of
        ' CbEventTypeSelectedIndexChanged, so the stored type number is also the index in this
        ' list.
        cbEventType.Items.Clear()
        cbEventType.Items.Add(Lang.GetString(newFile, "cbEventType1", ""))
        cbEventType.Items.Add(Lang.GetString(newFile, "cbEventType2", ""))
        cbEventType.Items.Add(Lang.GetString(newFile, "cbEventType3", ""))
        cbEventType.Items.Add(Lang.GetString(newFile, "cbEventType4", ""))
        cbEventType.Items.Add(Lang.GetString(newFile, "cbEventType5", ""))
        lbHourIgnored.Text = Lang.GetString(newFile, "lbHourIgnored.Text", "")

        ' For a new event, selecting index 0 raises the type change handler, which sets EvType and
        ' which groups are enabled.
        If Vars.EventID = 0 Then
            cbEventType.SelectedIndex = 0
        End If

        grActions.Text = Lang.GetString(newFile, "Group.Actions.Text", "")
        cEvData.HeaderText = Lang.GetString(newFile, "Column.EventActions.Text", "")

        bDeleteEvent.Text = Lang.GetString(newFile, "Button.DeleteEvent.Text", "")
        bCancel.Text = Lang.GetString(newFile, "Button.Cancel.Text", "")

        ' The same button adds a new event or saves an existing one; only its caption changes
        ' here.
        If Vars.EventID = 0 Then
            bAddEvent.Text = Lang.GetString(newFile, "Button.AddEvent.Text", "")
        Else
            bAddEvent.Text = Lang.GetString(newFile, "Button.AddEvent.Text2", "")
        End If
    End Sub
    ''' <summary>
    ''' Each category row becomes a Utils.TableData holding the ID and name, so the ID can be read
    ''' back from SelectedItem when saving. With no rows the combo is disabled and left empty, and
    ''' upd.evCat is then never set.
    ''' </summary>
    Private Sub LoadEventCategories()
        cbEventCategory.Items.Clear()
        Dim data As New DataSet
        Dim db As New MysqlClass

        Dim strSQL As String = "SELECT `ID`, `name` FROM `events_categories` ORDER BY `name` ASC;"
        ' MysqlQuery fills the DataSet and returns the row count used to bound the loop.
        Dim rows As Integer = db.MysqlQuery(strSQL, data)
        If (rows > 0) Then
            For r As Integer = 0 To rows - 1
                cbEventCategory.Items.Add(New Utils.TableData(CInt(data.Tables(0).Rows(r).Item("ID").ToString), data.Tables(0).Rows(r).Item("name").ToString))
            Next
            cbEventCategory.SelectedIndex = 0
        Else
            cbEventCategory.Enabled = False
        End If

        data.Dispose()
        db = Nothing
        strSQL = Nothing
        rows = Nothing
    End Sub
    ''' <summary>
    ''' Reads the event with ID Vars.EventID into the controls; if no row comes back the form keeps
    ''' its defaults. Returns True either way.
    ''' </summary>
    Private Function LoadEvent() As Boolean
        Dim db As New MysqlClass
        Dim strSQL As String
        Dim data As New DataSet
        Dim rows As Integer

        strSQL = "SELECT `ID`, `type`, `time`, `name`, `date`, `day`, `hours`, `data`, `enabled`, `catID` FROM events WHERE ID=" & Vars.EventID & ";"
        rows = db.MysqlQuery(strSQL, data)
        If (rows > 0) Then
            ' Setting the type first runs the type change handler, which sets dtPicker.Checked to
            ' False for types 1 to 4. The date block below then sets it again, so this line must
            ' stay before that block.
            cbEventType.SelectedIndex = data.Tables(0).Rows(0).Item("type")

            ' Categories are matched by TableID against catID; if no item matches, the first
            ' category chosen by LoadEventCategories stays selected.
            If cbEventCategory.Items.Count > 0 Then
                cbEventCategory.Enabled = True
                For Each item As Utils.TableData In cbEventCategory.Items
                    If item.TableID = data.Tables(0).Rows(0).Item("catID") Then
                        cbEventCategory.SelectedItem = item
                        Exit For
                    End If
                Next
            Else
                cbEventCategory.Enabled = False
            End If

            Dim day As String
            Dim days As String()
            days = Nothing
            day = data.Tables(0).Rows(0).Item("day")
            ' Days are stored like "&1&3&0", so the split gives {"", "1", "3", "0"}; the leading
            ' empty piece checks nothing. 1 to 6 map to ckLun to ckSam and 0 to ckDum.
            days = day.Split(New Char() {"&"c})
            For i As Integer = 0 To UBound(days)
                If (days(i).Contains("1")) Then
                    ckLun.Checked = True
                End If
                If (days(i).Contains("2")) Then
                    ckMar.Checked = True
                End If
                If (days(i).Contains("3")) Then
                    ckMie.Checked = True
                End If
                If (days(i).Contains("4")) Then
                    ckJoi.Checked = True
                End If
                If (days(i).Contains("5")) Then
                    ckVin.Checked = True
                End If
                If (days(i).Contains("6")) Then
                    ckSam.Checked = True
                End If
                If (days(i).Contains("0")) Then
                    ckDum.Checked = True
                End If
            Next

            txEventName.Text = data.Tables(0).Rows(0).Item("name")
            txEventTime.Text = data.Tables(0).Rows(0).Item("time")
            ckEventEnabled.Checked = data.Tables(0).Rows(0).Item("enabled")

            dtPicker.Value = data.Tables(0).Rows(0).Item("date")
            If Not String.IsNullOrEmpty(data.Tables(0).Rows(0).Item("day").ToString) Then
                dtPicker.Checked = True
            Else
                dtPicker.Checked = False
            End If


            ' Hours use the same "&" format, but with Array.IndexOf for exact matches, so "&10"
            ' checks ck10 only and not ck1 as a substring test would.
            Dim hours As String
            Dim hour As String()
            hour = Nothing
            hours = data.Tables(0).Rows(0).Item("hours")
            hour = hours.Split(New Char() {"&"c})

            If Array.IndexOf(hour, "1") > -1 Then ck1.Checked = True
            If Array.IndexOf(hour, "2") > -1 Then ck2.Checked = True
            If Array.IndexOf(hour, "3") > -1 Then ck3.Checked = True
            If Array.IndexOf(hour, "4") > -1 Then ck4.Checked = True
            If Array.IndexOf(hour, "5") > -1 Then ck5.Checked = True
            If Array.IndexOf(hour, "6") > -1 Then ck6.Checked = True
            If Array.IndexOf(hour, "7") > -1 Then ck7.Checked = True
            If Array.IndexOf(hour, "8") > -1 Then ck8.Checked = True
            If Array.IndexOf(hour, "9") > -1 Then ck9.Checked = True
            If Array.IndexOf(hour, "10") > -1 Then ck10.Checked = True
            If Array.IndexOf(hour, "11") > -1 Then ck11.Checked = True
            If Array.IndexOf(hour, "12") > -1 Then ck12.Checked = True
            If Array.IndexOf(hour, "13") > -1 Then ck13.Checked = True
            If Array.IndexOf(hour, "14") > -1 Then ck14.Checked = True
            If Array.IndexOf(hour, "15") > -1 Then ck15.Checked = True
            If Array.IndexOf(hour, "16") > -1 Then ck16.Checked = True
            If Array.IndexOf(hour, "17") > -1 Then ck17.Checked = True
            If Array.IndexOf(hour, "18") > -1 Then ck18.Checked = True
            If Array.IndexOf(hour, "19") > -1 Then ck19.Checked = True
            If Array.IndexOf(hour, "20") > -1 Then ck20.Checked = True
            If Array.IndexOf(hour, "21") > -1 Then ck21.Checked = True
            If Array.IndexOf(hour, "22") > -1 Then ck22.Checked = True
            If Array.IndexOf(hour, "23") > -1 Then ck23.Checked = True
            ' Hour 0 is kept in ck24, and BuildEventHours writes ck24 back as "&0".
            If Array.IndexOf(hour, "0") > -1 Then ck24.Checked = True

            Dim EvData As String()
            Dim ev As String
            EvData = Nothing
            ev = data.Tables(0).Rows(0).Item("data")
            ' Splits on the first character of Environment.NewLine, then strips line feeds from
            ' each piece. With a CR LF text "a" CR LF "b" this gives the rows "a" and "b" numbered
            ' 1 and 2.
            EvData = ev.Split(New Char() {Environment.NewLine})

            For i As Integer = 0 To UBound(EvData)
                lsEvData.Rows.Add(New String() {i + 1, EvData(i).Replace(vbLf, "")})
            Next

            EvData = Nothing
            ev = Nothing
        End If
        db = Nothing
        strSQL = Nothing
        data.Dispose()
        rows = Nothing
        Return True
    End Function

    Private Sub TxEventNameTextChanged(sender As Object, e As EventArgs) Handles txEventName.TextChanged
        If txEventName.Text.Length > 0 Then
            errorProvider1.SetError(txEventName, "")
        End If
    End Sub
    ''' <summary>
    ''' Checks run in order and stop at the first failure: a name is required, the time may not
    ''' contain a space, and at least one action row must exist. BuildEventActions returns Nothing
    ''' for an empty grid.
    ''' </summary>
    Private Sub BAddEventClick(sender As Object, e As EventArgs) Handles bAddEvent.Click
        If String.IsNullOrEmpty(txEventName.Text) Then
            errorProvider1.SetError(txEventName, Lang.GetString(newFile, "Error.EventName.Text", ""))
            Exit Sub
        End If
        If txEventTime.Text.Contains(" ") Then
            errorProvider1.SetError(txEventTime, Lang.GetString(newFile, "Error.EventTime.Text", ""))
            Exit Sub
        End If

        Dim EvActions As String = BuildEventActions()
        If String.IsNullOrEmpty(EvActions) Then
            MsgBox(Lang.GetString(newFile, "MsgBox.NoAction.Text", ""), MsgBoxStyle.Exclamation Or MsgBoxStyle.OkOnly, Lang.GetString(newFile, "MsgBox.NoAction.Title", ""))
            Exit Sub
        End If

        Dim EvDays As String = BuildEventDays()
        Dim EvHours As String = BuildEventHours()

        ' evID is 0 for a new event and the loaded ID otherwise; evDate is the picker's display
        ' text, not its DateTime value.
        Dim upd As New garraVan.Events.eventDB
        upd.evID = Vars.EventID
        upd.evName = txEventName.Text
        upd.evType = EvType
        upd.evTime = txEventTime.Text
        upd.evName = txEventName.Text
        upd.evDate = dtPicker.Text
        upd.evDay = EvDays
        upd.evHours = EvHours
        upd.evActions = EvActions
        upd.evEnabled = ckEventEnabled.Checked
        If cbEventCategory.SelectedItem IsNot Nothing Then
            upd.evCat = CType(cbEventCategory.SelectedItem, Utils.TableData).TableID
        End If
        garraVan.Events.AddEvent(upd)

        ' The message is chosen before closing, because FormClosing resets Vars.EventID to 0.
        If Vars.EventID = 0 Then
            MsgBox(Lang.GetString(newFile, "MsgBox.EventAdded.Text", ""), MsgBoxStyle.Information Or MsgBoxStyle.OkOnly, Lang.GetString(newFile, "MsgBox.EventAdded.Title", ""))
        Else
            MsgBox(Lang.GetString(newFile, "MsgBox.EventSaved.Text", ""), MsgBoxStyle.Information Or MsgBoxStyle.OkOnly, Lang.GetString(newFile, "MsgBox.EventSaved.Title", ""))
        End If
        upd = Nothing
        Close()
    End Sub
    Private Sub BDeleteEventClick(sender As Object, e As EventArgs) Handles bDeleteEvent.Click
        ' Deletes by Vars.EventID only after OK; the button is hidden for new events, so the ID is
        ' nonzero here.
        If MsgBox(Lang.GetString(newFile, "Confirmation.DeleteEvent.Text", ""), MsgBoxStyle.OkCancel, Lang.GetString(newFile, "Confirmation.DeleteEvent.Title", "")) = MsgBoxResult.Ok Then
            garraVan.Events.DeleteEvent(Vars.EventID)
            Close()
        End If
    End Sub
    Private Sub BCancelClick(sender As Object, e As EventArgs) Handles bCancel.Click
        Close()
    End Sub

    ''' <summary>
    ''' Builds the stored day string in the order Mon to Sun, e.g. Mon, Wed and Sun give
    ''' "&amp;1&amp;3&amp;0". With nothing checked it returns Nothing.
    ''' </summary>
    Private Function BuildEventDays() As String
        Dim EvDays As String = Nothing
        If ckLun.Checked = True Then
            EvDays = "&1"
        End If
        If ckMar.Checked = True Then
            EvDays = EvDays & "&2"
        End If
        If ckMie.Checked = True Then
            EvDays = EvDays & "&3"
        End If
        If ckJoi.Checked = True Then
            EvDays = EvDays & "&4"
        End If
        If ckVin.Checked = True Then
            EvDays = EvDays & "&5"
        End If
        If ckSam.Checked = True Then
            EvDays = EvDays & "&6"
        End If
        If ckDum.Checked = True Then
            EvDays = EvDays & "&0"
        End If
        Return EvDays
    End Function
    ''' <summary>
    ''' Joins cell 1 of every row, in grid order, with Environment.NewLine, with no separator after
    ''' the last, so rows "a" and "b" give "a" CR LF "b". An empty grid returns Nothing.
    ''' </summary>
    Private Function BuildEventActions() As String
        Dim i As Integer
        Dim EvActions As String = Nothing
        For i = 0 To lsEvData.Rows.Count - 1
            If i < lsEvData.Rows.Count - 1 Then
                EvActions = EvActions & lsEvData.Rows(i).Cells(1).Value.ToString & Environment.NewLine
            Else
                EvActions = EvActions & lsEvData.Rows(i).Cells(1).Value.ToString
            End If
        Next
        Return EvActions
    End Function
    ''' <summary>
    ''' Builds "&amp;"-joined hours from ck1 to ck23, then ck24 as 0; e.g. ck2, ck10 and ck24 give
    ''' "&amp;2&amp;10&amp;0". It returns Nothing when none are checked.
    ''' </summary>
    Private Function BuildEventHours() As String
        Dim EvHours As String = Nothing
        If (ck1.Checked = True) Then
            EvHours = EvHours & "&1"
        End If
        If (ck2.Checked = True) Then
            EvHours = EvHours & "&2"
        End If
        If (ck3.Checked = True) Then
            EvHours = EvHours & "&3"
        End If
        If (ck4.Checked = True) Then
            EvHours = EvHours & "&4"
        End If
        If (ck5.Checked = True) Then
            EvHours = EvHours & "&5"
        End If
        If (ck6.Checked = True) Then
            EvHours = EvHours & "&6"
        End If
        If (ck7.Checked = True) Then
            EvHours = EvHours & "&7"
        End If
        If (ck8.Checked = True) Then
            EvHours = EvHours & "&8"
        End If
        If (ck9.Checked = True) Then
            EvHours = EvHours & "&9"
        End If
        If (ck10.Checked = True) Then
            EvHours = EvHours & "&10"
        End If
        If (ck11.Checked = True) Then
            EvHours = EvHours & "&11"
        End If
        If (ck12.Checked = True) Then
            EvHours = EvHours & "&12"
        End If
        If (ck13.Checked = True) Then
            EvHours = EvHours & "&13"
        End If
        If (ck14.Checked = True) Then
            EvHours = EvHours & "&14"
        End If
        If (ck15.Checked = True) Then
            EvHours = EvHours & "&15"
        End If
        If (ck16.Checked = True) Then
            EvHours = EvHours & "&16"
        End If
        If (ck17.Checked = True) Then
            EvHours = EvHours & "&17"
        End If
        If (ck18.Checked = True) Then
            EvHours = EvHours & "&18"
        End If
        If (ck19.Checked = True) Then
            EvHours = EvHours & "&19"
        End If
        If (ck20.Checked = True) Then
            EvHours = EvHours & "&20"
        End If
        If (ck21.Checked = True) Then
            EvHours = EvHours & "&21"
        End If
        If (ck22.Checked = True) Then
            EvHours = EvHours & "&22"
        End If
        If (ck23.Checked = True) Then
            EvHours = EvHours & "&23"
        End If
        If (ck24.Checked = True) Then
            EvHours = EvHours & "&0"
        End If
        Return EvHours
    End Function

    ''' <summary>
    ''' Resetting EventID makes the next opening of this form start as a new event; every open
    ''' FormEventsList is then told to reload its list.
    ''' </summary>
    Private Sub FormEventsFormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing
        Vars.EventID = 0
        LoadEvents()
        For Each list As FormEventsList In Application.OpenForms.OfType(Of FormEventsList)().ToList() : list.LoadEventsList() : Next
    End Sub

    ''' <summary>
    ''' Starts a move drag from the row under the mouse. The drop handler reads oldRow, not the drag
    ''' data.
    ''' </summary>
    Private Sub LsEvDataMouseDown(sender As Object, e As MouseEventArgs) Handles lsEvData.MouseDown
        oldRow = lsEvData.HitTest(e.X, e.Y).RowIndex
        If (oldRow <> -1) Then
            lsEvData.DoDragDrop(oldRow, DragDropEffects.Move)
        End If
    End Sub
    Private Sub LsEvDataDragOver(sender As Object, e As DragEventArgs) Handles lsEvData.DragOver
        e.Effect = DragDropEffects.Move
        ' DragEventArgs coordinates are in screen space, so they are converted to grid client
        ' coordinates before HitTest.
        Dim clientPoint As System.Drawing.Point = lsEvData.PointToClient(New System.Drawing.Point(e.X, e.Y))
        Dim hitRow As Integer = lsEvData.HitTest(clientPoint.X, clientPoint.Y).RowIndex
        If hitRow > -1 Then
            lsEvData.Rows(hitRow).Selected = True
        End If
    End Sub
    Private Sub LsEvDataDragDrop(sender As Object, e As DragEventArgs) Handles lsEvData.DragDrop
        ' Get target row 
        Dim clientPoint As System.Drawing.Point = lsEvData.PointToClient(New System.Drawing.Point(e.X, e.Y))
        ' Get the row being dragged 
        Dim draggedRow As DataGridViewRow = lsEvData.Rows(oldRow)

        ' Dropping outside any row gives -1, which leaves the order unchanged.
        targetRow = lsEvData.HitTest(clientPoint.X, clientPoint.Y).RowIndex

        ' The dragged row object is removed and then inserted again at the target index, which
        ' moves it rather than copying its cells.
        If (targetRow > -1) And (targetRow <> draggedRow.Index) Then
            lsEvData.Rows.RemoveAt(oldRow)
            lsEvData.Rows.Insert(targetRow, draggedRow)
        End If
        If targetRow > -1 Then
            lsEvData.Rows(targetRow).Selected = True
        End If
    End Sub

    ''' <summary>
    ''' Rewrites column 0 as 1, 2, 3… on each tick, so the numbers follow the order after drags,
    ''' removals and appends.
    ''' </summary>
    Private Sub Timer1Tick(sender As Object, e As EventArgs) Handles timer1.Tick
        For i = 0 To lsEvData.Rows.Count - 1
            lsEvData.Rows(i).Cells(0).Value = i + 1
        Next
    End Sub

    ''' <summary>
    ''' Each type enables only the groups it uses: 0 date and time, 1 days and time, 2 days, hours
    ''' and time, 3 and 4 none. Checkbox presets are applied only for new events, so a loaded event
    ''' keeps its stored days and hours.
    ''' </summary>
    Private Sub CbEventTypeSelectedIndexChanged(sender As Object, e As EventArgs) Handles cbEventType.SelectedIndexChanged
        Select Case cbEventType.SelectedIndex
            Case 0 : 'Una volta nella data selezionata
                grSelDate.Enabled = True
                grTiming.Enabled = True
                grDays.Enabled = False
                grHours.Enabled = False
                lbHourIgnored.Visible = False

                If Vars.EventID = 0 Then
                    ' Assumes every control in grHours and grDays is a CheckBox; any other control
                    ' type would make this For Each cast fail.
                    For Each chk As CheckBox In grHours.Controls
                        chk.Checked = False
                    Next
                    For Each chk As CheckBox In grDays.Controls
                        chk.Checked = False
                    Next
                End If

            Case 1
                grSelDate.Enabled = False
                dtPicker.Checked = False
                grTiming.Enabled = True
                grDays.Enabled = True
                grHours.Enabled = False
                lbHourIgnored.Visible = False

                If Vars.EventID = 0 Then
                    For Each chk As CheckBox In grDays.Controls
                        chk.Checked = True
                    Next
                    For Each chk As CheckBox In grHours.Controls
                        chk.Checked = False
                    Next
                End If

            Case 2
                grSelDate.Enabled = False
                dtPicker.Checked = False
                grTiming.Enabled = True
                grDays.Enabled = True
                grHours.Enabled = True
                lbHourIgnored.Visible = True

                If Vars.EventID = 0 Then
                    For Each chk As CheckBox In grDays.Controls
                        chk.Checked = True
                    Next
                    For Each chk As CheckBox In grHours.Controls
                        chk.Checked = True
                    Next
                End If

            Case 3 : 'Manuale
                grSelDate.Enabled = False
                dtPicker.Checked = False
                grTiming.Enabled = False
                grDays.Enabled = False
                grHours.Enabled = False
                lbHourIgnored.Visible = False

                If Vars.EventID = 0 Then
                    For Each chk As CheckBox In grDays.Controls
                        chk.Checked = True
                    Next
                    For Each chk As CheckBox In grHours.Controls
                        chk.Checked = True
                    Next
                End If

            Case 4 : 'All'avvio
                grSelDate.Enabled = False
                dtPicker.Checked = False
                grTiming.Enabled = False
                grDays.Enabled = False
                grHours.Enabled = False
                lbHourIgnored.Visible = False

                If Vars.EventID = 0 Then
                    For Each chk As CheckBox In grDays.Controls
                        chk.Checked = True
                    Next
                    For Each chk As CheckBox In grHours.Controls
                        chk.Checked = True
                    Next
                End If
        End Select
        ' EvType follows the combo on every change, including the ones made by LoadEvent and
        ' LoadLanguage.
        EvType = cbEventType.SelectedIndex
    End Sub

    Private Sub DTPickerCloseUp(sender As Object, e As EventArgs) Handles dtPicker.CloseUp
        ' Today is midnight of the current date, so any time today is accepted; an earlier date is
        ' replaced by Now.
        If (dtPicker.Value < Today) Then
            MsgBox("You cannot select a date from the past!", MsgBoxStyle.Exclamation Or MsgBoxStyle.OkOnly, "Oops")
            dtPicker.Value = Now()
        End If
    End Sub

    ''' <summary>
    ''' The action form gets this form as its constructor argument and is shown as an owned window;
    ''' SetAction is the member here that appends a row.
    ''' </summary>
    Private Sub ButAddActionClick(sender As Object, e As EventArgs) Handles butAddAction.Click
        Dim frmAction As New FormEventActions(Me)
        frmAction.Show(Me)
    End Sub
    ''' <summary>
    ''' Only the first selected row is removed; the numbers are fixed by the next timer tick.
    ''' </summary>
    Private Sub ButRemoveActionClick(sender As Object, e As EventArgs) Handles butRemoveAction.Click
        If lsEvData.SelectedRows.Count > 0 Then
            lsEvData.Rows.RemoveAt(lsEvData.SelectedRows(0).Index)
        End If
    End Sub

    Private Sub CheckAllDaysClick(sender As Object, e As EventArgs) Handles CheckAllDays.Click
        For Each chk As CheckBox In grDays.Controls
            chk.Checked = True
        Next
    End Sub
    Private Sub UncheckAllDaysClick(sender As Object, e As EventArgs) Handles UncheckAllDays.Click
        For Each chk As CheckBox In grDays.Controls
            chk.Checked = False
        Next
    End Sub
    ''' <summary>
    ''' Flips every checkbox in grDays.
    ''' </summary>
    Private Sub InverseHoursClick(sender As Object, e As EventArgs) Handles InverseHours.Click
        For Each chk As CheckBox In grDays.Controls
            If chk.Checked Then
                chk.Checked = False
            Else
                chk.Checked = True
            End If
        Next
    End Sub

    Private Sub CheckAllHoursClick(sender As Object, e As EventArgs) Handles CheckAllHours.Click
        For Each chk As CheckBox In grHours.Controls
            chk.Checked = True
        Next
    End Sub
    Private Sub UncheckAllHoursClick(sender As Object, e As EventArgs) Handles UncheckAllHours.Click
        For Each chk As CheckBox In grHours.Controls
            chk.Checked = False
        Next
    End Sub
    ''' <summary>
    ''' Flips every checkbox in grHours.
    ''' </summary>
    Private Sub InverseDaysClick(sender As Object, e As EventArgs) Handles InverseDays.Click
        For Each chk As CheckBox In grHours.Controls
            If chk.Checked Then
                chk.Checked = False
            Else
                chk.Checked = True
            End If
        Next
    End Sub

End Class
