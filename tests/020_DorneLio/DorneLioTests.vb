Imports System.IO
Imports System.Reflection
Imports garraVan
Imports Tests.Tests.Common
Imports Xunit

Namespace Tests.DorneLio

    ''' <summary>
    ''' The main program's player window (class MainForm), its host (ClassIHost) and plug-in loader,
    ''' started as the program starts it (constructor, then the Load handler) on a test database on
    ''' the local MariaDB (bash .ci/db), with WAV files made here and the BASS stand-in.
    ''' </summary>
    Public Class DorneLioTests
        Implements IDisposable

        Private Const Db As String = "dornelio_t020"
        Private Const Flags As BindingFlags = BindingFlags.Public Or BindingFlags.NonPublic Or BindingFlags.Instance Or BindingFlags.Static
        Private ReadOnly Music As String = Path.Combine(Application.StartupPath, "t020music")
        Private Window As Global.DorneLio.MainForm

        Public Sub New()
            Database.Fresh(Db)
            Directory.CreateDirectory(Music)
            For i As Integer = 1 To 3
                Wav(Path.Combine(Music, "t" & i & ".wav"), 8)
                Database.Scalar(Db, "INSERT INTO `songs` (`path`,`enabled`,`song_type`,`id_subcat`,`id_genre`,`duration`,`artist`,`title`) VALUES ('" & Path.Combine(Music, "t" & i & ".wav") & "',1,0,1,1,8,'Artist " & i & "','Title " & i & "')")
            Next
            Database.Scalar(Db, "INSERT INTO `rotations` (`ID`,`name`) VALUES (1,'R')")
            Database.Scalar(Db, "INSERT INTO `rotations_list` (`pID`,`catID`,`subID`,`genID`,`selType`,`sweeper`,`repeatRule`,`ord`) VALUES (1,1,1,1,5,0,'False',1),(1,1,1,1,5,0,'False',2)")
            Settings.Item("settings_database", "DbServer", "") = Database.Server
            Settings.Item("settings_database", "DbName", "") = Db
            Settings.Item("settings_database", "DbUsername", "") = Database.User
            Settings.Item("settings_database", "DbPass", "") = Database.Pass
            Settings.Item("settings_general", "AutoPlay", "") = "False"
            Settings.Item("settings_general", "AutoDJStart", "") = "False"
            Settings.Item("settings_general", "ColorPlayed", "") = "0"
            Settings.Item("settings_general", "ColorDisabled", "") = "0"
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            If Window IsNot Nothing Then Window.Dispose()
            Settings.Item("settings_database", "DbPass", "") = Database.Pass
            Vars.db_Pass = Database.Pass
        End Sub

        ''' <summary>A stereo 16-bit 44.1 kHz WAV of a tone, seconds long.</summary>
        Private Shared Sub Wav(file As String, seconds As Integer)
            Dim n As Integer = 44100 * seconds
            Using w As New BinaryWriter(IO.File.Create(file))
                w.Write(Text.Encoding.ASCII.GetBytes("RIFF")) : w.Write(36 + n * 4) : w.Write(Text.Encoding.ASCII.GetBytes("WAVEfmt "))
                w.Write(16) : w.Write(CShort(1)) : w.Write(CShort(2)) : w.Write(44100) : w.Write(44100 * 4) : w.Write(CShort(4)) : w.Write(CShort(16))
                w.Write(Text.Encoding.ASCII.GetBytes("data")) : w.Write(n * 4)
                For i As Integer = 0 To n - 1
                    Dim v As Short = CShort(6000 * Math.Sin(2 * Math.PI * 440 * i / 44100))
                    w.Write(v) : w.Write(v)
                Next
            End Using
        End Sub

        ''' <summary>
        ''' The main window as the program starts it (constructor, then its Load handler), made the
        ''' default instance that the host and modules reach as MainForm.
        ''' </summary>
        Private Function Started() As Global.DorneLio.MainForm
            Window = New Global.DorneLio.MainForm()
            MakeDefault(Window)
            Run(Window, "MainFormLoad", Window, EventArgs.Empty)
            Return Window
        End Function

        Private Shared Sub [Set](o As Object, name As String, value As Object, ParamArray index() As Object)
            o.GetType().GetProperty(name, Flags).SetValue(o, value, If(index.Length = 0, Nothing, index))
        End Sub

        Private Shared Function Queue(w As Object) As List(Of TrackPlayer)
            Return CType([Get](w, "Playlist"), List(Of TrackPlayer))
        End Function

        Private Shared Function Playing(w As Object) As TrackPlayer
            Return CType([Get](w, "NowPlaying"), TrackPlayer)
        End Function

        Private Shared Function Track(id As Integer) As TrackPlayer
            Dim t As New TrackPlayer
            t.LoadInfo(id, True, True)
            Return t
        End Function

        ''' <summary>Pumps the window's messages until done() or the timeout.</summary>
        Private Shared Function WaitFor(done As Func(Of Boolean), Optional seconds As Integer = 10) As Boolean
            Dim until As Date = Now.AddSeconds(seconds)
            Do Until done() OrElse Now > until
                Application.DoEvents()
                Threading.Thread.Sleep(20)
            Loop
            Return done()
        End Function

        ''' <summary>Makes w the window that ClassIHost reaches as MainForm (the default instance).</summary>
        Private Shared Sub MakeDefault(w As Global.DorneLio.MainForm)
            Dim asm As Assembly = GetType(Global.DorneLio.ClassIHost).Assembly
            Dim forms As Object = asm.GetType("DorneLio.My.MyProject").GetProperty("Forms", Flags).GetValue(Nothing, Nothing)
            forms.GetType().GetField("m_MainForm", Flags).SetValue(forms, w)
        End Sub

        <Fact>
        Public Sub Start_FindsEachIPluginClassInThePluginsFolder()
            Dim dir As String = Path.Combine(Path.GetTempPath(), "t020plugins_" & Guid.NewGuid().ToString("N"))
            Directory.CreateDirectory(dir)
            File.Copy(GetType(Plugin_Notes.PluginClass).Assembly.Location, Path.Combine(dir, "PluginNotes.dll"))
            Dim found() As Global.DorneLio.PluginServices.AvailablePlugin = Global.DorneLio.PluginServices.FindPlugins(dir, "garraVan.IPlugin")
            Assert.Single(found)
            Assert.Equal("Plugin_Notes.PluginClass", found(0).ClassName)
            Assert.Null(Global.DorneLio.PluginServices.FindPlugins(Path.Combine(dir, "none"), "garraVan.IPlugin"))
        End Sub

        <Fact>
        Public Sub Start_WithoutTheDatabase_SaysSo_AndMarksTheServerOffline()
            Settings.Item("settings_database", "DbPass", "") = "wrong"
            Using answer As New ModalAnswer(Sub(f) ModalAnswer.Press(f, "OK"))
                Window = New Global.DorneLio.MainForm()
                Assert.NotEmpty(answer.Titles)
            End Using
            Assert.False(Vars.ServerOnline)
        End Sub

        <Fact>
        Public Sub Playlist_AddAndDelete_AreKeptInTheQueuelistTable()
            Dim w = Started()
            Run(w, "Add2Playlist", Track(1), 0)
            Run(w, "Add2Playlist", Track(2), 0)
            Assert.Equal(2, Database.Scalar(Db, "SELECT COUNT(*) FROM `queuelist`"))
            Assert.Equal(2, Queue(w)(0).TrackData.ID)
            Run(w, "DeleteFromPlaylist", 0)
            Assert.Equal(1, Database.Scalar(Db, "SELECT `songID` FROM `queuelist`"))
        End Sub

        <Fact>
        Public Sub Play_StartsTheHeadOfThePlaylist_AndStopWithFadeEndsIt()
            Dim w = Started()
            Run(w, "Add2Playlist", Track(3), 0)
            Assert.True(CBool(Run(w, "PlayNext", 0, False)))
            Assert.True(Playing(w).IsPlaying)
            Assert.Equal(3, Playing(w).TrackData.ID)
            Assert.Empty(Queue(w))
            [Set](w, "StopPlayers", True, True)
            Assert.True(WaitFor(Function() Not Playing(w).IsPlaying))
        End Sub

        <Fact>
        Public Sub History_EachPlayedTrackIsWritten_AndItsPlayCountRaised()
            Dim w = Started()
            Run(w, "Add2Playlist", Track(2), 0)
            Run(w, "PlayNext", 0, False)
            Assert.True(WaitFor(Function() Database.Scalar(Db, "SELECT `count_played` FROM `songs` WHERE `ID`=2") = 1))
            Assert.Equal(2, Database.Scalar(Db, "SELECT `trackID` FROM `history`"))
        End Sub

        <Fact>
        Public Sub AutoDJ_FillsThePlaylistFromTheLoadedRotation()
            Dim w = Started()
            [Set](w, "LoadRotation", 1)
            Dim chooseTrack As MethodInfo = GetType(Global.DorneLio.ClassIHost).Assembly.GetType("DorneLio.ModuleAutoDJ").GetMethod("ChooseTrack", Flags)
            Assert.True(CBool(chooseTrack.Invoke(Nothing, Nothing)))
            Assert.Equal(2, Queue(w).Count)
            Assert.All(Queue(w), Sub(t) Assert.InRange(t.TrackData.ID, 1, 3))
        End Sub

        <Fact>
        Public Sub Events_ACommandLineRunsOnTheWindow()
            Dim w = Started()
            Run(w, "StartEvent", "Load Track By ID|1|2" & vbLf & "Load Track By ID|0|1")
            Assert.True(WaitFor(Function() Queue(w).Count = 2))
            Assert.Equal(1, Queue(w)(0).TrackData.ID)
            Run(w, "StartEvent", "Clear Playlist!")
            Assert.True(WaitFor(Function() Queue(w).Count = 0))
        End Sub

        <Fact>
        Public Sub Shortcuts_AKeyBoundToMainPause_PausesThePlayer()
            Dim w = Started()
            Vars.ShortcutsList.Clear()
            Vars.ShortcutsList.Add(New Shortcuts.ShortCutItem("MainPause", "Main", False, False, Keys.F5))
            Run(w, "MainFormKeyDown", w, New KeyEventArgs(Keys.F5))
            Assert.True(CBool([Get](w, "PausePlayers")))
        End Sub

        <Fact>
        Public Sub Host_DrivesTheMainWindow()
            Dim w = Started()
            Dim host As IHost = New Global.DorneLio.ClassIHost
            host.Add2Playlist(Track(1))
            host.Add2Playlist(Track(2), 1)
            Assert.Equal(2, host.QueueCount)
            host.PlayPlaylistTrack(1, False)
            Assert.Equal(2, Playing(w).TrackData.ID)
            host.TrackLoop = True
            Assert.True(Playing(w).LoopPlayer)
            host.StopPlayingWithoutFade = True
            Assert.False(Playing(w).IsPlaying)
        End Sub

        <Fact>
        Public Sub Record_WritesAnMp3IntoTheRecordsFolder()
            Started()
            Dim host As IHost = New Global.DorneLio.ClassIHost
            Dim before As Integer = If(Directory.Exists(Path.Combine(Application.StartupPath, "records")), Directory.GetFiles(Path.Combine(Application.StartupPath, "records")).Length, 0)
            host.Record = True
            Assert.True(host.Record)
            Threading.Thread.Sleep(300)
            host.Record = False
            Assert.False(host.Record)
            Assert.Equal(before + 1, Directory.GetFiles(Path.Combine(Application.StartupPath, "records"), "*.mp3").Length)
        End Sub

        <Fact>
        Public Sub Close_AfterConfirming_SavesTheWindowSize()
            Dim w = Started()
            w.Width = 1000
            Using New ModalAnswer(Sub(f) ModalAnswer.Press(f, "OK"))
                Dim e As New FormClosingEventArgs(CloseReason.UserClosing, False)
                Run(w, "MainFormFormClosing", w, e)
                Assert.False(e.Cancel)
            End Using
            Assert.Equal("1000", Settings.Item("settings_general", "WindowWidth", ""))
        End Sub

    End Class

End Namespace
