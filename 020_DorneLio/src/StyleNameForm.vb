' Dialog that asks for a theme name, cleans it up as it is typed, and on Save asks the colour
' scheme passed in at construction to save itself under that name, asking first before overwriting
' an existing theme file.
Imports System.IO
Imports garraVan

Public Class StyleNameForm

#Region "Variables"

    Private appColors As Vars.ProgramColors

#End Region

#Region "Init"

    Public Sub New(ByVal mainColors As Vars.ProgramColors)

        ' Deze aanroep is vereist voor de Windows Formulierontwerper.
        InitializeComponent()

        ' Voeg eventuele initialisaties na de aanroep InitializeComponent() toe.
        Me.TopMost = Vars.AlwaysOnTop
        appColors = mainColors

    End Sub

#End Region

#Region "Form Events"

    Private Sub txStyleName_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txStyleName.TextChanged

        Try
            ' Changing Text here raises TextChanged again, so the name passes through
            ' Utils.BuildFilename again.
            txStyleName.Text = Utils.BuildFilename(txStyleName.Text)
            ' Resetting Text moves the caret, so this puts it back after the last character for
            ' continued typing.
            txStyleName.Select(txStyleName.Text.Length + 1, 1)
        Catch ex As Exception
            ' If cleaning fails, the typed text stays unchanged.
            Exit Try
        End Try

    End Sub

    Private Sub butSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles butSave.Click

        If txStyleName.TextLength = 0 Then
            MsgBox("You need to enter a Theme name.", MsgBoxStyle.Exclamation, "Theme name required")
            Exit Sub
        End If

        If File.Exists("\colors\" & txStyleName.Text & ".color") Then
            If MessageBox.Show("Theme already exists. Overwrite existing theme?", "File exists!", MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.Yes Then
                ' The dialog closes only when SaveScheme reports success; otherwise it stays open
                ' for another try.
                If appColors.SaveScheme(txStyleName.Text) Then
                    Me.Close()
                End If
            Else
                Exit Sub
            End If
        Else
            If appColors.SaveScheme(txStyleName.Text) Then
                Me.Close()
            End If
        End If

    End Sub

    Private Sub butCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles butCancel.Click

        Me.Close()

    End Sub

#End Region

End Class
