' Checks, on a background thread, whether each enabled file-based track in the songs table still
' exists on disk, and disables or deletes missing tracks while re-enabling ones whose file is
' back. The scan thread writes the CurrSong and MaxSongs counters, and a UI timer reads them to
' drive the progress bar. Result lines are posted to the list box through Invoke. When the thread
' ends, the timer re-enables the buttons and, in auto-start mode, closes the form once scanOver is
' set. If anything was missing, the results are written to a log file and the host is asked to
' reload categories.
Imports garraVan
Imports System.IO
Imports System.Threading
Imports System.Data
Imports System.Windows
Public Class FormVerifyTracks
    ''' <summary>
    ''' Written by the scan thread and read by Timer1Tick. MaxSongs is the last row index, so the
    ''' progress bar's Maximum equals CurrSong's final value.
    ''' </summary>
    Private CurrSong As Int32
    Private MaxSongs As Int32
    Private scanThread As System.Threading.Thread
    Private ReadOnly _autoStart As Boolean
    ''' <summary>
    ''' Set only at the very end of CleanMySongs. It separates a completed scan from a thread that
    ''' was never started, so auto-close waits for a real finish.
    ''' </summary>
    Private scanOver As Boolean = False
    ''' <summary>
    ''' Mirrors ckDelete through CkDeleteCheckedChanged. That handler also runs when the load
    ''' handler sets the checkbox from the saved setting.
    ''' </summary>
    Private DeleteInvalid As Boolean = False
    Private DeleteOrphanedImages As Boolean = False
    ''' <summary>
    ''' When AutoStart is True, the load handler minimises the form and starts the scan at once, and
    ''' Timer1Tick closes the form when the scan is done.
    ''' </summary>
    Public Sub New(ByVal AutoStart As Boolean)
        _autoStart = AutoStart
        Me.InitializeComponent()
    End Sub

    Private Sub FormVerifyTracksLoad(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        Me.Text = garraVan.Lang.GetString(Var.PluginFileName, "VerifyTitle", "")
        topLabel.Text = garraVan.Lang.GetString(Var.PluginFileName, "VerifyDescription", "")
        ckDelete.Text = garraVan.Lang.GetString(Var.PluginFileName, "ckDelete", "")
        butStart.Text = garraVan.Lang.GetString(Var.PluginFileName, "butStart", "")
        butCancel.Text = garraVan.Lang.GetString(Var.PluginFileName, "butCancel", "")
        CKDeleteImages.Text = garraVan.Lang.GetString(Var.PluginFileName, "CKDeleteImages", "")
        ' The thread is created up front so ButStartClick and Timer1Tick can test IsAlive before
        ' any scan has run.
        scanThread = New System.Threading.Thread(AddressOf CleanMySongs)

        ' The setting is stored as "True" or "False" by CkDeleteCheckedChanged. CBool accepts
        ' those values as well as the "0" default.
        ckDelete.Checked = CBool(Var.MyHost.GetSetting(Var.PluginFileName, "DeleteInvalidTracks", "0"))
        If _autoStart Then
            Me.WindowState = FormWindowState.Minimized
            timer1.Start()
            scanThread.Start()
            butStart.Enabled = False
        Else
            butStart.Enabled = True
        End If

    End Sub
    Private Sub ButStartClick(ByVal sender As Object, ByVal e As EventArgs) Handles butStart.Click
        timer1.Start()
        butStart.Enabled = False
        butCancel.Enabled = False
        ' A Thread object cannot be started twice, so a finished thread is replaced with a new one
        ' before Start.
        If scanThread.IsAlive = False Then
            scanThread = New System.Threading.Thread(AddressOf CleanMySongs)
        End If
        scanThread.Start()
    End Sub
    Private Delegate Sub UpdateDelegate(ByVal s As String)
    Private Delegate Sub UpdateGUI()
    ''' <summary>
    ''' Runs on the UI thread, reached only through Me.Invoke from CleanMySongs.
    ''' </summary>
    Private Sub UpdateStatus(ByVal s As String)

        lsResults.Items.Add(s)
    End Sub

    Private Sub DoUpdateGUI()
        Var.MyHost.ReloadCategories = True
    End Sub

    ''' <summary>
    ''' Runs on scanThread, so every list box change goes through Invoke.
    ''' </summary>
    Private Sub CleanMySongs()
        Dim sSQL As String = Nothing
        Dim mDataSet As New DataSet()
        Dim wrnCount As Integer = 0


        ' The filter enabled <> '0' takes both active rows (1) and rows this scan earlier marked
        ' missing (-1), so the same query can both disable and restore tracks. The listed track
        ' types are left out.
        sSQL = "SELECT `ID`, `path`, `enabled` FROM `songs` WHERE `enabled` <> '0' AND `song_type` NOT IN (" & garraVan.Tracks.TrackTypes.InternetStream & "," & garraVan.Tracks.TrackTypes.Podcast & "," & garraVan.Tracks.TrackTypes.PlaylistEvent & "," & garraVan.Tracks.TrackTypes.FileByDate & "," & garraVan.Tracks.TrackTypes.NewestFromFolder & ");"
        ' MysqlQuery fills mDataSet and returns the row count. A count of zero or less skips
        ' straight to the final cleanup.
        Dim FoundRows As Integer = Var.MyHost.MysqlQuery(sSQL, mDataSet)

        If FoundRows > 0 Then
            For x As Integer = 0 To FoundRows - 1
                CurrSong = x
                ' For example, with 250 rows MaxSongs is 249 and CurrSong runs from 0 to 249.
                MaxSongs = FoundRows - 1
                ' Each missing file raises wrnCount, which also numbers the reported lines.
                If File.Exists(CStr(mDataSet.Tables(0).Rows(x)("path"))) = False Then
                    wrnCount += 1
                    Dim UpdaterA As New UpdateDelegate(AddressOf UpdateStatus)
                    If DeleteInvalid Then
                        garraVan.Tracks.DeleteTrack(CInt(mDataSet.Tables(0).Rows(x)("ID").ToString))
                        Me.Invoke(UpdaterA, wrnCount & ". Not Found & deleted from database: " & mDataSet.Tables(0).Rows(x)("path").ToString)
                    Else
                        ' -1 marks a row as disabled by this scan, as distinct from 0. Such rows
                        ' stay in the next scan's query and can be restored at the Found branch.
                        Var.MyHost.MysqlInsert("UPDATE `songs` SET `enabled`=-1 WHERE `ID`=" & CInt(mDataSet.Tables(0).Rows(x)("ID").ToString) & ";")
                        Me.Invoke(UpdaterA, wrnCount & ". Not Found & disabled: " & mDataSet.Tables(0).Rows(x)("path").ToString)
                    End If


                Else
                    ' The file exists, and a row marked -1 earlier goes back to 1. wrnCount is not
                    ' raised, so the line shows the missing count so far.
                    If CInt(mDataSet.Tables(0).Rows(x)("enabled").ToString) = -1 Then
                        Var.MyHost.MysqlInsert("UPDATE `songs` SET `enabled`=1 WHERE `ID`=" & CInt(mDataSet.Tables(0).Rows(x)("ID").ToString) & ";")
                        Me.Invoke(New UpdateDelegate(AddressOf UpdateStatus), wrnCount & ". Found: " & mDataSet.Tables(0).Rows(x)("path").ToString)
                    End If

                End If
            Next x


            If wrnCount > 0 Then
                Dim sw As StreamWriter = Nothing
                Try
                    ' A relative path, resolved against the working directory. This constructor
                    ' overwrites any earlier log rather than appending.
                    sw = New StreamWriter("Logs\Verify Tracks.txt")
                    For Each line As String In lsResults.Items
                        sw.WriteLine(DateTime.Now.ToString & ": " & line)
                    Next
                Catch ex As Exception
                    garraVan.Utils.LogMe("Plugin Utils #01: Error opening log file: " & ex.Message, True)
                Finally
                    If sw IsNot Nothing Then
                        sw.Close()
                        sw.Dispose()
                    End If
                End Try
                ' Runs only when at least one track was missing, so the host reloads categories
                ' only after a change.
                Me.Invoke(New UpdateGUI(AddressOf DoUpdateGUI))
            End If
        End If
        sSQL = Nothing
        mDataSet.Dispose()
        FoundRows = Nothing
        ' Set before Abort so Timer1Tick sees a completed scan when the thread is no longer alive.
        scanOver = True
        scanThread.Abort()
    End Sub

    ''' <summary>
    ''' Polls on the UI thread. Once the scan thread has stopped, it restores the buttons and stops
    ''' itself.
    ''' </summary>
    Private Sub Timer1Tick(ByVal sender As Object, ByVal e As EventArgs) Handles timer1.Tick
        prBar1.Maximum = MaxSongs
        prBar1.Value = CurrSong
        If scanThread.IsAlive = False Then
            butStart.Enabled = True
            butCancel.Enabled = True
            timer1.Stop()
            If _autoStart And scanOver Then
                Me.Close()
            End If
        End If
    End Sub

    Private Sub CkDeleteCheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles ckDelete.CheckedChanged
        DeleteInvalid = ckDelete.Checked
        ' Saved as Boolean.ToString, which the load handler reads back with CBool.
        Var.MyHost.SaveSetting(Var.PluginFileName, "DeleteInvalidTracks", DeleteInvalid.ToString)
    End Sub

    Private Sub CKDeleteImages_CheckedChanged(sender As Object, e As EventArgs) Handles CKDeleteImages.CheckedChanged
        DeleteOrphanedImages = CKDeleteImages.Checked
    End Sub
    Private Sub FormVerifyTracksFormClosing(ByVal sender As Object, ByVal e As FormClosingEventArgs) Handles MyBase.FormClosing
        ' A running scan thread is stopped first, so it no longer reports to a closing form.
        If scanThread IsNot Nothing AndAlso scanThread.IsAlive Then scanThread.Abort()
        ' Disposing the timer stops further ticks from touching controls after the form closes.
        timer1.Dispose()
    End Sub
    Private Sub ButCancelClick(ByVal sender As Object, ByVal e As EventArgs) Handles butCancel.Click
        Me.Close()
    End Sub

End Class
