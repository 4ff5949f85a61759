Partial Public Class EventEditorForm
    Inherits Form

    ''' <summary>
    ''' Only indexes 0 to 6 change the layout; any other value, such as -1 with nothing selected,
    ''' leaves every group as it is.
    ''' </summary>
    Private Sub ApplyPageState(sender As Object, e As EventArgs)
        Dim currentIndex As Integer = EventTypeComboBox.SelectedIndex
        Select Case currentIndex
            Case 0
                _groupThird.Enabled = True
                _groupSchedule.Enabled = True
                _eventGroupBox.Enabled = False
                _groupFirst.Enabled = False
                IgnoredHourLabel.Visible = False
                ' Defaults are set only when EventID is 0, so an existing event keeps its saved
                ' day boxes when its type changes.
                If garraVan.Vars.EventID = 0 Then
                    ' Each child must be a CheckBox, because any other control type in the group
                    ' makes the typed loop throw InvalidCastException.
                    For Each chk As CheckBox In _groupFirst.Controls
                        chk.Checked = False
                    Next
                    For Each chk As CheckBox In _eventGroupBox.Controls
                        chk.Checked = False
                    Next
                End If
            Case 1
                _groupThird.Enabled = False
                ' Unchecking the date picker means these types carry no date; types 0, 5 and 6
                ' leave its checked state alone.
                DatePicker.Checked = False
                _groupSchedule.Enabled = True
                _eventGroupBox.Enabled = True
                _groupFirst.Enabled = False
                IgnoredHourLabel.Visible = False
                If garraVan.Vars.EventID = 0 Then
                    For Each chk As CheckBox In _eventGroupBox.Controls
                        chk.Checked = True
                    Next
                    For Each chk As CheckBox In _groupFirst.Controls
                        chk.Checked = False
                    Next
                End If
            Case 2
                _groupThird.Enabled = False
                DatePicker.Checked = False
                _groupSchedule.Enabled = True
                _eventGroupBox.Enabled = True
                _groupFirst.Enabled = True
                IgnoredHourLabel.Visible = True
                If garraVan.Vars.EventID = 0 Then
                    For Each chk As CheckBox In _eventGroupBox.Controls
                        chk.Checked = True
                    Next
                    For Each chk As CheckBox In _groupFirst.Controls
                        chk.Checked = True
                    Next
                End If
            Case 3
                _groupThird.Enabled = False
                DatePicker.Checked = False
                _groupSchedule.Enabled = False
                _eventGroupBox.Enabled = False
                _groupFirst.Enabled = False
                IgnoredHourLabel.Visible = False
                If garraVan.Vars.EventID = 0 Then
                    For Each chk As CheckBox In _eventGroupBox.Controls
                        chk.Checked = True
                    Next
                    For Each chk As CheckBox In _groupFirst.Controls
                        chk.Checked = True
                    Next
                End If
            Case 4
                _groupThird.Enabled = False
                DatePicker.Checked = False
                _groupSchedule.Enabled = False
                _eventGroupBox.Enabled = False
                _groupFirst.Enabled = False
                IgnoredHourLabel.Visible = False
                If garraVan.Vars.EventID = 0 Then
                    For Each chk As CheckBox In _eventGroupBox.Controls
                        chk.Checked = True
                    Next
                    For Each chk As CheckBox In _groupFirst.Controls
                        chk.Checked = True
                    Next
                End If
            Case 5
                _groupThird.Enabled = True
                _groupSchedule.Enabled = True
                _eventGroupBox.Enabled = False
                _groupFirst.Enabled = False
                IgnoredHourLabel.Visible = False
                If garraVan.Vars.EventID = 0 Then
                    For Each chk As CheckBox In _groupFirst.Controls
                        chk.Checked = False
                    Next
                    For Each chk As CheckBox In _eventGroupBox.Controls
                        chk.Checked = False
                    Next
                End If
            Case 6
                _groupThird.Enabled = True
                _groupSchedule.Enabled = True
                _eventGroupBox.Enabled = False
                _groupFirst.Enabled = True
                IgnoredHourLabel.Visible = True
                If garraVan.Vars.EventID = 0 Then
                    For Each chk As CheckBox In _groupFirst.Controls
                        chk.Checked = False
                    Next
                    For Each chk As CheckBox In _eventGroupBox.Controls
                        chk.Checked = False
                    Next
                End If
        End Select
        ' This is recorded even when no case matched.
        _currentState = EventTypeComboBox.SelectedIndex
    End Sub

    Private Sub CheckExpiry(sender As Object, e As EventArgs)
        ' Today has no time part, so any time today passes and only earlier dates warn.
        If Date.Compare(DatePicker.Value, Today) < 0 Then
            MsgBox("", MsgBoxStyle.Exclamation, "")
            ' Now carries the current time of day, not midnight.
            DatePicker.Value = Now
        End If
    End Sub

    Private Sub OpenDialog(sender As Object, e As EventArgs)
        ' Each call opens a new editor that this form owns.
        Dim editor As New ActionEditorForm(Me)
        ' The editor is modeless, so this form stays usable while it is open.
        editor.Show(Me)
    End Sub

    Private Sub ProcessFirstItem(sender As Object, e As EventArgs)
        ' Only the first selected row is removed, even when several are selected.
        If EventDataGrid.SelectedRows.Count > 0 Then
            EventDataGrid.Rows.RemoveAt(EventDataGrid.SelectedRows(0).Index)
        End If
    End Sub

    Private Sub CheckAllItems(sender As Object, e As EventArgs)
        For Each chk As CheckBox In _eventGroupBox.Controls
            chk.Checked = True
        Next
    End Sub

    Private Sub ToggleItems(sender As Object, e As EventArgs)
        For Each chk As CheckBox In _eventGroupBox.Controls
            chk.Checked = False
        Next
    End Sub

    Private Sub SyncCheckBoxes(sender As Object, e As EventArgs)
        ' Each box flips to the opposite state, so calling this twice restores the original
        ' checks.
        For Each chk As CheckBox In _eventGroupBox.Controls
            If chk.Checked Then
                chk.Checked = False
            Else
                chk.Checked = True
            End If
        Next
    End Sub

    Private Sub CheckFirstGroup(sender As Object, e As EventArgs)
        For Each chk As CheckBox In _groupFirst.Controls
            chk.Checked = True
        Next
    End Sub

End Class
