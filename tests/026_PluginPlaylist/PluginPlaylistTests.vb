Imports System.IO
Imports System.Reflection
Imports garraVan
Imports garraVan.Evritec.Forms.Controls
Imports Xunit
Imports Tests.Tests.Common

Namespace Tests.PluginPlaylist

    ''' <summary>
    ''' The playlist panel as the program shows it: the plug-in's LoadGUI view (slots, Style 0, or
    ''' list, Style 1) in a window over the host's main playlist of database songs.
    ''' </summary>
    Public Class PluginPlaylistTests
        Implements IDisposable

        Private Const Db As String = "dornelio_playlist"
        Private Shared SongA, SongB, Sweeper, Jingle As Integer
        Private Shared ReadOnly Dir As String = Path.Combine(Path.GetTempPath(), "playlist_plugin_" & Guid.NewGuid().ToString("N"))
        Private ReadOnly Host As New FakeHost
        Private Plugin As IPlugin
        Private View As UserControl
        Private ReadOnly Window As New Form With {.Size = New Size(800, 600)}

        Public Sub New()
            If SongA = 0 Then
                Directory.CreateDirectory(Path.Combine(Application.StartupPath, "Plugins"))
                Directory.CreateDirectory(Dir)
                Database.Fresh(Db)
                SongA = AddSong("a.wav", "Artist A", "Song A", 0)
                SongB = AddSong("b.wav", "Artist B", "Song B", 0)
                Sweeper = AddSong("s.wav", "Station", "Sweeper S", 2)
                Jingle = AddSong("j.wav", "Station", "Jingle J", 1)
            End If
            Host.Playlist.AddRange({Track(SongA), Track(SongB)})
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            Window.Dispose()
        End Sub

        Private Shared Function AddSong(file As String, artist As String, title As String, type As Integer) As Integer
            Database.Scalar(Db, "INSERT INTO `songs` SET `path`='" & Audio.Wav(Path.Combine(Dir, file), 2) & "', `artist`='" & artist & "', `title`='" & title & "', `song_type`=" & type & ", `cue_times`='&sta=0&int=1&end=2'")
            Return CInt(Database.Scalar(Db, "SELECT MAX(`ID`) FROM `songs`"))
        End Function

        Private Shared Function Track(id As Integer) As TrackPlayer
            Dim t As New TrackPlayer
            t.LoadInfo(id, True, True)
            Return t
        End Function

        Private Sub Show(style As Integer, Optional slots As Integer = 3)
            Host.SaveSetting("PluginPlaylist", "Style", style.ToString)
            Host.SaveSetting("PluginPlaylist", "SlotsTotal", slots.ToString)
            Host.SaveSetting("PluginPlaylist", "PluginZone", "1")
            Plugin = CType(Activator.CreateInstance(GetType(Plugin_Playlist.ClassPlugin)), IPlugin)
            Plugin.Initialize(Host)
            View = Plugin.LoadGUI()
            View.Dock = DockStyle.Fill
            Window.Controls.Add(View)
            Window.Show()
            Application.DoEvents()
        End Sub

        Private Function Button(name As String) As HoverGradientButton
            Return ModalAnswer.Find(Of HoverGradientButton)(View, name)
        End Function

        Private ReadOnly Property Rows As DataGridView
            Get
                Return ModalAnswer.Find(Of DataGridView)(View, "dtSearch")
            End Get
        End Property

        Private Function Cells(column As Integer) As String()
            Return Rows.Rows.Cast(Of DataGridViewRow).Select(Function(r) CStr(r.Cells(column).Value)).ToArray()
        End Function

        ''' <summary>A press of the mouse on a cell of the list, as the user makes it.</summary>
        Private Sub Press(row As Integer, column As Integer, Optional clicks As Integer = 1)
            Rows.ClearSelection()
            Rows.Rows(row).Selected = True
            Dim r As Rectangle = Rows.GetCellDisplayRectangle(column, row, True)
            GetType(Control).GetMethod("OnMouseDown", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Rows, {New MouseEventArgs(MouseButtons.Left, clicks, r.X + r.Width \ 2, r.Y + r.Height \ 2, 0)})
        End Sub

        ''' <summary>A drop on a row of the list (-1: below the last row): source is the drag's text, items its file-drop list.</summary>
        Private Sub Drop(row As Integer, source As String, ParamArray items() As String)
            ' As .NET's SetFileDropList stores it (Mono's would keep the collection itself).
            Dim data As New DataObject
            data.SetData(DataFormats.FileDrop, True, items)
            data.SetText(source)
            Dim r As Rectangle = Rows.GetCellDisplayRectangle(2, If(row < 0, Rows.RowCount - 1, row), True)
            If row < 0 Then r.Offset(0, r.Height * 2)
            Dim p As Point = Rows.PointToScreen(New Point(r.X + 5, r.Y + r.Height \ 2))
            GetType(Control).GetMethod("OnDragDrop", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Rows, {New DragEventArgs(data, 0, p.X, p.Y, DragDropEffects.All, DragDropEffects.Copy)})
        End Sub

        Private Function Titles() As String()
            Return Host.Playlist.Select(Function(t) t.TrackData.Title).ToArray()
        End Function

        <Fact>
        Public Sub List_ShowsTheMainPlaylistWithEtas()
            Show(1)
            Assert.Equal({"Artist A", "Artist B"}, Cells(2))
            Assert.Equal({"Song A", "Song B"}, Cells(3))
            Dim until As Date = Now.AddSeconds(3)
            While Cells(8)(0) = "00:00:00" AndAlso Now < until
                Application.DoEvents()
            End While
            Assert.Equal(Now.ToString("HH:mm"), Cells(8)(0).Substring(0, 5))
        End Sub

        <Fact>
        Public Sub Slots_ShowTheMainPlaylist_ButtonsActOnTheirItem()
            Show(0)
            Dim slots = {1, 2, 3}.Select(Function(i) ModalAnswer.Find(Of Plugin_Playlist.SlotPlayer)(View, "slot" & i)).ToArray()
            Assert.Equal("Artist A", ModalAnswer.Find(Of Label)(slots(0), "lbArtist").Text)
            Assert.Equal("Song B", ModalAnswer.Find(Of Label)(slots(1), "lbTitle").Text)
            Assert.False(ModalAnswer.Find(Of HoverGradientButton)(slots(2), "butPlay").Enabled)

            ModalAnswer.Find(Of HoverGradientButton)(slots(1), "butPlay").PerformClick()
            Assert.Equal("PlayPlaylistTrack 1 True", Host.Calls.Last())
            GetType(Control).GetMethod("OnMouseDown", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(ModalAnswer.Find(Of Label)(slots(0), "lbTitle"), {New MouseEventArgs(MouseButtons.Left, 2, 1, 1, 0)})
            Application.DoEvents()
            Dim info As Form = Application.OpenForms.OfType(Of Plugin_Playlist.FormInfo).Single()
            Assert.Equal("Song A", ModalAnswer.Find(Of Label)(info, "lbTitle").Text)
            info.Close()

            GetType(Control).GetMethod("OnMouseDown", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(ModalAnswer.Find(Of Label)(slots(0), "lbSweeper"), {New MouseEventArgs(MouseButtons.Left, 2, 1, 1, 0)})
            Assert.Equal("ShowTracksWindow Playlist 2 1 0", Host.Calls.Last())
            Plugin.AddTrack2Plugin(Sweeper, -20, 0)
            Assert.Equal(Sweeper, Host.Playlist(0).TrackData.swID)
            Assert.EndsWith("Station - Sweeper S", ModalAnswer.Find(Of Label)(slots(0), "lbSweeper").Text)
        End Sub

        <Fact>
        Public Sub Rows_PlayDeleteDetailsEditorAndSweeper()
            Show(1)
            Press(1, 0)
            Assert.Equal("PlayPlaylistTrack 1 True", Host.Calls.Last())
            Using New ModalAnswer(Sub(f) ModalAnswer.Press(f, "OK"))
                Press(0, 9)
            End Using
            Assert.Equal("DeleteFromPlaylist 0", Host.Calls.Last())
            Press(0, 3, 2)
            Assert.Equal("ShowTrackDetails " & SongA & " True -1", Host.Calls.Last())
            Press(1, 6, 2)
            Assert.Equal("ShowTrackEditor " & SongB & " Playlist -1", Host.Calls.Last())
            Press(0, 5, 2)
            Assert.Equal("ShowTracksWindow Playlist 3 1 0", Host.Calls.Last())
            Plugin.AddTrack2Plugin(Sweeper, -10, 0)
            Assert.Equal(Sweeper, Host.Playlist(0).TrackData.vtID)
            Assert.EndsWith("Station - Sweeper S", Cells(5)(0))
        End Sub

        <Fact>
        Public Sub Drops_ReorderInsertReplaceAndAttachSweepers()
            Show(1)
            Drop(0, "PLAYLIST", "1")
            Assert.Equal({"Song B", "Song A"}, Titles())
            Drop(1, "SEARCH", SongA.ToString)
            Assert.Equal({"Song B", "Song A", "Song A"}, Titles())
            Button("butReplace").PerformClick()
            Drop(0, "SEARCH", SongA.ToString)
            Assert.Equal("DeleteFromPlaylist 1", Host.Calls.Last())

            Drop(1, "SEARCH", Sweeper.ToString)
            Assert.Equal(Sweeper, Host.Playlist(1).TrackData.swID)
            Host.Playlist.Insert(0, Track(Jingle))
            Dim none As Integer = Host.Playlist(0).TrackData.swID, count As Integer = Host.Playlist.Count
            Drop(0, "SEARCH", Sweeper.ToString)
            Assert.Equal(none, Host.Playlist(0).TrackData.swID)
            Assert.Equal(count, Host.Playlist.Count)
        End Sub

        <Fact>
        Public Sub Drops_OfSeveralTracks_AddEach_ARequestBelowTheRowsIsAppended()
            Show(1)
            Drop(0, "REQUEST", SongA.ToString, SongB.ToString)
            Drop(0, "SEARCH", SongA.ToString, SongB.ToString)
            Assert.Equal(6, Host.Playlist.Count)
            Button("butReplace").PerformClick()
            Drop(-1, "REQUEST", Jingle.ToString)
            Assert.Equal(7, Host.Playlist.Count)
            Assert.Equal("Jingle J", Titles().Last())
            Assert.DoesNotContain(Host.Calls, Function(c) c.StartsWith("DeleteFromPlaylist"))
        End Sub

        <Fact>
        Public Sub Buttons_FollowAndSetTheHostState_ClearShuffleFullScreen()
            Show(1)
            Button("butAutoDJ").PerformClick()
            Assert.True(Host.MainAutoDJ)
            Plugin.AutoDJStateChanged(False)
            Assert.False(Button("butAutoDJ").Selected)
            Plugin.AssistedStateChanged(True)
            Assert.True(Host.MainAssisted)
            Assert.False(Button("butAssist").Selected)
            Button("butInput").PerformClick()
            Assert.True(Host.UnmuteInput)
            Button("butFull").PerformClick()
            Assert.True(Host.Playlist2FullScreen)

            Using New ModalAnswer(Sub(f) ModalAnswer.Press(f, "OK"))
                Button("butClear").PerformClick()
                Host.Playlist.AddRange({Track(Sweeper), Track(Jingle)})
                Button("butShuffle").PerformClick()
            End Using
            Assert.Contains("ClearPlaylist True", Host.Calls)
            Assert.Equal({"Jingle J", "Song A", "Song B", "Sweeper S"}, Titles().OrderBy(Function(t) t))
            Assert.Equal(Titles(), Cells(3))
        End Sub

        <Fact>
        Public Sub OpenAndSave_DatabaseAndM3u()
            Show(1)
            Database.Scalar(Db, "INSERT INTO `playlists` SET `name`='Evening'")
            Dim m3u As String = Path.Combine(Dir, "out.m3u")
            Using New ModalAnswer(Sub(f)
                                      If TypeOf f Is Plugin_Playlist.FormOpen Then
                                          ModalAnswer.Find(Of ComboBox)(f, "cbOpenOptions").SelectedIndex = 1
                                          ModalAnswer.Find(Of HoverGradientButton)(f, "butOpen").PerformClick()
                                      End If
                                  End Sub)
                Button("butLoadPlayList").PerformClick()
                WaitFor(Function() Host.Calls.Count > 0)
            End Using
            Assert.Equal("AddPlaylist " & Database.Scalar(Db, "SELECT `ID` FROM `playlists` WHERE `name`='Evening'") & " 1", Host.Calls.Last())

            Using New ModalAnswer(Sub(f)
                                      If TypeOf f Is Plugin_Playlist.FormSave Then
                                          ModalAnswer.Find(Of TextBox)(f, "txPlaylistName").Text = "Saved list"
                                          ModalAnswer.Find(Of HoverGradientButton)(f, "butSave").PerformClick()
                                      End If
                                  End Sub)
                Button("butSavePlayList").PerformClick()
                WaitFor(Function() Database.Scalar(Db, "SELECT COUNT(*) FROM `playlists` WHERE `name`='Saved list'") = 1)
            End Using
            Assert.Equal(2L, Database.Scalar(Db, "SELECT COUNT(*) FROM `playlists_list` l JOIN `playlists` p ON l.`pID`=p.`ID` WHERE p.`name`='Saved list'"))

            Using New ModalAnswer(Sub(f)
                                      If TypeOf f Is Plugin_Playlist.FormSave Then
                                          ModalAnswer.Find(Of RadioButton)(f, "rdM3uPlaylist").Checked = True
                                          ModalAnswer.Find(Of HoverGradientButton)(f, "butSave").PerformClick()
                                      Else
                                          ModalAnswer.Accept(f, m3u)
                                      End If
                                  End Sub)
                Button("butSavePlayList").PerformClick()
                WaitFor(Function() File.Exists(m3u))
            End Using
            Assert.Contains("Song B", File.ReadAllText(m3u))
        End Sub

        Private Shared Sub WaitFor(done As Func(Of Boolean))
            Dim until As Date = Now.AddSeconds(10)
            While Not done() AndAlso Now < until
                Application.DoEvents()
                Threading.Thread.Sleep(20)
            End While
        End Sub

        <Fact>
        Public Sub Options_OK_SavesStyleZoneAndSlots()
            Show(1)
            Using New ModalAnswer(Sub(f)
                                      ModalAnswer.Find(Of ComboBox)(f, "cbStyle").SelectedIndex = 0
                                      ModalAnswer.Find(Of NumericUpDown)(f, "nmZone").Value = 2
                                      ModalAnswer.Find(Of NumericUpDown)(f, "nmSlotsNumber").Value = 5
                                      ModalAnswer.Find(Of Button)(f, "butOK").PerformClick()
                                  End Sub)
                Plugin.ShowConfig()
            End Using
            Assert.Equal({"ReloadZones True"}, Host.Calls)
            Assert.Equal("0", Host.GetSetting("PluginPlaylist", "Style"))
            Assert.Equal("5", Host.GetSetting("PluginPlaylist", "SlotsTotal"))
            Assert.Equal(2, Plugin.PluginZone)
        End Sub

    End Class

End Namespace
