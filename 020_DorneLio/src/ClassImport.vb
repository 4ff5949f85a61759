' Imports a batch of audio files into the track database on a background thread, tagging each with
' the given subcategory and genre. The constructor packs its arguments into an ImportJob and
' starts the worker, which skips paths already in the database and files whose read info has a
' PlayerID of zero.
Imports System.Threading
Imports garraVan
Public Class ClassImport
    Dim xThread As Thread
    Public Sub New(ByVal Paths As String(), ByVal Subcat As Integer, ByVal Genre As Integer)
        Dim job As New ImportJob(Paths, Subcat, Genre)
        xThread = New Thread(AddressOf FileImport)
        ' A background thread does not keep the process alive once the application exits.
        xThread.IsBackground = True
        xThread.Start(job)
    End Sub
    'If the file already exists in database, it will be skipped
    Private Sub FileImport(ByVal fPaths As Object)
        Dim job As ImportJob = DirectCast(fPaths, ImportJob)
        Dim xFile As String
        For Each xFile In job.Files
            If Not Tracks.TrackExists(xFile) Then
                Dim dr As SongData = Tracks.GetFileInfo(xFile, Tracks.TrackTypes.Music, True)
                If dr.PlayerID <> 0 Then
                    dr.IDSubcat = job.Subcategory
                    dr.IDGenre = job.Genre
                    Tracks.ImportTrack(dr)
                End If
            End If
        Next
        xThread.Abort()
    End Sub

    ''' <summary>
    ''' Bundles the arguments because a thread start delegate accepts only one Object parameter.
    ''' </summary>
    Private Class ImportJob
        Friend Files() As String
        Friend Subcategory As Integer
        Friend Genre As Integer
        Public Sub New(ByVal tFiles As String(), ByVal sCategory As Integer, ByVal tGenre As Integer)
            Files = tFiles
            Subcategory = sCategory
            Genre = tGenre
        End Sub
    End Class
End Class
