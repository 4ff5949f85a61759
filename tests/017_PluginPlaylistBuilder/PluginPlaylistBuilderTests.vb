Imports System.IO
Imports System.Reflection
Imports garraVan
Imports garraVan.Evritec.Forms.Controls
Imports Xunit
Imports Tests.Tests.Common

Namespace Tests.PluginPlaylistBuilder

    ''' <summary>
    ''' The playlist builder window as the program opens it (ShowMain), with its shipped English
    ''' texts and HTML template beside the program, on database songs (WAV files of silence).
    ''' </summary>
    Public Class PluginPlaylistBuilderTests
        Implements IDisposable

        Private Const Db As String = "dornelio_builder"
        Private Shared Alpha, Beta, Gamma, Sweep, Stream, Hour As Integer
        Private Shared ReadOnly Dir As String = Path.Combine(Path.GetTempPath(), "playlist_builder")
        Private ReadOnly Host As New FakeHost
        Private ReadOnly Plugin As IPlugin
        Private ReadOnly Main As Form

        Public Sub New()
            If Alpha = 0 Then
                Directory.CreateDirectory(Path.Combine(Application.StartupPath, "Plugins"))
                Directory.CreateDirectory(Dir)
                ShipBesideTheProgram("Languages")
                ShipBesideTheProgram("templates")
                Database.Fresh(Db)
                Audio.Start()
                Database.Scalar(Db, "INSERT INTO `genre` SET `name`='Rock'")
                Dim rock As Long = Database.Scalar(Db, "SELECT MAX(`ID`) FROM `genre`")
                Database.Scalar(Db, "INSERT INTO `subcategory` SET `parentid`=1, `name`='Hits'")
                Dim hits As Long = Database.Scalar(Db, "SELECT MAX(`ID`) FROM `subcategory`")
                Alpha = AddSong("a.wav", "Alpha", "One", 0, hits, rock, 20)
                Beta = AddSong("b.wav", "Beta", "Two", 0, hits, 0, 20)
                Gamma = AddSong("c.wav", "Gamma", "Three", 0, hits, 0, 20)
                Sweep = AddSong("s.wav", "Station", "Sweep", 2, 0, 0, 2)
                Database.Scalar(Db, "INSERT INTO `songs` SET `path`='http://127.0.0.1:9/live', `artist`='Radio', `title`='Stream', `song_type`=5")
                Stream = CInt(Database.Scalar(Db, "SELECT MAX(`ID`) FROM `songs`"))
                Database.Scalar(Db, "INSERT INTO `events` SET `name`='Top of hour', `type`=3, `enabled`='True', `data`='PlayPlaylist'")
                Database.Scalar(Db, "INSERT INTO `rotations` SET `name`='Hour'")
                Hour = CInt(Database.Scalar(Db, "SELECT MAX(`ID`) FROM `rotations`"))
                Database.Scalar(Db, "INSERT INTO `rotations_list` SET `pID`=" & Hour & ", `catID`=1, `subID`=" & hits & ", `genID`=0, `selType`=5, `repeatRule`='True', `ord`=1")
                ' A request row, as the rotations window writes it, between two rows of Hits.
                Database.Scalar(Db, "INSERT INTO `rotations_list` (`pID`,`catID`,`subID`,`genID`,`selType`,`repeatRule`,`ord`) VALUES (" & Hour & ",-100,-100,-100,0,'False',2),(" & Hour & ",1," & hits & ",0,5,'True',3)")
                Vars.SearchResult = 2
            End If
            ' The recorder's device and input, as picked there before.
            Settings.Item("PluginPlaylistBuilder", "soundcard", "") = "0"
            Settings.Item("PluginPlaylistBuilder", "input", "") = "0"
            Plugin = CType(Activator.CreateInstance(GetType(Plugin_PlaylistBuilder.PluginClass)), IPlugin)
            Plugin.Initialize(Host)
            Plugin.ShowMain()
            Main = Application.OpenForms.OfType(Of Plugin_PlaylistBuilder.FormMain).Last()
            Main.Size = New Size(1200, 800)
            Application.DoEvents()
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            Main.Close()
            Main.Dispose()
        End Sub

        ''' <summary>Copies the part's shipped folder beside the program, as its build does.</summary>
        Private Shared Sub ShipBesideTheProgram(folder As String)
            Dim d As New DirectoryInfo(Application.StartupPath)
            While d IsNot Nothing AndAlso Not Directory.Exists(Path.Combine(d.FullName, "017_PluginPlaylistBuilder", "src"))
                d = d.Parent
            End While
            Dim source As String = Path.Combine(d.FullName, "017_PluginPlaylistBuilder", "src", folder)
            For Each f As String In Directory.GetFiles(source, "*", SearchOption.AllDirectories)
                Dim target As String = Path.Combine(Application.StartupPath, folder, f.Substring(source.Length + 1))
                Directory.CreateDirectory(Path.GetDirectoryName(target))
                File.Copy(f, target, True)
            Next
        End Sub

        Private Shared Function AddSong(file As String, artist As String, title As String, type As Integer, subcat As Long, genre As Long, seconds As Integer) As Integer
            Database.Scalar(Db, "INSERT INTO `songs` SET `path`='" & Audio.Wav(Path.Combine(Dir, file), seconds) & "', `artist`='" & artist & "', `title`='" & title & "', `song_type`=" & type & ", `id_subcat`=" & subcat & ", `id_genre`=" & genre & ", `duration`=" & seconds & ", `cue_times`='&sta=0&int=5&xta=" & seconds & "&end=" & seconds & "'")
            Return CInt(Database.Scalar(Db, "SELECT MAX(`ID`) FROM `songs`"))
        End Function

        Private Function Find(Of T As Control)(name As String) As T
            Return ModalAnswer.Find(Of T)(Main, name)
        End Function

        Private Function Menu(name As String) As ToolStripMenuItem
            Dim all As New List(Of ToolStripItem)
            Dim walk As Action(Of ToolStripItemCollection) = Sub(items)
                                                                 For Each i As ToolStripItem In items
                                                                     all.Add(i)
                                                                     If TypeOf i Is ToolStripMenuItem Then walk(CType(i, ToolStripMenuItem).DropDownItems)
                                                                 Next
                                                             End Sub
            walk(Find(Of MenuStrip)("MenuStrip1").Items)
            Return CType(all.First(Function(i) i.Name = name), ToolStripMenuItem)
        End Function

        Private ReadOnly Property Search As DataGridView
            Get
                Return Find(Of DataGridView)("dtSearch")
            End Get
        End Property

        Private ReadOnly Property List As DataGridView
            Get
                Return Find(Of DataGridView)("dtPlayList")
            End Get
        End Property

        Private Function Column(grid As DataGridView, c As Integer) As String()
            Return grid.Rows.Cast(Of DataGridViewRow).Select(Function(r) CStr(r.Cells(c).Value)).ToArray()
        End Function

        Private Sub SelectRow(grid As DataGridView, row As Integer)
            grid.ClearSelection()
            grid.Rows(row).Selected = True
        End Sub

        Private Sub Press(grid As DataGridView, row As Integer, col As Integer, clicks As Integer)
            SelectRow(grid, row)
            Dim r As Rectangle = grid.GetCellDisplayRectangle(col, row, True)
            GetType(Control).GetMethod("OnMouseDown", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(grid, {New MouseEventArgs(MouseButtons.Left, clicks, r.X + r.Width \ 2, r.Y + r.Height \ 2, 0)})
            GetType(Control).GetMethod("OnMouseUp", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(grid, {New MouseEventArgs(MouseButtons.Left, clicks, r.X + r.Width \ 2, r.Y + r.Height \ 2, 0)})
        End Sub

        ''' <summary>Finds songs by text and adds the first found to the list.</summary>
        Private Sub Add(text As String)
            Find(Of TextBox)("txSearch").Text = text
            SelectRow(Search, 0)
            Find(Of HoverGradientButton)("butAddTrack").PerformClick()
        End Sub

        Private Shared Sub Pump(ms As Integer)
            Dim until As Date = Now.AddMilliseconds(ms)
            While Now < until
                Application.DoEvents()
                Threading.Thread.Sleep(10)
            End While
        End Sub

        Private Shared Sub WaitFor(done As Func(Of Boolean))
            Dim until As Date = Now.AddSeconds(10)
            While Not done() AndAlso Now < until
                Application.DoEvents()
                Threading.Thread.Sleep(20)
            End While
        End Sub

        <Fact>
        Public Sub Search_ByTextAndGenre_InPages()
            Assert.Equal("1-2/5", Find(Of Label)("lbResults").Text)
            Assert.Equal({"Alpha", "Beta"}, Column(Search, 0))
            Find(Of HoverGradientButton)("butNext").PerformClick()
            Assert.Equal({"Gamma", "Radio"}, Column(Search, 0))
            Find(Of TextBox)("txSearch").Text = "Two"
            Assert.Equal({"Beta"}, Column(Search, 0))
            Find(Of TextBox)("txSearch").Text = ""
            Find(Of ComboBox)("cbGenre").SelectedIndex = Find(Of ComboBox)("cbGenre").FindStringExact("Rock")
            Assert.Equal({"Alpha"}, Column(Search, 0))
            Assert.Equal("Playlist Builder", Main.Text)
            Assert.Equal("Add to Playlist", Menu("tsAddToPlaylist").Text)
        End Sub

        <Fact>
        Public Sub EditTheList_AddReorderRemoveShuffleClear()
            Add("One")
            Find(Of TextBox)("txSearch").Text = "Two"
            SelectRow(Search, 0)
            Menu("tsAddToPlaylist").PerformClick()
            Press(Search, 0, 0, 2)
            GetType(Control).GetMethod("OnKeyDown", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Search, {New KeyEventArgs(Keys.Enter)})
            Assert.Equal({"Alpha", "Beta", "Beta", "Beta"}, Column(List, 2))
            Assert.Equal({"00:00:00", "00:00:20", "00:00:40", "00:01:00"}, Column(List, 1))
            Assert.Equal("TOTAL: 00:01:20", Find(Of StatusStrip)("statusStrip1").Items("lbStatus").Text)

            Dim data As New DataObject
            data.SetData(DataFormats.FileDrop, True, {"0"})
            data.SetText("PLAYLIST")
            Dim r As Rectangle = List.GetCellDisplayRectangle(2, 1, True)
            Dim p As Point = List.PointToScreen(New Point(r.X + 5, r.Y + 5))
            GetType(Control).GetMethod("OnDragDrop", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(List, {New DragEventArgs(data, 0, p.X, p.Y, DragDropEffects.All, DragDropEffects.Copy)})
            Assert.Equal({"Beta", "Alpha", "Beta", "Beta"}, Column(List, 2))

            Using New ModalAnswer(Sub(f) ModalAnswer.Press(f, "OK"))
                SelectRow(List, 0)
                Find(Of HoverGradientButton)("butRemoveTrack").PerformClick()
                Assert.Equal({"Alpha", "Beta", "Beta"}, Column(List, 2))
                Menu("tsShuffle").PerformClick()
                Assert.Equal({"Alpha", "Beta", "Beta"}, Column(List, 2).OrderBy(Function(a) a))
                Menu("tsClearPlaylist").PerformClick()
            End Using
            Assert.Empty(Column(List, 2))
        End Sub

        <Fact>
        Public Sub Drops_AddEachFoundSong_AndPutARowOnTheOneBeforeTheLast()
            Dim drop As Action(Of String, String(), Point) = Sub(kind, items, p)
                                                                 Dim data As New DataObject
                                                                 data.SetData(DataFormats.FileDrop, True, items)
                                                                 data.SetText(kind)
                                                                 GetType(Control).GetMethod("OnDragDrop", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(List, {New DragEventArgs(data, 0, p.X, p.Y, DragDropEffects.All, DragDropEffects.Copy)})
                                                             End Sub
            drop("SEARCH", {Alpha.ToString, Beta.ToString, Gamma.ToString}, List.PointToScreen(New Point(5, List.Height - 5)))
            Assert.Equal({"Alpha", "Beta", "Gamma"}, Column(List, 2))

            Dim r As Rectangle = List.GetCellDisplayRectangle(2, 1, True)
            drop("PLAYLIST", {"2"}, List.PointToScreen(New Point(r.X + 5, r.Y + 5)))
            Assert.Equal({"Alpha", "Gamma", "Beta"}, Column(List, 2))
        End Sub

        <Fact>
        Public Sub ASongForTheRowAfterTheLast_IsAdded_AfterASweeperPick()
            Add("One")
            Press(List, 0, 6, 2)
            Plugin.AddTrack2Plugin(Beta, 0, 1)
            Assert.Equal({"Alpha", "Beta"}, Column(List, 2))
        End Sub

        <Fact>
        Public Sub Overlays_PickASweeperAndSetItsTrigger()
            Add("One")
            Press(List, 0, 6, 2)
            Assert.Equal("ShowTracksWindow Playlist Builder 2 5 0", Host.Calls.Last())
            Plugin.AddTrack2Plugin(Sweep, -20, 0)
            Assert.Equal("Station - Sweep", Column(List, 6)(0))
            Assert.Equal("INTRO", Column(List, 7)(0))
            Press(List, 0, 7, 2)
            Assert.True(Find(Of HoverGradientButton)("butIntro").Enabled)
            Find(Of HoverGradientButton)("butEnd").PerformClick()
            Assert.Equal("END", Column(List, 7)(0))
        End Sub

        <Fact>
        Public Sub PreviewAndEdits_CueStreamLengthReloadAndDelete()
            OnWindowThread()
            Find(Of TextBox)("txSearch").Text = "One"
            SelectRow(Search, 0)
            Find(Of HoverGradientButton)("butPlay").PerformClick()
            Dim cue As TrackPlayer = CType(Main.GetType().GetField("CuePlayer", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(Main), TrackPlayer)
            Assert.True(cue.IsPlaying)
            Find(Of HoverGradientButton)("butFFD").PerformClick()
            Assert.InRange(Un4seen.Bass.Bass.BASS_ChannelBytes2Seconds(cue.TrackData.PlayerID, Un4seen.Bass.Bass.BASS_ChannelGetPosition(cue.TrackData.PlayerID)), 9.9, 11)
            Find(Of HoverGradientButton)("butStop").PerformClick()
            Assert.False(cue.IsPlaying)

            Add("Stream")
            SelectRow(List, 0)
            Using New ModalAnswer(Sub(f)
                                      f.Controls.OfType(Of NumericUpDown).First().Value = 2
                                      f.Controls.OfType(Of NumericUpDown).Last().Value = 30
                                      ModalAnswer.Press(f, "OK")
                                  End Sub)
                Menu("tsTempEdit").PerformClick()
                WaitFor(Function() Column(List, 5)(0) = "00:02:30")
            End Using
            Assert.Equal("00:02:30", Column(List, 5)(0))

            Add("One")
            Press(List, 1, 6, 2)
            Plugin.AddTrack2Plugin(Sweep, -10, 1)
            SelectRow(List, 1)
            Menu("tsReload").PerformClick()
            Assert.Equal({"Alpha", "Station - Sweep"}, {Column(List, 2)(1), Column(List, 6)(1)})

            Dim gone As Integer = AddSong("z.wav", "Zeta", "Gone", 0, 0, 0, 2)
            Find(Of TextBox)("txSearch").Text = "Gone"
            SelectRow(Search, 0)
            Using New ModalAnswer(Sub(f) ModalAnswer.Press(f, "OK"))
                CType(Main.GetType().GetField("_tlDelete2", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(Main), ToolStripMenuItem).PerformClick()
            End Using
            Assert.Equal(0L, Database.Scalar(Db, "SELECT COUNT(*) FROM `songs` WHERE `ID`=" & gone))
            Assert.Empty(Column(Search, 0))
        End Sub

        ''' <summary>Players report to the window's thread, as in the program.</summary>
        Private Shared Sub OnWindowThread()
            Threading.SynchronizationContext.SetSynchronizationContext(New WindowsFormsSynchronizationContext())
        End Sub

        <Fact>
        Public Sub OpenAndSave_DatabaseListAndM3u()
            Add("One")
            Add("Two")
            Using New ModalAnswer(Sub(f)
                                      ModalAnswer.Find(Of TextBox)(f, "txPlaylistName").Text = "Built"
                                      ModalAnswer.Find(Of HoverGradientButton)(f, "butSave").PerformClick()
                                  End Sub)
                Menu("tsSavePlaylist").PerformClick()
            End Using
            Assert.Equal("Built", Find(Of Label)("lbPlaylistName").Text)
            Dim m3u As String = Path.Combine(Dir, "built.m3u")
            Using New ModalAnswer(Sub(f)
                                      If TypeOf f Is Plugin_PlaylistBuilder.FormSave Then
                                          ModalAnswer.Find(Of RadioButton)(f, "rdM3u").Checked = True
                                          ModalAnswer.Find(Of HoverGradientButton)(f, "butSave").PerformClick()
                                      Else
                                          ModalAnswer.Accept(f, m3u)
                                      End If
                                  End Sub)
                Menu("tsSavePlaylist").PerformClick()
            End Using
            Assert.Contains("Alpha - One", File.ReadAllText(m3u))

            Using New ModalAnswer(Sub(f)
                                      ModalAnswer.Find(Of ComboBox)(f, "cbPosition").SelectedIndex = 0
                                      ModalAnswer.Find(Of HoverGradientButton)(f, "butOpen").PerformClick()
                                  End Sub)
                Menu("tsOpenPlaylist").PerformClick()
            End Using
            Assert.Equal({"Alpha", "Beta", "Alpha", "Beta"}, Column(List, 2))
        End Sub

        <Fact>
        Public Sub ExportHtml_FillsTheTemplate()
            Add("One")
            Dim html As String = Path.Combine(Dir, "list.html")
            Using New ModalAnswer(Sub(f) ModalAnswer.Accept(f, html))
                Menu("tsExportHtml").PerformClick()
            End Using
            Dim text As String = File.ReadAllText(html)
            Assert.Contains("<td nowrap='nowrap'>Alpha</td>", text)
            Assert.StartsWith("<!DOCTYPE html>", text)
            Assert.DoesNotContain("{tablecontent}", text)
        End Sub

        <Fact>
        Public Sub ManualEvent_AddsTheEventAsAnItem()
            Using New ModalAnswer(Sub(f) ModalAnswer.Find(Of HoverGradientButton)(f, "butAdd").PerformClick())
                Menu("tsAddEvent").PerformClick()
            End Using
            Assert.Equal({"EVENT", "Top of hour"}, {Column(List, 2)(0), Column(List, 3)(0)})
        End Sub

        <Fact>
        Public Sub FromRotation_FillsTheMinutes_AnHourAtMostWithoutPro()
            Dim most As Decimal = 0
            Using New ModalAnswer(Sub(f)
                                      Dim minutes = ModalAnswer.Find(Of NumericUpDown)(f, "nmMinutes")
                                      most = minutes.Maximum
                                      minutes.Value = 1
                                      ModalAnswer.Find(Of HoverGradientButton)(f, "butCreate").PerformClick()
                                  End Sub)
                Menu("GenerateFromRotationToolStripMenuItem").PerformClick()
            End Using
            WaitFor(Function() Find(Of StatusStrip)("statusStrip1").Items("LbStatusPlaylist").Text = "Done.")
            Assert.Equal(60D, most)
            Assert.Equal({"Alpha", "Beta", "Gamma"}, Column(List, 2).OrderBy(Function(a) a))
        End Sub

        <Fact>
        Public Sub Record_RecordsATakeAndHandsItToTheHost()
            OnWindowThread()
            Dim take As String = Path.Combine(Dir, "take.wav")
            Using New ModalAnswer(Sub(f)
                                      If TypeOf f Is Plugin_PlaylistBuilder.FormRecorder Then
                                          ModalAnswer.Find(Of HoverGradientButton)(f, "butRecord").PerformClick()
                                          Pump(1500)
                                          ModalAnswer.Find(Of HoverGradientButton)(f, "butStop").PerformClick()
                                          Pump(1200)
                                          ModalAnswer.Find(Of HoverGradientButton)(f, "butSave").PerformClick()
                                          f.Close()
                                      Else
                                          ModalAnswer.Accept(f, take)
                                      End If
                                  End Sub)
                Find(Of HoverGradientButton)("butRecord").PerformClick()
            End Using
            Assert.True(New FileInfo(take).Length > 44100)
            Assert.Equal("ShowTrackDetails 0 False -1", Host.Calls.Last())
        End Sub

        <Fact>
        Public Sub Layout_SideBySideIsKept()
            Menu("tsSidebySide").PerformClick()
            Assert.Equal(Orientation.Vertical, Find(Of SplitContainer)("splitContainer1").Orientation)
            Assert.Equal("SideBySide", Settings.Item("PluginPlaylistBuilder", "PanelsOrientation", ""))
            Menu("tsTopBottom").PerformClick()
            Assert.Equal("TopBottom", Settings.Item("PluginPlaylistBuilder", "PanelsOrientation", ""))
        End Sub

    End Class

End Namespace
