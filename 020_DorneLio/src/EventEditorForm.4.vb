Partial Public Class EventEditorForm
    Inherits Form

    Private Sub EventTypeComboBox_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs)

        ' Each case sets the enabled state of all four groups and the visibility of
        ' HourIgnoredLabel. Check states are then preset only when garraVan.Vars.EventID is 0;
        ' with any other EventID the current checks are kept.
        Select Case EventTypeComboBox.SelectedIndex
            Case 0
                ToggleGroup.Enabled = True
                _hoursGroupBox.Enabled = True
                TertiaryGroup.Enabled = False
                PrimaryGroup.Enabled = False
                HourIgnoredLabel.Visible = False
                ' Type 0 clears every box in both option groups.
                If garraVan.Vars.EventID = 0 Then
                    For Each box As CheckBox In PrimaryGroup.Controls
                        box.Checked = False
                    Next
                    For Each box As CheckBox In TertiaryGroup.Controls
                        box.Checked = False
                    Next
                End If
            Case 1
                ToggleGroup.Enabled = False
                ' Cases 1 to 4 uncheck DatePicker, while cases 0, 5 and 6 leave it as it is.
                DatePicker.Checked = False
                _hoursGroupBox.Enabled = True
                TertiaryGroup.Enabled = True
                PrimaryGroup.Enabled = False
                HourIgnoredLabel.Visible = False
                ' Type 1 checks all tertiary options and clears the primary ones.
                If garraVan.Vars.EventID = 0 Then
                    For Each box As CheckBox In TertiaryGroup.Controls
                        box.Checked = True
                    Next
                    For Each box As CheckBox In PrimaryGroup.Controls
                        box.Checked = False
                    Next
                End If
            Case 2
                ToggleGroup.Enabled = False
                DatePicker.Checked = False
                _hoursGroupBox.Enabled = True
                TertiaryGroup.Enabled = True
                PrimaryGroup.Enabled = True
                HourIgnoredLabel.Visible = True
                ' Types 2, 3 and 4 check every box in both groups, even though types 3 and 4
                ' disable those groups.
                If garraVan.Vars.EventID = 0 Then
                    For Each box As CheckBox In TertiaryGroup.Controls
                        box.Checked = True
                    Next
                    For Each box As CheckBox In PrimaryGroup.Controls
                        box.Checked = True
                    Next
                End If
            Case 3
                ToggleGroup.Enabled = False
                DatePicker.Checked = False
                ' Types 3 and 4 are handled identically and disable all four groups.
                _hoursGroupBox.Enabled = False
                TertiaryGroup.Enabled = False
                PrimaryGroup.Enabled = False
                HourIgnoredLabel.Visible = False
                If garraVan.Vars.EventID = 0 Then
                    For Each box As CheckBox In TertiaryGroup.Controls
                        box.Checked = True
                    Next
                    For Each box As CheckBox In PrimaryGroup.Controls
                        box.Checked = True
                    Next
                End If
            Case 4
                ToggleGroup.Enabled = False
                DatePicker.Checked = False
                _hoursGroupBox.Enabled = False
                TertiaryGroup.Enabled = False
                PrimaryGroup.Enabled = False
                HourIgnoredLabel.Visible = False
                If garraVan.Vars.EventID = 0 Then
                    For Each box As CheckBox In TertiaryGroup.Controls
                        box.Checked = True
                    Next
                    For Each box As CheckBox In PrimaryGroup.Controls
                        box.Checked = True
                    Next
                End If
            Case 5
                ToggleGroup.Enabled = True
                _hoursGroupBox.Enabled = True
                TertiaryGroup.Enabled = False
                PrimaryGroup.Enabled = False
                HourIgnoredLabel.Visible = False
                If garraVan.Vars.EventID = 0 Then
                    For Each box As CheckBox In PrimaryGroup.Controls
                        box.Checked = False
                    Next
                    For Each box As CheckBox In TertiaryGroup.Controls
                        box.Checked = False
                    Next
                End If
            ' Type 6 matches type 5, except that PrimaryGroup is enabled and HourIgnoredLabel is
            ' shown.
            Case 6
                ToggleGroup.Enabled = True
                _hoursGroupBox.Enabled = True
                TertiaryGroup.Enabled = False
                PrimaryGroup.Enabled = True
                HourIgnoredLabel.Visible = True
                If garraVan.Vars.EventID = 0 Then
                    For Each box As CheckBox In PrimaryGroup.Controls
                        box.Checked = False
                    Next
                    For Each box As CheckBox In TertiaryGroup.Controls
                        box.Checked = False
                    Next
                End If
        End Select

        ' This runs after the Select, so an index with no matching case, such as -1 when nothing
        ' is selected, is still recorded.
        _eventType = EventTypeComboBox.SelectedIndex

    End Sub

    Private Sub DatePicker_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs)

        ' Date.Today is midnight of the current day, so an earlier time today passes and only a
        ' previous day, such as yesterday at 23:00, is refused. Resetting the value to Date.Now
        ' raises ValueChanged again, but the new value is not before Date.Today, so the check does
        ' not repeat.
        If DatePicker.Value < Date.Today Then
            MsgBox("", MsgBoxStyle.Exclamation, "")
            DatePicker.Value = Date.Now
        End If

    End Sub

    Private Sub OpenActionEditor_Click(ByVal sender As Object, ByVal e As System.EventArgs)

        ' A new editor is created on every click and shown modeless with this form as its owner,
        ' so several can be open at once.
        Dim actionEditor As New ActionEditorForm(Me)
        actionEditor.Show(Me)

    End Sub

    Private Sub RemoveSelectedRow_Click(ByVal sender As Object, ByVal e As System.EventArgs)

        ' Only the first entry in SelectedRows is removed, so with several rows selected just one
        ' goes per click. The count check stops an empty selection from raising an index error.
        If EventDataGrid.SelectedRows.Count > 0 Then
            EventDataGrid.Rows.RemoveAt(EventDataGrid.SelectedRows(0).Index)
        End If

    End Sub

    ''' <summary>
    ''' Select all, select none and invert act only on TertiaryGroup, whether or not it is enabled.
    ''' </summary>
    Private Sub SelectAll_Click(ByVal sender As Object, ByVal e As System.EventArgs)

        For Each box As CheckBox In TertiaryGroup.Controls
            box.Checked = True
        Next

    End Sub

    Private Sub SelectNone_Click(ByVal sender As Object, ByVal e As System.EventArgs)

        For Each box As CheckBox In TertiaryGroup.Controls
            box.Checked = False
        Next

    End Sub

    Private Sub InvertSelection_Click(ByVal sender As Object, ByVal e As System.EventArgs)

        Dim box As CheckBox

        For Each box In TertiaryGroup.Controls
            ' Each box is set to the opposite of its current state.
            If box.Checked Then box.Checked = False Else box.Checked = True
        Next

    End Sub

End Class
