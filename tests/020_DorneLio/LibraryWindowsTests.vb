Imports System.IO
Imports System.Reflection
Imports garraVan
Imports Tests.Tests.Common
Imports Xunit

Namespace Tests.MainLibrary

    ''' <summary>
    ''' The main program's library windows (track details, cue editor, import folder, categories,
    ''' track search and the category-track picker), each reached as the program reaches it: the
    ''' main window started first, then the host (ClassIHost) or the action editor opens the window.
    ''' A test database on the local MariaDB (bash .ci/db) and WAV files made here.
    ''' </summary>
    Public Class LibraryWindowsTests
        Implements IDisposable

        Private Const Db As String = "dornelio_t020lib"
        Private Const Flags As BindingFlags = BindingFlags.Public Or BindingFlags.NonPublic Or BindingFlags.Instance Or BindingFlags.Static
        Private ReadOnly Music As String = Path.Combine(Application.StartupPath, "t020lib")
        Private Window As Global.DorneLio.MainForm
        Private ReadOnly Host As IHost = New Global.DorneLio.ClassIHost
        Private ReadOnly Kept As Object() = {Vars.SearchResult, Vars.ArtworkPath, Vars.LastUsedPath}

        Public Sub New()
            Database.Fresh(Db)
            If Directory.Exists(Music) Then Directory.Delete(Music, True)
            Directory.CreateDirectory(Music)
            Database.Scalar(Db, "INSERT INTO `subcategory` (`ID`,`parentid`,`name`) VALUES (20,1,'Pop'),(21,3,'Station IDs')")
            Database.Scalar(Db, "INSERT INTO `genre` (`ID`,`name`) VALUES (1,'Rock'),(2,'Jazz')")
            For i As Integer = 1 To 3
                Dim file As String = Audio.Wav(Path.Combine(Music, "t" & i & ".wav"), 4)
                Database.Scalar(Db, "INSERT INTO `songs` (`path`,`enabled`,`song_type`,`id_subcat`,`id_genre`,`duration`,`artist`,`title`,`album`) VALUES ('" & file & "',1," & If(i = 3, 2, 0) & "," & If(i = 3, 21, 20) & ",1,4,'Artist " & i & "','Title " & i & "','Album " & i & "')")
            Next
            Settings.Item("settings_database", "DbServer", "") = Database.Server
            Settings.Item("settings_database", "DbName", "") = Db
            Settings.Item("settings_database", "DbUsername", "") = Database.User
            Settings.Item("settings_database", "DbPass", "") = Database.Pass
            Settings.Item("settings_general", "AutoPlay", "") = "False"
            Settings.Item("settings_general", "AutoDJStart", "") = "False"
            Settings.Item("settings_general", "ColorPlayed", "") = "0"
            Settings.Item("settings_general", "ColorDisabled", "") = "0"
            Window = New Global.DorneLio.MainForm()
            Dim forms As Object = GetType(Global.DorneLio.ClassIHost).Assembly.GetType("DorneLio.My.MyProject").GetProperty("Forms", Flags).GetValue(Nothing, Nothing)
            forms.GetType().GetField("m_MainForm", Flags).SetValue(forms, Window)
            Run(Window, "MainFormLoad", Window, EventArgs.Empty)
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
                If f IsNot Window Then f.Dispose()
            Next
            Window.Dispose()
            Vars.SearchResult = CInt(Kept(0)) : Vars.ArtworkPath = CStr(Kept(1)) : Vars.LastUsedPath = CStr(Kept(2))
            If Failure IsNot Nothing Then Throw New Exception("Answering a window failed", Failure)
        End Sub

        ''' <summary>
        ''' An answer to a modal window that closes the window when it fails, so that the test goes on
        ''' to fail instead of waiting on the window; the failure is thrown when the test ends.
        ''' </summary>
        Private Function Safely(act As Action(Of Form)) As Action(Of Form)
            Return Sub(d)
                       Try
                           act(d)
                       Catch ex As Exception
                           If Failure Is Nothing Then Failure = ex
                           d.Close()
                       End Try
                   End Sub
        End Function
        Private Failure As Exception

        Private Shared Function Track(id As Integer) As TrackPlayer
            Dim t As New TrackPlayer
            t.LoadInfo(id, True, True)
            Return t
        End Function

        Private Shared Function Find(Of T As Control)(f As Control, name As String) As T
            Return ModalAnswer.Find(Of T)(f, name)
        End Function

        ''' <summary>Clicks a control as a person would (its Click event).</summary>
        Private Shared Sub Click(f As Control, name As String)
            GetType(Control).GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Find(Of Control)(f, name), {EventArgs.Empty})
        End Sub

        Private Shared Function Opened(Of T As Form)() As T
            Application.DoEvents()
            Return Application.OpenForms.OfType(Of T).Last()
        End Function

        ''' <summary>Selects the first item of a combo or list box whose text is text.</summary>
        Private Shared Sub Pick(c As ListControl, text As String)
            Dim items As IList = If(TypeOf c Is ComboBox, CType(CType(c, ComboBox).Items, IList), CType(c, ListBox).Items)
            c.SelectedIndex = items.Cast(Of Object).ToList().FindIndex(Function(x) x.ToString() = text)
        End Sub

        Private Shared Function WaitFor(done As Func(Of Boolean), Optional seconds As Integer = 20) As Boolean
            Dim until As Date = Now.AddSeconds(seconds)
            Do Until done() OrElse Now > until
                Application.DoEvents()
                Threading.Thread.Sleep(20)
            Loop
            Return done()
        End Function

        <Fact>
        Public Sub Details_EditsTagsAndLimits_SavesTheSongsRow_AndWritesTheFileTags()
            Host.ShowTrackDetails(Track(1), False)
            Dim f As Global.DorneLio.FormSongDetails = Opened(Of Global.DorneLio.FormSongDetails)()
            Assert.Equal("Artist 1", Find(Of TextBox)(f, "txArtist").Text)
            Find(Of TextBox)(f, "txArtist").Text = "New Artist"
            Find(Of TextBox)(f, "txTitle").Text = "New Title"
            Find(Of TextBox)(f, "txYear").Text = "1999"
            Find(Of TextBox)(f, "txPlayLimit").Text = "5"
            Pick(Find(Of ComboBox)(f, "cbGenre"), "Jazz")
            Dim sweepers As ListBox = Find(Of ListBox)(f, "lsSweepers")
            sweepers.SelectedIndex = 0
            Click(f, "butAdd")
            Find(Of DateTimePicker)(f, "dpEnd").Value = New Date(2030, 1, 2, 3, 4, 5)
            Find(Of DateTimePicker)(f, "dpEnd").Checked = True
            Vars.ArtworkPath = Path.Combine(Music, "art")
            Dim cover As String = Path.Combine(Music, "cover.png")
            Using b As New Bitmap(2, 2)
                b.Save(cover, Imaging.ImageFormat.Png)
            End Using
            Using New ModalAnswer(Sub(d) ModalAnswer.Accept(d, cover))
                GetType(Control).GetMethod("OnDoubleClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Find(Of TextBox)(f, "txAlbumArt"), {EventArgs.Empty})
            End Using
            Click(f, "bPlay")
            Assert.True(CType([Get](f, "curSong"), TrackPlayer).IsPlaying)
            Click(f, "butSaveID3")
            Click(f, "butSave")
            Assert.Equal(1, Database.Scalar(Db, "SELECT COUNT(*) FROM `songs` WHERE `ID`=1 AND `artist`='New Artist' AND `title`='New Title' AND `year`='1999' AND `play_limit`=5 AND `id_genre`=2 AND `id_subcat`=20 AND `sweepers`='&3' AND `end_date`='2030-01-02 03:04:05' AND `start_date`='2002-01-01 00:00:01' AND `album_art`='cover.png'"))
            Assert.True(File.Exists(Path.Combine(Vars.ArtworkPath, "cover.png")))
            Using tags As TagLib.File = TagLib.File.Create(Path.Combine(Music, "t1.wav"))
                Assert.Equal("New Artist", tags.Tag.FirstPerformer)
                Assert.Equal("New Title", tags.Tag.Title)
                Assert.Equal(1999UI, tags.Tag.Year)
            End Using
        End Sub

        <Fact>
        Public Sub Details_ANewFileFromTheOptionsWindow_IsAddedToTheLibrary()
            Dim file As String = Audio.Wav(Path.Combine(Music, "new.wav"), 2)
            Using New ModalAnswer(Safely(Sub(d)
                                      If TypeOf d Is Global.DorneLio.FormOptions Then
                                          Click(d, "butImportTrack")
                                      ElseIf TypeOf d Is Global.DorneLio.FormSongDetails Then
                                          Click(d, "bBrowse")
                                          Find(Of TextBox)(d, "txTitle").Text = "Fresh"
                                          Click(d, "butSave")
                                          Click(d, "bCancel")
                                      Else
                                          ModalAnswer.Accept(d, file)
                                      End If
                                  End Sub))
                Click(Window, "butOptions")
            End Using
            Assert.Equal(1, Database.Scalar(Db, "SELECT COUNT(*) FROM `songs` WHERE `path`='" & file & "' AND `title`='Fresh' AND `id_subcat`=20 AND `duration` BETWEEN 1.9 AND 2.1"))
        End Sub

        <Fact>
        Public Sub CueEditor_AutoCuesTheWaveform_AndHandsTheCuesToTheDetailsWindow()
            Host.ShowTrackDetails(Track(2), False)
            Dim f As Global.DorneLio.FormSongDetails = Opened(Of Global.DorneLio.FormSongDetails)()
            Dim wave As Image = Nothing
            Using New ModalAnswer(Safely(Sub(d)
                                      wave = Find(Of PictureBox)(d, "waveFormBox").BackgroundImage
                                      Find(Of NumericUpDown)(d, "nmFadeIn").Value = 1
                                      Click(d, "butDefSet")
                                      Click(d, "bSave")
                                  End Sub))
                Click(f, "butCue")
            End Using
            Assert.NotNull(wave)
            Click(f, "butSave")
            Dim ds As New DataSet
            Call New MysqlClass().MysqlQuery("SELECT `cue_times` FROM `songs` WHERE `ID`=2", ds)
            Dim cues As String = ds.Tables(0).Rows(0)(0).ToString()
            Assert.Equal(4, Tracks.SplitSongCue(cues, "end="), 1)
            Assert.Equal(1, Tracks.SplitSongCue(cues, "fin="))
        End Sub

        <Fact>
        Public Sub CueEditor_FromAPlugin_SendsTheCuesBackToIt()
            Dim r As Recorder = Recorder.Plugged(Window)
            Using New ModalAnswer(Safely(Sub(d)
                                      Click(d, "butDefSet")
                                      Click(d, "bPlay")
                                      Dim t As SongData = CType([Get](d, "curSong"), TrackPlayer).TrackData
                                      WaitFor(Function() Un4seen.Bass.Bass.BASS_ChannelBytes2Seconds(t.PlayerID, t.bPosition) > 0.5)
                                      Click(d, "bcueINTRO")
                                      Click(d, "butAddMarker")
                                      Click(d, "bSave")
                                  End Sub))
                Host.ShowTrackEditor(Track(1), "Recorder")
            End Using
            Assert.Single(r.Calls)
            Assert.StartsWith("Cues &", r.Calls(0))
            Assert.Equal(4, Tracks.SplitSongCue(r.Calls(0), "end="), 1)
            Assert.InRange(Tracks.SplitSongCue(r.Calls(0), "int="), 0.5, 4)
        End Sub

        <Fact>
        Public Sub Rules_FolderImportRefusesStreamTypes_AndTheCueEditorKeepsItsRequiredMarkers()
            Host.ShowImportFolder()
            Dim f As Global.DorneLio.FormMassImport = Opened(Of Global.DorneLio.FormMassImport)()
            Dim r As Recorder = Recorder.Plugged(Window)
            Dim start As Long = -1
            Using answer As New ModalAnswer(Safely(Sub(d)
                                                If TypeOf d Is Global.DorneLio.FormSongCueEdit Then
                                                    Click(d, "butDefSet")
                                                    Click(d, "butDeleteMarker")
                                                    start = CType([Get](d, "wf"), Un4seen.Bass.Misc.WaveForm).GetMarker("START")
                                                    Click(d, "bCancel")
                                                Else
                                                    ModalAnswer.Press(d, "OK")
                                                End If
                                            End Sub))
                Find(Of ComboBox)(f, "cbsType").SelectedIndex = Tracks.TrackTypes.InternetStream
                Assert.True(WaitFor(Function() answer.Titles.Count = 1))
                Assert.Equal(0, Find(Of ComboBox)(f, "cbsType").SelectedIndex)
                Host.ShowTrackEditor(Track(1), "Recorder")
                Assert.Equal(3, answer.Titles.Count)
                Assert.Equal("Notice", answer.Titles(0))
                Assert.Equal("Warning", answer.Titles(2))
            End Using
            Assert.Equal(0, start)
            Assert.Empty(r.Calls)
        End Sub

        <Fact>
        Public Sub ImportFolder_ImportsEachNewFile_SkipsKnownOnes_AndLogsThem()
            Dim folder As String = Path.Combine(Music, "new")
            Directory.CreateDirectory(folder)
            Audio.Wav(Path.Combine(folder, "a.wav"), 3)
            Audio.Wav(Path.Combine(folder, "b.wav"), 5)
            File.Copy(Path.Combine(Music, "t1.wav"), Path.Combine(folder, "t1.wav"))
            Database.Scalar(Db, "UPDATE `songs` SET `path`='" & Path.Combine(folder, "t1.wav") & "' WHERE `ID`=1")
            Vars.LastUsedPath = folder
            Dim r As Recorder = Recorder.Plugged(Window)
            Host.ShowImportFolder()
            Dim f As Global.DorneLio.FormMassImport = Opened(Of Global.DorneLio.FormMassImport)()
            Assert.Equal(folder, Find(Of TextBox)(f, "txDir").Text)
            Pick(Find(Of ComboBox)(f, "cbGenre"), "Jazz")
            Click(f, "bImportDirectory")
            Assert.True(WaitFor(Function() Find(Of Button)(f, "bImportDirectory").Enabled))
            Assert.Equal(1, Database.Scalar(Db, "SELECT COUNT(*) FROM `songs` WHERE `path` LIKE '%a.wav' AND `id_subcat`=20 AND `id_genre`=2 AND `duration` BETWEEN 2.9 AND 3.1"))
            Assert.Equal(1, Database.Scalar(Db, "SELECT COUNT(*) FROM `songs` WHERE `path` LIKE '%b.wav'"))
            Assert.Equal(5, Database.Scalar(Db, "SELECT COUNT(*) FROM `songs`"))
            Dim log As String = File.ReadAllText(Path.Combine("Logs", "Directory Import.txt"))
            Assert.Contains("Imported: " & Path.Combine(folder, "a.wav"), log)
            Assert.Contains("File Already Exists: " & Path.Combine(folder, "t1.wav"), log)
            Assert.Contains("ReloadCategories", r.Calls)
        End Sub

        <Fact>
        Public Sub ImportFolder_WithNoPlayLimit_KeepsTheTracksOfTheSubcategoryToClear()
            Vars.LastUsedPath = Music
            Host.ShowImportFolder()
            Dim f As Global.DorneLio.FormMassImport = Opened(Of Global.DorneLio.FormMassImport)()
            Find(Of CheckBox)(f, "ckClearCategory").Checked = True
            Find(Of TextBox)(f, "tPlayLimit").Text = ""
            Record.Exception(Sub() Click(f, "bImportDirectory"))
            Assert.Equal(2, Database.Scalar(Db, "SELECT COUNT(*) FROM `songs` WHERE `id_subcat`=20"))
        End Sub

        <Fact>
        Public Sub Categories_AddRenameDelete_AndThePluginsReload()
            Dim r As Recorder = Recorder.Plugged(Window)
            Host.ShowCategoriesEditor()
            Dim f As Global.DorneLio.FormCategories = Opened(Of Global.DorneLio.FormCategories)()
            Find(Of TextBox)(f, "tCategory").Text = "Talk"
            Click(f, "bAddCategory")
            Assert.Equal(12, Database.Scalar(Db, "SELECT `ID` FROM `category` WHERE `name`='Talk'"))
            Pick(Find(Of ListBox)(f, "cbCategory"), "Talk")
            Find(Of TextBox)(f, "tSubcategory").Text = "Morning"
            Click(f, "bAddSubcategory")
            Find(Of TextBox)(f, "tAddGenre").Text = "Blues"
            Click(f, "bAddGenre")
            Using New ModalAnswer(Sub(d) ModalAnswer.Press(d, "OK"))
                Find(Of TextBox)(f, "tEditSubcategory").Text = "Evening"
                Click(f, "bSaveSubcategory")
                Assert.Equal(1, Database.Scalar(Db, "SELECT COUNT(*) FROM `subcategory` WHERE `parentid`=12 AND `name`='Evening'"))
                Click(f, "bDeleteSubcategory")
                Click(f, "bDeleteCategory")
            End Using
            Assert.Equal(0, Database.Scalar(Db, "SELECT COUNT(*) FROM `category` WHERE `ID`=12"))
            Assert.Equal(0, Database.Scalar(Db, "SELECT COUNT(*) FROM `subcategory` WHERE `parentid`=12"))
            Assert.Equal(1, Database.Scalar(Db, "SELECT COUNT(*) FROM `genre` WHERE `name`='Blues'"))
            Assert.True(r.Calls.Count >= 5)
            Assert.All(r.Calls, Sub(c) Assert.Equal("ReloadCategories", c))
        End Sub

        <Fact>
        Public Sub Categories_TheBuiltInOnesAreLocked_AndOneWithSubcategoriesIsKept()
            Host.ShowCategoriesEditor()
            Dim f As Global.DorneLio.FormCategories = Opened(Of Global.DorneLio.FormCategories)()
            Pick(Find(Of ListBox)(f, "cbCategory"), "Music 1")
            Assert.False(Find(Of Button)(f, "bDeleteCategory").Enabled)
            Assert.False(Find(Of Button)(f, "bSaveCategory").Enabled)
            Database.Scalar(Db, "INSERT INTO `category` (`ID`,`name`) VALUES (12,'Talk')")
            Database.Scalar(Db, "INSERT INTO `subcategory` (`parentid`,`name`) VALUES (12,'Morning')")
            Find(Of TextBox)(f, "tCategory").Text = "News"
            Click(f, "bAddCategory")
            Pick(Find(Of ListBox)(f, "cbCategory"), "Talk")
            Using answer As New ModalAnswer(Sub(d) ModalAnswer.Press(d, "OK"))
                Click(f, "bDeleteCategory")
                Click(f, "bDeleteSubcategory")
                Assert.Equal({"Delete Category", "Warning", "Delete Subcategory"}, answer.Titles)
            End Using
            Assert.Equal(1, Database.Scalar(Db, "SELECT COUNT(*) FROM `category` WHERE `ID`=12"))
            Assert.Equal(0, Database.Scalar(Db, "SELECT COUNT(*) FROM `subcategory` WHERE `parentid`=12"))
        End Sub

        ''' <summary>The action editor, shown.</summary>
        Private Shared Function ActionEditor() As Global.DorneLio.FormEventActions
            Dim ev As New Global.DorneLio.FormEventActions(Nothing)
            ev.Show()
            Application.DoEvents()
            Return ev
        End Function

        ''' <summary>Chooses one of the action editor's actions, which opens that action's picker.</summary>
        Private Shared Sub Choose(ev As Form, action As String)
            Find(Of ListView)(ev, "lsActions").Items.Cast(Of ListViewItem).First(Function(i) i.Tag.ToString() = action).Selected = True
        End Sub

        <Fact>
        Public Sub TrackSearch_FindsAndPages_Previews_AndHandsTheTrackToTheActionEditor()
            Vars.SearchResult = 1
            Dim status As New List(Of String)
            Dim played As Boolean
            Dim ev As Global.DorneLio.FormEventActions = ActionEditor()
            Using New ModalAnswer(Safely(Sub(d)
                                      Dim grid As DataGridView = Find(Of DataGridView)(d, "dtResults")
                                      Click(d, "btForward")
                                      status.Add(CType([Get](d, "LBstatus"), ToolStripItem).Text)
                                      status.Add(grid.Rows(0).Cells("cTitle").Value.ToString())
                                      Pick(Find(Of ComboBox)(d, "cbCategory"), "[Albums]")
                                      Pick(Find(Of ComboBox)(d, "cbSubcategory"), "Album 3")
                                      status.Add(grid.Rows.Count & " " & grid.Rows(0).Cells("cTitle").Value.ToString())
                                      Find(Of ComboBox)(d, "cbCategory").SelectedIndex = 0
                                      Find(Of TextBox)(d, "txSearch").Text = "Artist 2"
                                      Run(d, "Timer1_Tick", Nothing, EventArgs.Empty)
                                      status.Add(grid.Rows.Count & " " & grid.Rows(0).Cells("cTitle").Value.ToString())
                                      grid.Rows(0).Selected = True
                                      Click(d, "butMonPlay")
                                      played = CType([Get](d, "mplayer"), TrackPlayer).IsPlaying
                                      Click(d, "bAddSelFile")
                                  End Sub))
                Choose(ev, "Load Track By ID")
            End Using
            Assert.Equal({"2 - 2 / 3", "Title 2", "1 Title 3", "1 Title 2"}, status)
            Assert.True(played)
            Assert.Contains("Load Track By ID|0|2|t2.wav|", Find(Of TextBox)(ev, "txAction").Text)
        End Sub

        <Fact>
        Public Sub TrackSearch_StopEndsThePreview_AfterASearchThatFindsNothing()
            Dim playing As New List(Of Boolean)
            Dim ev As Global.DorneLio.FormEventActions = ActionEditor()
            Using New ModalAnswer(Safely(Sub(d)
                                      Find(Of DataGridView)(d, "dtResults").Rows(0).Selected = True
                                      Click(d, "butMonPlay")
                                      playing.Add(CType([Get](d, "mplayer"), TrackPlayer).IsPlaying)
                                      Find(Of TextBox)(d, "txSearch").Text = "No such artist"
                                      Run(d, "Timer1_Tick", Nothing, EventArgs.Empty)
                                      Click(d, "butMonStop")
                                      playing.Add(CType([Get](d, "mplayer"), TrackPlayer).IsPlaying)
                                      Click(d, "bClose")
                                  End Sub))
                Choose(ev, "Load Track By ID")
            End Using
            Assert.Equal({True, False}, playing)
        End Sub

        <Fact>
        Public Sub TrackSearch_FromAPlugin_SendsTheChosenIdToIt()
            Dim r As Recorder = Recorder.Plugged(Window)
            Using New ModalAnswer(Safely(Sub(d)
                                      Dim grid As DataGridView = Find(Of DataGridView)(d, "dtResults")
                                      grid.Rows(0).Selected = True
                                      Click(d, "butEnd")
                                      Click(d, "bAddSelFile")
                                  End Sub))
                Host.ShowTracksWindow("Recorder", 2, 0)
            End Using
            Assert.Equal({"Track 3 -30"}, r.Calls)
        End Sub

        <Fact>
        Public Sub CategoryPicker_HandsSubcategoryGenreAndModeToTheActionEditor()
            Dim ev As Global.DorneLio.FormEventActions = ActionEditor()
            Using New ModalAnswer(Safely(Sub(d)
                                      Pick(Find(Of ComboBox)(d, "cbCategory"), "Music 1")
                                      Pick(Find(Of ComboBox)(d, "cbGenre"), "Rock")
                                      Find(Of ComboBox)(d, "cbSelType").SelectedIndex = 5
                                      Find(Of NumericUpDown)(d, "nmItems").Value = 2
                                      Click(d, "bAddCatTrack")
                                  End Sub))
                Choose(ev, "Load Track From Category")
            End Using
            Assert.StartsWith("Load Track From Category|0|20|1|5|2|False|Pop|Rock|", Find(Of TextBox)(ev, "txAction").Text)
        End Sub

        <Fact>
        Public Sub PluginPlaylistAction_CarriesThePickedPlaylistToTheActionLine()
            Database.Scalar(Db, "INSERT INTO `playlists` (`ID`,`name`) VALUES (7,'Morning')")
            Dim kept As New List(Of Events.EventAction)(Vars.ActionList)
            Vars.ActionList.Clear()
            Vars.ActionList.Add(New Events.EventAction("Recorder", "Beep", PluginActionTypes.SelectNothing, ""))
            Vars.ActionList.Add(New Events.EventAction("Recorder", "Queue", PluginActionTypes.SelectPlaylist, ""))
            Try
                Dim ev As Global.DorneLio.FormEventActions = ActionEditor()
                Choose(ev, "Select Plugin Action")
                Find(Of ComboBox)(ev, "lsPlugins").SelectedIndex = 1
                Assert.Equal("PluginAction|Recorder|Queue|7;Morning", Find(Of TextBox)(ev, "txAction").Text)
            Finally
                Vars.ActionList.Clear()
                Vars.ActionList.AddRange(kept)
            End Try
        End Sub

    End Class

End Namespace
