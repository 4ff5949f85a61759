' Finds versioned .dll and .exe files under the parent of the startup folder, compares their
' product versions with an XML index downloaded from an update server, and replaces outdated files
' on a background worker. ScanFiles fills the shared UpdateUtils.fListx list. CheckUpdates narrows
' that list to entries with a newer server version, and DownloadUpdates starts the worker that
' walks it. The calls must run in that order, because each stage reads what the previous one left
' in fListx. When the worker finishes, it rescans, so the list again describes the installed
' files.
Imports System.Xml
Imports System.ComponentModel
Imports System.Net
Imports System.IO

Public Class ClassUpdate

    Private WithEvents xWorker As BackgroundWorker = Nothing

    '''<summary>
    ''' Scaneaza programul
    ''' 
    ''' </summary>
    Friend WriteOnly Property ScanFiles As Boolean
        Set(value As Boolean)
            ' Scanning starts one level above the startup folder, so sibling folders are included.
            ' The assigned value is ignored, so any assignment triggers a full rescan.
            Dim myPath As String = Directory.GetParent(Application.StartupPath).FullName

            Dim fx As String
            Dim y As String
            Dim z As String
            Dim m As UpdateUtils.MyFiles

            ' Clearing first keeps repeated scans from adding duplicate entries.
            UpdateUtils.fListx.Clear()

            For Each foundFile As String In Directory.GetFiles(myPath, "*", SearchOption.AllDirectories)

                fx = Path.GetExtension(foundFile)

                Select Case fx
                    Case ".dll", ".exe"
                        ' GetFiles already returns paths rooted at myPath, so Path.Combine hands
                        ' foundFile back unchanged.
                        y = FileVersionInfo.GetVersionInfo(Path.Combine(myPath, foundFile)).ProductVersion
                        If Not String.IsNullOrEmpty(y) Then
                            y = y.Trim()
                        End If
                        ' Files whose product version is missing or only whitespace are left out
                        ' of the list.
                        If Not String.IsNullOrEmpty(y) Then
                            m = New UpdateUtils.MyFiles()
                            m.MyFileName = foundFile
                            m.MyFileVersion = y
                            m.NewFilePath = ""
                            m.NewFileVersion = ""
                            UpdateUtils.fListx.Add(m)
                        End If
                End Select

            Next

        End Set
    End Property


    Friend Function CheckUpdates() As Integer
        Dim content As String = Nothing
        Dim ds As DataSet = Nothing
        Dim m As UpdateUtils.MyFiles
        Dim vf As Version
        Dim vx As Version
        Dim rw() As DataRow

        Try
            Using client = New WebClient()
                ' Any download failure is swallowed and leaves content as Nothing, so the function
                ' returns -1.
                content = client.DownloadString("http://updates.example/updates/index.php")
            End Using
        Catch ex As Exception
        End Try

        If content IsNot Nothing Then
            ds = New DataSet
            Dim nWs As List(Of UpdateUtils.MyFiles) = New List(Of UpdateUtils.MyFiles)

            Dim xr As New XmlTextReader(New StringReader(content))
            ' With no resolver, reading the index does not fetch DTDs or external entities.
            xr.XmlResolver = Nothing
            ds.ReadXml(xr)

            For Each m In UpdateUtils.fListx
                rw = Nothing
                ' Rows are matched on file name only. Single quotes are doubled to keep the filter
                ' literal valid, so O'Neil.dll becomes 'O''Neil.dll'.
                rw = ds.Tables(0).Select("Name='" + Path.GetFileName(m.MyFileName).Replace("'", "''") + "'")
                ' Entries whose local version does not parse, such as "1.0 beta", are dropped.
                ' Versions compare numerically, so a local 1.2 counts as older than a server 1.10.
                If rw IsNot Nothing AndAlso rw.GetLength(0) > 0 AndAlso Version.TryParse(m.MyFileVersion, vf) Then
                    vx = New Version(rw(0).Item("Version").ToString())
                    If vf < vx Then
                        m.NewFileVersion = vx.ToString()
                        m.NewFilePath = rw(0).Item("FilePath").ToString()
                        nWs.Add(m)
                    End If
                End If
            Next

            ' Afterwards the list holds only outdated files. A return of 0 means everything is
            ' current, and -1 means the index could not be read.
            UpdateUtils.fListx.Clear()
            UpdateUtils.fListx.AddRange(nWs)
            Return UpdateUtils.fListx.Count
        End If

        Return -1
    End Function


    WriteOnly Property DownloadUpdates As Boolean
        Set(value As Boolean)
            If value Then
                ' If the worker is already running, the call does nothing.
                If xWorker Is Nothing Then
                    xWorker = New BackgroundWorker
                ElseIf xWorker.IsBusy Then
                    Exit Property
                End If

                xWorker.WorkerReportsProgress = True
                xWorker.WorkerSupportsCancellation = False
                xWorker.RunWorkerAsync()
            End If
        End Set
    End Property

    Private Sub xWorker_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles xWorker.DoWork

        Dim k As Integer = 0
        Dim errors As Boolean = False

        MainForm.LogError(Nothing) = True

        For Each m In UpdateUtils.fListx

            ' k is the 1-based position of the file, not a percentage. ProgressChanged passes
            ' fListx.Count as the total.
            k += 1
            Dim renamed As Boolean = False

            Try
                If File.Exists(m.MyFileName) Then
                    ' Any .old file left by an earlier run is removed so the rename below does not
                    ' collide with it.
                    File.Delete(m.MyFileName + ".old")
                    System.Threading.Thread.Sleep(50)
                End If
            Catch ex As Exception
            End Try
            Try
                If File.Exists(m.MyFileName) Then
                    ' RenameFile takes a new name rather than a path, so the .old copy stays in
                    ' the same folder.
                    My.Computer.FileSystem.RenameFile(m.MyFileName, Path.GetFileName(m.MyFileName) + ".old")
                    renamed = True
                End If
            Catch ex As Exception
                xWorker.ReportProgress(-1, Path.GetFileName(m.MyFileName) + " RENAME ERROR: " + ex.Message)
            End Try

            Try
                Using wc = New WebClient()
                    wc.DownloadFile(m.NewFilePath, m.MyFileName)
                    xWorker.ReportProgress(k)
                End Using
            Catch ex As Exception
                errors = True
                ' The .old copy is restored only if this iteration renamed it, and any partial
                ' download is deleted first.
                If renamed Then
                    Try
                        If File.Exists(m.MyFileName) Then File.Delete(m.MyFileName)
                        My.Computer.FileSystem.RenameFile(m.MyFileName + ".old", Path.GetFileName(m.MyFileName))
                    Catch restoreEx As Exception
                    End Try
                End If
                ' A negative progress value tells ProgressChanged that UserState holds an error
                ' message for the log rather than a progress step.
                xWorker.ReportProgress(-1, Path.GetFileName(m.MyFileName) + " UPDATE ERROR: " + ex.Message)
            End Try

            System.Threading.Thread.Sleep(50)
        Next m

        If Not errors Then
            MsgBox("Update process completed!", MsgBoxStyle.OkOnly + MsgBoxStyle.Information, "Done")
        Else
            MsgBox("Updater has encountered an error...", MsgBoxStyle.OkOnly + MsgBoxStyle.Information, "Error")
        End If
    End Sub


    Private Sub xWorker_ProgressChanged(sender As Object, e As System.ComponentModel.ProgressChangedEventArgs) Handles xWorker.ProgressChanged
        If e.ProgressPercentage >= 0 Then
            MainForm.Progress(UpdateUtils.fListx.Count) = e.ProgressPercentage
        Else
            MainForm.LogError(e.UserState.ToString()) = False
        End If
    End Sub

    Private Sub xWorker_RunWorkerCompleted(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles xWorker.RunWorkerCompleted
        ' The rescan makes fListx describe the installed versions instead of the pending updates,
        ' and the progress display is then reset.
        xWorker.Dispose() : ScanFiles = True
        MainForm.Progress(UpdateUtils.fListx.Count) = 0
    End Sub


End Class
