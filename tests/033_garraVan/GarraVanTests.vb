Imports System.IO
Imports System.Reflection
Imports garraVan
Imports Xunit

Namespace Tests.SharedLibrary

    Public Class RulesTests

        <Fact>
        Public Sub SettingsItemWritesAMissingKeyAndReadsItBack()
            Dim sender As String = "settings_test_" & Guid.NewGuid().ToString("N")
            Try
                Assert.Equal("42", Settings.Item(sender, "Answer", "42"))
                Assert.True(File.Exists(Path.Combine(Application.StartupPath, sender & ".xml")))
                Settings.Item(sender, "Answer", "") = "7"
                Assert.Equal("7", Settings.Item(sender, "Answer", "42"))
            Finally
                File.Delete(Path.Combine(Application.StartupPath, sender & ".xml"))
            End Try
        End Sub

        <Fact>
        Public Sub CueStringIsSplitIntoItsPoints()
            Dim cue As String = "&sta=1.5&int=10&pin=0&pou=0&out=180&xta=195,25&end=200"
            Assert.Equal(1.5, Tracks.SplitSongCue(cue, "sta="))
            Assert.Equal(195.25, Tracks.SplitSongCue(cue, "xta="))
            Assert.Equal(200.0, Tracks.SplitSongCue(cue, "end="))
            Assert.Equal(0.0, Tracks.SplitSongCue(cue, "hin="))
        End Sub

        ''' <summary>An unset end cue (0) gives no fade-out: the fades end at full level, none before 0.</summary>
        <Fact>
        Public Sub TrackWithoutAnEndCueKeepsFullLevelToItsEnd()
            Tests.Common.Audio.Start()
            Dim wav As String = Tests.Common.Audio.Wav(Path.Combine(Path.GetTempPath(), "garravan_noend.wav"), 10)
            Dim track As New TrackPlayer
            track.TrackData.Path = wav
            track.TrackData.FadeIn = 1
            track.TrackData.FadeOut = 2
            Assert.True(track.Create(SoundCards.Main, True, False))
            ' The envelope as the sound library keeps it for the channel.
            Dim channel As Object = Field(Nothing, "Channels", GetType(Un4seen.Bass.Bass).Assembly.GetType("Un4seen.Bass.Engine"))(track.TrackData.PlayerID)
            Dim env As Un4seen.Bass.AddOn.Fx.BASS_BFX_VOLUME_ENV = CType(Field(channel, "Fx")(Field(track, "EnvelopeID")), Un4seen.Bass.AddOn.Fx.BASS_BFX_VOLUME_ENV)
            Assert.DoesNotContain(env.pNodes, Function(n) n.pos < 0)
            Assert.Equal(1.0F, env.pNodes.Last().val)

            track.TrackData.bCueStart = Un4seen.Bass.Bass.BASS_ChannelSeconds2Bytes(track.TrackData.PlayerID, 2)
            track.CreateWaveform(New PictureBox)
            Dim wf As Un4seen.Bass.Misc.WaveForm = CType(Field(Field(track, "xForm"), "wf"), Un4seen.Bass.Misc.WaveForm)
            Dim points = Enumerable.Range(0, wf.GetVolumePointCount()).Select(Function(i) wf.GetVolumePoint(i)).ToList()
            Assert.DoesNotContain(points, Function(p) p.Position < 0)
            Assert.Equal(1.0F, points.Last().Level)
            track.Dispose()
        End Sub

        <Fact>
        Public Sub TokensAreReplacedByTheTrackData()
            Dim song As New SongData With {.Artist = "Artist & Co", .Title = "Title"}
            Assert.Equal("Artist & Co - Title", Variables.Update("$artist$ - $title$", song))
            Assert.Equal("Artist+%26+Co", Variables.Update("$artist$", song, True))
        End Sub

        <Fact>
        Public Sub QueryFixEscapesQuotesAndBackslashes()
            Assert.Equal("O''Neil\\x \""y\""", Utils.QueryFix("O'Neil\x ""y"""))
        End Sub

        Private Shared Function Field(owner As Object, name As String, Optional type As Type = Nothing) As Object
            Return If(type, owner.GetType()).GetField(name, BindingFlags.Public Or BindingFlags.NonPublic Or BindingFlags.Instance Or BindingFlags.Static).GetValue(owner)
        End Function

    End Class

    Public Class PlaylistTests

        <Fact>
        Public Sub M3UPlaylistWithRdjDataLoadsBackTheSame()
            Database.Fresh()
            Dim audio As String = Path.Combine(Path.GetTempPath(), "garravan_m3u.wav")
            File.WriteAllBytes(audio, New Byte(100) {})
            Dim mysql As New MysqlClass
            mysql.SQLInsert("INSERT INTO `songs` (`path`, `enabled`, `artist`, `title`, `duration`, `cue_times`) VALUES ('" & Utils.QueryFix(audio) & "', 1, 'A', 'T', 200, '&sta=0&int=0&pin=0&pou=0&out=0&xta=190&end=200');")
            Dim ds As New DataSet
            mysql.MysqlQuery("SELECT `ID` FROM `songs` WHERE `artist`='A';", ds)
            Dim id As Integer = CInt(ds.Tables(0).Rows(0)("ID"))

            Dim track As New TrackPlayer
            track.LoadInfo(id)
            track.TrackData.cueStart = 1.25
            track.TrackData.cueIntro = 12.5
            track.TrackData.cueNext = 185
            track.TrackData.FadeOut = 2.5
            Dim m3u As String = Path.Combine(Path.GetTempPath(), "garravan_test.m3u")
            Playlist.SaveM3UPlaylist(m3u, New List(Of TrackPlayer) From {track})
            Assert.Contains("#RDJDATA:" & id & ":1.25:12.5:185:", File.ReadAllText(m3u))

            Dim loaded As List(Of TrackPlayer) = Playlist.LoadM3UPlaylist(m3u)
            Assert.Single(loaded)
            Assert.Equal(id, loaded(0).TrackData.ID)
            Assert.Equal(1.25, loaded(0).TrackData.cueStart)
            Assert.Equal(12.5, loaded(0).TrackData.cueIntro)
            Assert.Equal(185.0, loaded(0).TrackData.cueNext)
            Assert.Equal(2.5, loaded(0).TrackData.FadeOut)
        End Sub

        <Fact>
        Public Sub PlainM3UQueuesLibrarySongsByRelativeAndAbsolutePath()
            Database.Fresh()
            Vars.PlayFormats = "*.wav;"
            Dim folder As String = Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString("N"))).FullName
            Using conn As New MySqlConnector.MySqlConnection("server=" & Database.Server & ";user=" & Database.User & ";pwd=" & Database.Pass & ";database=" & Database.TestName)
                conn.Open()
                For Each name In {"rel.wav", "abs.wav"}
                    Using cmd As New MySqlConnector.MySqlCommand("INSERT INTO `songs` (`path`, `enabled`, `artist`, `title`, `duration`) VALUES (@p, 1, 'A', @t, 1)", conn)
                        cmd.Parameters.AddWithValue("@p", Tests.Common.Audio.Wav(Path.Combine(folder, name), 1))
                        cmd.Parameters.AddWithValue("@t", name)
                        cmd.ExecuteNonQuery()
                    End Using
                Next
            End Using
            Dim m3u As String = Path.Combine(folder, "plain.m3u")
            File.WriteAllLines(m3u, {"#EXTM3U", "rel.wav", Path.Combine(folder, "abs.wav")})
            Try
                Dim loaded As List(Of TrackPlayer) = Playlist.LoadM3UPlaylist(m3u)
                Assert.Equal({"rel.wav", "abs.wav"}, loaded.Select(Function(t) t.TrackData.Title))
                Assert.Equal(2, Database.Scalar(Database.TestName, "SELECT COUNT(*) FROM `songs`"))
            Finally
                Directory.Delete(folder, True)
            End Try
        End Sub

    End Class

End Namespace
