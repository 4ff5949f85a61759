Imports System.IO
Imports System.Reflection
Imports garraVan
Imports Tests.Tests.Common
Imports Xunit

Namespace Tests.MainHost

    ''' <summary>
    ''' Faults of the host (ClassIHost, ClassPlaylist) and the main window that plug-ins met: each
    ''' run through the built host on a test database with WAV files made here.
    ''' </summary>
    Public Class HostTests
        Implements IDisposable

        Private Const Db As String = "dornelio_thost"
        Private Const Flags As BindingFlags = BindingFlags.Public Or BindingFlags.NonPublic Or BindingFlags.Instance Or BindingFlags.Static
        Private ReadOnly Music As String = Path.Combine(Application.StartupPath, "thostmusic")
        Private Window As Global.DorneLio.MainForm

        Public Sub New()
            Database.Fresh(Db)
            Directory.CreateDirectory(Music)
            Directory.CreateDirectory(Path.Combine(Application.StartupPath, "Plugins"))
            For i As Integer = 1 To 3
                Dim f As String = Path.Combine(Music, "t" & i & ".wav")
                Using w As New BinaryWriter(File.Create(f))
                    w.Write(Text.Encoding.ASCII.GetBytes("RIFF")) : w.Write(36 + 44100 * 4) : w.Write(Text.Encoding.ASCII.GetBytes("WAVEfmt "))
                    w.Write(16) : w.Write(CShort(1)) : w.Write(CShort(2)) : w.Write(44100) : w.Write(44100 * 4) : w.Write(CShort(4)) : w.Write(CShort(16))
                    w.Write(Text.Encoding.ASCII.GetBytes("data")) : w.Write(44100 * 4) : w.Write(New Byte(44100 * 4 - 1) {})
                End Using
                Database.Scalar(Db, "INSERT INTO `songs` (`path`,`enabled`,`song_type`,`id_subcat`,`id_genre`,`duration`,`artist`,`title`) VALUES ('" & f & "',1,0,1,1,1,'Artist " & i & "','Title " & i & "')")
            Next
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
        End Sub

        ''' <summary>The main window as the program starts it, made the default instance the host reaches as MainForm.</summary>
        Private Function Started() As Global.DorneLio.MainForm
            Window = New Global.DorneLio.MainForm()
            Dim forms As Object = GetType(Global.DorneLio.ClassIHost).Assembly.GetType("DorneLio.My.MyProject").GetProperty("Forms", Flags).GetValue(Nothing, Nothing)
            forms.GetType().GetField("m_MainForm", Flags).SetValue(forms, Window)
            Window.GetType().GetMethod("MainFormLoad", Flags).Invoke(Window, {Window, EventArgs.Empty})
            Return Window
        End Function

        Private Function Queue() As List(Of TrackPlayer)
            Return CType(Window.GetType().GetField("Playlist", Flags).GetValue(Window), List(Of TrackPlayer))
        End Function

        <Fact>
        Public Sub GetSongs_FillsAPlugInGridByColumnName_WhereHiddenColumnsAreNotCreated()
            Dim dgv As New DataGridView
            For Each name As String In {"Title", "ID", "Artist"}
                dgv.Columns.Add(name, name)
            Next
            dgv.Columns(dgv.Columns.Add("Path", "Path")).Visible = False
            Dim host As IHost = New Global.DorneLio.ClassIHost
            Assert.Equal(3, host.GetSongs("`ID` > 0 ORDER BY `ID` ASC", dgv))
            Assert.Equal("Title 1", dgv.Rows(0).Cells("Title").Value)
            Assert.Equal("Artist 1", dgv.Rows(0).Cells("Artist").Value)
            Assert.Equal("3", dgv.Rows(2).Cells("ID").Value)
            Assert.EndsWith("t3.wav", CStr(dgv.Rows(2).Cells("Path").Value))
        End Sub

        <Fact>
        Public Sub Add2Playlist_AtPositionZero_PutsTheTrackOnTop_EvenWithOneQueued()
            Started()
            Dim host As IHost = New Global.DorneLio.ClassIHost
            host.Add2Playlist(1, 0)
            host.Add2Playlist(2, 0)
            host.Add2Playlist(3, 99)
            Assert.Equal({2, 1, 3}, Queue().Select(Function(t) t.TrackData.ID))
        End Sub

        <Fact>
        Public Sub AddPlaylist_ByID_AtTheBottom_GrowsTheQueue()
            Started()
            Database.Scalar(Db, "INSERT INTO `playlists` (`ID`,`name`) VALUES (4,'P')")
            Database.Scalar(Db, "INSERT INTO `playlists_list` (`pID`,`sID`,`ord`) VALUES (4,3,1),(4,2,2)")
            Dim host As IHost = New Global.DorneLio.ClassIHost
            host.Add2Playlist(1, 0)
            Assert.True(host.AddPlaylist(4, 1))
            Assert.Equal({1, 3, 2}, Queue().Select(Function(t) t.TrackData.ID))
        End Sub

        <Fact>
        Public Sub AddToPlaylist_AListenerRequestForAStream_IsQueued()
            Started()
            Database.Scalar(Db, "INSERT INTO `songs` (`ID`,`path`,`enabled`,`song_type`,`id_subcat`,`id_genre`,`duration`,`artist`,`title`) VALUES (4,'http://127.0.0.1:8000/live',1,5,1,1,0,'Radio','Live')")
            Assert.True(Global.DorneLio.ClassPlaylist.AddToPlaylist(4, -1, 9999, False, -100, True))
            Assert.Equal({4}, Queue().Select(Function(t) t.TrackData.ID))
            Assert.Equal(CInt(Tracks.TrackTypes.Request), CInt(Queue()(0).TrackData.TrackType))
        End Sub

        <Fact>
        Public Sub Shortcut_WithCtrl_FiresItsAction()
            Started()
            Vars.ShortcutsList.Clear()
            Vars.ShortcutsList.Add(New Shortcuts.ShortCutItem("MainPause", "Main", True, False, Keys.P))
            Window.GetType().GetMethod("MainFormKeyDown", Flags).Invoke(Window, {Window, New KeyEventArgs(Keys.P Or Keys.Control)})
            Assert.True(CBool(Window.GetType().GetProperty("PausePlayers", Flags).GetValue(Window, Nothing)))
        End Sub

        <Fact>
        Public Sub StartupEvent_FillsThePlaylistPanelFromTheShownWindow_WithNoSecondWindow()
            Database.Scalar(Db, "INSERT INTO `events` (`type`,`name`,`data`) VALUES (4,'Start','Load Track By ID|1|2')")
            Settings.Item("PluginPlaylist", "Style", "") = "0"
            Window = New Global.DorneLio.MainForm()
            Dim forms As Object = GetType(Global.DorneLio.ClassIHost).Assembly.GetType("DorneLio.My.MyProject").GetProperty("Forms", Flags).GetValue(Nothing, Nothing)
            forms.GetType().GetField("m_MainForm", Flags).SetValue(forms, Window)
            Dim panel As IPlugin = New Plugin_Playlist.ClassPlugin
            panel.Initialize(New Global.DorneLio.ClassIHost)
            CType(Window.GetType().GetField("PluginList", Flags).GetValue(Window), List(Of IPlugin)).Add(panel)
            Window.Show()
            Dim until As Date = Now.AddSeconds(10)
            Do Until Queue().Count = 1 OrElse Now > until
                Application.DoEvents()
            Loop
            Application.DoEvents()
            Assert.Equal("Title 2", ModalAnswer.Find(Of Label)(ModalAnswer.Find(Of Control)(panel.LoadGUI(), "slot1"), "lbTitle").Text)
            ' The panel's view is not in the window at the end; its timer would go on asking the host,
            ' which rebuilds a disposed main window (with its splash) in later tests.
            panel.LoadGUI().Dispose()
        End Sub

    End Class

End Namespace
