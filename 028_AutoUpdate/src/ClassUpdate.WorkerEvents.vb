Partial Public Class ClassUpdate

    Private Sub xWorker_ProgressChanged(sender As Object, e As System.ComponentModel.ProgressChangedEventArgs) Handles xWorker.ProgressChanged
        If e.ProgressPercentage >= 0 Then
            If e.UserState IsNot Nothing Then FormAutoUpdate.LogError(Nothing) = CBool(e.UserState)
            FormAutoUpdate.Progress(fListx.Count) = e.ProgressPercentage
        Else
            FormAutoUpdate.LogError(e.UserState.ToString()) = False
        End If
    End Sub

    Private Sub xWorker_RunWorkerCompleted(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles xWorker.RunWorkerCompleted
        xWorker.Dispose() : ScanFiles()
        FormAutoUpdate.Progress(fListx.Count) = 0
    End Sub

End Class
