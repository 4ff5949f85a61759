Imports System.IO
Imports System.Reflection
Imports garraVan
Imports Tests.Tests.Common
Imports Xunit

Namespace Tests.Utilities

    ''' <summary>
    ''' The tools plug-in, loaded from its DLL as the program loads a plug-in; its tools window and
    ''' the windows it opens are driven through their own handlers on a test database.
    ''' </summary>
    Public Class UtilitiesTests
        Implements IDisposable

        Private Const Db As String = "dornelio_t011"
        Private ReadOnly dir As String = Path.Combine(Path.GetTempPath(), "t011_" & Guid.NewGuid().ToString("N"))
        Private ReadOnly host As New FakeHost
        Private ReadOnly plugin As IPlugin

        Public Sub New()
            Database.Fresh(Db)
            Directory.CreateDirectory(dir)
            Directory.CreateDirectory(Path.Combine(Application.StartupPath, "Plugins"))
            File.Delete(Path.Combine(Application.StartupPath, "Plugins", "Utilities.xml"))
            Dim t As Type = Assembly.LoadFrom(Path.Combine(Application.StartupPath, "Utilities.dll")).GetTypes().First(Function(x) x.IsPublic AndAlso x.GetInterface("IPlugin", True) IsNot Nothing)
            plugin = CType(Activator.CreateInstance(t), IPlugin)
            plugin.Initialize(host)
        End Sub

        Private Sub Song(id As Integer, file As String, Optional enabled As Integer = 1, Optional type As Integer = 0, Optional extra As String = "", Optional cues As String = "&sta=1.5&end=181")
            host.MysqlInsert("INSERT INTO `songs` SET `ID`=" & id & ", `path`='" & file & "', `enabled`=" & enabled & ", `song_type`=" & type & ", `artist`='Artist " & id & "', `title`='Title " & id & "', `count_played`=7, `weight`=10, `cue_times`='" & cues & "'" & extra & ";")
        End Sub

        Private Shared Function Value(sql As String) As String
            Dim ds As New DataSet
            Call New MysqlClass().MysqlQuery(sql, ds)
            Return ds.Tables(0).Rows(0)(0).ToString
        End Function

        ''' <summary>The tools window, opened as the program opens the plug-in's main window.</summary>
        Private Function Tools() As Form
            plugin.ShowMain()
            Application.DoEvents()
            Return OpenForm("FormMain")
        End Function

        Private Shared Function OpenForm(name As String) As Form
            Return Application.OpenForms.Cast(Of Form).Last(Function(f) f.Name = name)
        End Function

        ''' <summary>Runs one of a window's event handlers, as its control's event does.</summary>
        Private Shared Sub Fire(f As Form, handler As String, Optional answer As String = Nothing)
            Using If(answer Is Nothing, Nothing, New ModalAnswer(Sub(d) ModalAnswer.Press(d, answer)))
                f.GetType().GetMethod(handler, BindingFlags.NonPublic Or BindingFlags.Public Or BindingFlags.Instance).Invoke(f, {f, EventArgs.Empty})
                Application.DoEvents()
            End Using
        End Sub

        ''' <summary>Keeps the window's message queue going until its worker thread has ended.</summary>
        Private Shared Sub WaitFor(f As Form, threadField As String)
            Dim field As FieldInfo = f.GetType().GetField(threadField, BindingFlags.NonPublic Or BindingFlags.Instance)
            Dim until As Date = Now.AddSeconds(30)
            Do
                Application.DoEvents()
                Threading.Thread.Sleep(20)
                Dim t = CType(field.GetValue(f), Threading.Thread)
                If t IsNot Nothing AndAlso Not t.IsAlive AndAlso (t.ThreadState And Threading.ThreadState.Unstarted) = 0 Then Exit Do
            Loop Until Now > until
            Application.DoEvents()
        End Sub

        <Fact>
        Public Sub LoadsWithItsActionsAndOpensTheToolsWindow()
            Assert.True(plugin.HasActions)
            Assert.Null(plugin.LoadGUI())
            Assert.Equal({"OptimizeDatabase", "VerifyTracks", "ResetPlaycounts", "ResetPriority"}, plugin.AvailableActions().Select(Function(a) a.ActionName))
            Assert.Contains(Vars.ProgramPermissions, Function(a) a.Sender = "Plugin Utilities" AndAlso a.Option_name = "Access Plugin Utilities")
            Using f As Form = Tools()
                Assert.True(f.Visible)
            End Using
        End Sub

        <Fact>
        Public Sub OptimizesTheDatabase()
            For i As Integer = 1 To 20
                Song(i, "/x/" & i & ".mp3", extra:=", `comments`='" & New String("c"c, 500) & "'")
            Next
            host.MysqlInsert("DELETE FROM `songs` WHERE `ID` <= 15;")
            Dim free As String = "SELECT `DATA_FREE` FROM information_schema.TABLES WHERE TABLE_SCHEMA='" & Db & "' AND TABLE_NAME='songs'"
            Assert.NotEqual("0", Value(free))
            Using f As Form = Tools()
                Fire(f, "ButOptimize_Click")
            End Using
            Assert.Equal("0", Value(free))
            host.MysqlInsert("DELETE FROM `songs` WHERE `ID` <= 18;")
            plugin.RunAction("OptimizeDatabase", Nothing)
            Assert.Equal("0", Value(free))
        End Sub

        <Fact>
        Public Sub ResetsPrioritiesAndPlayCountsWhenConfirmed()
            Song(1, "/x/1.mp3")
            Using f As Form = Tools()
                Fire(f, "ButResetPriority_Click", "Cancel")
                Assert.Equal("10.00", Value("SELECT `weight` FROM `songs`"))
                Fire(f, "ButResetPriority_Click", "OK")
                Fire(f, "ButResetPlaycounts_Click", "OK")
            End Using
            Assert.Equal("50.00|0", Value("SELECT CONCAT(`weight`, '|', `count_played`) FROM `songs`"))
            Assert.Equal(2, host.Calls.Where(Function(c) c = "ReloadCategories True").Count)
            host.MysqlInsert("UPDATE `songs` SET `weight`=10, `count_played`=3;")
            plugin.RunAction("ResetPriority", Nothing)
            plugin.RunAction("ResetPlaycounts", Nothing)
            Assert.Equal("50.00|0", Value("SELECT CONCAT(`weight`, '|', `count_played`) FROM `songs`"))
        End Sub

        <Fact>
        Public Sub VerifiesTrackFilesDisablingOrDeletingMissingOnes()
            Song(1, Audio.Wav(Path.Combine(dir, "1.wav"), 1), enabled:=-1)
            Song(2, Path.Combine(dir, "gone.wav"))
            Song(3, Path.Combine(dir, "off.wav"), enabled:=0)
            Song(4, "http://127.0.0.1/stream", type:=Tracks.TrackTypes.InternetStream)
            Using f As Form = Tools()
                Fire(f, "ButVerifyTracks_Click")
            End Using
            Using v As Form = OpenForm("FormVerifyTracks")
                ModalAnswer.Find(Of CheckBox)(v, "ckDelete").Checked = False
                Fire(v, "ButStartClick")
                WaitFor(v, "scanThread")
                Assert.Equal(2, ModalAnswer.Find(Of ListBox)(v, "lsResults").Items.Count)
            End Using
            Assert.Equal("1|-1|0|1", Value("SELECT GROUP_CONCAT(`enabled` ORDER BY `ID` SEPARATOR '|') FROM `songs`"))
            ' As the after-midnight action, with deleting chosen, the missing file's track goes.
            host.SaveSetting("Utilities", "DeleteInvalidTracks", "True")
            plugin.RunAction("VerifyTracks", Nothing)
            Dim auto As Form = OpenForm("FormVerifyTracks")
            WaitFor(auto, "scanThread")
            Assert.Equal("1,3,4", Value("SELECT GROUP_CONCAT(`ID` ORDER BY `ID`) FROM `songs`"))
            Dim until As Date = Now.AddSeconds(5)
            Do While auto.Visible AndAlso Now < until
                Application.DoEvents()
            Loop
            Assert.False(auto.Visible)
        End Sub

        <Fact>
        Public Sub RelocatesDisabledTracksToSameNamedFiles()
            Dim found As String = Audio.Wav(Path.Combine(dir, "Moved.WAV"), 1)
            Song(1, "/old/place/moved.wav", enabled:=-1)
            Song(2, "/old/place/other.wav", enabled:=-1)
            Using f As Form = Tools()
                Fire(f, "ButRelocate_Click")
            End Using
            Using r As Form = OpenForm("FormRelocate")
                r.GetType().GetField("ImportPath", BindingFlags.NonPublic Or BindingFlags.Instance).SetValue(r, dir)
                Fire(r, "ButStartClick")
                WaitFor(r, "relocateThread")
            End Using
            Assert.Equal(found & "|/old/place/other.wav", Value("SELECT GROUP_CONCAT(`path` ORDER BY `ID` SEPARATOR '|') FROM `songs`"))
            Assert.Contains("ReloadCategories True", host.Calls)
        End Sub

        <Fact>
        Public Sub RelocatesASecondTimeFromTheNewFolderOnly()
            Dim first As String = Directory.CreateDirectory(Path.Combine(dir, "first")).FullName
            Dim second As String = Directory.CreateDirectory(Path.Combine(dir, "second")).FullName
            Audio.Wav(Path.Combine(first, "a.wav"), 1)
            Audio.Wav(Path.Combine(second, "b.wav"), 1)
            Song(1, "/old/place/moved.wav", enabled:=-1)
            Using f As Form = Tools()
                Fire(f, "ButRelocate_Click")
            End Using
            Using r As Form = OpenForm("FormRelocate")
                For Each folder In {first, second}
                    r.GetType().GetField("ImportPath", BindingFlags.NonPublic Or BindingFlags.Instance).SetValue(r, folder)
                    Fire(r, "ButStartClick")
                    WaitFor(r, "relocateThread")
                Next
                Assert.Equal("Found 1 files in target folder.", ModalAnswer.Find(Of ListBox)(r, "lsResults").Items.Cast(Of String).Last(Function(s) s.StartsWith("Found ")))
            End Using
        End Sub

        <Fact>
        Public Sub WritesDatabaseFieldsAndCuesIntoTags()
            Dim file As String = Audio.Wav(Path.Combine(dir, "1.wav"), 1)
            Song(1, file, extra:=", `album`='Album One', `year`='1999', `track_no`=4")
            Using f As Form = Tools()
                Fire(f, "ButTags_Click")
            End Using
            Using g As Form = OpenForm("FormTagger")
                ModalAnswer.Find(Of CheckBox)(g, "ckCue").Checked = True
                Fire(g, "ButDB2TagClick")
                WaitFor(g, "db2Tag")
            End Using
            Using t As TagLib.File = TagLib.File.Create(file)
                Assert.Equal("Artist 1|Title 1|Album One|1999|4|&sta=1.5&end=181", String.Join("|", t.Tag.FirstPerformer, t.Tag.Title, t.Tag.Album, t.Tag.Year, t.Tag.Track, t.Tag.MusicIpId))
            End Using
        End Sub

        <Fact>
        Public Sub ReadsTagsAndArtworkIntoTheDatabase()
            Dim file As String = Audio.Wav(Path.Combine(dir, "song.wav"), 1)
            Using png As New MemoryStream, b As New Bitmap(4, 4)
                b.Save(png, Imaging.ImageFormat.Png)
                Using t As TagLib.File = TagLib.File.Create(file)
                    t.GetTag(TagLib.TagTypes.Id3v2, True)
                    t.Tag.Performers = {"Tag Artist"}
                    t.Tag.Title = "Tag Title"
                    t.Tag.Album = "Tag Album"
                    t.Tag.Pictures = {New TagLib.Picture(New TagLib.ByteVector(png.ToArray()))}
                    t.Save()
                End Using
            End Using
            Song(1, file)
            Vars.EnableArtwork = True
            Vars.ArtworkPath = Path.Combine(dir, "art")
            Try
                Using f As Form = Tools()
                    Fire(f, "ButTags_Click")
                End Using
                Using g As Form = OpenForm("FormTagger")
                    ModalAnswer.Find(Of CheckBox)(g, "CKTrackImage").Checked = True
                    Fire(g, "ButTag2DBClick")
                    WaitFor(g, "Tag2DB")
                End Using
            Finally
                Vars.EnableArtwork = False
            End Try
            Assert.Equal("Tag Artist|Tag Title|Tag Album|song.jpg", Value("SELECT CONCAT_WS('|', `artist`, `title`, `album`, `album_art`) FROM `songs`"))
            Assert.True(IO.File.Exists(Path.Combine(dir, "art", "song.jpg")))
            Assert.Contains("ReloadCategories True", host.Calls)
        End Sub

        <Fact>
        Public Sub TaggerKeepsTheOtherButtonOffWhileAWorkerRuns()
            For i As Integer = 1 To 3
                Song(i, Audio.Wav(Path.Combine(dir, i & ".wav"), 1))
            Next
            Using f As Form = Tools()
                Fire(f, "ButTags_Click")
            End Using
            Using g As Form = OpenForm("FormTagger")
                Fire(g, "ButTag2DBClick")
                WaitFor(g, "Tag2DB")
                ' The songs table is locked, so the second worker waits at its first query and is
                ' still running at the tick, whatever the machine's speed.
                Using hold As New MySqlConnector.MySqlConnection("Server=" & Database.Server & ";User ID=" & Database.User & ";Password=" & Database.Pass & ";Database=" & Db & ";Pooling=false")
                    hold.Open()
                    Call New MySqlConnector.MySqlCommand("LOCK TABLES `songs` WRITE", hold).ExecuteNonQuery()
                    Fire(g, "ButDB2TagClick")
                    Fire(g, "Timer1Tick")
                    Assert.False(ModalAnswer.Find(Of Button)(g, "butTag2DB").Enabled)
                    Call New MySqlConnector.MySqlCommand("UNLOCK TABLES", hold).ExecuteNonQuery()
                End Using
                WaitFor(g, "db2Tag")
            End Using
        End Sub

        <Fact>
        Public Sub SetsDurationsFromTheCuePoints()
            Song(1, "/x/1.mp3")
            Song(2, "/x/2.mp3", cues:="&sta=0&end=60")
            Using f As Form = Tools()
                Fire(f, "ButFixDuration_Click_1")
            End Using
            Assert.Equal("179.5|60", Value("SELECT GROUP_CONCAT(`duration` ORDER BY `ID` SEPARATOR '|') FROM `songs`"))
        End Sub

        <Fact>
        Public Sub StartsTheReportsProgram()
            ' Where the window looks for it (under the test runner the base folder has no closing slash).
            Dim exe As String = AppDomain.CurrentDomain.BaseDirectory & "DorneLio Reports.exe"
            Dim marker As String = Path.Combine(dir, "started")
            Dim kept As String = exe & ".kept"
            If File.Exists(exe) Then File.Move(exe, kept)
            Try
                File.WriteAllText(exe, "#!/bin/sh" & vbLf & "touch '" & marker & "'" & vbLf)
                Process.Start("chmod", "+x """ & exe & """").WaitForExit()
                Using f As Form = Tools()
                    Fire(f, "ButReports_Click")
                End Using
                Dim until As Date = Now.AddSeconds(5)
                Do Until File.Exists(marker) OrElse Now > until
                    Threading.Thread.Sleep(20)
                Loop
                Assert.True(File.Exists(marker))
            Finally
                File.Delete(exe)
                If File.Exists(kept) Then File.Move(kept, exe)
            End Try
        End Sub

        <Fact>
        Public Sub ClearsReportsThroughTheHistoryPluginOrItsOwnAction()
            Using f As Form = Tools()
                Fire(f, "ButClearReports_Click", "OK")
            End Using
            Assert.Contains("RunPluginAction [History] Clear Database History: ", host.Calls)
            host.MysqlInsert("INSERT INTO `history` (`trackID`, `artist`) VALUES (1, 'A'), (2, 'B');")
            plugin.RunAction("ClearReports", Nothing)
            Assert.Equal("0", Value("SELECT COUNT(*) FROM `history`"))
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
                If f.Name.StartsWith("Form") Then f.Dispose()
            Next
            Try
                Directory.Delete(dir, True)
            Catch
            End Try
        End Sub
    End Class

End Namespace
