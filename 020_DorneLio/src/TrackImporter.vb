Imports System.Threading
Imports garraVan

''' <summary>
''' The constructor packs the file list, subcategory and genre into an ImportArgs and at once starts
''' a background thread on ImportFiles, so the caller returns before any file is processed and the
''' import stops if the application exits. ImportFiles walks the files in order and skips paths
''' already in the library. It reads each remaining file as music and imports it with the given
''' subcategory and genre only when its PlayerID is nonzero.
''' </summary>
Public Class TrackImporter

    Private importThread As Thread

    Public Sub New(ByVal files() As String, ByVal subcatID As Integer, ByVal genreID As Integer)
        Dim nt = New ImportArgs(files, subcatID, genreID)
        Me.importThread = New Thread(AddressOf Me.ImportFiles)
        Me.importThread.IsBackground = True
        Me.importThread.Start(nt)
    End Sub

    Private Sub ImportFiles(ByVal obj As Object)
        Dim text As String = Nothing
        Dim song As SongData
        Dim t = CType(obj, ImportArgs)
        Dim array() As String = t.Files
        Dim num As Integer = 0

        Do While num < array.Length
            text = array(num)
            If Not Tracks.TrackExists(text) Then
                song = Tracks.GetFileInfo(text, Tracks.TrackTypes.Music, True)
                If song.PlayerID <> 0 Then
                    song.IDSubcat = t.SubcatId
                    song.IDGenre = t.GenreId
                    Tracks.ImportTrack(song)
                End If
            End If
            num += 1
        Loop
        importThread.Abort()
    End Sub

    Private Class ImportArgs
        Friend Files As String()
        Friend SubcatId As Integer
        Friend GenreId As Integer

        Public Sub New(ByVal fileList As String(), ByVal subcat As Integer, ByVal genre As Integer)
            Files = fileList
            SubcatId = subcat
            GenreId = genre
        End Sub
    End Class

End Class
