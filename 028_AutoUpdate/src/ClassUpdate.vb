' Scans the application folder for versioned .dll and .exe files, asks an update server which have
' newer versions, and downloads replacements on a background worker. ScanFiles fills the shared
' fListx list and records the version of DorneLio.exe in prgVersion. CheckUpdates sends that
' version to the server and narrows fListx to the outdated files. Setting DownloadUpdates to True
' then replaces each file left in fListx, so the three must run in that order.
Option Explicit On
Option Strict Off

Imports System.IO
Imports System.Net
Imports System.ComponentModel
Imports System.Threading
Imports System.Xml

Partial Public Class ClassUpdate

    ''' <summary>
    ''' Created on the first DownloadUpdates request and reused by later ones.
    ''' </summary>
    Private WithEvents xWorker As BackgroundWorker = Nothing
    ''' <summary>
    ''' Stays "0" until ScanFiles finds DorneLio.exe, and is sent to the server as the v query
    ''' value.
    ''' </summary>
    Private prgVersion As String = "0"

    Friend Function ScanFiles() As Boolean
        Dim rootDir As String = Application.StartupPath
        Dim fileExt, fileName, version As String
        fListx.Clear()

        ' Searches every subfolder and returns full paths, so the Path.Combine below yields
        ' fileName unchanged.
        Dim appFiles As String() = Directory.GetFiles(rootDir, "*", SearchOption.AllDirectories)
        For Each fName As String In appFiles
            fileName = fName
            fileExt = Path.GetExtension(fileName)

            Select Case fileExt
                Case ".dll", ".exe"
                    version = FileVersionInfo.GetVersionInfo(Path.Combine(rootDir, fileName)).ProductVersion
                    ' Taken before trimming and even when empty.
                    If Path.GetFileName(fileName) = "DorneLio.exe" Then prgVersion = version 'App version
                    If Not String.IsNullOrEmpty(version) Then version = version.Trim()

                    If Not String.IsNullOrEmpty(version) Then
                        Dim FFile As New MyFiles
                        FFile.MyFileName = fileName
                        FFile.MyFileVersion = version
                        FFile.NewFilePath = ""
                        FFile.NewFileVersion = ""
                        fListx.Add(FFile)
                    End If
            End Select
        Next
        ' True means at least one file with a non-empty product version was found.
        If fListx.Count > 0 Then Return True

        Return False
    End Function

    Friend Function CheckUpdates() As Integer
        Dim content As String = Nothing
        Dim dataSet As DataSet = Nothing

        Try
            Using client As New WebClient
                ' Any network or server failure lands in the Catch and yields -1, which the caller
                ' can tell apart from 0 updates.
                content = client.DownloadString(garraVan.Settings.Item("settings_general", "UpdateServer", "http://updates.example/updates/index.php") & "?v=" & prgVersion)
            End Using
        Catch ex As Exception 'No connection?            
            Return -1
        End Try


        If content IsNot Nothing Then 'Read Update data
            dataSet = New DataSet
            Dim filesUp As New List(Of MyFiles)

            ' With no resolver, external entities and DTD references in the reply are not fetched.
            dataSet.ReadXml(New XmlTextReader(New StringReader(content)) With {.XmlResolver = Nothing})

            For Each ffile As MyFiles In fListx
                Dim rowUp() As DataRow = Nothing
                ' Only the first table is searched, matching on the bare file name; single quotes
                ' are doubled for the filter syntax, so O'Brien.dll becomes Name='O''Brien.dll'.
                rowUp = dataSet.Tables(0).Select("Name='" & Path.GetFileName(ffile.MyFileName).Replace("'", "''") & "'")

                If rowUp IsNot Nothing AndAlso rowUp.GetLength(0) > 0 Then
                    Dim currVersion As Version = Nothing
                    ' A server version that is not a valid version string throws here and leaves
                    ' CheckUpdates.
                    Dim newVersion As New Version(rowUp(0)("Version").ToString)

                    If Version.TryParse(ffile.MyFileVersion, currVersion) AndAlso currVersion < newVersion Then
                        ffile.NewFileVersion = newVersion.ToString
                        ffile.NewFilePath = rowUp(0)("FilePath").ToString
                        filesUp.Add(ffile)
                    End If
                End If
            Next

            ' The list is replaced with only the outdated files, each carrying its download path.
            fListx.Clear()
            fListx.AddRange(filesUp)

            Return fListx.Count
        End If

        Return -1
    End Function

    Public WriteOnly Property DownloadUpdates() As Boolean
        Set(ByVal value As Boolean)
            ' Setting False does nothing, and a request while the worker is busy is ignored.
            If value Then

                If xWorker Is Nothing Then
                    xWorker = New BackgroundWorker()
                Else
                    If xWorker.IsBusy Then
                        Exit Property
                    End If
                End If

                xWorker.WorkerReportsProgress = True
                xWorker.WorkerSupportsCancellation = False
                xWorker.RunWorkerAsync()
            End If
        End Set
    End Property

    Private Sub xWorker_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles xWorker.DoWork
        Dim i As Integer = 0
        Dim errd As Boolean = False
        ' Progress 0 with state True signals that the run has started; -1 with a message signals a
        ' per-file error.
        xWorker.ReportProgress(0, True)

        ' The log path is relative to the current directory, not the startup folder.
        If Not File.Exists("AutoUpdateLog.txt") Then
            Try
                File.Create("AutoUpdateLog.txt").Dispose()
            Catch ex As Exception
            End Try
        End If

        For Each ffile As MyFiles In fListx
            i += 1
            Dim renamed As Boolean = False

            Try
                If File.Exists(ffile.MyFileName) Then
                    ' Removes a leftover backup from an earlier run so the rename below does not
                    ' collide.
                    File.Delete(ffile.MyFileName & ".old")
                    Thread.Sleep(100)
                End If
            Catch ex As Exception
            End Try

            Try
                If File.Exists(ffile.MyFileName) Then
                    ' RenameFile takes only a new name, so the backup stays beside the original.
                    My.Computer.FileSystem.RenameFile(ffile.MyFileName, Path.GetFileName(ffile.MyFileName) & ".old")
                    renamed = True
                End If
            Catch ex As Exception
                xWorker.ReportProgress(-1, Path.GetFileName(ffile.MyFileName) & " RENAME ERROR: " & ex.Message)
            End Try
                  
            Try
                Using WC As New WebClient
                    WC.DownloadFile(ffile.NewFilePath, ffile.MyFileName)

                    Try
                        Using sw As New StreamWriter("AutoUpdateLog.txt", True)
                            sw.Write(Now.ToString & ": UPDATED: " & ffile.MyFileName & Environment.NewLine)
                        End Using
                    Catch ex As Exception
                    End Try

                    ' Reports the running count of handled files, not a percentage.
                    xWorker.ReportProgress(i)
                End Using
            Catch ex As Exception
                errd = True
                ' The partial download is removed and the backup renamed back, so a failed file
                ' keeps its old version.
                If renamed Then
                    Try
                        If File.Exists(ffile.MyFileName) Then File.Delete(ffile.MyFileName)
                        My.Computer.FileSystem.RenameFile(ffile.MyFileName & ".old", Path.GetFileName(ffile.MyFileName))
                    Catch restoreEx As Exception
                    End Try
                End If
                xWorker.ReportProgress(-1, Path.GetFileName(ffile.MyFileName) & " UPDATE ERROR: " & ex.Message)
            End Try

            Thread.Sleep(50)
        Next

        If errd = False Then
            MsgBox("Update process completed!", MsgBoxStyle.Information, "Done")
        Else
            MsgBox("Updater has encountered an error...", MsgBoxStyle.Information, "Error")
        End If
    End Sub

End Class
