Public Class ucDetails

    Private Sub ucDetails_Load(sender As Object, e As EventArgs) Handles MyBase.Load

    End Sub

    ''' <summary>
    ''' Null and empty both become a dash; whitespace-only text is kept.
    ''' </summary>
    Private Function BuildString(value As String) As String
        Dim result As String = ""
        If String.IsNullOrEmpty(value) Then
            result = "-"
        Else
            result = value
        End If
        Return result
    End Function

    Friend Sub DisplayInfo(track As garraVan.SongData)
        ' Release old image
        Try
            ' Image.FromFile keeps the file locked until its image is disposed, so the previous
            ' image is released before a new one is loaded.
            If pbAlbumArt.Image IsNot Nothing Then
                pbAlbumArt.Image.Dispose()
            End If
        Catch ex As Exception
            'essentially if this fails, we're already on a track with no image.  Nothing to clean up.
        End Try

        Try
            If IO.File.Exists(IO.Path.Combine(garraVan.Vars.ArtworkPath, track.AlbumArt)) Then
                pbAlbumArt.Image = Image.FromFile(IO.Path.Combine(garraVan.Vars.ArtworkPath, track.AlbumArt))
            Else
                pbAlbumArt.Image = My.Resources.no_image
            End If
        Catch ex As Exception
            ' Don't die if we can't load the artwork file, supply a stand-in for it.
            pbAlbumArt.Image = My.Resources.no_image
        End Try

        ' DorneLio's "empty" string format is actually "", and not standard DBNull found in other database's,
        ' which fortunately lets us detect string.empty or nonexistant fields with the same test
        lbArtist.Text = BuildString(track.Artist)
        lbTitle.Text = BuildString(track.Title)
        lbAlbum.Text = BuildString(track.Album)
        lbYear.Text = BuildString(track.Year)
        lbComposer.Text = BuildString(track.Composer)
        lbCopyright.Text = BuildString(track.Copyright)
        lbPublisher.Text = BuildString(track.Publisher)
        rcComments.Text = BuildString(track.Comments)
        ' Each half falls back to a dash separately, so track 3 on disc 1 gives "3/1".
        lbTrack.Text = BuildString(track.TrackNo.ToString) & "/" & BuildString(track.DiscNo.ToString)
    End Sub

End Class
