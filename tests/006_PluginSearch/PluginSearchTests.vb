Imports System.IO
Imports System.Reflection
Imports garraVan
Imports Tests.Tests.Common
Imports Xunit

Namespace Tests.PluginSearch

    ''' <summary>
    ''' The track-search panel, loaded from its DLL as the program loads a plug-in, shown in a
    ''' window and driven through its own handlers on a small library in the test database.
    ''' </summary>
    Public Class PluginSearchTests
        Implements IDisposable

        Private Const Db As String = "dornelio_t006"
        Private ReadOnly dir As String = Path.Combine(Path.GetTempPath(), "t006_" & Guid.NewGuid().ToString("N"))
        Private ReadOnly host As New FakeHost
        Private plugin As IPlugin
        Private panel As UserControl
        Private ReadOnly window As New Form

        Public Sub New()
            Database.Fresh(Db)
            Directory.CreateDirectory(dir)
            Directory.CreateDirectory(Path.Combine(Application.StartupPath, "Plugins"))
            File.Delete(Path.Combine(Application.StartupPath, "Plugins", "PluginSearch.xml"))
            host.MysqlInsert("INSERT INTO `subcategory` (`ID`, `parentid`, `name`) VALUES (1, 1, 'Pop');")
            host.MysqlInsert("INSERT INTO `genre` (`ID`, `name`) VALUES (1, 'Rock'), (2, 'Jazz');")
            Song(1, "Abba", "Waterloo", 1, 0)
            Song(2, "Beatles", "Help", 2, 0)
            Song(3, "Cream", "Crossroads", 1, Tracks.TrackTypes.InternetStream)
            Load()
        End Sub

        ''' <summary>What the program does with a DLL in its Plugins folder, then the panel shown in its zone.</summary>
        Private Sub Load()
            Dim t As Type = Assembly.LoadFrom(Path.Combine(Application.StartupPath, "PluginSearch.dll")).GetTypes().First(Function(x) x.IsPublic AndAlso x.GetInterface("IPlugin", True) IsNot Nothing)
            plugin = CType(Activator.CreateInstance(t), IPlugin)
            plugin.Initialize(host)
            panel = plugin.LoadGUI()
            window.Controls.Add(panel)
            window.Show()
            Application.DoEvents()
        End Sub

        Private Sub Song(id As Integer, artist As String, title As String, genre As Integer, type As Integer, Optional subcat As Integer = 1)
            Dim p As String = Audio.Wav(Path.Combine(dir, id & ".wav"), 12)
            host.MysqlInsert("INSERT INTO `songs` (`ID`, `path`, `artist`, `title`, `id_subcat`, `id_genre`, `song_type`, `cue_times`) VALUES (" & id & ", '" & p & "', '" & artist & "', '" & title & "', " & subcat & ", " & genre & ", " & type & ", '&sta=0&end=12');")
        End Sub

        Private Function Ctl(Of T As Control)(name As String) As T
            Return ModalAnswer.Find(Of T)(panel, name)
        End Function

        Private ReadOnly Property Grid As DataGridView
            Get
                Return Ctl(Of DataGridView)("dtSearch")
            End Get
        End Property

        ''' <summary>Runs one of the panel's event handlers, as its control's event does.</summary>
        Private Sub Fire(handler As String, Optional e As EventArgs = Nothing)
            panel.GetType().GetMethod(handler, BindingFlags.NonPublic Or BindingFlags.Public Or BindingFlags.Instance).Invoke(panel, {panel, If(e, EventArgs.Empty)})
            Application.DoEvents()
        End Sub

        ''' <summary>Types text into the search box; the typing timer's tick runs the search.</summary>
        Private Sub Search(text As String)
            Ctl(Of TextBox)("txSearch").Text = text
            Fire("Timer1_Tick")
        End Sub

        Private Function Shown() As List(Of String)
            Return Grid.Rows.Cast(Of DataGridViewRow).Select(Function(r) r.Cells("Title").Value.ToString).ToList()
        End Function

        Private Sub SelectRow(title As String)
            Grid.ClearSelection()
            Grid.Rows.Cast(Of DataGridViewRow).First(Function(r) r.Cells("Title").Value.ToString = title).Selected = True
        End Sub

        Private Function Cue() As TrackPlayer
            Return CType(panel.GetType().GetField("CuePlayer", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(panel), TrackPlayer)
        End Function

        Private Shared Function Count(sql As String) As Long
            Return Database.Scalar(Db, sql)
        End Function

        <Fact>
        Public Sub LoadsAndSearchesByText()
            Assert.IsType(Of Plugin_Search.SearchControl)(panel)
            Assert.Equal({"Add Selected File", "Browse UP-Down", "CUE Selected File"}, plugin.AvailableActions().Select(Function(a) a.ActionName).OrderBy(Function(s) s).ToArray())
            Search("water")
            Assert.Equal({"Waterloo"}, Shown())
            Assert.Equal("1-1/1", Ctl(Of Label)("lbStatus").Text)
            ' The columns the handlers read by name are there, hidden or not.
            Assert.Equal("1", Grid.Rows(0).Cells("ID").Value.ToString)
            Assert.EndsWith("1.wav", Grid.Rows(0).Cells("Path").Value.ToString)
        End Sub

        <Fact>
        Public Sub PagesAndSortsByHeader()
            Vars.SearchResult = 1
            Search("")
            Assert.Equal("1-1/3", Ctl(Of Label)("lbStatus").Text)
            Fire("ButNextClick")
            Assert.Equal("2-2/3", Ctl(Of Label)("lbStatus").Text)
            Fire("ButEnd_Click")
            Assert.Equal("3-3/3", Ctl(Of Label)("lbStatus").Text)
            Fire("ButStart_Click")
            Assert.Equal({"Waterloo"}, Shown())
            Vars.SearchResult = 100
            Dim header As New DataGridViewCellMouseEventArgs(Grid.Columns("Title").Index, -1, 0, 0, New MouseEventArgs(MouseButtons.Left, 1, 0, 0, 0))
            Fire("DtSearch_ColumnHeaderMouseClick", header)
            Assert.Equal({"Crossroads", "Help", "Waterloo"}, Shown())
            Fire("DtSearch_ColumnHeaderMouseClick", header)
            Assert.Equal({"Waterloo", "Help", "Crossroads"}, Shown())
        End Sub

        <Fact>
        Public Sub FiltersByGenreAndSubcategory()
            Dim cat = Ctl(Of ComboBox)("cbCategory")
            cat.SelectedIndex = cat.Items.Cast(Of Utils.TableData).ToList().FindIndex(Function(x) x.TableID = 1)
            Dim genre = Ctl(Of ComboBox)("cbGenre")
            genre.SelectedIndex = genre.Items.Cast(Of Utils.TableData).ToList().FindIndex(Function(x) x.TableID = 2)
            Application.DoEvents()
            Assert.Equal("Pop", Ctl(Of ComboBox)("cbSubcategory").Text)
            Assert.Equal({"Help"}, Shown())
            ' The artist pseudo-category matches on the artist's name.
            cat.SelectedIndex = cat.Items.Cast(Of Utils.TableData).ToList().FindIndex(Function(x) x.TableID = -6)
            genre.SelectedIndex = 0
            Ctl(Of ComboBox)("cbSubcategory").SelectedIndex = 0
            Application.DoEvents()
            Assert.Equal({"Waterloo"}, Shown())
        End Sub

        <Fact>
        Public Sub OptionsSwitchToTheFilterTreeAndHideFields()
            Using New ModalAnswer(Sub(f)
                                      ModalAnswer.Find(Of CheckBox)(f, "ckAdvancedFilters").Checked = True
                                      Dim fields = ModalAnswer.Find(Of CheckedListBox)(f, "ckFields")
                                      fields.SetItemChecked(Array.IndexOf([Enum].GetNames(GetType(Tracks.TrackFields)), "Album"), False)
                                      ModalAnswer.Press(f, "OK")
                                  End Sub)
                plugin.ShowConfig()
            End Using
            Assert.Equal("True", host.GetSetting("PluginSearch", "AdvancedFilters"))
            Assert.Equal("-1", host.GetSetting("PluginSearch", "Album"))
            Assert.False(Grid.Columns.Contains("Album"))
            Dim tree = Ctl(Of TreeView)("treeFilter")
            Assert.False(Ctl(Of SplitContainer)("SplitFilters").Panel1Collapsed)
            ' Ticking a genre in the tree searches that genre.
            Dim jazz As TreeNode = tree.Nodes.Cast(Of TreeNode).First(Function(n) n.Text = "Genre").Nodes.Cast(Of TreeNode).First(Function(n) n.Text = "Jazz")
            jazz.Checked = True
            Fire("TreeView1_AfterCheck", New TreeViewEventArgs(jazz, TreeViewAction.ByMouse))
            Assert.Equal({"Help"}, Shown())
        End Sub

        <Fact>
        Public Sub AddsToThePlaylistAtTheEndOrNextWithASweeper()
            Vars.SweepersCategory = 0
            Song(4, "Station", "Sweeper", 1, Tracks.TrackTypes.Sweeper, 0)
            Search("e")
            SelectRow("Waterloo")
            Fire("DtSearch_MouseEnter")
            Fire("DtSearch_KeyDown", New KeyEventArgs(Keys.Enter))
            SelectRow("Help")
            Fire("PlayNextToolStripMenuItem_Click")
            Assert.Equal({2, 1}, host.Playlist.Select(Function(p) p.TrackData.ID).ToArray())
            ' With the sweeper button down, the added track carries a sweeper.
            Ctl(Of Evritec.Forms.Controls.HoverGradientButton)("butSweeper").Selected = True
            Fire("ButSweeper_Click")
            SelectRow("Waterloo")
            Fire("ButAddClick")
            Assert.Equal(4, host.Playlist.Last().TrackData.swID)
        End Sub

        <Fact>
        Public Sub OpensDetailsAndTheCueEditorButNotForStreams()
            Search("")
            SelectRow("Waterloo")
            Fire("TlStripEditTrack_Click")
            Fire("TlStripEditCue_Click")
            SelectRow("Crossroads")
            Fire("TlStripEditCue_Click")
            Assert.Equal({"ShowTrackDetails 1 False -1", "ShowTrackEditor 1 Song Search -1"}, host.Calls.Where(Function(c) c.StartsWith("Show")).ToArray())
        End Sub

        <Fact>
        Public Sub DisablesAndDeletesOnlyWhenConfirmed()
            Search("")
            Using New ModalAnswer(Sub(f) ModalAnswer.Press(f, "OK"))
                SelectRow("Waterloo")
                Fire("TlStripDisableTrack_Click")
                SelectRow("Help")
                Fire("DtSearch_MouseEnter")
                Fire("DtSearch_KeyDown", New KeyEventArgs(Keys.Delete))
            End Using
            Using New ModalAnswer(Sub(f) ModalAnswer.Press(f, "Cancel"))
                SelectRow("Crossroads")
                Fire("TlStripDeleteTrack_Click")
            End Using
            Assert.Equal(0, Count("SELECT `enabled` FROM `songs` WHERE `ID`=1"))
            Assert.Equal(0, Count("SELECT COUNT(*) FROM `songs` WHERE `ID`=2"))
            Assert.Equal({"Crossroads"}, Shown())
        End Sub

        <Fact>
        Public Sub QueuesARequest()
            Search("help")
            SelectRow("Help")
            Fire("AddToRequestsQueueToolStripMenuItem_Click")
            Assert.Equal(1, Count("SELECT COUNT(*) FROM `requests` WHERE `songID`=2 AND `username`='Me'"))
        End Sub

        <Fact>
        Public Sub PreviewsTheSelectedTrack()
            Audio.Start()
            Search("water")
            SelectRow("Waterloo")
            Fire("ButPlayClick")
            Assert.True(Cue().IsPlaying)
            Fire("ButFFDClick")
            Dim h As Integer = Cue().TrackData.PlayerID
            Assert.InRange(Un4seen.Bass.Bass.BASS_ChannelBytes2Seconds(h, Un4seen.Bass.Bass.BASS_ChannelGetPosition(h)), 10, 11)
            Fire("ButStopClick")
            Assert.False(Cue().IsPlaying)
            ' The action "CUE Selected File" does what the play button does.
            plugin.RunAction("CUE Selected File", Nothing)
            Assert.True(Cue().IsPlaying)
            Fire("ButStopClick")
            ' The stopped players' workers end through this thread's message queue.
            Dim until As Date = Now.AddSeconds(1)
            Do While Now < until
                Application.DoEvents()
            Loop
        End Sub

        <Fact>
        Public Sub PlayWithNoRowSelectedDoesNothing()
            Search("")
            Grid.ClearSelection()
            Fire("ButPlayClick")
            Assert.False(Cue().IsPlaying)
        End Sub

        <Fact>
        Public Sub ImportsDroppedFilesIntoTheChosenSubcategoryAndGenre()
            Dim dropped As String = Path.Combine(dir, "new.wav")
            Audio.Wav(dropped, 1)
            Dim drop As New DragEventArgs(New DataObject(DataFormats.FileDrop, {dropped}), 0, 0, 0, DragDropEffects.Copy, DragDropEffects.Copy)
            Fire("DtSearch_MouseUp", New MouseEventArgs(MouseButtons.Left, 1, 0, 0, 0))
            ' Without a genre chosen nothing is imported.
            Using answers As New ModalAnswer(Sub(f) ModalAnswer.Press(f, "OK"))
                Fire("DtSearchDragDrop", drop)
                Assert.Single(answers.Titles)
            End Using
            Dim cat = Ctl(Of ComboBox)("cbCategory")
            cat.SelectedIndex = cat.Items.Cast(Of Utils.TableData).ToList().FindIndex(Function(x) x.TableID = 1)
            Dim genre = Ctl(Of ComboBox)("cbGenre")
            genre.SelectedIndex = genre.Items.Cast(Of Utils.TableData).ToList().FindIndex(Function(x) x.TableID = 2)
            Fire("DtSearchDragDrop", drop)
            Dim until As Date = Now.AddSeconds(20)
            Do
                Application.DoEvents()
                Threading.Thread.Sleep(20)
            Loop Until Ctl(Of TextBox)("txSearch").Enabled OrElse Now > until
            Assert.Equal(1, Count("SELECT COUNT(*) FROM `songs` WHERE `path`='" & dropped & "' AND `id_subcat`=1 AND `id_genre`=2 AND `song_type`=0"))
            Assert.Equal(2, Shown().Count)
        End Sub

        <Fact>
        Public Sub KeepsTheColumnLayoutAndTheIdColumn()
            host.SaveSetting("PluginSearch", "Title", "-1")
            host.SaveSetting("PluginSearch", "ID", "-1")
            window.Controls.Clear()
            Load()
            Assert.False(Grid.Columns.Contains("Title"))
            Assert.False(Grid.Columns("ID").Visible)
            Grid.Columns("Artist").DisplayIndex = 5
            plugin.Closing()
            Assert.Equal("5", host.GetSetting("PluginSearch", "Artist"))
            Assert.Equal("-1", host.GetSetting("PluginSearch", "ID"))
            ' Adding the selected row by action reads the hidden ID column.
            Search("help")
            Grid.Rows(0).Selected = True
            plugin.RunAction("Add Selected File", Nothing)
            Assert.Equal(2, host.Playlist.Single().TrackData.ID)
        End Sub

        <Fact>
        Public Sub RefreshesOnTrackChangeAndImportsAddedTracks()
            host.SaveSetting("PluginSearch", "AutoRefresh", "True")
            window.Controls.Clear()
            Load()
            Search("")
            Song(5, "Doors", "Riders", 1, 0)
            plugin.TrackChanged(New TrackPlayer)
            Assert.Contains("Riders", Shown())
            Dim added As New TrackPlayer
            added.LoadInfo(Audio.Wav(Path.Combine(dir, "6.wav"), 1), Tracks.TrackTypes.Music)
            added.TrackData.Title = "Imported"
            plugin.AddTrack2Plugin(added, 0)
            Assert.Equal(1, Count("SELECT COUNT(*) FROM `songs` WHERE `title`='Imported'"))
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            Vars.AddTrackAndSweeper = False
            Vars.SearchResult = 100
            window.Dispose()
            Try
                Directory.Delete(dir, True)
            Catch
            End Try
        End Sub
    End Class

End Namespace
