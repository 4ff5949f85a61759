Imports System.Windows.Forms
Imports garraVan

Public Class FormShortcuts

    ''' <summary>
    ''' Index into Vars.ShortcutsList of the entry being edited; it matches the grid row because
    ''' PopulateView adds rows in list order.
    ''' </summary>
    Private CurrentRow As Integer
    ''' <summary>
    ''' Captured key for the edit, seeded from the entry's current code so that pressing Modify
    ''' without a new key keeps the old key.
    ''' </summary>
    Private newKey As Keys

    Private Sub FormShortcuts_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        dgShortcuts.DoubleBuffered(True)
        PopulateView()
    End Sub

    Private Sub PopulateView()
        ' Rebuilds the grid from the list, so list changes show and row indices stay aligned.
        dgShortcuts.Rows.Clear()
        For Each itm As Shortcuts.ShortCutItem In Vars.ShortcutsList
            dgShortcuts.Rows.Add(itm.Name, itm.Target, itm.wControl.ToString, itm.wShift.ToString, itm.kCode.ToString, itm.kName)
        Next
    End Sub

    Private Sub butModify_Click(sender As System.Object, e As System.EventArgs) Handles butModify.Click
        ckCtrl.Enabled = False
        ckShift.Enabled = False
        ckDisable.Enabled = False
        butModify.Enabled = False
        txNewValue.BackColor = Color.GreenYellow
        txNewValue.Text = "Modified!"
        Dim itm As Shortcuts.ShortCutItem = Nothing
        If ckDisable.Checked Then
            ' Disabling stores no Ctrl, no Shift and key code 0, keeping only the name and target.
            itm = New Shortcuts.ShortCutItem(Vars.ShortcutsList(CurrentRow).Name, Vars.ShortcutsList(CurrentRow).Target, False, False, 0)
            ckDisable.Checked = False
        Else
            itm = New Shortcuts.ShortCutItem(Vars.ShortcutsList(CurrentRow).Name, Vars.ShortcutsList(CurrentRow).Target, ckCtrl.Checked, ckShift.Checked, CInt(newKey))
        End If
        ' This changes only the in-memory list; nothing is written until Save.
        Vars.ShortcutsList(CurrentRow) = itm
        PopulateView()
        ckCtrl.Checked = False
        ckShift.Checked = False
        ' Turning off KeyPreview ends key capture for this edit.
        KeyPreview = False
    End Sub

    Private Sub butSave_Click(sender As System.Object, e As System.EventArgs) Handles butSave.Click
        Shortcuts.ShortcutsSave()
        Close()
    End Sub

    Private Sub dgShortcuts_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles dgShortcuts.KeyDown
        ' While an edit is open (Modify enabled), the grid ignores key presses, so capture does
        ' not also move the selection.
        If butModify.Enabled Then e.SuppressKeyPress = True
    End Sub

    Private Sub dgShortcuts_CellDoubleClick(sender As System.Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgShortcuts.CellDoubleClick
        ' The enabled state of Modify serves as the editing flag, so double-clicks during an edit
        ' are ignored.
        If dgShortcuts.SelectedRows.Count > 0 AndAlso butModify.Enabled = False Then
            CurrentRow = dgShortcuts.SelectedRows(0).Index
            ckCtrl.Enabled = True
            ckShift.Enabled = True
            ckDisable.Enabled = True
            ckCtrl.Checked = Vars.ShortcutsList(CurrentRow).wControl
            ckShift.Checked = Vars.ShortcutsList(CurrentRow).wShift
            newKey = CType(Vars.ShortcutsList(CurrentRow).kCode, Keys)
            dgShortcuts.ReadOnly = False
            txNewValue.Text = "Press The New Key!"
            txNewValue.BackColor = Color.Red
            butModify.Enabled = True
            KeyPreview = True
        End If
    End Sub

    Private Sub FormShortcuts_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        If butModify.Enabled Then
            ' The last key wins. KeyCode excludes modifiers, so pressing Ctrl then F5 first stores
            ' ControlKey, then F5.
            newKey = e.KeyCode
            txNewValue.Text = "New KEY: " & newKey.ToString
        End If
    End Sub

End Class
