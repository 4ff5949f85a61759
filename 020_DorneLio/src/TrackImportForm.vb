Imports garraVan
Imports System.ComponentModel
Imports System.IO
Imports Un4seen.Bass
Imports Un4seen.Bass.AddOn.Tags


Partial Public Class TrackImportForm
    Dim strStatus As String = ""
    ''' <summary>
    ''' These fields are filled on the UI thread by bImportDirectory_Click just before the worker
    ''' starts. DoWork reads them instead of the option controls, so every file in one run gets the
    ''' same settings.
    ''' </summary>
    Dim iTrackType As Integer
    Dim iSubcategory As Integer
    Dim iGenre As Integer
    Dim iPlayLimit As Integer
    Dim iLimitAction As Integer
    Dim dbWeight As Decimal
    Dim bEnabled As Boolean
    Dim bAutoGenre As Boolean = False
    Dim strDirPath As String = ""
    ''' <summary>
    ''' DoWork sets iCounter and iTotalFiles; the progress handler uses iTotalFiles as the bar
    ''' maximum.
    ''' </summary>
    Dim iCounter As Integer
    Dim iTotalFiles As Integer
    Dim bAutoFades As Boolean = False
    Dim bGenreFromTags As Boolean = False
    Dim dpStartDate As Date
    Dim dpEndDate As Date
    Private ReadOnly sKey As String = "LoadAudioFiles"
    Dim bId3Data As Boolean = False
    Dim bAnalyze As Boolean

    Public Sub New()
        InitializeComponent()
        Me.TopMost = Vars.AlwaysOnTop
    End Sub

    ''' <summary>
    ''' Assigning any value triggers a refresh and the value itself is ignored. The category and
    ''' genre lists are repopulated and the first genre is selected when there is one.
    ''' </summary>
    Friend WriteOnly Property ReloadGenres() As Boolean
        Set(ByVal value As Boolean)
            Categories.PopulateCatList(cbCategory, False)
            Categories.PopulateGenreList(cbGenre, False)
            If cbGenre.Items.Count > 0 Then
                cbGenre.SelectedIndex = 0
            End If
        End Set
    End Property

    Private Sub TrackImportForm_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        ' ApplyLanguage has to run first because it refills cbsType and cmbPlayAction. Setting
        ' SelectedIndex = 0 on an empty list would throw.
        ApplyLanguage()
        Categories.PopulateCatList(cbCategory, False)
        Categories.PopulateGenreList(cbGenre, False)
        If cbGenre.Items.Count > 0 Then
            cbGenre.SelectedIndex = 0
        End If
        Categories.PopulateCatList(cbCatMoveTo, False)
        cbsType.SelectedIndex = 0
        cmbPlayAction.SelectedIndex = 0
        ' nPriority has Minimum 1 and the default Maximum of 100, so Vars.DefaultTrackPriority
        ' outside 1–100 makes this assignment throw ArgumentOutOfRangeException.
        nPriority.Value = New Decimal(Vars.DefaultTrackPriority)
        dpStart.Checked = False
        dpEnd.Checked = False
        If Directory.Exists(Vars.LastUsedPath) Then
            txDir.Text = Vars.LastUsedPath
        End If
        ' When the feature is off the analysis box is forced off. DoWork checks
        ' Vars.IsFeatureEnabled() again before setting Loudness.
        If Not Vars.IsFeatureEnabled() Then
            CKBSAnalyze.Enabled = False
            CKBSAnalyze.Checked = False
        End If
    End Sub

    Private Sub ApplyLanguage()
        Me.Text = Lang.GetString(sKey, "", "")
        lbTrackOptions.Text = Lang.GetString(sKey, "", "")
        Dim ctl As Control = Me.GetNextControl(Me, True)
        Do While ctl IsNot Nothing
            ' Each selected control has its Text replaced only when the language lookup returns
            ' non-empty text, so the designer text stays as the fallback. GetNextControl with
            ' forward = True also walks the children of grpDefaultOptions, so the grouped labels
            ' and check boxes are translated too.
            If TypeOf ctl Is Button Or TypeOf ctl Is Label Or TypeOf ctl Is CheckBox Or TypeOf ctl Is garraVan.Evritec.Forms.Controls.HoverGradientButton Or TypeOf ctl Is garraVan.Evritec.Forms.Controls.GradientLabel Or TypeOf ctl Is garraVan.Evritec.Forms.Controls.GradientLabel Then
                If Lang.GetString(sKey, ctl.Name, "").Length > 0 Then
                    ctl.Text = Lang.GetString(sKey, ctl.Name, "")
                End If
            End If
            ctl = Me.GetNextControl(ctl, True)
        Loop
        Categories.PopulateTrackTypeList(cbsType, False)
        ' The order of these four items matters: index 3 is read as the move-to action by
        ' bImportDirectory_Click and cmbPlayAction_SelectedIndexChanged.
        cmbPlayAction.Items.Clear()
        cmbPlayAction.Items.Add(Lang.GetString(sKey, "", ""))
        cmbPlayAction.Items.Add(Lang.GetString(sKey, "", ""))
        cmbPlayAction.Items.Add(Lang.GetString(sKey, "", ""))
        cmbPlayAction.Items.Add(Lang.GetString(sKey, "", ""))
    End Sub

    ''' <summary>
    ''' Nothing happens while txDir is empty. The inputs stay disabled until RunWorkerCompleted
    ''' re-enables them, which also stops a second RunWorkerAsync call on a busy worker. DoWork
    ''' imports from strDirPath, which is taken from txDir here.
    ''' </summary>
    Private Sub bImportDirectory_Click(ByVal sender As Object, ByVal e As EventArgs) Handles bImportDirectory.Click
        If txDir.TextLength <> 0 Then
            strDirPath = txDir.Text
            iSubcategory = CType(cbSubcategory.SelectedItem, garraVan.Utils.TableData).TableID
            bAnalyze = CKBSAnalyze.Checked
            ' Clearing runs synchronously before the import starts. If it fails, the message is
            ' shown and the import still goes ahead.
            If ckClearCategory.Checked Then
                Try
                    Tracks.ClearSubcategory(iSubcategory)
                Catch ex As Exception
                    MsgBox(ex.Message, MsgBoxStyle.OkOnly, Nothing)
                End Try
            End If
            ' CInt rounds numeric text to the nearest even integer on .5, so "2.5" gives 2 and
            ' "3.5" gives 4; text that is not a number throws.
            iPlayLimit = CInt(tPlayLimit.Text)
            ' A negative LimitAction carries the destination subcategory, so subcategory 12 is
            ' stored as -12. Zero to two are the plain action indexes.
            If cmbPlayAction.SelectedIndex = 3 Then
                iLimitAction = CType(cbSubcatMoveTo.SelectedItem, garraVan.Utils.TableData).TableID * -1
            Else
                iLimitAction = cmbPlayAction.SelectedIndex
            End If
            dbWeight = nPriority.Value
            ' The list index is later cast to Tracks.TrackTypes in DoWork, so the order of cbsType
            ' items must follow that enum.
            iTrackType = cbsType.SelectedIndex
            iGenre = CType(cbGenre.SelectedItem, garraVan.Utils.TableData).TableID
            If dpStart.Checked Then
                ' The date is parsed from the picker's formatted Text rather than Value, so
                ' seconds are dropped.
                dpStartDate = CDate(dpStart.Text)
            Else
                dpStartDate = CDate("")
            End If
            If dpEnd.Checked Then
                dpEndDate = CDate(dpEnd.Text)
            Else
                dpEndDate = CDate("")
            End If
            bAutoFades = ckAutoFades.Checked
            ' The same check box feeds both flags; DoWork reads only bGenreFromTags.
            bGenreFromTags = ckAutoGenre.Checked
            bAutoGenre = ckAutoGenre.Checked
            bEnabled = ckEnabled.Checked
            bImportDirectory.Enabled = False
            bBrowse.Enabled = False
            grpDefaultOptions.Enabled = False
            butLogs.Enabled = False
            bId3Data = ckId3Data.Checked
            lbStatus.Text = ""
            backgroundWorker1.RunWorkerAsync()
        End If
    End Sub

    Private Sub bBrowse_Click(ByVal sender As Object, ByVal e As EventArgs) Handles bBrowse.Click
        If Directory.Exists(Vars.LastUsedPath) Then
            folderBrowserDialog1.SelectedPath = Vars.LastUsedPath
        End If
        If folderBrowserDialog1.ShowDialog() <> System.Windows.Forms.DialogResult.Cancel Then
            ' The chosen path is saved to Vars.LastUsedPath and the settings, so the next Load and
            ' the next browse start there.
            strDirPath = folderBrowserDialog1.SelectedPath
            Vars.LastUsedPath = strDirPath
            Settings.Item("", "", "") = strDirPath
            txDir.Text = strDirPath
            folderBrowserDialog1.Dispose()
        End If
    End Sub

    Private Sub cbCategory_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cbCategory.SelectedIndexChanged
        ' The subcategory list is rebuilt for the new category and its first entry selected. A
        ' default track type is then chosen by the category's position, and positions not listed
        ' keep the current type.
        Dim catId As Integer = CType(cbCategory.SelectedItem, garraVan.Utils.TableData).TableID
        Categories.PopulateSubCatList(catId, cbSubcategory, False)
        If cbSubcategory.Items.Count > 0 Then
            cbSubcategory.SelectedIndex = 0
        Else
            MsgBox("", MsgBoxStyle.Exclamation, "")
        End If
        Select Case cbCategory.SelectedIndex
            Case 0
                cbsType.SelectedIndex = 0
            Case 1, 7, 8, 9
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
            ' Setting index 5 fires cbsType_SelectedIndexChanged, which rejects 5. That resets the
            ' type to 0 and the category to 0, and this handler then runs again for category 0.
            Case 10
                cbsType.SelectedIndex = 5
        End Select
    End Sub

    Private Sub backgroundWorker1_DoWork(ByVal sender As Object, ByVal e As DoWorkEventArgs) Handles backgroundWorker1.DoWork
        ' Files are imported one at a time. Files already in the library are skipped, and a
        ' SongData record is built from the snapshot fields for each new one. A line per file goes
        ' to the log writer, and progress is reported after every file.
        Dim files As List(Of String)
        Dim counter As Integer
        Dim filePath As String
        Dim track As SongData
        Dim tagInfo As TAG_INFO
        Dim cueData As String
        If Not String.IsNullOrEmpty(strDirPath) Then
            If ckSubdirs.Checked Then
                files = garraVan.Utils.GetFilesRecursive(strDirPath, Vars.PlayFormats, True)
            Else
                files = garraVan.Utils.GetFilesRecursive(strDirPath, Vars.PlayFormats, False)
            End If
            ' A run over 250 files ends with iTotalFiles = 250 and reports progress values from 1
            ' to 250.
            iCounter = 0
            iTotalFiles = files.Count
            Dim lastFile As String = Nothing
            Dim writer As StreamWriter = Nothing
            Try
                If Not Directory.Exists("") Then
                    Directory.CreateDirectory("")
                End If
            Catch ex As Exception
                garraVan.Utils.LogMe("" & ex.Message, True)
            End Try
            Try
                writer = New StreamWriter("")
            Catch ex As Exception
                garraVan.Utils.LogMe("" & ex.Message, True)
            End Try
            ' One Try surrounds the whole loop, so an exception on any file ends the run. It is
            ' logged with lastFile, and Finally still disposes the writer.
            Try
                For Each filePath In files
                    lastFile = filePath
                    ' The cancel flag is checked before each file and comes from the CancelAsync
                    ' in FormClosing. The file in progress always finishes.
                    If backgroundWorker1.CancellationPending Then
                        e.Cancel = True
                        Exit For
                    End If
                    ' PlayerID starts at 0 and later acts as the success test. It keeps whatever
                    ' GetFileInfo set, unless the tag branch overwrites it with the BASS stream
                    ' handle.
                    track = New SongData With {.PlayerID = 0}
                    ' The status text starts with the 1-based position. counter is incremented
                    ' right after, so ReportProgress receives that same number.
                    strStatus = CStr(counter + 1) & "" & CStr(files.Count) & "" & garraVan.Utils.FileNameWithoutExtension(filePath)
                    counter += 1
                    iCounter = counter
                    If Not Tracks.TrackExists(filePath) Then
                        track = Tracks.GetFileInfo(filePath, CType(iTrackType, Tracks.TrackTypes), bAutoFades)
                        track.Path = filePath
                        track.TrackType = CType(iTrackType, Tracks.TrackTypes)
                        track.IDSubcat = iSubcategory
                        If bGenreFromTags Then
                            tagInfo = New TAG_INFO(track.Path)
                            ' The stream is opened only to read tags and is freed at the end of
                            ' this branch. BASS_StreamCreateFile returns 0 for a file it cannot
                            ' open, and that sends the track down the failure branch below.
                            track.PlayerID = Bass.BASS_StreamCreateFile(track.Path, 0L, 0L, BASSFlag.BASS_SAMPLE_FLOAT)
                            ' If no tags can be read, IDGenre keeps the value GetFileInfo gave it.
                            If BassTags.BASS_TAG_GetFromFile(track.PlayerID, tagInfo) Then
                                If String.IsNullOrEmpty(tagInfo.genre) Then
                                    track.IDGenre = Categories.AutoGenre("")
                                Else
                                    ' The tag genre is trimmed and mapped through
                                    ' Categories.AutoGenre. A blank tag also goes through
                                    ' AutoGenre.
                                    track.IDGenre = Categories.AutoGenre(tagInfo.genre.ToString().Trim())
                                End If
                            End If
                            tagInfo = Nothing
                            Bass.BASS_StreamFree(track.PlayerID)
                        Else
                            track.IDGenre = iGenre
                        End If
                        track.Enabled = bEnabled
                        track.Weight = dbWeight
                        track.PlayLimit = iPlayLimit
                        track.LimitAction = iLimitAction
                        track.HighPrecision = 0
                        track.StartDate = dpStartDate
                        track.EndDate = dpEndDate
                        If bId3Data Then
                            cueData = Tracks.ID3CueData(filePath)
                            ' Cue times are replaced only when ID3CueData returns something,
                            ' otherwise GetFileInfo's value stays.
                            If cueData IsNot Nothing Then
                                track.CueTimes = cueData
                            End If
                        End If
                        ' A zero PlayerID is treated as a file that could not be read. It is
                        ' logged and never imported.
                        If track.PlayerID = 0 Then
                            strStatus &= ""
                            garraVan.Utils.LogMe("" & track.Path, True)
                            Try
                                writer.WriteLine(Now.ToString() & "" & track.Path)
                            Catch ex As Exception
                                garraVan.Utils.LogMe("" & ex.Message, True)
                            End Try
                        Else
                            ' All three conditions are always evaluated because And does not
                            ' short-circuit. Loudness is set only for these five track types.
                            If bAnalyze And File.Exists(Application.StartupPath & "") And Vars.IsFeatureEnabled() Then
                                Select Case track.TrackType
                                    Case Tracks.TrackTypes.Music, Tracks.TrackTypes.Jingle, Tracks.TrackTypes.Commercial, Tracks.TrackTypes.Podcast, Tracks.TrackTypes.Teaser
                                        track.Loudness = 1
                                End Select
                            End If
                            If Tracks.ImportTrack(track) Then
                                strStatus &= ""
                                Try
                                    writer.WriteLine(Now.ToString() & "" & track.Path)
                                Catch ex As Exception
                                    garraVan.Utils.LogMe("" & ex.Message, True)
                                End Try
                            Else
                                strStatus &= ""
                                garraVan.Utils.LogMe("" & track.Path, True)
                                Try
                                    writer.WriteLine(Now.ToString() & "" & track.Path)
                                Catch ex As Exception
                                    garraVan.Utils.LogMe("" & ex.Message, True)
                                End Try
                            End If
                        End If
                    Else
                        strStatus &= ""
                        Try
                            writer.WriteLine(Now.ToString() & "" & filePath)
                        Catch ex As Exception
                            garraVan.Utils.LogMe("" & ex.Message, True)
                        End Try
                    End If
                    ' The progress value is a file count, not a percentage. ProgressChanged sets
                    ' the bar maximum to iTotalFiles, so the 3rd of 10 files shows 3/10.
                    backgroundWorker1.ReportProgress(counter, strStatus)
                    track = Nothing
                    strStatus = Nothing
                    ' The pause adds at least 100 ms per file, so 600 files take a minute longer.
                    System.Threading.Thread.Sleep(100)
                Next
            Catch ex As Exception
                garraVan.Utils.LogMe("" & ex.Message & "" & lastFile, True)
            Finally
                If writer IsNot Nothing Then
                    writer.Dispose()
                End If
            End Try
            iCounter = 0
        Else
            MsgBox("", MsgBoxStyle.Exclamation, "")
        End If
    End Sub

    Private Sub backgroundWorker1_ProgressChanged(ByVal sender As Object, ByVal e As ProgressChangedEventArgs) Handles backgroundWorker1.ProgressChanged
        ' The maximum is set before the value because a value above Maximum throws.
        progressBar1.Maximum = iTotalFiles
        progressBar1.Value = e.ProgressPercentage
        lbStatus.Text = e.UserState.ToString()
    End Sub

    ''' <summary>
    ''' This runs after a normal finish, a cancel or a caught failure. It restores the inputs and
    ''' notifies the playback engine that tracks were imported.
    ''' </summary>
    Private Sub backgroundWorker1_RunWorkerCompleted(ByVal sender As Object, ByVal e As RunWorkerCompletedEventArgs) Handles backgroundWorker1.RunWorkerCompleted
        bImportDirectory.Enabled = True
        bBrowse.Enabled = True
        grpDefaultOptions.Enabled = True
        butLogs.Enabled = True
        My.Forms.PlaybackEngine.RaiseFeatureEvent(Features.TracksImported, Nothing)
    End Sub

    Private Sub bCancel_Click(ByVal sender As Object, ByVal e As EventArgs) Handles bCancel.Click
        Me.Close()
    End Sub

    Private Sub bEditCateg_Click(ByVal sender As Object, ByVal e As EventArgs) Handles bEditCateg.Click
        ' The form opens modeless and receives this form.
        Dim frm As New GenreCategoryForm(Me)
        frm.Show()
    End Sub

    Private Sub cbsType_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cbsType.SelectedIndexChanged
        Dim index As Integer = cbsType.SelectedIndex
        ' For these type positions a message is shown and both the type and the category go back
        ' to their first entries. Any other choice is stored in iTrackType, though
        ' bImportDirectory_Click reads the index again anyway.
        Select Case index
            Case 5, 8, 9, 11, 12, 13
                MsgBox("", MsgBoxStyle.Information, "")
                cbsType.SelectedIndex = 0
                cbCategory.SelectedIndex = 0
            Case Else
                iTrackType = cbsType.SelectedIndex
        End Select
    End Sub

    Private Sub ckbAutoGenre_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles ckAutoGenre.CheckedChanged
        If ckAutoGenre.Checked Then
            ' With automatic genre on, the manual genre list is disabled and DoWork ignores
            ' iGenre.
            cbGenre.Enabled = False
        Else
            cbGenre.Enabled = True
        End If
    End Sub

    Private Sub butLogs_Click(ByVal sender As Object, ByVal e As EventArgs) Handles butLogs.Click
        Dim logFile As String = ""
        If File.Exists(logFile) Then
            Process.Start(logFile)
        Else
            MsgBox("", MsgBoxStyle.Exclamation, "")
        End If
    End Sub

    Private Sub TrackImportForm_FormClosing(ByVal sender As Object, ByVal e As FormClosingEventArgs) Handles Me.FormClosing
        Try
            ' The call only sets the cancel flag and does not wait. DoWork stops before its next
            ' file.
            backgroundWorker1.CancelAsync()
        Catch ex As Exception
        End Try
    End Sub

    Private Sub cbCatMoveTo_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cbCatMoveTo.SelectedIndexChanged
        ' The move-to subcategory list follows the chosen move-to category.
        Dim catId As Integer = CType(cbCatMoveTo.SelectedItem, garraVan.Utils.TableData).TableID
        Categories.PopulateSubCatList(catId, cbSubcatMoveTo, False)
    End Sub

    Private Sub cmbPlayAction_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cmbPlayAction.SelectedIndexChanged
        ' The move-to lists are usable only for action index 3, the one bImportDirectory_Click
        ' turns into a negative subcategory id.
        If cmbPlayAction.SelectedIndex = 3 Then
            cbSubcatMoveTo.Enabled = True
            cbCatMoveTo.Enabled = True
        Else
            cbSubcatMoveTo.Enabled = False
            cbCatMoveTo.Enabled = False
        End If
    End Sub

    Private Sub cbSubcatMoveTo_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cbSubcatMoveTo.SelectedIndexChanged
        If cbSubcatMoveTo.Items.Count > 0 Then
            ' A subcategory id of zero or less cannot be encoded as a negative LimitAction. The
            ' action is reset to 0, which in turn disables both move-to lists.
            If CType(cbSubcatMoveTo.SelectedItem, garraVan.Utils.TableData).TableID <= 0 Then
                MsgBox("", MsgBoxStyle.Exclamation, "")
                cmbPlayAction.SelectedIndex = 0
            End If
        End If
    End Sub

End Class
