Imports System.Threading
Imports garraVan
''' <summary>
''' Imports files on a background thread so the caller isn't blocked. As a background thread it
''' won't keep the process alive on exit.
''' </summary>
Public Class ClassImport
    Dim xThread As Thread
    Public Sub New(ByVal Paths As String(), ByVal Subcat As Integer, ByVal Genre As Integer)
        Dim xTrack As New nTrack(Paths, Subcat, Genre)
        xThread = New Thread(AddressOf FileImport)
        xThread.IsBackground = True
        xThread.Start(xTrack)
    End Sub
    'If the file already exists in database, it will be skipped
    Private Sub FileImport(ByVal fPaths As Object)
        Dim xTrack As nTrack = DirectCast(fPaths, nTrack)
        Dim xFile As String
        For Each xFile In xTrack.xFiles
            If Not Tracks.TrackExists(xFile) Then
                Dim dr As SongData = Tracks.GetFileInfo(xFile, Tracks.TrackTypes.Music, True)
                ' Records with PlayerID 0 are not imported. The caller's subcategory and genre
                ' replace whatever GetFileInfo set.
                If dr.PlayerID <> 0 Then
                    dr.IDSubcat = xTrack.sCat
                    dr.IDGenre = xTrack.tGen
                    Tracks.ImportTrack(dr)
                End If
            End If
        Next
        xThread.Abort()
    End Sub

    ''' <summary>
    ''' Bundles the arguments into one object, since Thread.Start passes a single parameter.
    ''' </summary>
    Private Class nTrack
        Friend xFiles() As String
        Friend sCat As Integer
        Friend tGen As Integer
        Public Sub New(ByVal tFiles As String(), ByVal sCategory As Integer, ByVal tGenre As Integer)
            xFiles = tFiles
            sCat = sCategory
            tGen = tGenre
        End Sub
    End Class
End Class
