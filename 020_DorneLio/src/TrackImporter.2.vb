''' <summary>
''' Imports a batch of audio files into the track library on a background thread, giving every file
''' the same subcategory and genre. The constructor packs its arguments into an ImportJob and starts
''' the worker at once, so creating the object is the entire call. ImportTracks walks the paths in
''' order, skips files already known, and ends by aborting its own thread.
''' </summary>
Public Class TrackImporter
    Private importThread As Threading.Thread

    ''' <summary>
    ''' The thread is a background thread, so it does not keep the process alive, and an import
    ''' still running at exit is cut short.
    ''' </summary>
    Sub New(paths As String(), subcatId As Integer, genreId As Integer)
        Dim job As New ImportJob(paths, subcatId, genreId)
        importThread = CreateThread(AddressOf ImportTracks)
        SetThreadBackground(importThread, True)
        StartThread(importThread, job)
    End Sub

    Private Sub ImportTracks(state As Object)
        Dim ic As ImportJob = state
        Dim pway As Integer = 0
        Dim pPath As String
        Dim rdj As garraVan.SongData
        While pway < ic.Paths.Length
            pPath = ic.Paths(pway)
            ' Paths already in the library are skipped, so running the same list again imports
            ' only the new files.
            If Not IsTrackPresent(pPath) Then
                rdj = GetTrackInfo(pPath, garraVan.Tracks.TrackTypes.Music, True)
                ' A PlayerID of 0 is treated as a failed read, and the file is skipped without any
                ' message.
                If GetPlayerId(rdj) <> 0 Then
                    SetSubcatId(rdj, ic.SubcatId)
                    SetGenreId(rdj, ic.GenreId)
                    ImportTrackData(rdj)
                End If
            End If
            pway += 1
        End While
        ' Runs on the worker itself once every path has been handled.
        AbortThread(importThread)
    End Sub

    Friend Shared Function CreateThread(start As Threading.ParameterizedThreadStart) As Threading.Thread
        Return New Threading.Thread(start)
    End Function

    Friend Shared Sub SetThreadBackground(worker As Threading.Thread, background As Boolean)
        worker.IsBackground = background
    End Sub

    Friend Shared Sub StartThread(worker As Threading.Thread, state As Object)
        worker.Start(state)
    End Sub

    Friend Shared Function IsTrackPresent(path As String) As Boolean
        Return garraVan.Tracks.TrackExists(path)
    End Function

    Friend Shared Function GetTrackInfo(path As String, trackType As garraVan.Tracks.TrackTypes, readTags As Boolean) As garraVan.SongData
        Return garraVan.Tracks.GetFileInfo(path, trackType, readTags)
    End Function

    Friend Shared Function GetPlayerId(track As garraVan.SongData) As Integer
        Return track.PlayerID
    End Function

    Friend Shared Sub SetSubcatId(track As garraVan.SongData, subcatId As Integer)
        track.IDSubcat = subcatId
    End Sub

    Friend Shared Sub SetGenreId(track As garraVan.SongData, genreId As Integer)
        track.IDGenre = genreId
    End Sub

    Friend Shared Function ImportTrackData(track As garraVan.SongData) As Boolean
        Return garraVan.Tracks.ImportTrack(track)
    End Function

    Friend Shared Sub AbortThread(worker As Threading.Thread)
        worker.Abort()
    End Sub

    ''' <summary>
    ''' Carries the constructor's three arguments to the worker as the single state object that
    ''' ParameterizedThreadStart accepts.
    ''' </summary>
    Private Class ImportJob
        Friend Paths As String()
        Friend SubcatId As Integer
        Friend GenreId As Integer

        Sub New(trackPaths As String(), subcat As Integer, genre As Integer)
            Paths = trackPaths
            SubcatId = subcat
            GenreId = genre
        End Sub
    End Class
End Class
