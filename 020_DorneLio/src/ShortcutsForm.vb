Imports garraVan

Public Class ShortcutsForm
    ''' <summary>
    ''' Index of the row being edited. It is also used as an index into Vars.ShortcutsList, which
    ''' holds because Shortcuts_Fill adds rows in list order and the grid cannot be sorted, added to
    ''' or deleted from.
    ''' </summary>
    Private iCurrentIndex As Integer
    ''' <summary>
    ''' Key captured for the row being edited. It starts as the row's current kCode and is replaced
    ''' by any key pressed before Modify.
    ''' </summary>
    Private kValue As Keys

    Public Sub New()
        ' This call is required by the designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
        Me.TopMost = Vars.AlwaysOnTop
    End Sub

    Private Sub Shortcuts_Load(sender As Object, e As EventArgs) Handles Me.Load
        Me.dgShortcuts.DoubleBuffered(True)
        Shortcuts_Fill()
    End Sub

    ''' <summary>
    ''' Rebuilds every row from Vars.ShortcutsList, so row N always shows list item N.
    ''' </summary>
    Private Sub Shortcuts_Fill()
        Me.dgShortcuts.Rows.Clear()
        For Each A As Shortcuts.ShortCutItem In Vars.ShortcutsList
            Me.dgShortcuts.Rows.Add(A.Name, A.Target, A.wControl.ToString, A.wShift.ToString, A.kCode.ToString, A.kName)
        Next

    End Sub

    ''' <summary>
    ''' butModify.Enabled doubles as the "editing" flag checked by the key handlers. This writes a
    ''' new item into the in-memory list only; nothing is saved until Save.
    ''' </summary>
    Private Sub butModify_Click(sender As Object, e As EventArgs) Handles butModify.Click
        ckCtrl.Enabled = False
        ckShift.Enabled = False
        Me.ckDisable.Enabled = False
        butModify.Enabled = False

        txNewValue.BackColor = Color.GreenYellow
        txNewValue.Text = "Press Save to register new shortcut"

        Dim tmp As Shortcuts.ShortCutItem = Nothing
        ' A disabled shortcut is stored with no Ctrl, no Shift and key code 0.
        If ckDisable.Checked Then
            tmp = New Shortcuts.ShortCutItem(Vars.ShortcutsList.Item(iCurrentIndex).Name,
                             Vars.ShortcutsList.Item(iCurrentIndex).Target,
                             False,
                             False,
                             0)
        Else
            tmp = New Shortcuts.ShortCutItem(Vars.ShortcutsList.Item(iCurrentIndex).Name,
                             Vars.ShortcutsList.Item(iCurrentIndex).Target,
                             ckCtrl.Checked,
                             ckShift.Checked,
                             kValue)
        End If
        Vars.ShortcutsList(iCurrentIndex) = tmp

        Shortcuts_Fill()
        ckCtrl.Checked = False
        ckShift.Checked = False
        ckDisable.Checked = False

        ' Turning KeyPreview off stops the form's KeyDown handler from capturing further keys.
        Me.KeyPreview = False
    End Sub

    ''' <summary>
    ''' Writes the whole list through ShortcutsSave. Close skips this, but edits already applied
    ''' stay in Vars.ShortcutsList.
    ''' </summary>
    Private Sub butSave_Click(sender As Object, e As EventArgs) Handles butSave.Click
        Shortcuts.ShortcutsSave()
        Me.Close()
    End Sub

    ''' <summary>
    ''' While editing, keys are suppressed so the grid does not move the selection.
    ''' </summary>
    Private Sub Shortcuts_KeyDown(sender As Object, e As KeyEventArgs) Handles dgShortcuts.KeyDown
        If butModify.Enabled = True Then
            e.SuppressKeyPress = True
        End If
    End Sub


    Private Sub dgShortcuts_DoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgShortcuts.CellDoubleClick
        If dgShortcuts.SelectedRows.Count > 0 Then
            ' A second double-click is ignored until Modify ends the current edit.
            If Not butModify.Enabled Then
                iCurrentIndex = Me.dgShortcuts.SelectedRows(0).Index

                ckCtrl.Enabled = True
                ckShift.Enabled = True
                ckDisable.Enabled = True

                ckCtrl.Checked = Vars.ShortcutsList.Item(iCurrentIndex).wControl
                ckShift.Checked = Vars.ShortcutsList.Item(iCurrentIndex).wShift

                kValue = Vars.ShortcutsList.Item(iCurrentIndex).kCode
                Me.dgShortcuts.ReadOnly = False

                txNewValue.Text = "Click modify to set new shortcut"
                txNewValue.BackColor = Color.Red
                butModify.Enabled = True

                Me.KeyPreview = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Records only e.KeyCode, because Ctrl and Shift come from the check boxes. Pressing F5 sets
    ''' kValue to Keys.F5 and shows "Key Code: F5".
    ''' </summary>
    Private Sub Shortcuts_KeyDownTextbox(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If butModify.Enabled = True Then
            kValue = e.KeyCode
            txNewValue.Text = ("Key Code: " & kValue.ToString)
        End If
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Me.Close()
    End Sub

End Class
