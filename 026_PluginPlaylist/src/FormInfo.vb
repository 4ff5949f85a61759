' Shows one track's details in a dialog. The constructor stores the SongData, and the Load handler
' then sets the artwork, translates the caption labels and writes each track field into its value
' label. Empty text fields show "-" through BuildString.
Imports garraVan

Public Class FormInfo
    Private TrackData As SongData

    Friend Sub New(ByVal t As SongData)
        InitializeComponent()
        TrackData = t
    End Sub

    Private Sub FormInfo_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        ' Disposes any image already in the box; an error here is swallowed so the rest of Load
        ' still runs.
        Try
            If pbAlbumArt.Image IsNot Nothing Then
                pbAlbumArt.Image.Dispose()
            End If
        Catch ex As Exception
        End Try
        Try
            ' Artwork is looked up under Vars.ArtworkPath by the track's AlbumArt name, then falls
            ' back to logo.png in the current working directory; if neither exists, or loading
            ' throws, the box is left as it is.
            If IO.File.Exists(IO.Path.Combine(Vars.ArtworkPath, TrackData.AlbumArt)) Then
                pbAlbumArt.Image = Image.FromFile(IO.Path.Combine(Vars.ArtworkPath, TrackData.AlbumArt))
            ElseIf IO.File.Exists("logo.png") Then
                pbAlbumArt.Image = Image.FromFile("logo.png")
            End If
        Catch ex As Exception
        End Try

        ' Each caption is looked up by its control name, with the designer text passed as the
        ' third argument.
        lbtAlbum.Text = Lang.GetString(Var.PluginFileName, "lbtAlbum", lbtAlbum.Text)
        lbtYear.Text = Lang.GetString(Var.PluginFileName, "lbtYear", lbtYear.Text)
        lbtComposer.Text = Lang.GetString(Var.PluginFileName, "lbtComposer", lbtComposer.Text)
        lbtCopyright.Text = Lang.GetString(Var.PluginFileName, "lbtCopyright", lbtCopyright.Text)
        lbtPublisher.Text = Lang.GetString(Var.PluginFileName, "lbtPublisher", lbtPublisher.Text)
        lbtComments.Text = Lang.GetString(Var.PluginFileName, "lbtComments", lbtComments.Text)
        lbtTrackCD.Text = Lang.GetString(Var.PluginFileName, "lbtTrackCD", lbtTrackCD.Text)
        lbtCountPlayed.Text = Lang.GetString(Var.PluginFileName, "lbtCountPlayed", lbtCountPlayed.Text)

        lbArtist.Text = BuildString(TrackData.Artist)
        lbTitle.Text = BuildString(TrackData.Title)
        lbAlbum.Text = BuildString(TrackData.Album)
        lbYear.Text = BuildString(TrackData.Year)
        lbComposer.Text = BuildString(TrackData.Composer)
        lbCopyright.Text = BuildString(TrackData.Copyright)
        lbPublisher.Text = BuildString(TrackData.Publisher)
        ' Comments skip BuildString, so an empty value stays blank rather than showing "-".
        rcComments.Text = TrackData.Comments
        ' For example, TrackNo 3 and DiscNo 1 give "3/1".
        lbTrack.Text = BuildString(TrackData.TrackNo.ToString) & "/" & BuildString(TrackData.DiscNo.ToString)
        lbTimesPlayed.Text = TrackData.CountPlayed.ToString
    End Sub

    ''' <summary>
    ''' Returns "-" for Nothing or "" and the value unchanged otherwise, so "" gives "-" and "Live"
    ''' gives "Live".
    ''' </summary>
    Private Function BuildString(ByVal value As String) As String
        Dim data As String = ""
        If String.IsNullOrEmpty(value) Then
            data = "-"
        Else
            data = value
        End If

        Return data
    End Function

    Private Sub butClose_Click(ByVal sender As Object, ByVal e As EventArgs) Handles butClose.Click
        Me.Close()
    End Sub
End Class
