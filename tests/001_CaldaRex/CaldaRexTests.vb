Imports System.Drawing.Imaging
Imports System.IO
Imports System.Reflection
Imports garraVan
Imports Tests.Tests.Common
Imports Xunit

Namespace Tests.CaldaRex

    ''' <summary>The playing-track details panel, driven through IPlugin as the host does.</summary>
    Public Class CaldaRexTests
        Private ReadOnly host As New FakeHost
        Private ReadOnly art As String = Path.Combine(Path.GetTempPath(), "t001_" & Guid.NewGuid().ToString("N"))
        Private ReadOnly Plugin As IPlugin = CType(Activator.CreateInstance(GetType(Global.CaldaRex.PluginClass)), IPlugin)

        Public Sub New()
            Directory.CreateDirectory(art)
            Vars.ArtworkPath = art
            Plugin.Initialize(host)
        End Sub

        Private Shared Function Track(id As Integer, Optional albumArt As String = "") As TrackPlayer
            Dim t As New TrackPlayer
            t.TrackData.ID = id : t.TrackData.Artist = "Ann Lee" : t.TrackData.Title = "Rain" : t.TrackData.Album = "" : t.TrackData.Year = "1999"
            t.TrackData.TrackNo = 4 : t.TrackData.AlbumArt = albumArt : t.TrackData.Comments = ""
            Return t
        End Function

        Private Sub Picture(name As String, width As Integer, format As ImageFormat)
            Using b As New Bitmap(width, 2)
                b.Save(Path.Combine(art, name), format)
            End Using
        End Sub

        Private Function Shown() As Image
            Return ModalAnswer.Find(Of PictureBox)(Plugin.LoadGUI(), "pbAlbumArt").Image
        End Function

        <Fact>
        Public Sub TrackChanged_ShowsTheTracksDetailsAndArtwork()
            Picture("ann-rain.png", 3, ImageFormat.Png)
            Assert.True(Plugin.NotifyOnTrackChange)

            Plugin.TrackChanged(Track(1, "ann-rain.png"))

            Dim panel As UserControl = Plugin.LoadGUI()
            Dim rows = ModalAnswer.Find(Of DataGridView)(panel, "dtInfo").Rows.Cast(Of DataGridViewRow).Select(Function(r) String.Join("|", r.Cells.Cast(Of DataGridViewCell).Select(Function(c) c.Value))).ToArray()
            Assert.Equal({"Artist|Ann Lee|Title|Rain", "Album|-|Year|1999", "Composer|-|Publisher|-", "Track|4|Disc|0", "Copyright|-||"}, rows)
            Assert.Equal("-", ModalAnswer.Find(Of RichTextBox)(panel, "rcComments").Text)
            Assert.Equal(3, Shown().Width)
        End Sub

        <Fact>
        Public Sub MissingArtwork_FallsBackToNoImageJpg_ThenToTheBlankBuiltIn()
            Plugin.TrackChanged(Track(1, "gone.png"))
            Assert.Null(Shown())

            Picture("no_image.jpg", 5, ImageFormat.Jpeg)
            Plugin.TrackChanged(Track(1, "gone.png"))
            Assert.Equal(5, Shown().Width)
        End Sub

        <Fact>
        Public Sub CorruptArtwork_AfterAGoodOne_ShowsTheBlankBuiltIn()
            Picture("ann-rain.png", 3, ImageFormat.Png)
            Plugin.TrackChanged(Track(1, "ann-rain.png"))
            File.WriteAllText(Path.Combine(art, "bad.png"), "not a picture")

            Plugin.TrackChanged(Track(2, "bad.png"))

            Assert.Null(Shown())
        End Sub

        <Fact>
        Public Sub DoubleClick_OpensTheShownTrackInTheHostsDetails()
            Database.Fresh("dornelio_t001")
            Database.Scalar("dornelio_t001", "INSERT INTO `songs` SET `path`='/music/rain.mp3', `artist`='Ann Lee', `title`='Rain'")
            Dim id As Integer = CInt(Database.Scalar("dornelio_t001", "SELECT `ID` FROM `songs` WHERE `path`='/music/rain.mp3'"))
            Plugin.TrackChanged(Track(id))

            Dim panel As UserControl = Plugin.LoadGUI()
            panel.GetType().GetMethod("DtInfo_CellDoubleClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(panel, {panel, New DataGridViewCellEventArgs(1, 2)})

            Assert.Contains("ShowTrackDetails " & id & " False -1", host.Calls)
        End Sub

    End Class

End Namespace
