Imports System.IO
Imports garraVan
Imports Xunit
Imports Tests.Tests.Common

Namespace Tests.PluginTeaser

    ''' <summary>
    ''' The teaser plug-in on a test database: music with hooks queued in the main playlist, and an
    ''' intro, a separator and an ending in their own subcategories.
    ''' </summary>
    Public Class PluginTeaserTests

        Private Const Db As String = "dornelio_teaser"
        Private Shared Ready As Boolean
        ' Subcategories: intro, separator, ending (under Jingles 1) and two of music (under Music 1)
        Private Const SubIntro As Integer = 101, SubSep As Integer = 102, SubEnd As Integer = 103, SubPop As Integer = 104, SubRock As Integer = 105
        Private ReadOnly Host As New FakeHost
        Private ReadOnly Plugin As IPlugin

        Public Sub New()
            If Not Ready Then
                Directory.CreateDirectory(Path.Combine(Application.StartupPath, "Plugins"))
                Database.Fresh(Db)
                Database.Scalar(Db, "INSERT INTO `subcategory` (`ID`, `parentid`, `name`) VALUES (101, 4, 'Intros'), (102, 4, 'Separators'), (103, 4, 'Endings'), (104, 1, 'Pop'), (105, 1, 'Rock')")
                Database.Scalar(Db, "INSERT INTO `songs` (`ID`, `path`, `song_type`, `id_subcat`, `title`, `cue_times`) VALUES " &
                                "(1, '/m/a.mp3', 0, 104, 'Song A', '&sta=0&hin=30&hou=45&end=200'), (2, '/m/b.mp3', 0, 105, 'Song B', '&sta=0&hin=60&hou=70&end=180'), " &
                                "(3, '/m/c.mp3', 0, 104, 'Song C', '&sta=0&end=150'), (4, '/m/i.mp3', 1, 101, 'Intro', '&sta=0&end=5'), " &
                                "(5, '/m/s.mp3', 1, 102, 'Separator', '&sta=0&end=2'), (6, '/m/e.mp3', 1, 103, 'Ending', '&sta=0&end=4')")
                Ready = True
            End If
            Vars.db_Name = Db
            For Each kv In {({"IntroSubcat", "101"}), ({"SeparatorSubcat", "102"}), ({"EndingsSubcat", "103"}), ({"ShufflePreview", "False"}), ({"MaxTracks", "5"}), ({"Filter_Subcategory", "-1"})}
                Settings.Item("PluginTeaser", kv(0)) = kv(1)
            Next
            Plugin = CType(Activator.CreateInstance(GetType(Plugin_Teaser.PluginClass)), IPlugin)
            Plugin.Initialize(Host)
            For Each id As Integer In {1, 2, 3}
                Dim t As New TrackPlayer
                t.LoadInfo(id, True, True)
                Host.Playlist.Add(t)
            Next
        End Sub

        Private Function Titles() As String()
            Return Host.Playlist.Select(Function(t) t.TrackData.Title).ToArray()
        End Function

        <Fact>
        Public Sub GeneratePreview_PutsIntroHooksSeparatorsAndEndingOnTop()
            Plugin.RunAction("Generate Playlist Preview", Nothing)
            Assert.Equal({"Intro", "Song A", "Separator", "Song B", "Ending", "Song A", "Song B", "Song C"}, Titles())
            Dim teaser As SongData = Host.Playlist(1).TrackData
            Assert.Equal(Tracks.TrackTypes.Teaser, teaser.TrackType)
            Assert.Equal({30.0, 45.0, 15.0}, {teaser.cueStart, teaser.cueNext, teaser.Duration})
            Assert.Equal(Tracks.TrackTypes.Music, Host.Playlist(5).TrackData.TrackType)
            Assert.Contains("UpdatePlaylist True", Host.Calls)

            Plugin.ShowMain()
            Assert.Equal(13, Host.Playlist.Count)
        End Sub

        <Fact>
        Public Sub GenerateDryPreview_PutsOnlyTheHookedSongs_UpToMaxTracks()
            Plugin.RunAction("Generate Dry Playlist Preview", Nothing)
            Assert.Equal({"Song A", "Song B", "Song A", "Song B", "Song C"}, Titles())
            Assert.Equal(Tracks.TrackTypes.Teaser, Host.Playlist(0).TrackData.TrackType)

            Settings.Item("PluginTeaser", "MaxTracks") = "1"
            Plugin.Initialize(Host)
            Plugin.RunAction("Generate Dry Playlist Preview", Nothing)
            Assert.Equal({"Song A", "Song A", "Song B", "Song A", "Song B", "Song C"}, Titles())
        End Sub

        <Fact>
        Public Sub NoHookedSongs_NothingIsInserted()
            Host.Playlist.RemoveRange(0, 2)
            Plugin.RunAction("Generate Playlist Preview", Nothing)
            Assert.Equal({"Song C"}, Titles())
            Assert.Empty(Host.Calls)
        End Sub

        <Fact>
        Public Sub Settings_SavedFromTheDialog_AreReadBackByInitialize()
            Settings.Item("PluginTeaser", "IntroCat") = "4"
            Settings.Item("PluginTeaser", "SeparatorCat") = "4"
            Settings.Item("PluginTeaser", "EndingsCat") = "4"
            Plugin.Initialize(Host)
            Dim filterEnabled As Boolean = True
            Using New ModalAnswer(Sub(f)
                                      Dim endings = ModalAnswer.Find(Of ComboBox)(f, "cbEndingsSubcat")
                                      endings.SelectedIndex = endings.Items.Cast(Of Utils.TableData).ToList().FindIndex(Function(d) d.TableID = SubIntro)
                                      ModalAnswer.Find(Of NumericUpDown)(f, "nmMaxTraks").Value = 1
                                      filterEnabled = ModalAnswer.Find(Of ComboBox)(f, "CBCategory").Enabled
                                      ModalAnswer.Press(f, "OK")
                                  End Sub)
                Plugin.ShowConfig()
            End Using
            Assert.False(filterEnabled)
            Assert.Equal("101", Settings.Item("PluginTeaser", "EndingsSubcat"))
            Assert.Equal("1", Settings.Item("PluginTeaser", "MaxTracks"))
            Assert.Equal("-1", Settings.Item("PluginTeaser", "Filter_Subcategory"))

            Plugin.Initialize(Host)
            Plugin.RunAction("Generate Playlist Preview", Nothing)
            Assert.Equal({"Intro", "Song A", "Intro", "Song A", "Song B", "Song C"}, Titles())
        End Sub

        <Fact>
        Public Sub SubcategoryFilter_IsNotLicensed_SoEveryHookedSongIsUsed()
            Settings.Item("PluginTeaser", "Filter_Category") = "1"
            Settings.Item("PluginTeaser", "Filter_Subcategory") = SubRock.ToString
            Plugin.Initialize(Host)
            Plugin.RunAction("Generate Dry Playlist Preview", Nothing)
            Assert.Equal({"Song A", "Song B", "Song A", "Song B", "Song C"}, Titles())
        End Sub

    End Class

End Namespace
