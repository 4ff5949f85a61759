Imports System.IO
Imports System.Reflection
Imports garraVan
Imports Tests.Tests.Common
Imports Xunit

Namespace Tests.PluginTracksManager

    ''' <summary>
    ''' The tracks manager window, opened through the plug-in as the program opens it and driven
    ''' through its own handlers on a small library in a test database.
    ''' </summary>
    Public Class PluginTracksManagerTests
        Implements IDisposable

        Private Const Db As String = "dornelio_t032"
        Private ReadOnly dir As String = Path.Combine(Path.GetTempPath(), "t032_" & Guid.NewGuid().ToString("N"))
        Private ReadOnly host As New FakeHost
        Private ReadOnly plugin As IPlugin
        Private window As Form

        Public Sub New()
            Database.Fresh(Db)
            Directory.CreateDirectory(dir)
            Directory.CreateDirectory(Path.Combine(Application.StartupPath, "Plugins"))
            File.Delete(Path.Combine(Application.StartupPath, "Plugins", "PluginTracksManager.xml"))
            host.MysqlInsert("INSERT INTO `subcategory` (`ID`, `parentid`, `name`) VALUES (1, 1, 'Pop'), (2, 1, 'Rock Classics');")
            host.MysqlInsert("INSERT INTO `genre` (`ID`, `name`) VALUES (1, 'Rock'), (2, 'Jazz');")
            Song(1, "Abba", "Waterloo", 1, 1)
            Song(2, "Beatles", "Help", 1, 2)
            Song(3, "Cream", "Crossroads", 2, 1, enabled:=0)
            Song(4, "Beatles", "Help", 2, 1, type:=Tracks.TrackTypes.Jingle)
            Dim t As Type = Assembly.LoadFrom(Path.Combine(Application.StartupPath, "PluginTracksManager.dll")).GetTypes().First(Function(x) x.IsPublic AndAlso x.GetInterface("IPlugin", True) IsNot Nothing)
            plugin = CType(Activator.CreateInstance(t), IPlugin)
            plugin.Initialize(host)
            Open()
        End Sub

        Private Sub Open()
            plugin.ShowMain()
            window = CType(plugin.GetType().GetField("MainForm", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(plugin), Form)
            Application.DoEvents()
        End Sub

        Private Sub Song(id As Integer, artist As String, title As String, subcat As Integer, genre As Integer, Optional type As Integer = 0, Optional enabled As Integer = 1)
            Dim p As String = Audio.Wav(Path.Combine(dir, id & ".wav"), 12)
            host.MysqlInsert("INSERT INTO `songs` (`ID`, `path`, `artist`, `title`, `album`, `id_subcat`, `id_genre`, `song_type`, `enabled`, `cue_times`, `count_played`, `weight`) VALUES (" & id & ", '" & p & "', '" & artist & "', '" & title & "', 'Album " & id & "', " & subcat & ", " & genre & ", " & type & ", " & enabled & ", '&sta=0&end=5', 7, 10);")
        End Sub

        Private Function Ctl(Of T As Control)(name As String) As T
            Return ModalAnswer.Find(Of T)(window, name)
        End Function

        Private ReadOnly Property Grid As DataGridView
            Get
                Return Ctl(Of DataGridView)("dtSearch")
            End Get
        End Property

        ''' <summary>Runs one of the window's event handlers, as its control's event does.</summary>
        Private Sub Fire(handler As String, Optional e As EventArgs = Nothing)
            window.GetType().GetMethod(handler, BindingFlags.NonPublic Or BindingFlags.Public Or BindingFlags.Instance).Invoke(window, {window, If(e, EventArgs.Empty)})
            Application.DoEvents()
        End Sub

        ''' <summary>Runs a handler that asks first, answering with the given button.</summary>
        Private Sub Confirmed(handler As String, Optional answer As String = "OK")
            Using New ModalAnswer(Sub(f) ModalAnswer.Press(f, answer))
                Fire(handler)
            End Using
        End Sub

        Private Function Shown() As List(Of String)
            Return Grid.Rows.Cast(Of DataGridViewRow).Select(Function(r) r.Cells("ID").Value.ToString).ToList()
        End Function

        Private Sub SelectIds(ParamArray ids() As Integer)
            Grid.ClearSelection()
            For Each r As DataGridViewRow In Grid.Rows
                If ids.Contains(CInt(r.Cells("ID").Value)) Then r.Selected = True
            Next
        End Sub

        Private Shared Sub Choose(box As ComboBox, id As Integer)
            box.SelectedIndex = box.Items.Cast(Of Utils.TableData).ToList().FindIndex(Function(x) x.TableID = id)
            Application.DoEvents()
        End Sub

        Private Shared Function Value(sql As String) As String
            Dim ds As New DataSet
            Call New MysqlClass().MysqlQuery(sql, ds)
            Return ds.Tables(0).Rows(0)(0).ToString
        End Function

        <Fact>
        Public Sub OpensAndBrowsesByStateGenreSubcategoryTypeAndText()
            Assert.Equal({"1", "2", "3", "4"}, Shown().OrderBy(Function(s) s))
            Ctl(Of ComboBox)("cbEnabled").SelectedIndex = 2
            Assert.Equal({"3"}, Shown())
            Ctl(Of ComboBox)("cbEnabled").SelectedIndex = 0
            Choose(Ctl(Of ComboBox)("cbGenre"), 2)
            Assert.Equal({"2"}, Shown())
            Choose(Ctl(Of ComboBox)("cbGenre"), 0)
            Choose(Ctl(Of ComboBox)("cbCategory"), 1)
            Choose(Ctl(Of ComboBox)("cbSubcategory"), 2)
            Assert.Equal({"3", "4"}, Shown().OrderBy(Function(s) s))
            Ctl(Of ComboBox)("cbTrType").SelectedIndex = Tracks.TrackTypes.Jingle + 1
            Assert.Equal({"4"}, Shown())
            Ctl(Of ComboBox)("cbTrType").SelectedIndex = 0
            Choose(Ctl(Of ComboBox)("cbCategory"), 0)
            Ctl(Of TextBox)("txSearch").Text = "water"
            Fire("Timer1_Tick")
            Assert.Equal({"1"}, Shown())
        End Sub

        <Fact>
        Public Sub PagesAndSortsByHeader()
            Vars.SearchResult = 2
            Fire("BtBackClick")
            Dim status = CType(window.GetType().GetField("StatusLabel", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(window), ToolStripStatusLabel)
            Fire("CbGenreSelectedIndexChanged")
            Assert.Equal("1-2/4", status.Text)
            Fire("BTForwardClick")
            Assert.Equal("3-4/4", status.Text)
            Fire("BtBackClick")
            Assert.Equal("1-2/4", status.Text)
            Vars.SearchResult = 100
            Dim header As New DataGridViewCellMouseEventArgs(Grid.Columns("Artist").Index, -1, 0, 0, New MouseEventArgs(MouseButtons.Left, 1, 0, 0, 0))
            Fire("DtSearch_ColumnHeaderMouseClick", header)
            Fire("DtSearch_ColumnHeaderMouseClick", header)
            Assert.Equal("3", Shown().First())
        End Sub

        <Fact>
        Public Sub ColumnsFromOptionsAndPositionsKeptOnClose()
            Using New ModalAnswer(Sub(f)
                                      Dim fields = ModalAnswer.Find(Of CheckedListBox)(f, "ckFields")
                                      fields.SetItemChecked(Array.IndexOf([Enum].GetNames(GetType(Tracks.TrackFields)), "Album"), False)
                                      ModalAnswer.Press(f, "OK")
                                  End Sub)
                plugin.ShowConfig()
            End Using
            Assert.Equal("-1", host.GetSetting("PluginTracksManager", "Album"))
            Assert.False(Grid.Columns.Contains("Album"))
            Grid.Columns("Title").DisplayIndex = 3
            Dim placed As Integer = Grid.Columns("Title").DisplayIndex
            window.Close()
            Assert.Equal(placed.ToString, host.GetSetting("PluginTracksManager", "Title"))
            Open()
            Assert.False(Grid.Columns.Contains("Album"))
            Assert.True(Grid.Columns("Title").Visible)
        End Sub

        <Fact>
        Public Sub PreviewsAndOpensDetailsAndTheEditorButNotForJingles()
            Audio.Start()
            SelectIds(1)
            Fire("ButPlayClick")
            Dim cue = CType(window.GetType().GetField("CueSong", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(window), TrackPlayer)
            Assert.True(cue.IsPlaying)
            Fire("ButFFDClick")
            Assert.InRange(Un4seen.Bass.Bass.BASS_ChannelBytes2Seconds(cue.TrackData.PlayerID, Un4seen.Bass.Bass.BASS_ChannelGetPosition(cue.TrackData.PlayerID)), 10, 11)
            Fire("ButStopClick")
            Assert.False(cue.IsPlaying)
            Fire("EditToolStripMenuItemClick")
            Fire("EditCUEToolStripMenuItem_Click")
            SelectIds(4)
            Fire("EditCUEToolStripMenuItem_Click")
            Fire("DtSearch_KeyUp", New KeyEventArgs(Keys.Enter Or Keys.Control))
            Assert.Equal({"ShowTrackDetails 1 False -1", "ShowTrackEditor 1 Tracks Manager -1"}, host.Calls.Where(Function(c) c.StartsWith("Show")).ToArray())
            Dim until As Date = Now.AddSeconds(1)
            Do While Now < until
                Application.DoEvents()
            Loop
        End Sub

        <Fact>
        Public Sub ChangesStateDatesAndDeletesSelectedTracks()
            SelectIds(3)
            Confirmed("EnableToolStripMenuItemClick")
            Assert.Equal("1", Value("SELECT `enabled` FROM `songs` WHERE `ID`=3"))
            SelectIds(1)
            Dim dpStart = Ctl(Of DateTimePicker)("dpStart")
            dpStart.Checked = True
            dpStart.Value = New Date(2030, 5, 1)
            Ctl(Of DateTimePicker)("dpEnd").Checked = False
            Confirmed("ButChangeStartEndDate_Click")
            Assert.Equal("2030-05-01|2002-01-01 00:00:01", Value("SELECT CONCAT(DATE(`start_date`), '|', `end_date`) FROM `songs` WHERE `ID`=1"))
            ' Cancelled: nothing is deleted.
            SelectIds(2)
            Confirmed("DeleteToolStripMenuItemClick", "Cancel")
            Assert.Equal("1", Value("SELECT COUNT(*) FROM `songs` WHERE `ID`=2"))
            Confirmed("DeleteToolStripMenuItemClick")
            SelectIds(4)
            Confirmed("DeleteFromDriveToolStripMenuItem_Click")
            Assert.Equal("0", Value("SELECT COUNT(*) FROM `songs` WHERE `ID` IN (2, 4)"))
            ' A plain delete leaves the file on the drive.
            Assert.True(File.Exists(Path.Combine(dir, "2.wav")))
            Assert.Equal({"1", "3"}, Shown().OrderBy(Function(s) s))
        End Sub

        <Fact>
        Public Sub ChangesTypeGenreSubcategoryMoodGenderLanguageRatingAndTitles()
            SelectIds(1, 2)
            Ctl(Of ComboBox)("cbTrackTypeChange").SelectedIndex = Tracks.TrackTypes.Commercial
            Confirmed("ButChTrackType_Click")
            SelectIds(1, 2)
            Choose(Ctl(Of ComboBox)("cbGenreChange"), 2)
            Confirmed("ButGenreCh_Click")
            SelectIds(1, 2)
            Choose(Ctl(Of ComboBox)("cbCategoryChange"), 1)
            Choose(Ctl(Of ComboBox)("cbSubcategoryChange"), 2)
            Confirmed("ButCategoryCh_Click")
            SelectIds(1, 2)
            Ctl(Of ComboBox)("cbMood").SelectedIndex = 1
            Confirmed("ButChangeMood_Click")
            SelectIds(1, 2)
            Ctl(Of ComboBox)("cbGender").SelectedItem = "Female"
            Confirmed("ButChangeGender_Click")
            SelectIds(1, 2)
            Ctl(Of ComboBox)("cbLanguage").SelectedItem = "English"
            Confirmed("ButChangeLanguage_Click")
            SelectIds(1, 2)
            Ctl(Of ComboBox)("cbRating").SelectedIndex = 4
            Confirmed("ButRatingChange_Click")
            Dim mood As String = Ctl(Of ComboBox)("cbMood").Items(1).ToString
            Assert.Equal("2", Value("SELECT COUNT(*) FROM `songs` WHERE `song_type`=4 AND `id_genre`=2 AND `id_subcat`=2 AND `mood`='" & mood & "' AND `gender`='Female' AND `lang`='English' AND `rating`=4 AND `date_modified` IS NOT NULL"))
            SelectIds(1)
            Ctl(Of ComboBox)("cbTitleOperations").SelectedIndex = 2
            Fire("ButRename_Click")
            SelectIds(1)
            Ctl(Of TextBox)("txReplace1").Text = "WATER"
            Ctl(Of TextBox)("txReplace2").Text = "FIRE"
            Fire("ButReplace_Click")
            Assert.Equal("ABBA - FIRELOO", Value("SELECT CONCAT(`artist`, ' - ', `title`) FROM `songs` WHERE `ID`=1"))
        End Sub

        <Fact>
        Public Sub ResetsPlayCountAndPriorityForSelectionSubcategoryOrGenre()
            SelectIds(1)
            Confirmed("ResetPlaycountForSelectedTracksToolStripMenuItem_Click")
            Confirmed("ResetPriorityForSelectedTracksToolStripMenuItem_Click")
            Assert.Equal("0|50.00", Value("SELECT CONCAT(`count_played`, '|', `weight`) FROM `songs` WHERE `ID`=1"))
            Assert.Equal("7|10.00", Value("SELECT CONCAT(`count_played`, '|', `weight`) FROM `songs` WHERE `ID`=2"))
            Choose(Ctl(Of ComboBox)("cbCategory"), 1)
            Choose(Ctl(Of ComboBox)("cbSubcategory"), 2)
            SelectIds(3)
            Confirmed("ResetPlaycountForSubcategoryToolStripMenuItem1_Click")
            Assert.Equal("0", Value("SELECT MAX(`count_played`) FROM `songs` WHERE `id_subcat`=2"))
            Choose(Ctl(Of ComboBox)("cbCategory"), 0)
            Choose(Ctl(Of ComboBox)("cbGenre"), 2)
            SelectIds(2)
            Confirmed("ResetPriorityForGenreToolStripMenuItem_Click")
            Assert.Equal("50.00", Value("SELECT `weight` FROM `songs` WHERE `ID`=2"))
            Assert.Equal("7", Value("SELECT `count_played` FROM `songs` WHERE `ID`=2"))
        End Sub

        <Fact>
        Public Sub AnalysesCuesOfTheSelectedTracksOnly()
            host.MysqlInsert("UPDATE `songs` SET `song_type`=5 WHERE `ID`=3;")
            SelectIds(1)
            Using New ModalAnswer(Sub(f) ModalAnswer.Press(f, "Yes", "OK"))
                Fire("ButAnalyze_Click")
                Dim until As Date = Now.AddSeconds(20)
                Do
                    Application.DoEvents()
                    Threading.Thread.Sleep(20)
                Loop Until Grid.Enabled OrElse Now > until
                Application.DoEvents()
            End Using
            Assert.Contains("&end=12", Value("SELECT `cue_times` FROM `songs` WHERE `ID`=1"))
            Assert.Equal("12", Value("SELECT `duration` FROM `songs` WHERE `ID`=1"))
            Assert.Equal("&sta=0&end=5", Value("SELECT `cue_times` FROM `songs` WHERE `ID`=2"))
        End Sub

        <Fact>
        Public Sub ShowsDuplicatesByArtistAndTitleOrByTitle()
            Song(5, "Other", "Help", 1, 1)
            Fire("DisplayDuplicateTitlesToolStripMenuItem_Click")
            Assert.Equal({"2", "4"}, Shown().OrderBy(Function(s) s))
            Assert.Equal("Album 2", Grid.Rows.Cast(Of DataGridViewRow).First(Function(r) r.Cells("ID").Value.ToString = "2").Cells("Album").Value)
            Fire("DisplayDuplicateTitlesToolStripMenuItem1_Click")
            Assert.Equal({"2", "4", "5"}, Shown().OrderBy(Function(s) s))
        End Sub

        <Fact>
        Public Sub SavesEmbeddedArtworkOfMusicTracks()
            Dim art As String = Path.Combine(dir, "art")
            Using png As New MemoryStream, b As New Bitmap(4, 4)
                b.Save(png, Imaging.ImageFormat.Png)
                Using f As TagLib.File = TagLib.File.Create(Path.Combine(dir, "1.wav"))
                    f.GetTag(TagLib.TagTypes.Id3v2, True)
                    f.Tag.Pictures = {New TagLib.Picture(New TagLib.ByteVector(png.ToArray()))}
                    f.Save()
                End Using
            End Using
            Vars.EnableArtwork = True
            Vars.ArtworkPath = art
            Try
                Fire("ScanFileTagsForArtworkToolStripMenuItem_Click")
                Dim until As Date = Now.AddSeconds(20)
                Do
                    Application.DoEvents()
                    Threading.Thread.Sleep(20)
                Loop Until Grid.Enabled OrElse Now > until
            Finally
                Vars.EnableArtwork = False
            End Try
            Assert.Equal({"1.jpg"}, Directory.GetFiles(art).Select(Function(p) Path.GetFileName(p)))
        End Sub

        <Fact>
        Public Sub ShowsTheFileOrItsFolderInExplorer()
            Dim bin As String = Path.Combine(dir, "bin")
            Directory.CreateDirectory(bin)
            File.WriteAllText(Path.Combine(bin, "explorer.exe"), "#!/bin/sh" & vbLf & "echo ""$@"" > '" & Path.Combine(dir, "args.txt") & "'" & vbLf)
            Process.Start("chmod", "+x " & Path.Combine(bin, "explorer.exe")).WaitForExit()
            Dim oldPath As String = Environment.GetEnvironmentVariable("PATH")
            Environment.SetEnvironmentVariable("PATH", bin & ":" & oldPath)
            Try
                SelectIds(1)
                Fire("ShowInExplorerToolStripMenuItem_Click")
                Assert.Equal("/select, " & Path.Combine(dir, "1.wav"), Args())
                File.Delete(Path.Combine(dir, "2.wav"))
                SelectIds(2)
                Fire("ShowInWindowsExplorerToolStripMenuItem_Click")
                Assert.Equal(dir, Args())
            Finally
                Environment.SetEnvironmentVariable("PATH", oldPath)
            End Try
        End Sub

        ''' <summary>What the stand-in explorer was started with.</summary>
        Private Function Args() As String
            Dim file As String = Path.Combine(dir, "args.txt")
            Dim until As Date = Now.AddSeconds(5)
            Do Until IO.File.Exists(file) AndAlso New FileInfo(file).Length > 0 OrElse Now > until
                Threading.Thread.Sleep(20)
            Loop
            Dim text As String = IO.File.ReadAllText(file).Trim()
            IO.File.Delete(file)
            Return text
        End Function

        <Fact>
        Public Sub ReloadsCategoriesWhenTheHostSaysSo()
            host.MysqlInsert("INSERT INTO `genre` (`ID`, `name`) VALUES (3, 'Blues');")
            plugin.ReloadCategories()
            Assert.Contains("Blues", Ctl(Of ComboBox)("cbGenre").Items.Cast(Of Utils.TableData).Select(Function(g) g.TableName))
        End Sub

        <Fact>
        Public Sub AddTrack2PluginImportsTheTrack()
            Dim added As New TrackPlayer
            added.LoadInfo(Audio.Wav(Path.Combine(dir, "new.wav"), 1), Tracks.TrackTypes.Music)
            added.TrackData.Title = "Imported"
            plugin.AddTrack2Plugin(added, 0)
            Assert.Equal("1", Value("SELECT COUNT(*) FROM `songs` WHERE `title`='Imported'"))
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            Vars.SearchResult = 100
            If window IsNot Nothing Then window.Dispose()
            Try
                Directory.Delete(dir, True)
            Catch
            End Try
        End Sub
    End Class

End Namespace
