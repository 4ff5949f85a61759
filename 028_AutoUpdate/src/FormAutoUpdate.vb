Imports System.IO

Public Class FormAutoUpdate

    Private ReadOnly updater As New ClassUpdate

    Private Sub FormAutoUpdate_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown
        updater.ScanFiles()
        Dim newer As Integer = updater.CheckUpdates()
        If newer < 0 Then
            LogError("The update server cannot be reached.") = False
        Else
            For Each ffile As MyFiles In fListx
                lsFiles.Items.Add(Path.GetFileName(ffile.MyFileName) & "  " & ffile.MyFileVersion & " -> " & ffile.NewFileVersion)
            Next
            LogError(newer & " update(s) found.") = False
        End If
        butUpdate.Enabled = newer > 0
    End Sub

    Private Sub butUpdate_Click(sender As Object, e As EventArgs) Handles butUpdate.Click
        butUpdate.Enabled = False
        updater.DownloadUpdates = True
    End Sub

    ''' <summary>
    ''' Adds a line to the log; True clears the log first.
    ''' </summary>
    Public WriteOnly Property LogError(text As String) As Boolean
        Set(value As Boolean)
            If value Then txLog.Clear()
            If text IsNot Nothing Then txLog.AppendText(text & Environment.NewLine)
        End Set
    End Property

    ''' <summary>
    ''' Shows value done of total.
    ''' </summary>
    Public WriteOnly Property Progress(total As Integer) As Integer
        Set(value As Integer)
            pbUpdate.Maximum = Math.Max(total, 1)
            pbUpdate.Value = Math.Min(value, pbUpdate.Maximum)
        End Set
    End Property

End Class
