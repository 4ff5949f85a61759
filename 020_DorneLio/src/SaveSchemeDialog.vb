Imports System.IO
Imports garraVan.Utils
Imports garraVan.Vars

''' <summary>
''' Takes a scheme name, rewriting the typed text through BuildFilename2 on every change, and passes
''' it to the ProgramColors object given at construction for saving. Save rejects an empty name and
''' asks for a Yes when a file of that name exists.
''' </summary>
Public Class SaveSchemeDialog
    Dim ColorsScheme As ProgramColors

    Public Sub New(ColScheme As ProgramColors)
        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Me.TopMost = AlwaysOnTop
        ColorsScheme = ColScheme
    End Sub

    Private Sub txStyleName_TextChanged(sender As Object, e As EventArgs) Handles txStyleName.TextChanged
        Try
            txStyleName.Text = BuildFilename2(txStyleName.Text)
            ' Setting Text moves the caret to the start, so this puts it back at the end and
            ' typing continues after the rewritten text.
            txStyleName.Select(txStyleName.Text.Length + 1, 1)
        Catch ex As Exception
        End Try
    End Sub

    Private Sub butSave_Click(sender As Object, e As EventArgs) Handles butSave.Click
        If txStyleName.TextLength = 0 Then
            MsgBox("Please enter a valid scheme name.", MsgBoxStyle.Exclamation, "Error")
            Exit Sub
        End If
        If File.Exists("" & txStyleName.Text & "") Then
            If MessageBox.Show("Are you sure you want to create new color profile?", "Save theme profile", MessageBoxButtons.YesNo) <> DialogResult.Yes Then
                Exit Sub
            End If
        End If
        ' The dialog stays open when SaveScheme returns False, so the user can change the name and
        ' retry.
        If ColorsScheme.SaveScheme(txStyleName.Text) Then
            Me.Close()
        End If
    End Sub

    Private Sub butCancel_Click(sender As Object, e As EventArgs) Handles butCancel.Click
        Me.Close()
    End Sub
End Class
