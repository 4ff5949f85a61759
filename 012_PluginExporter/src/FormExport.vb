' Exports rows of the `songs` table to a CSV file, with the user choosing the columns and optional
' subcategory, genre and enabled-only filters. On load the form restores the saved column labels
' and output path and fills the category and genre lists. The export click copies the checkbox
' choices into fields, saves the labels, builds the SELECT and the header line, then starts
' BackgroundWorker1. DoWork runs the query, builds the CSV text row by row (looking up subcategory
' and genre names per row), reports progress and writes the file; RunWorkerCompleted re-enables
' the controls. The worker reads only the shared fields (sql, csvHeader, the x flags, path2file),
' so they must be set before RunWorkerAsync.
Imports System.IO
Imports garraVan
Public Class FormExport
    Dim resultDS As New DataSet
    Dim sql As String = ""
    Dim csvHeader As String = ""
    ''' <summary>
    ''' Row count returned by the main query; it is both the loop bound in DoWork and the progress
    ''' bar maximum.
    ''' </summary>
    Dim maxRowx As Integer = 0
    ''' <summary>
    ''' Snapshots of the field checkboxes, taken on the UI thread in butExport_Click so DoWork reads
    ''' plain fields instead of controls.
    ''' </summary>
    Dim xID As Boolean
    Dim xPath As Boolean
    Dim xArtist As Boolean
    Dim xTitle As Boolean
    Dim xAlbum As Boolean
    Dim xCategory As Boolean
    Dim xGenre As Boolean
    Dim xDuration As Boolean
    Dim xYear As Boolean
    Dim EnabledOnly As Boolean = False
    Dim path2file As String = ""

    ''' <summary>
    ''' -1 means no filter; only IDs above 0 add a WHERE condition. The subcategory and genre combo
    ''' handlers set these.
    ''' </summary>
    Dim idSubcat As Integer = -1
    Dim idGenre As Integer = -1

    Private Sub FormExport_Load(sender As Object, e As EventArgs) Handles Me.Load

        Me.TopMost = garraVan.Vars.AlwaysOnTop
        ' Any exception stops the remaining reads and is ignored, so the later boxes keep their
        ' designer text.
        Try
            'CsvFilePath
            txCSVPath.Text = Var.MyHost.GetSetting(Var.PluginFileName, "CsvFilePath", Application.StartupPath & "\rdj_exported.csv")
            txID.Text = Var.MyHost.GetSetting(Var.PluginFileName, "txID", "ID")
            txPath.Text = Var.MyHost.GetSetting(Var.PluginFileName, "txPath", "Path")
            txArtist.Text = Var.MyHost.GetSetting(Var.PluginFileName, "txArtist", "Artist")
            txTitle.Text = Var.MyHost.GetSetting(Var.PluginFileName, "txTitle", "Title")
            txAlbum.Text = Var.MyHost.GetSetting(Var.PluginFileName, "txAlbum", "Album")
            txSubcategory.Text = Var.MyHost.GetSetting(Var.PluginFileName, "txSubcategory", "Subcategory")
            txGenre.Text = Var.MyHost.GetSetting(Var.PluginFileName, "txGenre", "Genre")
            txDuration.Text = Var.MyHost.GetSetting(Var.PluginFileName, "txDuration", "Duration")
            txYear.Text = Var.MyHost.GetSetting(Var.PluginFileName, "txYear", "Year")

        Catch ex As Exception

        End Try
        ' Runs after the Try, so the lists are filled even if reading the settings failed.
        Categories.PopulateCatList(cbCategory, True)
        Categories.PopulateGenreList(cbGenre, True)
    End Sub

    Private Sub butExport_Click(sender As Object, e As EventArgs) Handles butExport.Click
        path2file = txCSVPath.Text
        xID = ckID.Checked
        xPath = ckPath.Checked
        xArtist = ckArtist.Checked
        xTitle = ckTitle.Checked
        xAlbum = ckAlbum.Checked
        xCategory = ckSubcategory.Checked
        xGenre = ckGenre.Checked
        xDuration = ckDuration.Checked
        xYear = ckYear.Checked
        EnabledOnly = ckEnabled.Checked
        ' Locks the choices while the worker runs; RunWorkerCompleted turns both groups back on.
        grFields.Enabled = False
        grOptions.Enabled = False
        Try
            MyHost.SaveSetting(PluginFileName, "txID", txID.Text)
            MyHost.SaveSetting(PluginFileName, "txPath", txPath.Text)
            MyHost.SaveSetting(PluginFileName, "txArtist", txArtist.Text)
            MyHost.SaveSetting(PluginFileName, "txTitle", txTitle.Text)
            MyHost.SaveSetting(PluginFileName, "txAlbum", txAlbum.Text)
            MyHost.SaveSetting(PluginFileName, "txSubcategory", txSubcategory.Text)
            MyHost.SaveSetting(PluginFileName, "txGenre", txGenre.Text)
            MyHost.SaveSetting(PluginFileName, "txDuration", txDuration.Text)
            MyHost.SaveSetting(PluginFileName, "txYear", txYear.Text)
        Catch ex As Exception

        End Try
        ' Columns and header labels are appended in the same order DoWork writes the values, so
        ' the header lines up with the data; keep the three sequences in step.
        sql = "SELECT "
        csvHeader = ""
        If xID = True Then
            sql &= "`ID`, "
            csvHeader &= txID.Text & ", "
        End If
        If xPath = True Then
            sql &= "`path`, "
            csvHeader &= txPath.Text & ", "
        End If
        If xArtist = True Then
            sql &= "`artist`, "
            csvHeader &= txArtist.Text & ", "
        End If
        If xTitle = True Then
            sql &= "`title`, "
            csvHeader &= txTitle.Text & ", "
        End If
        If xAlbum = True Then
            sql &= "`album`, "
            csvHeader &= txAlbum.Text & ", "
        End If
        If xCategory = True Then
            sql &= "`id_subcat`, "
            csvHeader &= txSubcategory.Text & ", "
        End If
        If xGenre = True Then
            sql &= "`id_genre`, "
            csvHeader &= txGenre.Text & ", "
        End If
        If xDuration = True Then
            sql &= "`duration`, "
            csvHeader &= txDuration.Text & ", "
        End If
        If xYear = True Then
            sql &= "`year`, "
            csvHeader &= txYear.Text & ", "
        End If
        ' Strips the trailing ", " from both strings. This assumes at least one field is checked,
        ' since both strings must end with that separator. Example: ID and Title checked gives the
        ' header "ID, Title".
        sql = sql.Remove(sql.Length - 2, 2)
        csvHeader = csvHeader.Remove(csvHeader.Length - 2, 2)
        ' Rows with an empty path are never exported.
        sql &= " FROM `songs` WHERE `path`<>''"
        If idSubcat > 0 Then sql &= " AND `id_subcat`=" & idSubcat
        If idGenre > 0 Then sql &= " AND `id_genre`=" & idGenre
        If EnabledOnly = True Then
            ' With EnabledOnly, a row must be enabled and have started, and either not yet have
            ' ended or carry exactly that end_date value.
            sql &= " AND `enabled` = '1' AND ((`start_date` <= Now()) AND (`end_date` >= NOW() OR `end_date` = '2002-01-01 00:00:01')) ORDER BY `path` ASC;"
        Else
            sql &= " ORDER BY `path` ASC;"
        End If

        butExport.Enabled = False
        ' sql is complete at this point; DoWork reads it from the field.
        BackgroundWorker1.RunWorkerAsync()
    End Sub

    Private Sub butClose_Click(sender As Object, e As EventArgs) Handles butClose.Click
        ' Cancellation is only requested if the worker supports it, and the form closes without
        ' waiting for the worker to stop.
        If BackgroundWorker1.IsBusy Then
            If BackgroundWorker1.WorkerSupportsCancellation Then
                BackgroundWorker1.CancelAsync()
            End If
        End If
        Me.Close()
    End Sub

    Private Sub BackgroundWorker1_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker1.DoWork
        resultDS = New DataSet
        maxRowx = MyHost.MysqlQuery(sql, resultDS)
        ' With no rows, no file is written, yet RunWorkerCompleted still reports success.
        If maxRowx > 0 Then
            Dim rowx As Integer = 0
            Dim csvText As String = csvHeader & Environment.NewLine
            Dim duration As Double = 0
            Dim catagory As String = ""
            For rowx = 0 To maxRowx - 1
                ' Checked once per row. On cancel the loop exits, and the code below still writes
                ' the rows built so far.
                If BackgroundWorker1.CancellationPending Then
                    e.Cancel = True
                    Exit For
                Else
                    If xID = True Then
                        ' Every value is wrapped in quotes and followed by a comma. The text
                        ' columns double any embedded quote, so a"b becomes "a""b",. ID and year
                        ' are not escaped.
                        csvText &= """" & resultDS.Tables(0).Rows(rowx)("ID").ToString & ""","
                    End If
                    If xPath = True Then
                        csvText &= """" & resultDS.Tables(0).Rows(rowx)("path").ToString.Replace("""", """""") & ""","
                    End If
                    If xArtist = True Then
                        csvText &= """" & resultDS.Tables(0).Rows(rowx)("artist").ToString.Replace("""", """""") & ""","
                    End If
                    If xTitle = True Then
                        csvText &= """" & resultDS.Tables(0).Rows(rowx)("title").ToString.Replace("""", """""") & ""","
                    End If
                    If xAlbum = True Then
                        csvText &= """" & resultDS.Tables(0).Rows(rowx)("album").ToString.Replace("""", """""") & ""","
                    End If
                    If xCategory = True Then
                        ' Each row costs one extra query. The shared sql field is reused here and
                        ' cleared afterwards; butExport_Click rebuilds it for the next export. A
                        ' subcategory with no match becomes "Uncategorised".
                        sql = "SELECT `name` FROM `subcategory` WHERE `ID`=" & resultDS.Tables(0).Rows(rowx)("id_subcat").ToString & " LIMIT 1;"
                        Dim result1DS As New DataSet
                        If MyHost.MysqlQuery(sql, result1DS) > 0 Then
                            catagory = result1DS.Tables(0).Rows(0)("name").ToString
                        Else
                            catagory = "Uncategorised"
                        End If
                        result1DS.Dispose()
                        sql = Nothing

                        csvText &= """" & catagory & ""","
                    End If
                    If xGenre = True Then
                        ' A genre with no match is written as an empty quoted value, unlike the
                        ' subcategory fallback.
                        sql = "SELECT `name` FROM `genre` WHERE `ID`=" & resultDS.Tables(0).Rows(rowx)("id_genre").ToString & " LIMIT 1;"
                        Dim result2DS As New DataSet
                        If MyHost.MysqlQuery(sql, result2DS) > 0 Then
                            catagory = result2DS.Tables(0).Rows(0)("name").ToString
                        Else
                            catagory = ""
                        End If
                        result2DS.Dispose()
                        sql = Nothing

                        csvText &= """" & catagory & ""","
                    End If
                    If xDuration = True Then
                        duration = 0
                        ' Commas are turned into dots and the value is parsed with the invariant
                        ' culture, so "185,5" and "185.5" both give 185.5. An unparsable value
                        ' throws and reaches RunWorkerCompleted as e.Error.
                        duration = Double.Parse(resultDS.Tables(0).Rows(rowx)("duration").ToString.Replace(",", "."), System.Globalization.CultureInfo.InvariantCulture)
                        csvText &= """" & Utils.FixThisTimespan(duration, "MMSS") & ""","
                    End If
                    If xYear = True Then
                        csvText &= """" & resultDS.Tables(0).Rows(rowx)("year").ToString & ""","
                    End If
                    ' Drops the comma left after the row's last value.
                    csvText = csvText.Remove(csvText.Length - 1, 1)
                    csvText &= Environment.NewLine
                    ' Reports the count of finished rows rather than a percentage; ProgressChanged
                    ' uses it directly as the bar value.
                    BackgroundWorker1.ReportProgress(rowx + 1)
                End If


            Next
            resultDS.Dispose()
            sql = Nothing
            ' The file is overwritten. A failure to open it propagates to e.Error, while write
            ' errors are shown here from the worker thread. WriteLine adds one more newline after
            ' the last row's.
            Dim sw As New StreamWriter(path2file, False)
            Try
                sw.WriteLine(csvText)
            Catch ex As Exception
                MsgBox(ex.Message)
            Finally
                sw.Close()
            End Try
        End If
    End Sub

    Private Sub BackgroundWorker1_ProgressChanged(sender As Object, e As System.ComponentModel.ProgressChangedEventArgs) Handles BackgroundWorker1.ProgressChanged
        ProgressBar1.Maximum = maxRowx
        ' Keeps the value within the Maximum just set, so assigning it cannot throw.
        If e.ProgressPercentage <= maxRowx Then
            ProgressBar1.Value = e.ProgressPercentage
        End If
    End Sub

    Private Sub BackgroundWorker1_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorker1.RunWorkerCompleted
        butExport.Enabled = True
        grFields.Enabled = True
        grOptions.Enabled = True
        ProgressBar1.Value = 0
        ' Only errors are distinguished; a cancelled run still shows "Export Completed!".
        If e.Error IsNot Nothing Then
            MsgBox(e.Error.Message, MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, "Error")
            Return
        End If
        MsgBox("Export Completed!", MsgBoxStyle.OkOnly + MsgBoxStyle.Information, "Done")
    End Sub

    Private Sub butPath_Click(sender As Object, e As EventArgs) Handles butPath.Click
        With SaveFileDialog1
            .DefaultExt = "csv"
            .Filter = "Comma-separated values (*.csv)|*.csv|All files (*.*)|*.*"
        End With

        If SaveFileDialog1.ShowDialog() = DialogResult.OK Then
            path2file = SaveFileDialog1.FileName
            txCSVPath.Text = path2file
            ' The path is saved only when chosen through this dialog, not when the textbox is
            ' edited by hand.
            MyHost.SaveSetting(PluginFileName, "CsvFilePath", txCSVPath.Text)
        End If
    End Sub

    Private Sub cbCategory_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbCategory.SelectedIndexChanged
        Dim data_cat As Utils.TableData = cbCategory.SelectedItem
        Dim catId As Integer = data_cat.TableID

        ' SelectedItem is cast to Utils.TableData; the third argument is True only for category ID
        ' 0.
        If catId = 0 Then
            Categories.PopulateSubCatList(catId, cbSubcategory, True)
        Else
            Categories.PopulateSubCatList(catId, cbSubcategory, False)
        End If
    End Sub

    Private Sub cbSubcategory_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbSubcategory.SelectedIndexChanged
        Dim dataSubcat As Utils.TableData = cbSubcategory.SelectedItem
        ' The stored ID filters the next export only if it is above 0.
        idSubcat = dataSubcat.TableID
    End Sub

    Private Sub cbGenre_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbGenre.SelectedIndexChanged
        Dim dataGenre As Utils.TableData = cbGenre.SelectedItem
        idGenre = dataGenre.TableID
    End Sub
End Class
