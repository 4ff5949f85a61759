' Builds the parameter strings used by the event editor, renumbers grid rows on load, and lets the
' user reorder grid rows by dragging. The drag handlers share the dragged row index, which is set
' when the mouse button goes down and then read when the row is dropped. Closing the form clears
' the current event ID, reloads the event list for the current date and refreshes the scheduler.
Imports System.ComponentModel
Imports System.Data.SqlClient
Imports garraVan

Partial Public Class EventEditorForm
    Inherits Form

    Private Function BuildSelectedOptions() As String

        Dim Parameters As String = Nothing
        ' Monday assigns while the other days append, so the string depends only on the boxes
        ' checked in this call.
        If MondayCheckBox.Checked Then Parameters = ""
        If TuesdayCheckBox.Checked Then Parameters &= ""
        If WednesdayCheckBox.Checked Then Parameters &= ""
        If ThursdayCheckBox.Checked Then Parameters &= "<rating>"
        If FridayCheckBox.Checked Then Parameters &= ""
        If SaturdayCheckBox.Checked Then Parameters &= ""
        If SundayCheckBox.Checked Then Parameters &= ""

        Return Parameters

    End Function

    Private Function BuildRowText() As String

        Dim Parameters As String = Nothing

        ' Joins the column 1 values with newlines but adds none after the last row, so rows "A"
        ' and "B" give "A", a newline, then "B"; an empty grid returns Nothing.
        For I = 0 To EventDataGrid.Rows.Count - 1

            If I < EventDataGrid.Rows.Count - 1 Then
                Parameters = Parameters & CStr(EventDataGrid.Rows(I).Cells(1).Value) & vbNewLine
            Else
                Parameters &= CStr(EventDataGrid.Rows(I).Cells(1).Value)
            End If

        Next

        Return Parameters

    End Function

    Private Function BuildCheckedOptions() As String

        Dim Parameters As String = Nothing
        ' Tags are appended in this fixed order (flag 12 down to 3, then 2, 1, 13 up to 24), not
        ' in flag-number order; if nothing is checked the result is Nothing.
        If _checkFlag12.Checked Then Parameters &= "<mood>"
        If _checkFlag11.Checked Then Parameters &= "<tempo>"
        If _checkFlag10.Checked Then Parameters &= "<energy>"
        If _checkFlag09.Checked Then Parameters &= "<rating>"
        If _checkFlag08.Checked Then Parameters &= "<weight>"

        If _checkFlag07.Checked Then Parameters &= "<song>"
        If _checkFlag06.Checked Then Parameters &= "<artist>"
        If _checkFlag05.Checked Then Parameters &= "<station>"
        If _checkFlag04.Checked Then Parameters &= "<jingle>"
        If _checkFlag03.Checked Then Parameters &= "<spot>"

        If _checkFlag02.Checked Then Parameters &= "<global>"
        If _checkFlag01.Checked Then Parameters &= "<hide>"
        If _checkFlag13.Checked Then Parameters &= "<sync-type>"
        If _checkFlag14.Checked Then Parameters &= "<category>"
        If _checkFlag15.Checked Then Parameters &= "<solution>"

        If _checkFlag16.Checked Then Parameters &= "<gender>"
        If _checkFlag17.Checked Then Parameters &= "<song-type>"
        If _checkFlag18.Checked Then Parameters &= "<group-order>"
        If _checkFlag19.Checked Then Parameters &= "<cue>"
        If _checkFlag20.Checked Then Parameters &= "<cue-time>"

        If _checkFlag21.Checked Then Parameters &= "<intro-time>"
        If _checkFlag22.Checked Then Parameters &= "<outro-time>"
        If _checkFlag23.Checked Then Parameters &= "<segue>"
        If _checkFlag24.Checked Then Parameters &= "<fade>"

        Return Parameters

    End Function

    Private Sub OnFormClosing(sender As Object, e As FormClosingEventArgs)

        ' The event list is reloaded before the scheduler refresh, so the refresh runs after the
        ' list is up to date.
        Vars.EventID = 0
        Vars.EventsList = EventQueries.GetEventsForDate(Date.Now, 0, Nothing)
        App.Core.Scheduler.Refresh(0)

    End Sub

#Region "Drag Rows"

    Private Sub OnGridMouseDown(sender As Object, e As MouseEventArgs)

        ' HitTest gives -1 when the press is not on a row, such as a header or empty space, and
        ' then no drag starts.
        _dragRowIndex = EventDataGrid.HitTest(e.X, e.Y).RowIndex

        If _dragRowIndex <> -1 Then EventDataGrid.DoDragDrop(_dragRowIndex, DragDropEffects.Move)

    End Sub

    Private Sub OnGridDragOver(sender As Object, e As DragEventArgs)

        e.Effect = DragDropEffects.Move

        ' Drag event coordinates are in screen space, so they must be converted to grid
        ' coordinates before hit testing.
        Dim p As Point = EventDataGrid.PointToClient(New Point(e.X, e.Y))

        ' Select the row we are dragging over...
        Dim OverIndex As Integer = EventDataGrid.HitTest(p.X, p.Y).RowIndex
        If OverIndex > -1 Then EventDataGrid.Rows(OverIndex).Selected = True

    End Sub

    Private Sub OnGridDragDrop(sender As Object, e As DragEventArgs)

        Dim PreviousRow As DataGridViewRow
        Dim p As Point = EventDataGrid.PointToClient(New Point(e.X, e.Y))

        ' The row being moved
        PreviousRow = EventDataGrid.Rows(_dragRowIndex)
        _dropRowIndex = EventDataGrid.HitTest(p.X, p.Y).RowIndex

        If _dropRowIndex > -1 And _dropRowIndex <> PreviousRow.Index Then

            ' Removing first shifts later rows up by one, so dragging row 2 onto row 5 moves rows
            ' 3 to 5 up to 2 to 4 and puts the moved row at index 5, below the row it was dropped
            ' on.
            EventDataGrid.Rows.RemoveAt(_dragRowIndex)
            ' Insert where dropped
            EventDataGrid.Rows.Insert(_dropRowIndex, PreviousRow)

        End If

        ' Select the row that was moved
        If _dropRowIndex > -1 Then EventDataGrid.Rows(_dropRowIndex).Selected = True

    End Sub

    Private Sub OnFormLoad(sender As Object, e As EventArgs)

        For I = 0 To EventDataGrid.Rows.Count - 1

            ' Column 0 shows a 1-based position, so the row at index 0 displays 1.
            EventDataGrid.Rows(I).Cells(0).Value = I + 1

        Next

    End Sub

#End Region

End Class
