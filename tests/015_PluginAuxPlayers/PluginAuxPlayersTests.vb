Imports System.IO
Imports System.Reflection
Imports garraVan
Imports garraVan.Evritec.Forms.Controls
Imports Un4seen.Bass
Imports Xunit
Imports Tests.Tests.Common

Namespace Tests.PluginAuxPlayers

    ''' <summary>
    ''' The auxiliary players as the program shows them: the plug-in's LoadGUI panel in a window,
    ''' playing database songs and files (WAV files of silence) through the main mixer.
    ''' </summary>
    Public Class PluginAuxPlayersTests
        Implements IDisposable

        Private Const Db As String = "dornelio_aux"
        Private Shared Song As Integer
        Private Shared ReadOnly Dir As String = Path.Combine(Path.GetTempPath(), "aux_players")
        Private Shared ReadOnly Folder As String = Path.Combine(Dir, "folder")
        Private ReadOnly Host As New FakeHost
        Private Plugin As IPlugin
        Private Panel As UserControl
        Private ReadOnly Window As New Form With {.Size = New Size(640, 300)}

        Public Sub New()
            If Song = 0 Then
                Directory.CreateDirectory(Path.Combine(Application.StartupPath, "Plugins"))
                Directory.CreateDirectory(Folder)
                Database.Fresh(Db)
                Audio.Start()
                Database.Scalar(Db, "INSERT INTO `songs` SET `path`='" & Audio.Wav(Path.Combine(Dir, "song.wav"), 6) & "', `artist`='Artist', `title`='Song', `cue_times`='&sta=0&xta=5.5&end=6'")
                Song = CInt(Database.Scalar(Db, "SELECT MAX(`ID`) FROM `songs`"))
                Audio.Wav(Path.Combine(Folder, "older.wav"), 2)
                Audio.Wav(Path.Combine(Folder, "newest.wav"), 3)
                Vars.PlayFormats = "*.wav;*.mp3;"
            End If
            Start(2, 0)
        End Sub

        Private Sub Start(players As Integer, fade As Integer)
            Host.SaveSetting("PluginAuxPlayers", "PlayersCount", players.ToString)
            Host.SaveSetting("PluginAuxPlayers", "PluginZone", "4")
            Host.SaveSetting("PluginAuxPlayers", "StopFadeDuration", fade.ToString)
            If Panel IsNot Nothing Then Window.Controls.Remove(Panel)
            Plugin = CType(Activator.CreateInstance(GetType(Plugin_AuxPlayers.PluginClass)), IPlugin)
            Plugin.Initialize(Host)
            Panel = Plugin.LoadGUI()
            Panel.Dock = DockStyle.Fill
            Window.Controls.Add(Panel)
            Window.Show()
            Application.DoEvents()
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            For Each p As Control In Panel.Controls(0).Controls
                If Player(p).IsPlaying Then Player(p).StopPlayer()
            Next
            Window.Dispose()
        End Sub

        ''' <summary>Players report to the window's thread, as in the program.</summary>
        Private Shared Sub OnWindowThread()
            Threading.SynchronizationContext.SetSynchronizationContext(New WindowsFormsSynchronizationContext())
        End Sub

        Private Function Aux(n As Integer) As Control
            Return ModalAnswer.Find(Of Control)(Panel, "aux" & (n - 1))
        End Function

        Private Shared Function Player(aux As Control) As TrackPlayer
            Return CType(aux.GetType().GetField("_AuxPlayer", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(aux), TrackPlayer)
        End Function

        Private Shared Function Title(aux As Control) As String
            Return ModalAnswer.Find(Of Label)(aux, "lbTitle").Text
        End Function

        Private Shared Function Button(aux As Control, name As String) As HoverGradientButton
            Return ModalAnswer.Find(Of HoverGradientButton)(aux, name)
        End Function

        Private Shared Sub Raise(c As Control, method As String, e As EventArgs)
            GetType(Control).GetMethod(method, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(c, {e})
        End Sub

        Private Shared Sub Pump(ms As Integer)
            Dim until As Date = Now.AddMilliseconds(ms)
            While Now < until
                Application.DoEvents()
                Threading.Thread.Sleep(10)
            End While
        End Sub

        <Fact>
        Public Sub Panel_BuildsThePlayersOfTheSettings()
            Assert.Equal({"Player 1", "Player 2"}, {Title(Aux(1)), Title(Aux(2))})
            Assert.Null(Aux(3))
            Assert.Equal(4, Plugin.PluginZone)
            Assert.Equal("Auxiliary Players", Plugin.PluginTitle)
            Assert.Equal(8 + 4 * 2, Plugin.AvailableActions().Count)
        End Sub

        <Fact>
        Public Sub Load_FromTheDatabaseAFileAndADrop()
            Raise(Button(Aux(2), "butADD"), "OnMouseDown", New MouseEventArgs(MouseButtons.Left, 1, 1, 1, 0))
            Assert.Equal("ShowTracksWindow Auxiliary Players -1 0 -1", Host.Calls.Last())
            Plugin.AddTrack2Plugin(Song, 0)
            Assert.Equal("Artist - Song", Title(Aux(2)))
            Assert.Equal("00:00:06", ModalAnswer.Find(Of Label)(Aux(2), "lbTotalTime").Text)

            Using New ModalAnswer(Sub(f) ModalAnswer.Accept(f, Path.Combine(Folder, "older.wav")))
                Raise(Button(Aux(1), "butADD"), "OnMouseDown", New MouseEventArgs(MouseButtons.Right, 1, 1, 1, 0))
            End Using
            Assert.Equal(Path.Combine(Folder, "older.wav"), Player(Aux(1)).TrackData.Path)

            Dim data As New DataObject
            data.SetData(DataFormats.FileDrop, True, {Path.Combine(Folder, "newest.wav")})
            Raise(ModalAnswer.Find(Of Label)(Aux(1), "lbTitle"), "OnDragDrop", New DragEventArgs(data, 0, 0, 0, DragDropEffects.All, DragDropEffects.Copy))
            Assert.Equal(Path.Combine(Folder, "newest.wav"), Player(Aux(1)).TrackData.Path)
        End Sub

        <Fact>
        Public Sub Controls_PlayLoopSeekStopWithFadeAndClear()
            OnWindowThread()
            Start(2, 500)
            Plugin.RunAction("Load File From Database", {"1", Song.ToString})
            Dim p As TrackPlayer = Player(Aux(1))
            Button(Aux(1), "ButPlay").PerformClick()
            Assert.True(p.IsPlaying)
            Assert.Equal("UpdateHistory " & Song, Host.Calls.Last())
            Button(Aux(1), "ButLoop").PerformClick()
            Assert.True(p.LoopPlayer)

            Dim bar As Control = ModalAnswer.Find(Of Control)(Aux(1), "prBar")
            Raise(bar, "OnMouseDoubleClick", New MouseEventArgs(MouseButtons.Left, 2, bar.Width \ 2, 1, 0))
            Assert.InRange(Bass.BASS_ChannelBytes2Seconds(p.TrackData.PlayerID, Bass.BASS_ChannelGetPosition(p.TrackData.PlayerID)), 2.7, 3.2)
            Pump(400)
            Assert.NotEqual("00:00:00", ModalAnswer.Find(Of Label)(Aux(1), "lbElapsedTime").Text)

            Button(Aux(1), "ButStop").PerformClick()
            Assert.True(Bass.BASS_ChannelIsSliding(p.TrackData.PlayerID, BASSAttribute.BASS_ATTRIB_VOL))
            Pump(700)
            Assert.False(p.IsPlaying)

            CType(Button(Aux(1), "ButPlay").ContextMenuStrip.Items("menuClearPlayer"), ToolStripMenuItem).PerformClick()
            Assert.Equal("Player 1", Title(Aux(1)))
        End Sub

        <Fact>
        Public Sub Actions_LoadPlayStopLoopVolumePerPlayer()
            OnWindowThread()
            Assert.True(Plugin.RunAction("Load File From Path", {"2", Path.Combine(Folder, "older.wav")}))
            Assert.Equal(Path.Combine(Folder, "older.wav"), Player(Aux(2)).TrackData.Path)
            ' The newest file is the one last written, even when another was read after it.
            File.SetLastWriteTime(Path.Combine(Folder, "older.wav"), Now.AddHours(-1))
            File.SetLastWriteTime(Path.Combine(Folder, "newest.wav"), Now)
            File.SetLastAccessTime(Path.Combine(Folder, "older.wav"), Now)
            File.SetLastAccessTime(Path.Combine(Folder, "newest.wav"), Now.AddHours(-1))
            Plugin.RunAction("Play Newest File From Folder", {"1", Folder})
            Assert.Equal(Path.Combine(Folder, "newest.wav"), Player(Aux(1)).TrackData.Path)
            Assert.True(Player(Aux(1)).IsPlaying)
            Plugin.RunAction("Stop AUX Player 1", Nothing)
            Assert.False(Player(Aux(1)).IsPlaying)
            Plugin.RunAction("Play AUX Player", {"2"})
            Assert.True(Player(Aux(2)).IsPlaying)
            Plugin.RunAction("Toggle LOOP AUX Player 2", Nothing)
            Assert.True(Button(Aux(2), "ButLoop").Selected)
            Plugin.RunAction("Aux Player Volume 2", {"0.5"})
            Dim v As Single
            Bass.BASS_ChannelGetAttribute(Player(Aux(2)).TrackData.PlayerID, BASSAttribute.BASS_ATTRIB_VOL, v)
            Assert.Equal(0.5F, v)
            Assert.False(Plugin.RunAction("Start AUX Player 3", Nothing))
            Assert.False(Plugin.RunAction("LoadActions", Nothing))
        End Sub

        <Fact>
        Public Sub EngineRestart_ReloadsAPlayingTrackWhereItWas()
            OnWindowThread()
            Plugin.RunAction("Play File From Database", {"1", Song.ToString})
            Pump(700)
            Plugin.StateChanged(Features.EngineRestarting, Nothing)
            Dim before As Integer = Player(Aux(1)).TrackData.PlayerID
            Plugin.StateChanged(Features.EngineRestarted, Nothing)
            Dim p As TrackPlayer = Player(Aux(1))
            Assert.NotEqual(before, p.TrackData.PlayerID)
            Assert.True(p.IsPlaying)
            Assert.InRange(Bass.BASS_ChannelBytes2Seconds(p.TrackData.PlayerID, Bass.BASS_ChannelGetPosition(p.TrackData.PlayerID)), 0.2, 1.5)
        End Sub

        <Fact>
        Public Sub EngineRestart_ReloadsAPlayingFileFromItsPath()
            OnWindowThread()
            Plugin.RunAction("Play File From Path", {"1", Path.Combine(Folder, "newest.wav")})
            Pump(700)
            Plugin.StateChanged(Features.EngineRestarting, Nothing)
            Plugin.StateChanged(Features.EngineRestarted, Nothing)
            Dim p As TrackPlayer = Player(Aux(1))
            Assert.Equal(Path.Combine(Folder, "newest.wav"), p.TrackData.Path)
            Assert.True(p.IsPlaying)
        End Sub

        <Fact>
        Public Sub AvailableActions_AskedAgain_ListsEachActionOnce()
            Plugin.AvailableActions()
            Assert.Equal(8 + 4 * 2, Plugin.AvailableActions().Count)
        End Sub

        <Fact>
        Public Sub Options_OK_SavesAndRebuildsThePlayers()
            Using New ModalAnswer(Sub(f)
                                      ModalAnswer.Find(Of NumericUpDown)(f, "nmPlayers").Value = 3
                                      ModalAnswer.Find(Of NumericUpDown)(f, "nmZone").Value = 2
                                      ModalAnswer.Find(Of Button)(f, "butOK").PerformClick()
                                  End Sub)
                Plugin.ShowConfig()
            End Using
            Assert.NotNull(Aux(3))
            Assert.Equal({"ReloadZones True"}, Host.Calls)
            Assert.Equal("3", Host.GetSetting("PluginAuxPlayers", "PlayersCount"))
            Assert.Equal(2, Plugin.PluginZone)
        End Sub

    End Class

End Namespace
