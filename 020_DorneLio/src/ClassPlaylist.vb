Imports garraVan
Public Class ClassPlaylist
    ''' <summary>
    ''' Returns False only for an unknown or disabled song. A song whose file is missing still
    ''' returns True without being queued. sweeperID -1 skips sweepers.
    ''' </summary>
    Public Shared Function AddToPlaylist(ByVal SongID As Integer, ByVal sweeperID As Integer, ByVal Position As Integer, ByVal trackRefresh As Boolean, Optional ByVal sweeperPlay As Long = -100, Optional ByVal isRequest As Boolean = False) As Boolean
        If Position < 0 Then Position = 0
        Dim mPlayer As New TrackPlayer()
        Dim myDB As New MysqlClass()
        Dim myDs As New DataSet()
        Dim strSQL As String = "SELECT `path`, `song_type` FROM `songs` WHERE `ID` = " & SongID & " AND `enabled`='1' LIMIT 1;"
        Dim qExec As Integer = myDB.MysqlQuery(strSQL, myDs)
        If qExec <= 0 Then
            Utils.LogMe("#PLAYLIST002 Invalid Song ID or disabled song added to playlist! Song ID: " & SongID & Environment.NewLine & "If the song is loaded from a playlist, make sure that all containing songs exists in database.", True)
            Return False
        End If
        mPlayer.LoadInfo(SongID, False, True)
        Dim trackAvailable As Boolean = True
        Select Case mPlayer.TrackData.TrackType
            ' Streams and podcasts skip the file check, since their path is not a local file.
            Case Tracks.TrackTypes.InternetStream, Tracks.TrackTypes.Podcast
            Case Else
                trackAvailable = IO.File.Exists(mPlayer.TrackData.Path)
        End Select
        If isRequest = True Then mPlayer.TrackData.TrackType = Tracks.TrackTypes.Request
        If trackAvailable = True Then
            'If-Then 1: check if song will replace an existing one in the playlist
            If trackRefresh Then
                'change current track with the same track, so it can reload playout automation for the new track
                Dim i As Integer = 0
                For i = 0 To (MainForm.Playlist.Count - 1)
                    If MainForm.Playlist(i).TrackData.ID = SongID Then
                        ' Inserting first and then removing the old entry at i + 1 swaps the track
                        ' in place. Only the first match is replaced.
                        MainForm.Playlist.Insert(i, mPlayer)
                        MainForm.Playlist.RemoveAt(i + 1)
                        Exit For
                    End If
                Next
            Else
                'If-Then 2: check if track type have sweeper selected and not add sweeper for jingles
                If CInt(myDs.Tables(0).Rows(0).Item("song_type").ToString) <> Tracks.TrackTypes.InternetStream And sweeperID <> -1 Then
                    Tracks.GetSweeper(mPlayer.TrackData, sweeperID, sweeperPlay)
                End If
                ' Example: with 10 queued tracks, Position 3 inserts at index 3, while 10 or 9999
                ' append. Negative positions were clamped to 0 above.
                If Position < MainForm.Playlist.Count Then
                    'Insert track below current playing index
                    MainForm.Playlist.Insert(Position, mPlayer)
                Else
                    'Add track to end of queue
                    MainForm.Playlist.Add(mPlayer)
                End If
            End If
        End If
        'release database connections
        myDB = Nothing
        strSQL = Nothing
        myDs.Dispose()
        qExec = Nothing
        'set playlist history in database
        MainForm.PlaylistChanged = True
        Return True
    End Function
End Class
