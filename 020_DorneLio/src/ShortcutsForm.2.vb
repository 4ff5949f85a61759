' Lets the user rebind the entries of Vars.ShortcutsList through a grid. Double-clicking a row
' starts an edit mode, marked by butModify being enabled. In that mode KeyPreview routes key
' presses to Form1_KeyDown, which records them in currentKey. Modify then replaces the list entry
' with a new ShortCutItem and redraws the grid. Save persists the list through
' Shortcuts.ShortcutsSave.
Imports garraVan

Public Class ShortcutsForm

    ''' <summary>
    ''' List index of the row being edited; it depends on FillList adding rows in list order.
    ''' </summary>
    Private selectedIndex As Int32

    ''' <summary>
    ''' Seeded from the entry's existing kCode, so pressing Modify without a new key keeps the old
    ''' one.
    ''' </summary>
    Private currentKey As Keys

    Public Sub New()

        InitializeComponent()

        Me.TopMost = Vars.AlwaysOnTop

    End Sub

    Private Sub frmShortcuts_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        dgShortcuts.DoubleBuffered(True)

        FillList()

    End Sub

    Private Sub FillList()

        dgShortcuts.Rows.Clear()

        For Each it As Shortcuts.ShortCutItem In Vars.ShortcutsList

            dgShortcuts.Rows.Add({it.Name, it.Target, it.wControl.ToString, it.wShift.ToString, it.kCode.ToString, it.kName})

        Next

    End Sub

    Sub btnSave_Click(sender As Object, e As EventArgs) Handles butSave.Click

        Shortcuts.ShortcutsSave()

        Me.Close()

    End Sub

    Private Sub butModify_Click(sender As Object, e As EventArgs) Handles butModify.Click

        ckCtrl.Enabled = False

        ckShift.Enabled = False

        ckDisable.Enabled = False

        butModify.Enabled = False

        txNewValue.BackColor = Color.GreenYellow

        txNewValue.Text = ""

        Dim item As Shortcuts.ShortCutItem = Nothing

        If ckDisable.Checked Then

            ' Disabling keeps the name and target but stores no modifiers and key code 0.
            item = New Shortcuts.ShortCutItem(Vars.ShortcutsList(selectedIndex).Name, Vars.ShortcutsList(selectedIndex).Target, False, False, 0)

            ckDisable.Checked = False

        Else

            item = New Shortcuts.ShortCutItem(Vars.ShortcutsList(selectedIndex).Name, Vars.ShortcutsList(selectedIndex).Target, ckCtrl.Checked, ckShift.Checked, CInt(currentKey))

        End If

        Vars.ShortcutsList(selectedIndex) = item

        FillList()

        ckCtrl.Checked = False

        ckShift.Checked = False

        ' Ends key capture; together with butModify being disabled, this leaves edit mode.
        Me.KeyPreview = False

    End Sub

    Private Sub frmShortcuts_KeyDown(sender As Object, e As KeyEventArgs) Handles dgShortcuts.KeyDown

        ' While editing, this stops the grid from acting on key presses, such as moving the
        ' selection.
        If butModify.Enabled Then e.SuppressKeyPress = True

    End Sub

    Private Sub DataGridView1_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgShortcuts.CellDoubleClick

        If dgShortcuts.SelectedRows.Count > 0 Then

            ' Ignores double-clicks while an edit is pending, so selectedIndex cannot change
            ' mid-edit.
            If Not butModify.Enabled Then

                selectedIndex = dgShortcuts.SelectedRows(0).Index

                ckCtrl.Enabled = True

                ckShift.Enabled = True

                ckDisable.Enabled = True

                ckCtrl.Checked = Vars.ShortcutsList(selectedIndex).wControl

                ckShift.Checked = Vars.ShortcutsList(selectedIndex).wShift

                currentKey = CType(Vars.ShortcutsList(selectedIndex).kCode, Keys)

                dgShortcuts.ReadOnly = False

                txNewValue.Text = ""

                txNewValue.BackColor = Color.Red

                butModify.Enabled = True

                Me.KeyPreview = True

            End If

        End If

    End Sub


    Private Sub Form1_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown

        If butModify.Enabled Then

            currentKey = e.KeyCode

            txNewValue.Text = "New shortcut: " & currentKey.ToString

        End If

    End Sub

    ''' <summary>
    ''' Closes without calling ShortcutsSave.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Me.Close()
    End Sub

End Class
