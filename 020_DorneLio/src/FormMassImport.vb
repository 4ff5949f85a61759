' Imports every playable file found in a chosen folder, optionally with its subfolders, as tracks
' of one subcategory, and shows progress while it runs. Load fills the category, genre, type and
' play-action lists, and Browse picks the folder. The import button copies the control values into
' form fields, may clear the subcategory, disables the controls and starts the background worker.
' DoWork reads only those fields, imports or skips each file, writes a text log and reports a
' status line per file. ProgressChanged moves the bar, and RunWorkerCompleted re-enables the
' controls and tells plugins to reload.
Option Strict Off
Option Explicit On

Imports garraVan
Imports garraVan.Utils

Public Class FormMassImport
    ''' <summary>
    ''' Status line for the current file, rebuilt for each file in DoWork and passed as the user
    ''' state of ReportProgress.
    ''' </summary>
    Dim Melodie As String = ""

    ''' <summary>
    ''' These fields copy the control values on the UI thread before RunWorkerAsync, so the worker
    ''' does not read controls while it runs.
    ''' </summary>
    Dim songType As Integer
    Dim songSubcategory As Integer
    Dim songGenre As Integer
    Dim songPlayLimit As Integer
    Dim songLimitAction As Integer
    Dim songPriority As Decimal
    Dim songEnabled As Boolean
    Dim genreID3 As Boolean = False
    Dim allowDuplicates As Boolean = False

    ''' <summary>
    ''' The folder that DoWork scans. It is set only on load, from the last used path, or by Browse,
    ''' so typing into txDir does not change it.
    ''' </summary>
    Dim ImportPath As String = ""
    Dim ProgressValue As Integer
    Dim ProgressMax As Integer
    Dim AutoFades As Boolean = False
    Dim AutoGenre As Boolean = False
    Dim newFile As String = "Import Directory.xml"
    Dim useId3Data As Boolean = False

    ''' <summary>
    ''' The assigned value is ignored. Any assignment refills the category and genre lists and
    ''' selects the first genre, so another form can refresh this one after editing categories.
    ''' </summary>
    Friend WriteOnly Property ReloadCategories As Boolean
        Set(value As Boolean)
            Categories.PopulateCatList(cbCategory, False)
            Categories.PopulateGenreList(cbGenre, False)
            If cbGenre.Items.Count > 0 Then cbGenre.SelectedIndex = 0
        End Set
    End Property

    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub FormMassImportLoad(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
        Me.TopMost = Vars.AlwaysOnTop
        LoadLanguage()
        ' Restores the last folder only if it still exists on disk.
        If IO.Directory.Exists(Vars.LastUsedPath) Then
            txDir.Text = Vars.LastUsedPath
            ImportPath = Vars.LastUsedPath
        End If
        cmbPlayAction.SelectedIndex = 0
        nPriority.Value = Vars.DefaultTrackPriority
        Categories.PopulateCatList(cbCategory, False)
        Categories.PopulateGenreList(cbGenre, False)
        If cbGenre.Items.Count > 0 Then cbGenre.SelectedIndex = 0
        cbsType.SelectedIndex = 0
    End Sub

    Private Sub LoadLanguage()
        Me.Text = Lang.GetString(newFile, "MainTitle", "")
        topLabel.Text = Lang.GetString(newFile, "MainTitle", "")
        ' Walks every control in tab order, including nested ones. A control takes a translated
        ' caption only when the language file has a non-empty entry under the control's name.
        Dim n As Control = Me.GetNextControl(Me, True)
        While Not (n Is Nothing)
            If TypeOf n Is Button Or TypeOf n Is Label Or TypeOf n Is CheckBox Or TypeOf n Is Lybra.Forms.Controls.HoverGradientButton Or TypeOf n Is Lybra.Forms.Controls.GradientLabel Or TypeOf n Is Lybra.Forms.Controls.GradientLabel Then
                If Lang.GetString(newFile, n.Name, "").Length > 0 Then n.Text = Lang.GetString(newFile, n.Name, "")
            End If
            n = Me.GetNextControl(n, True)
        End While
        n = Nothing

        Categories.PopulateTrackTypeList(cbsType, False)

        ' The three entries are added in this order because the selected index is stored as
        ' songLimitAction.
        cmbPlayAction.Items.Clear()
        cmbPlayAction.Items.Add(Lang.GetString(newFile, "playaction0", ""))
        cmbPlayAction.Items.Add(Lang.GetString(newFile, "playaction1", ""))
        cmbPlayAction.Items.Add(Lang.GetString(newFile, "playaction2", ""))
    End Sub

    Private Sub BImportDirectoryClick(ByVal sender As Object, ByVal e As EventArgs) Handles bImportDirectory.Click
        If txDir.Text.Length = 0 Then Exit Sub

        ' This needs a selected subcategory. Clearing runs after the play limit is read, and the
        ' import still starts after a failed clear.
        songSubcategory = CType(cbSubcategory.SelectedItem, TableData).TableID
        ' Under Option Strict Off the text is converted to Integer implicitly. Non-numeric text
        ' raises a conversion error here, before anything is cleared or started.
        songPlayLimit = tPlayLimit.Text
        If ckClearCategory.Checked = True Then
            Try
                Tracks.ClearSubcategory(songSubcategory)
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        End If

        songLimitAction = cmbPlayAction.SelectedIndex
        AutoFades = ckAutoFades.Checked
        AutoGenre = ckAutoGenre.Checked
        songPriority = nPriority.Value
        songType = cbsType.SelectedIndex
        ' Requires a selected genre item. With auto genre on, this value is later ignored for
        ' files whose tags can be read.
        songGenre = CType(cbGenre.SelectedItem, TableData).TableID
        songEnabled = ckEnabled.Checked
        bImportDirectory.Enabled = False
        bBrowse.Enabled = False
        grContainer.Enabled = False
        butLogs.Enabled = False
        genreID3 = ckAutoGenre.Checked
        useId3Data = ckId3Data.Checked
        ' Controls stay disabled until RunWorkerCompleted turns them back on, which blocks a
        ' second concurrent run.
        lbStatus.Text = "Searching for compatible files, please wait..."
        backgroundWorker1.RunWorkerAsync()
    End Sub

    Private Sub BBrowseClick(ByVal sender As Object, ByVal e As EventArgs) Handles bBrowse.Click
        ' Opens the dialog at the last used folder if it still exists. A chosen folder is saved
        ' both in memory and to settings.
        If IO.Directory.Exists(Vars.LastUsedPath) Then folderBrowserDialog1.SelectedPath = Vars.LastUsedPath
        If Not (folderBrowserDialog1.ShowDialog() = DialogResult.Cancel) Then
            ImportPath = folderBrowserDialog1.SelectedPath
            Vars.LastUsedPath = ImportPath
            Settings.Item("settings_general", "LastUsedPath", "") = ImportPath
            txDir.Text = ImportPath
            folderBrowserDialog1.Dispose()
        End If
    End Sub

    Private Sub CbCategorySelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cbCategory.SelectedIndexChanged
        Dim id As Integer = CType(cbCategory.SelectedItem, TableData).TableID
        Categories.PopulateSubCatList(id, cbSubcategory, False)
        If cbSubcategory.Items.Count > 0 Then
            cbSubcategory.SelectedIndex = 0
        Else
            MsgBox("You cannot import songs in this category because it doesn't have any subcategory!", vbExclamation, "Warning")
        End If
        ' Maps a category's position in the list to a default track-type index. For example,
        ' category index 3 or 4 selects type index 1, and index 10 selects type 5. Unlisted
        ' positions fall back to type 0. Setting cbsType runs its own handler, which may reject
        ' the type.
        Select Case cbCategory.SelectedIndex
            Case 0
                cbsType.SelectedIndex = 0
            Case 2
                cbsType.SelectedIndex = 2
            Case 3
                cbsType.SelectedIndex = 1
            Case 4
                cbsType.SelectedIndex = 1
            Case 5
                cbsType.SelectedIndex = 4
            Case 6
                cbsType.SelectedIndex = 4
            Case 10
                cbsType.SelectedIndex = 5
            Case Else
                cbsType.SelectedIndex = 0
        End Select
    End Sub

    Private Sub BackgroundWorker1DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles backgroundWorker1.DoWork
        ' Runs on the worker thread. An empty path ends the run at once, so RunWorkerCompleted
        ' still re-enables the controls.
        If String.IsNullOrEmpty(ImportPath) Then
            MsgBox("You didn't selected any directory to import!", vbExclamation, "Select Directory")
            Exit Sub
        End If

        Dim theFile As String
        Dim files As List(Of String)
        If ckSubdirs.Checked = True Then
            files = GetFilesRecursive(ImportPath, Vars.PlayFormats, True)
        Else
            files = GetFilesRecursive(ImportPath, Vars.PlayFormats, False)
        End If

        ProgressValue = 0
        ' ProgressMax holds the file count, so the progress value is a count of files, not a
        ' percentage.
        ProgressMax = files.Count
        Dim lastfile As String = Nothing
        Dim sw As IO.StreamWriter = Nothing

        Try
            ' The Logs folder and the log file are relative to the process's current directory.
            If Not (IO.Directory.Exists("Logs")) Then IO.Directory.CreateDirectory("Logs")
        Catch ex As Exception
            LogMe("Directory Import: Error creating Logs folder: " & ex.Message, True)
        End Try

        Try
            ' Creating the writer this way replaces the previous run's log. If it fails, sw stays
            ' Nothing, each later write fails into its own catch, and the import goes on without a
            ' log file.
            sw = New IO.StreamWriter("Logs\Directory Import.txt")
        Catch ex2 As Exception
            LogMe("Directory Import: Error opening log file: " & ex2.Message, True)
        End Try

        Dim i As Integer
        Try
            For Each theFile In files
                lastfile = theFile
                ' Cancellation is checked only before each file, so a file already being imported
                ' always completes.
                If backgroundWorker1.CancellationPending = True Then
                    e.Cancel = True
                    Exit For
                Else
                    ' Perform a time consuming operation and report progress.
                    Dim Cancion As New SongData
                    Cancion.PlayerID = 0
                    ' Builds a status line from the 1-based position. With i = 4 and 12 files it
                    ' reads "5/12. name", and a result tag is appended later.
                    Melodie = i + 1 & "/" & files.Count & ". " & FileNameWithoutExtension(theFile)
                    i += 1
                    ProgressValue = i
                    Dim exists As Boolean = False
                    ' With duplicates allowed, the existence lookup is skipped and every file is
                    ' imported again.
                    If allowDuplicates = True Then
                        exists = False
                    Else
                        exists = Tracks.TrackExists(theFile)
                    End If
                    If exists = False Then
                        ' GetFileInfo returns a new object that replaces the one created above.
                        ' Type and subcategory are then set from the form's values.
                        Cancion = Tracks.GetFileInfo(theFile, CType(songType, Tracks.TrackTypes), AutoFades)
                        Cancion.Path = theFile
                        Cancion.TrackType = CType(songType, Tracks.TrackTypes)
                        Cancion.IDSubcat = songSubcategory
                        If AutoGenre = True Then
                            ' Opens a BASS stream to read the file's tags. A non-empty genre tag
                            ' is mapped to a genre ID, and an empty one maps to "Unknown". If tag
                            ' reading fails, IDGenre keeps the value from GetFileInfo. The stream
                            ' is freed right after, but PlayerID keeps the handle.
                            Dim tag_info As Un4seen.Bass.AddOn.Tags.TAG_INFO = New Un4seen.Bass.AddOn.Tags.TAG_INFO(Cancion.Path)
                            Cancion.PlayerID = Un4seen.Bass.Bass.BASS_StreamCreateFile(Cancion.Path, 0, 0, Un4seen.Bass.BASSFlag.BASS_SAMPLE_FLOAT)
                            If Un4seen.Bass.AddOn.Tags.BassTags.BASS_TAG_GetFromFile(Cancion.PlayerID, tag_info) Then
                                If String.IsNullOrEmpty(tag_info.genre) = False Then
                                    Cancion.IDGenre = Categories.AutoGenre(tag_info.genre.ToString.Trim)
                                Else
                                    Cancion.IDGenre = Categories.AutoGenre("Unknown")
                                End If
                            End If
                            tag_info = Nothing
                            Un4seen.Bass.Bass.BASS_StreamFree(Cancion.PlayerID)
                        Else
                            Cancion.IDGenre = songGenre
                        End If
                        Cancion.Enabled = songEnabled
                        Cancion.Weight = songPriority
                        Cancion.PlayLimit = songPlayLimit
                        Cancion.LimitAction = songLimitAction
                        Cancion.HighPrecision = 0
                        ' Cue times from the file's ID3 data replace those from GetFileInfo only
                        ' when data was found.
                        If useId3Data = True Then
                            Dim CueData As String = Tracks.ID3CueData(theFile)
                            If CueData IsNot Nothing Then
                                Cancion.CueTimes = CueData
                            End If
                        End If
                        ' A zero PlayerID counts as a file that could not be read. That is the
                        ' value left by GetFileInfo or, with auto genre, the stream handle from
                        ' above.
                        If Cancion.PlayerID <> 0 Then
                            If Tracks.ImportTrack(Cancion) = True Then
                                Melodie = Melodie & " [OK]"
                                Try
                                    sw.WriteLine(Date.Now.ToString & " - " & "Imported: " & Cancion.Path)
                                Catch ex As Exception
                                    LogMe("Directory Import: Error writing log: " & ex.Message, True)
                                End Try
                            Else
                                Melodie = Melodie & " [IMPORT FAILED!]"
                                LogMe("Directory Import: Error importing file " & Cancion.Path, True)
                                Try
                                    sw.WriteLine(Date.Now.ToString & " - " & "Failed Importing File: " & Cancion.Path)
                                Catch ex As Exception
                                    LogMe("Directory Import: Error writing log: " & ex.Message, True)
                                End Try
                            End If
                        Else
                            Melodie = Melodie & " [FAILED READING FILE!]"
                            LogMe("Directory Import: Error reading file " & Cancion.Path, True)
                            Try
                                sw.WriteLine(Date.Now.ToString & " - " & "Error Reading File: " & Cancion.Path)
                            Catch ex As Exception
                                LogMe("Directory Import: Error writing log: " & ex.Message, True)
                            End Try
                        End If
                    Else
                        Melodie = Melodie & " [ALREADY EXISTS!]"
                        Try
                            sw.WriteLine(Date.Now.ToString & " - " & "File Already Exists: " & theFile)
                        Catch ex As Exception
                            LogMe("Directory Import: Error writing log: " & ex.Message, True)
                        End Try
                    End If
                    ' Sends the file count and the finished status line to ProgressChanged on the
                    ' UI thread. Melodie is then cleared for the next file.
                    backgroundWorker1.ReportProgress(i, Melodie)
                    Cancion = Nothing
                    Melodie = Nothing
                    ' Each file takes at least 100 ms. For example, 600 files need at least a
                    ' minute.
                    Threading.Thread.Sleep(100)
                End If
            Next
        Catch ex As Exception
            LogMe("Mass Import Error: " & ex.Message & " - " & lastfile, True)
        Finally
            i = 0
            If sw IsNot Nothing Then sw.Dispose()
        End Try
        ProgressValue = 0
    End Sub

    Private Sub BackgroundWorker1ProgressChanged(ByVal sender As Object, ByVal e As System.ComponentModel.ProgressChangedEventArgs) Handles backgroundWorker1.ProgressChanged
        ' The bar's maximum is set on every report because ProgressMax is known only once the
        ' worker has listed the files.
        progressBar1.Maximum = ProgressMax
        progressBar1.Value = e.ProgressPercentage
        lbStatus.Text = e.UserState.ToString()
    End Sub

    Private Sub BackgroundWorker1RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles backgroundWorker1.RunWorkerCompleted
        bImportDirectory.Enabled = True
        bBrowse.Enabled = True
        grContainer.Enabled = True
        butLogs.Enabled = True

        ' Runs after success, cancellation or error alike. Plugins that ask for UI-change notices
        ' reload their categories, since the import may have added tracks or genres.
        If Not MainForm.Plugins Is Nothing Then
            For Each p As IPlugin In MainForm.PluginList
                If p.NotifyOnUIChange = True Then p.ReloadCategories()
            Next
        End If
    End Sub

    Private Sub BCancelClick(ByVal sender As Object, ByVal e As EventArgs) Handles bCancel.Click
        Me.Close()
    End Sub

    Private Sub BEditCategClick(ByVal sender As Object, ByVal e As EventArgs) Handles bEditCateg.Click
        ' Passes this form to the editor, which can use it to refresh these lists, for example
        ' through ReloadCategories.
        Dim cedit As FormCategories = New FormCategories(Me)
        cedit.Show()
    End Sub

    Private Sub cbsType_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbsType.SelectedIndexChanged
        Select Case cbsType.SelectedIndex
            ' These track types cannot be imported from a folder. The type and the category both
            ' reset to the first entry, and changing the category also runs its handler.
            Case Tracks.TrackTypes.InternetStream, Tracks.TrackTypes.Podcast, Tracks.TrackTypes.Request, Tracks.TrackTypes.PlaylistEvent, Tracks.TrackTypes.FileByDate, Tracks.TrackTypes.NewestFromFolder
                MsgBox("The selected type of track cannot be imported from folders!", vbInformation, "Notice")
                cbsType.SelectedIndex = 0
                cbCategory.SelectedIndex = 0
            Case Else
                songType = cbsType.SelectedIndex
        End Select
    End Sub

    Private Sub ckAutoGenre_CheckedChanged(sender As Object, e As EventArgs) Handles ckAutoGenre.CheckedChanged
        ' With auto genre on, the genre list is disabled because each file's genre comes from its
        ' tags.
        If ckAutoGenre.Checked = True Then
            cbGenre.Enabled = False
        Else
            cbGenre.Enabled = True
        End If
    End Sub

    Private Sub butLogs_Click(sender As Object, e As EventArgs) Handles butLogs.Click
        ' The same relative path DoWork writes to. It is opened with the program associated with
        ' text files.
        Dim LogPath As String = "Logs\Directory Import.txt"
        If IO.File.Exists(LogPath) Then
            System.Diagnostics.Process.Start(LogPath)
        Else
            MsgBox("Import log file doesn't exist yet!", vbExclamation, "Error")
        End If
    End Sub

    Private Sub ckAllowDuplicates_CheckedChanged(sender As Object, e As EventArgs) Handles ckAllowDuplicates.CheckedChanged
        If ckAllowDuplicates.Checked = True Then
            MsgBox("If you will allow duplicates, each file will be treated as a different track, so the repeat rules might not work as expected!", vbExclamation, "Warning")
        End If
        ' Read by DoWork, so the setting takes effect only for the next import.
        allowDuplicates = ckAllowDuplicates.Checked
    End Sub

    Private Sub FormMassImportFormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        Try
            ' Requests cancellation, which the worker sees before its next file. Any exception
            ' from the request is swallowed so the form can still close.
            backgroundWorker1.CancelAsync()
        Catch ex As Exception
        End Try
    End Sub
End Class
