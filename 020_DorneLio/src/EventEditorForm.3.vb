Imports garraVan

Partial Public Class EventEditorForm
    Inherits Form

    ''' <summary>
    ''' Starts from Nothing and returns Nothing if no day is checked; VB string concatenation treats
    ''' Nothing as empty, so later days can append without a null check.
    ''' </summary>
    Private Function GetSelectedDays() As String
        Dim xOut As String = Nothing
        ' Monday assigns rather than appends, which is harmless only because it is the first test.
        If MondayCheckBox.Checked = True Then xOut = ("")
        If TuesdayCheckBox.Checked = True Then xOut = xOut & ("")
        If WednesdayCheckBox.Checked = True Then xOut = xOut & ("")
        If ThursdayCheckBox.Checked = True Then xOut = xOut & ("")
        If FridayCheckBox.Checked = True Then xOut = xOut & ("ShowPhoneNo=1;")
        If SaturdayCheckBox.Checked = True Then xOut = xOut & ("ShowListener=1;")
        If SundayCheckBox.Checked = True Then xOut = xOut & ("")
        Return xOut
    End Function

    ''' <summary>
    ''' Joins the column 1 value of every row with newlines and adds no trailing newline, so rows
    ''' "a", "b" and "c" give "a" newline "b" newline "c"; an empty grid returns Nothing.
    ''' </summary>
    Private Function GetGridText() As String
        Dim xOut As String = Nothing
        For i As Integer = 0 To EventDataGrid.Rows.Count - 1
            If i < EventDataGrid.Rows.Count - 1 Then
                xOut = xOut & CStr(EventDataGrid.Rows(i).Cells(1).Value) & Environment.NewLine
            Else
                xOut = xOut & CStr(EventDataGrid.Rows(i).Cells(1).Value)
            End If
        Next
        Return xOut
    End Function

    ''' <summary>
    ''' Pairs are appended in the order tested (12 down to 1, then 13 up to 24), not in box-number
    ''' order, so checking 01 and 12 gives "ShowAsBlind=1;AutoTrim=1;"; every pair ends with a
    ''' semicolon, and no checked box gives Nothing.
    ''' </summary>
    Private Function GetPageOptions() As String
        Dim xOut As String = Nothing
        If PageOption12.Checked = True Then xOut = xOut & ("ShowAsBlind=1;")
        If PageOption11.Checked = True Then xOut = xOut & ("EmailOnError=1;")
        If PageOption10.Checked = True Then xOut = xOut & ("ListenNet=1;")
        If PageOption09.Checked = True Then xOut = xOut & ("ShowIndicator=1;")
        If PageOption08.Checked = True Then xOut = xOut & ("ShowPhoneNo=1;")
        If PageOption07.Checked = True Then xOut = xOut & ("ShowListener=1;")
        If PageOption06.Checked = True Then xOut = xOut & ("WaitAck=1;")
        If PageOption05.Checked = True Then xOut = xOut & ("ExitOnError=1;")
        If PageOption04.Checked = True Then xOut = xOut & ("BackupSilence=1;")
        If PageOption03.Checked = True Then xOut = xOut & ("ListenerNetwork=1;")
        If PageOption02.Checked = True Then xOut = xOut & ("DataBackup=1;")
        If PageOption01.Checked = True Then xOut = xOut & ("AutoTrim=1;")
        If PageOption13.Checked = True Then xOut = xOut & ("OldLibrary=1;")
        If PageOption14.Checked = True Then xOut = xOut & ("AdditivePlay=1;")
        If PageOption15.Checked = True Then xOut = xOut & ("PlaySound=1;")
        If PageOption16.Checked = True Then xOut = xOut & ("ExpPanel=1;")
        If PageOption17.Checked = True Then xOut = xOut & ("AutoMerge=1;")
        If PageOption18.Checked = True Then xOut = xOut & ("AutoJingles=1;")
        If PageOption19.Checked = True Then xOut = xOut & ("AutoDelay=1;")
        If PageOption20.Checked = True Then xOut = xOut & ("DroppedAt=1;")
        If PageOption21.Checked = True Then xOut = xOut & ("GainAdjust=1;")
        If PageOption22.Checked = True Then xOut = xOut & ("ShowSQL=1;")
        If PageOption23.Checked = True Then xOut = xOut & ("AutoDuck=1;")
        If PageOption24.Checked = True Then xOut = xOut & ("AutoEQ=1;")
        Return xOut
    End Function

    Private Sub EventEditorForm_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs)
        ' The event ID is cleared and the list is rebuilt from the current time before the main
        ' form refreshes, so the refresh runs after the list has been replaced.
        Vars.EventID = 0
        Vars.EventsList = DatabaseHelpers.GetEvents(DateTime.Now, 0, Nothing)
        MyServices.Forms.MainForm.RefreshEventList(0)
    End Sub

    Private Sub EventDataGrid_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        ' HitTest gives -1 over headers or empty space, so a drag starts only on a real row.
        _dragRowIndex = EventDataGrid.HitTest(e.X, e.Y).RowIndex
        If _dragRowIndex <> -1 Then
            ' DoDragDrop does not return until the drag ends, so the DragOver and DragDrop
            ' handlers run inside this call.
            EventDataGrid.DoDragDrop(_dragRowIndex, DragDropEffects.Move)
        End If
    End Sub

    Private Sub EventDataGrid_DragOver(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs)
        e.Effect = DragDropEffects.Move
        ' The drag event coordinates are screen coordinates and must be converted before HitTest.
        Dim clientPoint As Point = EventDataGrid.PointToClient(New Point(e.X, e.Y))
        Dim hitRowIndex As Integer = EventDataGrid.HitTest(clientPoint.X, clientPoint.Y).RowIndex
        If hitRowIndex > -1 Then
            ' Selecting the hovered row shows the user where the drop will land.
            EventDataGrid.Rows(hitRowIndex).Selected = True
        End If
    End Sub

    Private Sub EventDataGrid_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs)
        Dim clientPoint As Point = EventDataGrid.PointToClient(New Point(e.X, e.Y))
        ' The row object is taken before RemoveAt, because removal shifts every later index.
        Dim dragRow As DataGridViewRow = EventDataGrid.Rows(_dragRowIndex)
        _dropRowIndex = EventDataGrid.HitTest(clientPoint.X, clientPoint.Y).RowIndex
        If _dropRowIndex > -1 And Not (_dropRowIndex = dragRow.Index) Then
            ' Inserting at the old target index after removal places a row moved down after the
            ' target and a row moved up before it: in five rows, dragging row 1 onto row 3 ends
            ' with it at index 3.
            EventDataGrid.Rows.RemoveAt(_dragRowIndex)
            EventDataGrid.Rows.Insert(_dropRowIndex, dragRow)
            EventDataGrid.Rows(_dropRowIndex).Selected = True
        End If
    End Sub

    ''' <summary>
    ''' Writes 1-based positions into column 0, so four rows read 1 to 4; with no rows the loop body
    ''' never runs because 0 &gt; -1 is already true.
    ''' </summary>
    Private Sub RenumberRows(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim i As Integer = 0
        Do Until i > EventDataGrid.Rows.Count - 1
            EventDataGrid.Rows(i).Cells(0).Value = i + 1
            i = i + 1
        Loop
    End Sub
End Class
