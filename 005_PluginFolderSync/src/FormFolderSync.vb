' Manages mappings from disk folders to a category, subcategory, genre and track type, kept in the
' shared Var.syncList, and reconciles the songs table against each mapped folder on a background
' worker. Grid button columns and the save button edit the list, with the save button's Tag
' holding "-1" for adding or the list index being edited. A sync run first prunes or retags
' existing songs of each subcategory, then imports folder files that have no row yet, reporting
' per-file progress to the UI thread. Mappings are written out only by the Close button through
' Var.SaveSyncs.
Imports System.Data.OleDb
Imports System.IO
Imports System.Xml
Imports garraVan

Public Class FormFolderSync

    ''' <summary>
    ''' Number of files found in the folder currently being synced; written by the worker thread and
    ''' read by ProgressChanged as the bar's maximum, so it changes for every sync entry.
    ''' </summary>
    Private maxRowx As Integer = 0
    ''' <summary>
    ''' Set only by SyncNow; when true, RunWorkerCompleted closes the form after the run.
    ''' </summary>
    Private isEvent As Boolean = False

    Private Sub FormFolderSync_Load(sender As Object, e As EventArgs) Handles Me.Load
        TopMost = Vars.AlwaysOnTop

        Categories.PopulateCatList(cbCategory, False)
        Categories.PopulateGenreList(cbGenre, False)
        Categories.PopulateTrackTypeList(cbTrackType, False)

        LoadLanguage()
        UpdateUI()
    End Sub

    ''' <summary>
    ''' Entry point for outside callers: unlike the button handler it sets isEvent, so the form
    ''' closes itself once the worker finishes. RunWorkerAsync throws if the worker is already busy.
    ''' </summary>
    Friend Sub SyncNow()
        butSyncNow.Enabled = False
        isEvent = True
        BackgroundWorker1.RunWorkerAsync()
    End Sub

    ''' <summary>
    ''' GetNextControl walks every control in tab order, descending into containers. Text is
    ''' replaced with the plugin's translation keyed by control name, and an empty translation keeps
    ''' the designer text.
    ''' </summary>
    Private Sub LoadLanguage()
        Dim ctl As Control = Me.GetNextControl(Me, True)
        Do Until ctl Is Nothing
            If TypeOf ctl Is Button Or TypeOf ctl Is Label Or TypeOf ctl Is TextBox Or TypeOf ctl Is GroupBox Or TypeOf ctl Is CheckBox Or TypeOf ctl Is TabPage Or TypeOf ctl Is Lybra.Forms.Controls.HoverGradientButton Or TypeOf ctl Is Lybra.Forms.Controls.GradientLabel Or TypeOf ctl Is Lybra.Forms.Controls.GradientLabel Then
                If Lang.GetString(Var.PluginFileName, ctl.Name, "").Length > 0 Then
                    ctl.Text = Lang.GetString(Var.PluginFileName, ctl.Name, "")
                End If
            End If
            ctl = Me.GetNextControl(ctl, True)
        Loop

        ' Grid column headers are translated the same way, keyed by column name.
        For Each dgc As DataGridViewColumn In dgSyncs.Columns
            If Lang.GetString(Var.PluginFileName, dgc.Name, "").Length > 0 Then
                dgc.HeaderText = Lang.GetString(Var.PluginFileName, dgc.Name, "")
            End If
        Next
    End Sub

    ''' <summary>
    ''' Reloads subcategories for the chosen category. A single entry with TableID 0 means the
    ''' category has no real subcategory, a state ButSaveSync_Click also refuses to save.
    ''' </summary>
    Private Sub CbCategory_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbCategory.SelectedIndexChanged
        Categories.PopulateSubCatList(CType(cbCategory.SelectedItem, Utils.TableData).TableID, cbSubcategory, False)
        If cbSubcategory.Items.Count = 1 AndAlso CType(cbSubcategory.Items.Item(0), Utils.TableData).TableID = 0 Then
            MsgBox("The selected category must have at least one subcategory!", MsgBoxStyle.Exclamation, "Error")
        End If
    End Sub

    Private Sub ButBrowse_Click(sender As Object, e As EventArgs) Handles butBrowse.Click
        ' Picking a folder through the button requires the "Modify Syncs" right for this plugin.
        If Vars.currentUser.ACLExists(Var.PluginName, "Modify Syncs", True) Then
            If FolderBrowserDialog1.ShowDialog = DialogResult.OK Then
                txFolderPath.Text = FolderBrowserDialog1.SelectedPath
            End If
        End If
    End Sub

    Private Sub TxFolderPath_DoubleClick(sender As Object, e As EventArgs) Handles txFolderPath.DoubleClick
        If FolderBrowserDialog1.ShowDialog = DialogResult.OK Then
            txFolderPath.Text = FolderBrowserDialog1.SelectedPath
        End If
    End Sub

    ''' <summary>
    ''' Enumerates a copy of Var.syncList, so adding or removing entries on the UI thread during a
    ''' run does not break the loop; entries changed in place are still seen.
    ''' </summary>
    Private Sub BackgroundWorker1_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker1.DoWork
        Dim db As New MysqlClass
        For Each f In New List(Of Var.Sync)(Var.syncList)
            Dim ds As New DataSet
            ' Phase one: every song already in the entry's subcategory is checked on disk. Missing
            ' files are deleted by path, and files still present get genre and track type
            ' rewritten when they differ from the entry.
            Dim N As Integer = db.MysqlQuery($"SELECT `ID`, `path`, `song_type`, `id_subcat`, `id_genre` FROM `songs` WHERE `id_subcat`='{f.subcatID}';", ds)
            If N > 0 Then
                For r As Integer = 0 To N - 1
                    If Not IO.File.Exists(ds.Tables(0).Rows(r)("path").ToString) Then
                        db.SQLInsert($"DELETE FROM `songs` WHERE `path`='{Utils.QueryFix(ds.Tables(0).Rows(r)("path").ToString)}';")
                    Else
                        ' Each column is compared and updated separately, so a row differing in
                        ' both gets two UPDATE statements.
                        If CInt(ds.Tables(0).Rows(r)("id_genre").ToString) <> f.genreID Then
                            db.SQLInsert($"UPDATE `songs` SET `id_genre`='{f.genreID}' WHERE `ID`='{ds.Tables(0).Rows(r)("ID").ToString}';")
                        End If
                        If CInt(ds.Tables(0).Rows(r)("song_type").ToString) <> f.trackType Then
                            db.SQLInsert($"UPDATE `songs` SET `song_type`='{f.trackType}' WHERE `ID`='{ds.Tables(0).Rows(r)("ID").ToString}';")
                        End If
                    End If
                Next
            End If
            ds.Clear()
            ds.Dispose()

            Dim files As New List(Of String)
            ' Phase two: all files under the folder with a playable extension. Setting maxRowx
            ' here gives each folder its own progress scale, so the bar restarts per entry.
            files = Utils.GetFilesRecursive(f.folderPath, Vars.PlayFormats, True)
            maxRowx = files.Count

            Dim i As Integer = 0
            For Each file In files
                ds = New DataSet

                ' A file is imported only when no song row has exactly this path; an existing row
                ' keeps whatever subcategory it already has.
                N = db.MysqlQuery($"SELECT `ID` FROM `songs` WHERE `path`='{Utils.QueryFix(file)}';", ds)
                If N = 0 Then
                    Dim x As New SongData
                    x.Path = file
                    ' Metadata is read using the entry's track type, then ID 0 and the entry's
                    ' subcategory, genre and path are forced before ImportTrack.
                    Dim itm As SongData = Tracks.GetFileInfo(file, CType(f.trackType, Tracks.TrackTypes), True)
                    itm.ID = 0
                    itm.IDSubcat = f.subcatID
                    itm.IDGenre = f.genreID
                    itm.Enabled = True
                    itm.Path = file
                    Tracks.ImportTrack(itm)
                End If

                ' clear ds
                ds.Clear()
                ds.Dispose()

                i += 1
                ' The reported value is a file count, not a percentage; for example, the 30th of
                ' 120 files reports 30 against a Maximum of 120.
                BackgroundWorker1.ReportProgress(i)
            Next
            i = 0
            files = Nothing
        Next
    End Sub

    Private Sub BackgroundWorker1_ProgressChanged(sender As Object, e As System.ComponentModel.ProgressChangedEventArgs) Handles BackgroundWorker1.ProgressChanged
        ' Maximum is assigned before Value so a value above the old maximum is not rejected. The
        ' guard drops reports larger than the current maximum, which a queued report from a bigger
        ' folder can produce after maxRowx has moved on to a smaller one.
        ProgressBar1.Maximum = maxRowx
        If e.ProgressPercentage <= maxRowx Then
            ProgressBar1.Value = e.ProgressPercentage
        End If
    End Sub

    ''' <summary>
    ''' Runs on the UI thread after DoWork ends, normally or by exception; any exception from the
    ''' run is shown here.
    ''' </summary>
    Private Sub BackgroundWorker1_RunWorkerCompleted(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorker1.RunWorkerCompleted
        butSyncNow.Enabled = True
        ProgressBar1.Value = 0
        If e.Error IsNot Nothing Then
            MsgBox(e.Error.Message, MsgBoxStyle.Critical, "Error")
        End If
        If isEvent Then
            Me.Close()
        End If
    End Sub

    ''' <summary>
    ''' Rows are added in syncList order, so a grid row index equals the list index, which
    ''' DgSyncs_CellClick and the save button depend on.
    ''' </summary>
    Private Sub UpdateUI()
        dgSyncs.Rows.Clear()
        For Each f In Var.syncList
            dgSyncs.Rows.Add(GetCategoryName(f.catID), GetSubcategoryName(f.subcatID), GetGenreName(f.genreID), GetTrackTypeName(f.trackType), f.folderPath)
        Next
    End Sub

    ''' <summary>
    ''' One query per call and so per grid cell; an ID with no matching row yields an empty string.
    ''' </summary>
    Private Function GetCategoryName(ID As Integer) As String
        Dim ds As New DataSet, N As Integer = Var.MyHost.MysqlQuery($"SELECT name FROM category WHERE ID='{ID}' LIMIT 1;", ds)
        If N > 0 Then
            Return ds.Tables(0).Rows(0)("name").ToString
        Else
            Return ""
        End If
    End Function

    Private Function GetSubcategoryName(ID As Integer) As String
        Dim ds As New DataSet, N As Integer = Var.MyHost.MysqlQuery($"SELECT name FROM subcategory WHERE ID='{ID}' LIMIT 1;", ds)
        If N > 0 Then
            Return ds.Tables(0).Rows(0)("name").ToString
        Else
            Return ""
        End If
    End Function

    Private Function GetGenreName(ID As Integer) As String
        Dim ds As New DataSet, N As Integer = Var.MyHost.MysqlQuery($"SELECT name FROM genre WHERE id='{ID}' LIMIT 1;", ds)
        If N > 0 Then
            Return ds.Tables(0).Rows(0)("name").ToString
        Else
            Return ""
        End If
    End Function

    Private Function GetTrackTypeName(ID As Integer) As String
        ' The stored integer is turned into its Tracks.TrackTypes member name, which is the key
        ' into TrackTypes.xml.
        Return Lang.GetString("TrackTypes.xml", [Enum].GetName(GetType(Tracks.TrackTypes), ID), "")
    End Function

    Private Sub ButSaveSync_Click(sender As Object, e As EventArgs) Handles butSaveSync.Click
        If Vars.currentUser.ACLExists(Var.PluginName, "Modify Syncs", True) Then
            If CType(cbSubcategory.SelectedItem, Utils.TableData).TableID = 0 Then
                MsgBox("The selected category must have at least one subcategory!", MsgBoxStyle.Exclamation, "Error")
            Else
                ' The image is reset to the add icon before branching. The edit branch restores
                ' the save icon when the folder is missing, so the button still shows edit mode.
                butSaveSync.Image = My.Resources._16x16Add
                ' Tag "-1" means add mode; a numeric Tag is the syncList index set by
                ' DgSyncs_CellClick.
                If butSaveSync.Tag.ToString = "-1" Then
                    If txFolderPath.TextLength = 0 Then
                        MsgBox("Please select a folder to sync the selected subcategory!",
                               MsgBoxStyle.Critical, "Missing Folder")
                    Else
                        ' A new entry is rejected when its subcategory or its folder already
                        ' appears in any existing entry.
                        Dim found As Boolean = False
                        For i = 0 To Var.syncList.Count - 1
                            If Var.syncList(i).subcatID = CType(cbSubcategory.SelectedItem, Utils.TableData).TableID Or Var.syncList(i).folderPath = txFolderPath.Text Then
                                MsgBox("The selected subcategory or folder is already in the sync list!", MsgBoxStyle.Critical, "Error")
                                found = True
                                Exit Sub
                            End If
                        Next
                        If Not found Then
                            Dim [of] As New Var.Sync
                            [of].catID = CType(cbCategory.SelectedItem, Utils.TableData).TableID
                            [of].subcatID = CType(cbSubcategory.SelectedItem, Utils.TableData).TableID
                            [of].genreID = CType(cbGenre.SelectedItem, Utils.TableData).TableID
                            ' The track type is stored as the combo box index, so the list order
                            ' must match the Tracks.TrackTypes values used by GetTrackTypeName and
                            ' DoWork.
                            [of].trackType = cbTrackType.SelectedIndex
                            [of].folderPath = txFolderPath.Text
                            Var.syncList.Add([of])

                            UpdateUI()
                        End If
                    End If
                Else
                    ' Edit mode overwrites the entry in place and does not run the duplicate check
                    ' used when adding.
                    If IsNumeric(butSaveSync.Tag) Then
                        If txFolderPath.TextLength > 0 Then
                            Var.syncList(CInt(butSaveSync.Tag)).catID = CType(cbCategory.SelectedItem, Utils.TableData).TableID
                            Var.syncList(CInt(butSaveSync.Tag)).subcatID = CType(cbSubcategory.SelectedItem, Utils.TableData).TableID
                            Var.syncList(CInt(butSaveSync.Tag)).genreID = CType(cbGenre.SelectedItem, Utils.TableData).TableID
                            Var.syncList(CInt(butSaveSync.Tag)).trackType = cbTrackType.SelectedIndex
                            Var.syncList(CInt(butSaveSync.Tag)).folderPath = txFolderPath.Text
                        Else
                            MsgBox("Please select a folder to sync the selected subcategory!",
                                   MsgBoxStyle.Critical, "Missing Folder")
                            butSaveSync.Image = My.Resources._16x16save_alt
                            Exit Sub
                        End If
                    End If
                    ' Returns to add mode and re-enables the grid that DgSyncs_CellClick disabled
                    ' while editing.
                    butSaveSync.Tag = "-1"
                    dgSyncs.Enabled = True
                    UpdateUI()
                End If
            End If
        End If
    End Sub

    Private Sub DgSyncs_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgSyncs.CellClick
        If Vars.currentUser.ACLExists(Var.PluginName, "Modify Syncs", True) Then
            If e.RowIndex < 0 Then Exit Sub
            ' Column 5 loads the row into the editors and column 6 removes the entry. The row
            ' index is used directly as the syncList index.
            Select Case e.ColumnIndex
                Case 5
                    If MessageBox.Show("Do you really want to modify this sync?", "Confirmation", MessageBoxButtons.YesNo) = DialogResult.Yes Then
                        ' Selecting the category raises SelectedIndexChanged, which reloads the
                        ' subcategory list. It must run before the subcategory loop searches that
                        ' list.
                        For i As Integer = 0 To cbCategory.Items.Count - 1
                            If CType(cbCategory.Items(i), Utils.TableData).TableID = Var.syncList(e.RowIndex).catID Then
                                cbCategory.SelectedIndex = i
                                Exit For
                            End If
                        Next
                        For i As Integer = 0 To cbSubcategory.Items.Count - 1
                            If CType(cbSubcategory.Items(i), Utils.TableData).TableID = Var.syncList(e.RowIndex).subcatID Then
                                cbSubcategory.SelectedIndex = i
                                Exit For
                            End If
                        Next
                        For i As Integer = 0 To cbGenre.Items.Count - 1
                            If CType(cbGenre.Items(i), Utils.TableData).TableID = Var.syncList(e.RowIndex).genreID Then
                                cbGenre.SelectedIndex = i
                                Exit For
                            End If
                        Next
                        cbTrackType.SelectedIndex = Var.syncList(e.RowIndex).trackType
                        txFolderPath.Text = Var.syncList(e.RowIndex).folderPath

                        FolderBrowserDialog1.SelectedPath = Var.syncList(e.RowIndex).folderPath
                        butSaveSync.Image = My.Resources._16x16save_alt
                        ' The row index in Tag switches the save button to edit mode. The grid
                        ' stays disabled until saving, so the index cannot be changed by another
                        ' click.
                        butSaveSync.Tag = e.RowIndex
                        dgSyncs.Enabled = False
                    End If
                Case 6
                    If MessageBox.Show("Do you really want to delete this sync?", "Confirmation", MessageBoxButtons.YesNo) = DialogResult.Yes Then
                        Var.syncList.RemoveAt(e.RowIndex)
                        UpdateUI()
                    End If
            End Select
        End If
    End Sub

    ''' <summary>
    ''' Does not touch isEvent, so after a run started here the form closes only if SyncNow set the
    ''' flag earlier.
    ''' </summary>
    Private Sub ButSyncNow_Click(sender As Object, e As EventArgs) Handles butSyncNow.Click
        butSyncNow.Enabled = False
        BackgroundWorker1.RunWorkerAsync()
    End Sub

    Private Sub ButClose_Click(sender As Object, e As EventArgs) Handles butClose.Click
        If BackgroundWorker1.IsBusy AndAlso BackgroundWorker1.WorkerSupportsCancellation Then
            BackgroundWorker1.CancelAsync()
        End If
        ' The mapping list is persisted only at this point, just before the form closes.
        Var.SaveSyncs()
        Me.Close()
    End Sub

    Private Sub CbTrackType_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbTrackType.SelectedIndexChanged
        Select Case cbTrackType.SelectedIndex
            ' These track type indices cannot be synced to a folder and are reset to index 0.
            ' Setting SelectedIndex raises this event again, and index 0 passes.
            Case 5, 8, 9, 11, 12, 13, 14
                MsgBox("Selected type cannot be synced to a folder!", vbExclamation, "Wrong Type")
                cbTrackType.SelectedIndex = 0
        End Select
    End Sub
End Class
