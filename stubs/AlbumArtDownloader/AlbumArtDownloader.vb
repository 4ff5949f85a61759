' Stand-in for the album-art downloader run by 016_AlbumArt, which searches the web and can't be
' had here. It takes the same arguments (/ar artist /al album /minSize px /p path /s sources) and,
' instead of downloading, draws a plain square JPEG of at least minSize pixels naming the artist
' and album, writes it to the /p path and exits 0; it exits 1 when an argument is missing or the
' file can't be written.
Imports System.Drawing.Imaging

Module AlbumArtDownloader

    Function Main(args() As String) As Integer
        Dim values As New Dictionary(Of String, String)
        For i As Integer = 0 To args.Length - 2
            If args(i).StartsWith("/") Then values(args(i).ToLower()) = args(i + 1)
        Next
        Dim size As Integer = 0
        If Not values.ContainsKey("/ar") OrElse Not values.ContainsKey("/al") OrElse Not values.ContainsKey("/p") OrElse
           Not Integer.TryParse(If(values.ContainsKey("/minsize"), values("/minsize"), "100"), size) Then Return 1
        size = Math.Max(size, 1)
        Try
            Using bmp As New Bitmap(size, size), g As Graphics = Graphics.FromImage(bmp)
                g.Clear(Color.DimGray)
                g.DrawString(values("/ar") & Environment.NewLine & values("/al"), SystemFonts.DefaultFont, Brushes.White, New RectangleF(0, 0, size, size))
                bmp.Save(values("/p"), ImageFormat.Jpeg)
            End Using
        Catch ex As Exception
            Console.Error.WriteLine(ex.Message)
            Return 1
        End Try
        Return 0
    End Function

End Module
