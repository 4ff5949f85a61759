' A dialog for bulk-importing every playable file in a folder into one subcategory, with shared
' play settings applied to each new track. The Load handler and LoadLanguage fill the combos, and
' the category and play-action combos cascade into their dependent lists. The import button copies
' every setting into private fields and then starts backgroundWorker1, so DoWork reads fields
' rather than most controls. DoWork walks the file list, skips known tracks, optionally reads the
' genre tag and measures loudness, imports the rest, and writes one line per file to a log.
' Progress and completion events re-enable the controls, and the Logs button opens the same log.
Imports System.ComponentModel
Imports System.IO
Imports Un4seen.Bass
Imports Un4seen.Bass.AddOn.Tags
Imports garraVan

Partial Public Class ImportForm

    ''' <summary>
    ''' Status line for the current file, rebuilt for each track and handed to ReportProgress as
    ''' UserState, e.g. "3/40 - name - File imported".
    ''' </summary>
    Private Log As String = ""
    ''' <summary>
    ''' Track type as a cbsType index; it is cast straight to Tracks.TrackTypes, so the combo order
    ''' must match that enum.
    ''' </summary>
    Private sType As Integer
    Private iSubcategory As Integer
    Private iGenre As Integer
    Private iLimit As Integer
    ''' <summary>
    ''' Limit action: 0–2 are cmbPlayAction indices, while a negative value is a move target, the
    ''' subcategory ID negated.
    ''' </summary>
    Private iAction As Integer
    Private iWeight As Decimal
    Private bEnabled As Boolean
    Private bGenre As Boolean = False
    Private Folder As String = ""
    ''' <summary>
    ''' Count of files handled so far in the running import; it is reset to 0 at the start and the
    ''' end of each run.
    ''' </summary>
    Private iLastIndex As Integer
    ''' <summary>
    ''' Total files found; ProgressChanged uses it as the progress bar maximum.
    ''' </summary>
    Private iTotal As Integer
    Private bFades As Boolean = False
    Private bAutoGenre As Boolean = False
    Private dStartDate, dEndDate As Date
    ''' <summary>
    ''' Section name used for every Lang.GetString lookup on this form.
    ''' </summary>
    Private ReadOnly langSec As String = "dlgMassImport"
    Private bID3 As Boolean = False
    Private _analyze As Boolean

    Friend WriteOnly Property RefreshLists As Boolean
        Set(value As Boolean)
            ' Setting this property, whatever the value, refills the category and genre lists and
            ' selects the first genre. The move-to category list is not refilled here.
            Dim t As ComboBox = cbCategory
            Categories.PopulateCatList(t, False)
            cbCategory = t
            t = cbGenre
            Categories.PopulateGenreList(t, False)
            cbGenre = t
            If cbGenre.Items.Count > 0 Then cbGenre.SelectedIndex = 0
        End Set
    End Property

    ''' <summary>
    ''' The form follows the application-wide always-on-top setting at construction time only.
    ''' </summary>
    Public Sub New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        Me.TopMost = Vars.AlwaysOnTop
    End Sub

    Private Sub BMassImport_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' LoadLanguage must run first, because it fills cbsType and cmbPlayAction. Setting
        ' SelectedIndex = 0 below would throw on an empty combo.
        LoadLanguage()

        If Directory.Exists(Vars.LastUsedPath) Then txDir.Text = Vars.LastUsedPath

        cmbPlayAction.SelectedIndex = 0
        nPriority.Value = CDec(Vars.DefaultTrackPriority)

        ' Filling cbCategory raises its SelectedIndexChanged, which fills the subcategories and
        ' picks a track type. cbsType.SelectedIndex is forced to 0 afterwards anyway.
        Dim t As ComboBox = cbCategory
        Categories.PopulateCatList(t, False)
        cbCategory = t
        t = cbCatMoveTo
        Categories.PopulateCatList(t, False)
        cbCatMoveTo = t
        t = cbGenre
        Categories.PopulateGenreList(t, False)
        cbGenre = t
        ' Unchecked date pickers mean no start or end date. The import then stores the 2000-01-01
        ' placeholder instead.
        dpStart.Checked = False
        dpEnd.Checked = False

        If cbGenre.Items.Count > 0 Then
            cbGenre.SelectedIndex = 0
        End If

        cbsType.SelectedIndex = 0

    End Sub

    Private Sub LoadLanguage()

        Me.Text = Lang.GetString(langSec, Me.Name, "")
        lbTitle.Text = Lang.GetString(langSec, lbTitle.Name, "")

        ' GetNextControl with the form as container walks every nested control in tab order. Text
        ' is replaced only when a non-empty translation exists, so designer text remains the
        ' fallback.
        Dim c As Control = Me.GetNextControl(Me, True)
        Do While c IsNot Nothing
            If (TypeOf c Is Button) Or (TypeOf c Is Label) Or (TypeOf c Is CheckBox) Or (TypeOf c Is Lybra.Forms.Controls.HoverGradientButton) Or (TypeOf c Is Lybra.Forms.Controls.GradientLabel) Or (TypeOf c Is Lybra.Forms.Controls.GradientLabel) Then
                If Lang.GetString(langSec, c.Name, "").Length > 0 Then c.Text = Lang.GetString(langSec, c.Name, "")
            End If
            c = Me.GetNextControl(c, True)
        Loop

        Dim t As ComboBox = cbsType
        Categories.PopulateTrackTypeList(t, False)
        cbsType = t

        ' The order of these four entries matters: index 3 is the "move to subcategory" action
        ' tested in the import click and in cmbPlayAction_SelectedIndexChanged.
        cmbPlayAction.Items.Clear()
        cmbPlayAction.Items.Add(Lang.GetString(langSec, "cmbPlayAction0", ""))
        cmbPlayAction.Items.Add(Lang.GetString(langSec, "cmbPlayAction1", ""))
        cmbPlayAction.Items.Add(Lang.GetString(langSec, "cmbPlayAction2", ""))
        cmbPlayAction.Items.Add(Lang.GetString(langSec, "cmbPlayAction3", ""))

    End Sub

    ''' <summary>
    ''' Any folder the user picks becomes the remembered last path, both in memory and in the
    ''' "General" settings section, so the next open of this form starts there.
    ''' </summary>
    Private Sub bBrowse_Click(sender As Object, e As EventArgs) Handles bBrowse.Click

        If Directory.Exists(Vars.LastUsedPath) Then
            folderBrowserDialog1.SelectedPath = Vars.LastUsedPath
        End If
        If folderBrowserDialog1.ShowDialog() = System.Windows.Forms.DialogResult.Cancel Then
            Return
        End If
        Folder = folderBrowserDialog1.SelectedPath
        Vars.LastUsedPath = Folder
        Settings.Item("General", "LastUsedPath", "") = Folder
        txDir.Text = Folder
        folderBrowserDialog1.Dispose()
        Return

    End Sub

    Private Sub cbCategory_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbCategory.SelectedIndexChanged
        ' The subcategory list is rebuilt for the chosen category. If it comes back empty,
        ' cbSubcategory.SelectedItem stays Nothing and the import click would fail to read a
        ' TableID from it.
        Dim CatID As Integer = (CType(cbCategory.SelectedItem, Utils.TableData)).TableID
        Dim t As ComboBox = cbSubcategory
        Categories.PopulateSubCatList(CatID, t, False)
        cbSubcategory = t
        If cbSubcategory.Items.Count > 0 Then
            cbSubcategory.SelectedIndex = 0
        Else
            MsgBox("The selected category has no subcategories.", MsgBoxStyle.Exclamation, "Multiple Track Import")
        End If

        ' The default track type is chosen from the category's position in the list, not its ID.
        ' For example, category index 3 or 4 gives type index 1, and index 1 falls to type 0.
        ' Reordering the category list changes these defaults.
        Select Case cbCategory.SelectedIndex
            Case 0 : cbsType.SelectedIndex = 0
            Case 2 : cbsType.SelectedIndex = 2
            Case 3 : cbsType.SelectedIndex = 1
            Case 4 : cbsType.SelectedIndex = 1
            Case 5 : cbsType.SelectedIndex = 4
            Case 6 : cbsType.SelectedIndex = 4
            Case 10 : cbsType.SelectedIndex = 5
            Case Else : cbsType.SelectedIndex = 0
        End Select
    End Sub

    Private Sub bCancel_Click(sender As Object, e As EventArgs) Handles bCancel.Click
        Me.Close()
    End Sub

    Private Sub bImportDirectory_Click(sender As Object, e As EventArgs) Handles bImportDirectory.Click

        ' Validations
        If txDir.TextLength = 0 Then Return
        ' All settings are copied into fields here on the UI thread before the worker starts.
        ' DoWork reads these copies rather than the controls.
        Folder = txDir.Text

        iSubcategory = (CType(cbSubcategory.SelectedItem, Utils.TableData)).TableID
        _analyze = CKBSAnalyze.Checked

        iLimit = CInt(tPlayLimit.Text)

        ' Clearing the subcategory happens before any file is scanned, and a failure only shows a
        ' message and does not stop the import.
        If ckClearCategory.Checked Then
            Try
                Tracks.ClearSubcategory(iSubcategory)
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        End If

        ' For the move action the destination subcategory ID is negated. For example, subcategory
        ' 7 gives iAction = -7, which keeps it apart from the plain action indices 0–2.
        If cmbPlayAction.SelectedIndex = 3 Then
            iAction = CType(cbSubcatMoveTo.SelectedItem, Utils.TableData).TableID * -1
        Else
            iAction = cmbPlayAction.SelectedIndex
        End If
        bFades = ckAutoFades.Checked
        bAutoGenre = ckAutoGenre.Checked
        bEnabled = ckEnabled.Checked
        bGenre = ckAutoGenre.Checked
        bID3 = ckId3Data.Checked

        ' Both unchecked dates fall back to the same 2000-01-01 value, which is what gets stored
        ' on every imported track.
        If dpStart.Checked Then
            dStartDate = CDate(dpStart.Text)
        Else
            dStartDate = CDate("2000-01-01")
        End If

        If dpEnd.Checked Then
            dEndDate = CDate(dpEnd.Text)
        Else
            dEndDate = CDate("2000-01-01")
        End If

        iWeight = nPriority.Value
        sType = cbsType.SelectedIndex
        iGenre = (CType(cbGenre.SelectedItem, Utils.TableData)).TableID

        lbStatus.Text = "Importing tracks, please wait..."

        ' These controls stay disabled until RunWorkerCompleted turns them back on, which blocks a
        ' second RunWorkerAsync while the worker is busy.
        bImportDirectory.Enabled = False
        bBrowse.Enabled = False
        gbCatVars.Enabled = False
        butLogs.Enabled = False

        backgroundWorker1.RunWorkerAsync()

    End Sub

    ''' <summary>
    ''' Runs on a worker thread. Per file, the order is: cancel check, duplicate check, file info,
    ''' genre, shared settings, cue data, open check, loudness analysis, import. An exception
    ''' outside the per-line catches ends the whole loop, and the Finally block still closes the
    ''' log.
    ''' </summary>
    Private Sub backgroundWorker1_DoWork(sender As Object, e As DoWorkEventArgs) Handles backgroundWorker1.DoWork

        Dim count As Integer
        Dim trackList As List(Of String)
        Dim s As SongData
        Dim tag_id3 As TAG_INFO
        Dim cueData As String
        Dim line As String
        Dim parts As String()

        ' Folder is set in bBrowse_Click and from txDir when the import starts.
        If Not String.IsNullOrEmpty(Folder) Then

            ' ckSubdirs decides whether files in subfolders are included. Only extensions in
            ' Vars.PlayFormats are listed.
            If ckSubdirs.Checked Then
                trackList = Utils.GetFilesRecursive(Folder, Vars.PlayFormats, True)
            Else
                trackList = Utils.GetFilesRecursive(Folder, Vars.PlayFormats, False)
            End If
            iLastIndex = 0

            iTotal = trackList.Count
            Dim currentFile As String = Nothing
            Dim writer As StreamWriter = Nothing
            Try
                ' The log path is relative to the current working directory. Each run's
                ' StreamWriter overwrites the previous run's log. If creation fails, writer stays
                ' Nothing, each WriteLine below throws, and its own catch records the error
                ' instead.
                If Not Directory.Exists("Logs\") Then Directory.CreateDirectory("Logs\")
            Catch ex As Exception
                Utils.LogMe("Logs folder doesn‘t exists and cannot be created." & ex.Message, True)
            End Try
            Try
                writer = New StreamWriter("Logs\_masterimport.txt")
            Catch ex As Exception
                Utils.LogMe("Error creating master import log: " & ex.Message, True)
            End Try
            Try
                For Each track As String In trackList

                    currentFile = track

                    ' Cancellation is checked only at the start of each file, so closing the form
                    ' stops the import after the file in progress.
                    If backgroundWorker1.CancellationPending Then
                        e.Cancel = True
                        Exit For
                    End If

                    s = New SongData With {.PlayerID = 0}
                    Log = CStr(count + 1) & "/" & CStr(trackList.Count) & " - " & Utils.FileNameWithoutExtension(track)
                    count += 1
                    iLastIndex = count

                    ' Files already known are counted and logged but not imported again. They
                    ' still advance the progress bar.
                    If Tracks.TrackExists(track) Then
                        Log &= " - File already exists"
                        Try
                            writer.WriteLine(DateTime.Now.ToString() & " - Track exists - " & track)
                        Catch ex As Exception
                            Utils.LogMe("MassImport->LogWriteLine. ERROR: " & ex.Message, True)
                        End Try
                    Else
                        s = Tracks.GetFileInfo(track, CType(sType, Tracks.TrackTypes), bFades)

                        s.Path = track
                        s.TrackType = CType(sType, Tracks.TrackTypes)
                        s.IDSubcat = iSubcategory

                        ' With auto-genre, a BASS stream is opened just to read tags, and its
                        ' handle is kept in PlayerID. If the tag read fails, IDGenre keeps
                        ' whatever GetFileInfo returned, and an empty genre tag maps to "Unknown".
                        If bAutoGenre Then
                            tag_id3 = New TAG_INFO(s.Path)
                            s.PlayerID = Bass.BASS_StreamCreateFile(s.Path, 0L, 0L, BASSFlag.BASS_SAMPLE_FLOAT)

                            If BassTags.BASS_TAG_GetFromFile(s.PlayerID, tag_id3) Then
                                If Not String.IsNullOrEmpty(tag_id3.genre) Then
                                    s.IDGenre = Categories.AutoGenre(tag_id3.genre.ToString().Trim())
                                Else
                                    s.IDGenre = Categories.AutoGenre("Unknown")
                                End If
                            End If

                            tag_id3 = Nothing
                            ' The stream is freed here, yet PlayerID keeps the handle value. The
                            ' open check below only tests that number against zero.
                            Bass.BASS_StreamFree(s.PlayerID)
                        Else
                            s.IDGenre = iGenre
                        End If

                        s.Enabled = bEnabled
                        s.Weight = iWeight
                        s.PlayLimit = iLimit
                        s.LimitAction = iAction
                        s.HighPrecision = 0
                        s.StartDate = dStartDate
                        s.EndDate = dEndDate

                        If bID3 Then
                            cueData = Tracks.ID3CueData(track)
                            If cueData IsNot Nothing Then s.CueTimes = cueData
                        End If

                        ' A zero PlayerID is treated as a file that could not be opened.
                        ' BASS_StreamCreateFile returns 0 on failure, so with auto-genre an
                        ' unreadable file is skipped here.
                        If s.PlayerID = 0 Then
                            Log &= " - File skipped (cannot be opened)"
                            Utils.LogMe("MassImport: Cannot open file - " & s.Path, True)
                            Try
                                writer.WriteLine(DateTime.Now.ToString() & " - Track error - " & s.Path)
                            Catch ex As Exception
                                Utils.LogMe("MassImport->LogWriteLine2. ERROR: " & ex.Message, True)
                            End Try
                        Else
                            ' Loudness is measured only when the option is ticked, bs1770gain.exe
                            ' exists under the startup folder, and
                            ' Vars.LP5njU8hi8nyPk6Jju3Nu9nYr0ftGy1i() returns True. Only the five
                            ' listed track types are analysed.
                            If _analyze And File.Exists(Application.StartupPath & "\bs1770gain\bs1770gain.exe") And Vars.LP5njU8hi8nyPk6Jju3Nu9nYr0ftGy1i() Then
                                Select Case s.TrackType
                                    Case Tracks.TrackTypes.Music, Tracks.TrackTypes.Jingle, Tracks.TrackTypes.Commercial, Tracks.TrackTypes.Request, Tracks.TrackTypes.Teaser
                                        Try
                                            Using proc As New Process With {
                                                .StartInfo = New ProcessStartInfo With {
                                                    .FileName = Application.StartupPath & "\bs1770gain\bs1770gain.exe",
                                                    .Arguments = "-i """ & track & """",
                                                    .UseShellExecute = False,
                                                    .RedirectStandardOutput = True,
                                                    .CreateNoWindow = True
                                                }
                                            }
                                            proc.Start()
                                            Do While Not proc.StandardOutput.EndOfStream
                                                line = proc.StandardOutput.ReadLine()
                                                ' The integrated loudness line is parsed. For
                                                ' example, "  integrated: -14.2 LUFS / -9.8 LU"
                                                ' becomes "-14.2  / -9.8 LU", and parts(0) parses to
                                                ' -14.2. The invariant culture keeps the dot as the
                                                ' decimal separator on any locale.
                                                If line.StartsWith("  integrated:") Then
                                                    line = line.Replace("integrated:", "").Trim()
                                                    line = line.Replace("LUFS", "").Trim()
                                                    parts = line.Split(New Char() {"/"c})
                                                    Dim lufs As Double
                                                    If Double.TryParse(parts(0).Trim(), Globalization.NumberStyles.Float, Globalization.CultureInfo.InvariantCulture, lufs) Then
                                                        s.BS1770 = lufs
                                                    End If
                                                End If
                                            Loop
                                            ' The output is read to its end before waiting for the
                                            ' process. This avoids blocking on a full output pipe.
                                            proc.WaitForExit()
                                            End Using
                                        Catch ex As Exception
                                            MsgBox("Loudness analysis error: " & ex.Message)
                                        End Try
                                End Select
                            End If

                            If Tracks.ImportTrack(s) Then
                                Log &= " - File imported"
                                Try
                                    writer.WriteLine(DateTime.Now.ToString() & " - Track imported - " & s.Path)
                                Catch ex As Exception
                                    Utils.LogMe("MassImport->LogWriteLine. ERROR: " & ex.Message, True)
                                End Try
                            Else
                                Log &= " - File skipped"
                                Utils.LogMe("MassImport: Track skipped - " & s.Path, True)
                                Try
                                    writer.WriteLine(DateTime.Now.ToString() & " - Track skipped - " & s.Path)
                                Catch ex As Exception
                                    Utils.LogMe("MassImport->LogWriteLine. ERROR: " & ex.Message, True)
                                End Try
                            End If
                        End If
                    End If

                    ' ReportProgress carries the file count rather than a percentage, and
                    ' ProgressChanged pairs it with iTotal as the bar maximum.
                    backgroundWorker1.ReportProgress(count, Log)

                    s = Nothing
                    Log = Nothing
                    ' The 100 ms pause per file adds at least 4 seconds to a 40-file import.
                    Threading.Thread.Sleep(100)
                Next

            Catch ex As Exception
                Utils.LogMe("MassImport->ScanDirectory. ERROR: " & ex.Message & " - @" & currentFile, True)
            Finally
                If writer IsNot Nothing Then writer.Dispose()
            End Try

            iLastIndex = 0

        Else
            MsgBox("Please select the folder to import first.", MsgBoxStyle.Exclamation, "Multiple Track Import")
        End If

    End Sub

    ''' <summary>
    ''' BackgroundWorker raises this on the UI thread, so the controls can be updated directly. The
    ''' value is the file count, e.g. 3 of 40 fills three fortieths of the bar.
    ''' </summary>
    Private Sub backgroundWorker1_ProgressChanged(sender As Object, e As ProgressChangedEventArgs) Handles backgroundWorker1.ProgressChanged

        progressBar1.Maximum = iTotal
        progressBar1.Value = e.ProgressPercentage
        lbStatus.Text = e.UserState.ToString()

    End Sub

    Private Sub backgroundWorker1_RunWorkerCompleted(sender As Object, e As RunWorkerCompletedEventArgs) Handles backgroundWorker1.RunWorkerCompleted

        bImportDirectory.Enabled = True
        bBrowse.Enabled = True
        gbCatVars.Enabled = True
        butLogs.Enabled = True
        ' Once the worker ends, whether finished, cancelled or stopped by an error, the buttons
        ' come back and the session is called with Features.Tracks.
        App.Core.AppSession.gjm(Features.Tracks, Nothing)
    End Sub

    Private Sub butLogs_Click(sender As Object, e As EventArgs) Handles butLogs.Click
        Dim logFile As String = "Logs\_masterimport.txt"
        If File.Exists(logFile) Then
            ' The same relative log path written by DoWork is opened with the file's default shell
            ' handler.
            Process.Start(logFile)
        Else
            MsgBox("The processing log does not exist.", MsgBoxStyle.Exclamation, "Processing Logs")
        End If
    End Sub

    Private Sub bEditCateg_Click(sender As Object, e As EventArgs) Handles bEditCateg.Click
        Call New CategoryManagerForm(Me).Show()
    End Sub

    Private Sub cbsType_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbsType.SelectedIndexChanged
        Select Case cbsType.SelectedIndex
            ' These type indices are refused and the form resets to type 0. Setting cbCategory
            ' back to index 0 re-runs its handler, which refills the subcategories and picks the
            ' default type again.
            Case 5, 8, 9, 11, 12, 13
                MsgBox("Track type cannot be set this way.", MsgBoxStyle.Information, "Invalid track type")
                cbsType.SelectedIndex = 0
                cbCategory.SelectedIndex = 0
            Case Else : sType = cbsType.SelectedIndex
        End Select
    End Sub

    Private Sub ckAutoGenre_CheckedChanged(sender As Object, e As EventArgs) Handles ckAutoGenre.CheckedChanged
        ' With auto-genre on, the genre comes from each file's tag, so the fixed genre combo is
        ' disabled.
        If ckAutoGenre.Checked = True Then cbGenre.Enabled = False Else cbGenre.Enabled = True
    End Sub

    Private Sub ImportForm_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        Try
            ' This only requests cancellation. DoWork sees it before its next file, and any
            ' exception from the request is ignored so the form still closes.
            Me.backgroundWorker1.CancelAsync()
        Catch ex As Exception
        End Try
    End Sub

    Private Sub cbCatMoveTo_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbCatMoveTo.SelectedIndexChanged
        Dim CatID As Integer = CType(cbCatMoveTo.SelectedItem, Utils.TableData).TableID
        Dim t As ComboBox = cbSubcatMoveTo
        Categories.PopulateSubCatList(CatID, t, False)
        cbSubcatMoveTo = t

    End Sub

    Private Sub cmbPlayAction_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbPlayAction.SelectedIndexChanged
        ' The move-to combos are only usable for play action 3, the one that turns iAction into a
        ' negated subcategory ID.
        If cmbPlayAction.SelectedIndex = 3 Then
            cbSubcatMoveTo.Enabled = True
            cbCatMoveTo.Enabled = True
        Else
            cbSubcatMoveTo.Enabled = False
            cbCatMoveTo.Enabled = False
        End If
    End Sub

    Private Sub cbSubcatMoveTo_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbSubcatMoveTo.SelectedIndexChanged
        If cbSubcatMoveTo.Items.Count > 0 Then
            ' A subcategory ID of 0 or less cannot serve as a move target: negated, 0 would give
            ' iAction = 0, which is the same as plain play action 0. The action is therefore reset
            ' to index 0.
            If CType(cbSubcatMoveTo.SelectedItem, Utils.TableData).TableID <= 0 Then
                MsgBox("Please select a valid subcategory to move the tracks to.", MsgBoxStyle.Exclamation, "Multiple Track Import")
                cmbPlayAction.SelectedIndex = 0
            End If
        End If
    End Sub

End Class
