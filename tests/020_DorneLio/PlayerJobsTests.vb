Imports System.IO
Imports System.Reflection
Imports garraVan
Imports Tests.Tests.Common
Imports Un4seen.Bass
Imports Xunit

Namespace Tests.MainPlayerJobs

    ''' <summary>
    ''' Player jobs of the main window (cues, restart, loop, volumes, mute, sweepers, tray menu)
    ''' and the relocate tool, started as the program starts them on a test database with WAV
    ''' files made here and the BASS stand-in.
    ''' </summary>
    Public Class PlayerJobsTests
        Implements IDisposable

        Private Const Db As String = "dornelio_pjobs"
        Private Const Flags As BindingFlags = BindingFlags.Public Or BindingFlags.NonPublic Or BindingFlags.Instance Or BindingFlags.Static
        Private ReadOnly Music As String = Path.Combine(Application.StartupPath, "tpjmusic")
        Private Window As Global.DorneLio.MainForm

        Public Sub New()
            Database.Fresh(Db)
            Directory.CreateDirectory(Music)
            For i As Integer = 1 To 2
                Audio.Wav(Path.Combine(Music, "p" & i & ".wav"), 8)
                Database.Scalar(Db, "INSERT INTO `songs` (`path`,`enabled`,`song_type`,`id_subcat`,`id_genre`,`duration`,`artist`,`title`) VALUES ('" & Path.Combine(Music, "p" & i & ".wav") & "',1," & (i - 1) * 2 & ",1,1,8,'Artist " & i & "','Title " & i & "')")
            Next
            Settings.Item("settings_database", "DbServer", "") = Database.Server
            Settings.Item("settings_database", "DbName", "") = Db
            Settings.Item("settings_database", "DbUsername", "") = Database.User
            Settings.Item("settings_database", "DbPass", "") = Database.Pass
            Settings.Item("settings_general", "AutoPlay", "") = "False"
            Settings.Item("settings_general", "AutoDJStart", "") = "False"
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            If Window IsNot Nothing Then Window.Dispose()
            For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
                f.Dispose()
            Next
        End Sub

        ''' <summary>The main window started (constructor, Load) as the default instance, playing song id.</summary>
        Private Function Playing(id As Integer, Optional sweeper As Integer = -1) As Global.DorneLio.MainForm
            Window = New Global.DorneLio.MainForm()
            Dim forms As Object = GetType(Global.DorneLio.ClassIHost).Assembly.GetType("DorneLio.My.MyProject").GetProperty("Forms", Flags).GetValue(Nothing, Nothing)
            forms.GetType().GetField("m_MainForm", Flags).SetValue(forms, Window)
            Run(Window, "MainFormLoad", Window, EventArgs.Empty)
            Dim t As New TrackPlayer
            t.LoadInfo(id, True, True)
            t.TrackData.swID = sweeper
            t.TrackData.swPlay = -10
            Run(Window, "Add2Playlist", t, 0)
            Assert.True(CBool(Run(Window, "PlayNext", 0, False)))
            Return Window
        End Function

        Private Shared Function Run(o As Object, name As String, ParamArray args() As Object) As Object
            Return o.GetType().GetMethod(name, Flags).Invoke(o, args)
        End Function

        Private Shared Function Field(o As Object, name As String) As Object
            Dim f As FieldInfo = o.GetType().GetField(name, Flags)
            If f IsNot Nothing Then Return f.GetValue(o)
            Return o.GetType().GetProperty(name, Flags).GetValue(o, Nothing)
        End Function

        Private Shared Sub [Set](o As Object, name As String, value As Object)
            o.GetType().GetProperty(name, Flags).SetValue(o, value, Nothing)
        End Sub

        Private Shared Function WaitFor(done As Func(Of Boolean), Optional seconds As Integer = 10) As Boolean
            Dim until As Date = Now.AddSeconds(seconds)
            Do Until done() OrElse Now > until
                Application.DoEvents()
                Threading.Thread.Sleep(20)
            Loop
            Return done()
        End Function

        <Fact>
        Public Sub PlayFromCues_Restart_AndLoop_MoveTheOnAirTrack()
            Dim w = Playing(1)
            Dim np As TrackPlayer = CType(Field(w, "NowPlaying"), TrackPlayer)
            Dim ch As Integer = np.TrackData.PlayerID
            ' The cues are positions in the file, so a start cue does not shift them.
            np.TrackData.bCueStart = Bass.BASS_ChannelSeconds2Bytes(ch, 1)
            np.TrackData.bCueIntro = Bass.BASS_ChannelSeconds2Bytes(ch, 2)
            np.TrackData.bCueLoopIn = Bass.BASS_ChannelSeconds2Bytes(ch, 4)
            np.TrackData.bCueOutro = Bass.BASS_ChannelSeconds2Bytes(ch, 6)
            Dim half As Long = Bass.BASS_ChannelSeconds2Bytes(ch, 0.5)
            [Set](w, "PlayFromIntro", True)
            Assert.InRange(Bass.BASS_ChannelGetPosition(ch), np.TrackData.bCueIntro, np.TrackData.bCueIntro + half)
            [Set](w, "PlayFromLoop", True)
            Assert.InRange(Bass.BASS_ChannelGetPosition(ch), np.TrackData.bCueLoopIn, np.TrackData.bCueLoopIn + half)
            [Set](w, "PlayFromOutro", True)
            Assert.InRange(Bass.BASS_ChannelGetPosition(ch), np.TrackData.bCueOutro, np.TrackData.bCueOutro + half)
            Run(w, "BRestartClick", w, EventArgs.Empty)
            Assert.True(Bass.BASS_ChannelGetPosition(ch) < np.TrackData.bCueIntro)
            Assert.True(np.IsPlaying)
            Dim butLoop = Field(w, "butLoop")
            butLoop.Selected = True
            Run(w, "butLoop_Click", w, EventArgs.Empty)
            Assert.True(np.LoopPlayer)
        End Sub

        <Fact>
        Public Sub Volume_TrackVolume_AndTheTrayMute_SetTheMixerAndTrack()
            Dim w = Playing(1)
            Dim host As IHost = New Global.DorneLio.ClassIHost
            host.MainVolume = 0.5F
            Assert.Equal(0.5F, host.MainVolume)
            host.MainTrackVolume = 0.25F
            Assert.Equal(0.25F, host.MainTrackVolume)
            Dim muteItem As ToolStripMenuItem = CType(Field(w, "toolStripMenuItem2"), ToolStripMenuItem)
            Dim tray As NotifyIcon = CType(Field(w, "notifyIcon1"), NotifyIcon)
            Assert.Same(muteItem, tray.ContextMenuStrip.Items(0))
            muteItem.PerformClick()
            Assert.True(host.MainMute)
            Assert.Equal(0.0F, host.MainVolume)
            muteItem.PerformClick()
            Assert.False(muteItem.Checked)
            Assert.Equal(0.5F, host.MainVolume)
        End Sub

        <Fact>
        Public Sub TrayMenu_InfoWindowToggles_AndExitClosesTheWindow()
            Dim w = Playing(1)
            w.Show()
            Vars.ShowInfoWindow = True
            CType(Field(w, "showInfoWindowToolStripMenuItem"), ToolStripMenuItem).PerformClick()
            Assert.False(Vars.ShowInfoWindow)
            Assert.Equal("False", Settings.Item("settings_general", "ShowInfoWindow", ""))
            Using New ModalAnswer(Sub(f) ModalAnswer.Press(f, "OK"))
                CType(Field(w, "toolStripMenuItem3"), ToolStripMenuItem).PerformClick()
            End Using
            Assert.True(w.IsDisposed OrElse Not w.Visible)
        End Sub

        <Fact>
        Public Sub Sweeper_AttachedToATrack_PlaysWithIt()
            Dim w = Playing(1, 2)
            Dim sweeper As TrackPlayer = CType(Field(w, "PlayerSweeper"), TrackPlayer)
            Assert.Equal(2, sweeper.TrackData.ID)
            w.GetType().GetField("PlayingOn", Flags).SetValue(w, True)
            Run(w, "Timer1_Tick", w, EventArgs.Empty)
            Assert.True(CType(Field(w, "PlayerSweeper"), TrackPlayer).IsPlaying)
        End Sub

        <Fact>
        Public Sub LineInput_WithoutFadeToInput_LeavesTheNextTrackAtFullVolume()
            Dim w = Playing(1)
            Vars.in_Fade2Input = False
            [Set](w, "UnmuteInput", True)
            Try
                Dim t As New TrackPlayer
                t.LoadInfo(2, True, True)
                Run(w, "Add2Playlist", t, 0)
                Assert.True(CBool(Run(w, "PlayNext", 0, False)))
            Finally
                [Set](w, "UnmuteInput", False)
            End Try
            Dim vol As Single
            Bass.BASS_ChannelGetAttribute(CType(Field(w, "NowPlaying"), TrackPlayer).TrackData.PlayerID, BASSAttribute.BASS_ATTRIB_VOL, vol)
            Assert.Equal(Vars._mainTrackVolume, vol)
        End Sub

        <Fact>
        Public Sub Relocate_FindsTheSameNamedFileUnderTheFolderForADisabledSong()
            Dim dir As String = Path.Combine(Music, "moved", "sub")
            Directory.CreateDirectory(dir)
            Audio.Wav(Path.Combine(dir, "lost.wav"), 1)
            Database.Scalar(Db, "INSERT INTO `songs` (`ID`,`path`,`enabled`,`song_type`,`id_subcat`,`id_genre`,`duration`,`artist`,`title`) VALUES (9,'/nowhere/lost.wav',0,0,1,1,1,'L','L')")
            Directory.CreateDirectory(Path.Combine(Application.StartupPath, "Languages", "English"))
            Global.DorneLio.Language.SetString("English", "Relocate.xml", "txDone", "")
            Dim f As New Global.DorneLio.FormRelocate
            f.Show()
            f.GetType().GetField("ImportPath", Flags).SetValue(f, Path.Combine(Music, "moved"))
            Run(f, "BStartClick", f, EventArgs.Empty)
            Assert.True(WaitFor(Function() CType(Field(f, "bClose"), Button).Enabled))
            Assert.Equal(1, CInt(Field(f, "RelocatedSongs")))
            Assert.Equal(1, Database.Scalar(Db, "SELECT COUNT(*) FROM `songs` WHERE `ID`=9 AND `enabled`=1 AND `path`='" & Path.Combine(dir, "lost.wav") & "'"))
        End Sub

        <Fact>
        Public Sub TracksManager_SearchListsTheMatchingTracks_DisableAndTheDisabledFilter()
            Directory.CreateDirectory(Path.Combine(Application.StartupPath, "Languages", "English"))
            Global.DorneLio.Language.SetString("English", "Tracks Manager.xml", "topLabel", "")
            Dim f As New Global.DorneLio.FormTracksManager
            f.Show()
            CType(Field(f, "txSearch"), TextBox).Text = "Artist 2"
            Dim grid As DataGridView = CType(Field(f, "dtSearch"), DataGridView)
            Assert.Equal({"Title 2"}, grid.Rows.Cast(Of DataGridViewRow).Where(Function(r) Not r.IsNewRow).Select(Function(r) CStr(r.Cells(2).Value)).ToArray())
            grid.Rows(0).Selected = True
            Using New ModalAnswer(Sub(m) ModalAnswer.Press(m, "OK"))
                Run(f, "BDisableClick", f, EventArgs.Empty)
            End Using
            Assert.Equal(0, Database.Scalar(Db, "SELECT `enabled` FROM `songs` WHERE `ID`=2"))
            CType(Field(f, "txSearch"), TextBox).Text = ""
            CType(Field(f, "cbEnabled"), ComboBox).SelectedIndex = 2
            Run(f, "RefreshFiles")
            Assert.Equal({"Title 2"}, grid.Rows.Cast(Of DataGridViewRow).Where(Function(r) Not r.IsNewRow).Select(Function(r) CStr(r.Cells(2).Value)).ToArray())
        End Sub

        <Fact>
        Public Sub TracksManager_MovingToACategoryWithoutSubcategories_KeepsTheTracks()
            Directory.CreateDirectory(Path.Combine(Application.StartupPath, "Languages", "English"))
            Global.DorneLio.Language.SetString("English", "Tracks Manager.xml", "topLabel", "")
            Dim f As New Global.DorneLio.FormTracksManager
            f.Show()
            CType(Field(f, "txSearch"), TextBox).Text = "Artist 2"
            CType(Field(f, "dtSearch"), DataGridView).Rows(0).Selected = True
            Assert.Equal(0, CType(Field(f, "cbSubcategory2"), ComboBox).Items.Count)
            Using New ModalAnswer(Sub(m) ModalAnswer.Press(m, "OK"))
                Run(f, "BMoveTracksClick", f, EventArgs.Empty)
            End Using
            Assert.Equal(1, Database.Scalar(Db, "SELECT `id_subcat` FROM `songs` WHERE `ID`=2"))
        End Sub

        <Fact>
        Public Sub ArtistSeparation_APlayedDuetStampsEachArtistApart()
            Database.Scalar(Db, "INSERT INTO `songs` (`ID`,`path`,`enabled`,`song_type`,`id_subcat`,`id_genre`,`duration`,`artist`,`title`) VALUES (3,'" & Audio.Wav(Path.Combine(Music, "p3.wav"), 8) & "',1,0,1,1,8,'Artist 2 feat. Zed','Duet')")
            Settings.Item("settings_general", "ArtistSeparation", "") = "True"
            Try
                Playing(3)
                Assert.True(WaitFor(Function() Database.Scalar(Db, "SELECT COUNT(*) FROM `songs` WHERE `ID`=2 AND `artist_played` > NOW() - INTERVAL 1 MINUTE") = 1))
            Finally
                Settings.Item("settings_general", "ArtistSeparation", "") = "False"
                Vars.ArtistSeparation = False
            End Try
        End Sub

    End Class

End Namespace
