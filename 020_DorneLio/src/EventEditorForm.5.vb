Imports garraVan

Partial Public Class EventEditorForm
    Inherits System.Windows.Forms.Form

#Region "Public Methods"

#End Region

#Region "Private Methods"

#End Region

    Private Sub CheckAll(ByVal sender As Object, ByVal e As EventArgs)
        ' Setting Checked raises CheckedChanged on every box whose state changes.
        For Each chk As CheckBox In PrimaryGroup.Controls
            chk.Checked = True
        Next
    End Sub

    Private Sub UncheckAll(ByVal sender As Object, ByVal e As EventArgs)
        For Each chk As CheckBox In PrimaryGroup.Controls
            chk.Checked = False
        Next
    End Sub

    Private Sub ToggleAll(ByVal sender As Object, ByVal e As EventArgs)
        Dim btn As CheckBox
        ' Each box flips on its own, so a mixed set stays mixed but inverted.
        For Each btn In PrimaryGroup.Controls
            If (btn.Checked = True) Then
                btn.Checked = False
            Else
                btn.Checked = True
            End If
        Next
    End Sub

    ''' <summary>
    ''' Has the EventHandler signature, so it can be attached to any event and has no effect.
    ''' </summary>
    Private Sub DoNothing(ByVal sender As Object, ByVal e As EventArgs)
    End Sub

End Class
