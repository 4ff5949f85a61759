''' <summary>
''' Asks for the length of an entry that has none of its own (an internet stream) and hands it to
''' FormMain.SetStreamDuration for that row.
''' </summary>
Public Class FormDuration
    Inherits Form

    Private ReadOnly hostForm As FormMain
    Private ReadOnly rowID As Integer
    Private ReadOnly nmMinutes As New NumericUpDown With {.Location = New Point(12, 12), .Size = New Size(70, 20), .Maximum = 1440}
    Private ReadOnly nmSeconds As New NumericUpDown With {.Location = New Point(88, 12), .Size = New Size(50, 20), .Maximum = 59}
    Private WithEvents butOK As New Button With {.Text = "OK", .Location = New Point(144, 10), .Size = New Size(60, 23)}

    Public Sub New(ByVal FormHost As FormMain, ByVal row As Integer, ByVal duration As Double)
        hostForm = FormHost
        rowID = row
        Text = garraVan.Lang.GetString(Var.PluginFileName, "colDuration", "Duration")
        FormBorderStyle = FormBorderStyle.FixedToolWindow
        StartPosition = FormStartPosition.CenterParent
        ClientSize = New Size(216, 44)
        nmMinutes.Value = Math.Min(1440, Math.Floor(Math.Max(0, duration) / 60))
        nmSeconds.Value = Math.Floor(Math.Max(0, duration) Mod 60)
        Controls.AddRange(New Control() {nmMinutes, nmSeconds, butOK})
        AcceptButton = butOK
    End Sub

    Private Sub ButOK_Click(sender As Object, e As EventArgs) Handles butOK.Click
        hostForm.SetStreamDuration(rowID) = CDbl(nmMinutes.Value * 60 + nmSeconds.Value)
        Close()
    End Sub
End Class
