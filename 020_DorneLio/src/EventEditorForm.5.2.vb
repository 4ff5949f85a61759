' Event handlers for the _groupFirst checkbox group: one clears every box and another inverts each
' box's state, so every child control of _groupFirst must be a CheckBox.
Partial Public Class EventEditorForm
    Inherits Form

    Private Sub UncheckAllOptions(sender As Object, e As EventArgs)
        For Each obj As CheckBox In _groupFirst.Controls
            obj.Checked = False
        Next
    End Sub

    Private Sub SyncOptionCheckboxes(sender As Object, e As EventArgs)
        Dim chk As CheckBox
        ' Each box flips independently, so checked boxes become unchecked and unchecked boxes
        ' become checked.
        For Each chk In _groupFirst.Controls
            If chk.Checked Then
                chk.Checked = False
            Else
                chk.Checked = True
            End If
        Next
    End Sub

    ''' <summary>
    ''' Takes no action when raised.
    ''' </summary>
    Private Sub HandleBlankEvent(sender As Object, e As EventArgs)
    End Sub
End Class
