Imports System.IO
Imports garraVan

''' <summary>
''' UpdatePlaylist clamps a negative position to 0 and proceeds only when MysqlQuery returns a
''' positive count, loading the track into a new TrackPlayer and marking it a request if asked.
''' Streams and podcasts skip the file check; otherwise a missing file leaves the playlist untouched
''' but still returns True. Without replacement, a sweeper is attached only for a duration above the
''' -100 default, a category other than -1 and a first-row value other than 5; then position inserts
''' or appends: with three entries, 2 inserts before the last and 7 appends. Replacement swaps only
''' the first entry with that ID; a failed query is logged and returns False.
''' </summary>
Public Class PlaylistManager

    Public Shared Function UpdatePlaylist(ByVal trackID As Integer, ByVal sweeperCategory As Integer, ByVal position As Integer, ByVal replaceExisting As Boolean, Optional ByVal sweeperDuration As Long = -100, Optional ByVal isRequest As Boolean = False) As Boolean
        If position < 0 Then
            position = 0
        End If

        Dim player As New TrackPlayer
        Dim mysql As New MysqlClass
        Dim trackDataSet As New DataSet
        Dim query As String = "" & CStr(trackID) & ""

        If mysql.MysqlQuery(query, trackDataSet) > 0 Then
            player.LoadInfo(trackID, False, True)

            Dim fileExists As Boolean = True
            Dim currentType As Tracks.TrackTypes = player.TrackData.TrackType
            If currentType <> Tracks.TrackTypes.InternetStream AndAlso currentType <> Tracks.TrackTypes.Podcast Then
                fileExists = File.Exists(player.TrackData.Path)
            End If

            If isRequest Then
                player.TrackData.TrackType = Tracks.TrackTypes.Request
            End If

            If fileExists Then
                If Not replaceExisting Then
                    If sweeperDuration > -100 AndAlso CInt(trackDataSet.Tables(0).Rows(0)("").ToString()) <> 5 AndAlso sweeperCategory <> -1 Then
                        Tracks.GetSweeper(player.TrackData, sweeperCategory, sweeperDuration)
                    End If

                    If position <= Vars.Playlist.Count - 1 Then
                        Vars.Playlist.Insert(position, player)
                    Else
                        Vars.Playlist.Add(player)
                    End If
                Else
                    For i As Integer = 0 To Vars.Playlist.Count - 1
                        If Vars.Playlist(i).TrackData.ID = trackID Then
                            Vars.Playlist.Insert(i, player)
                            Vars.Playlist.RemoveAt(i + 1)
                            Exit For
                        End If
                    Next
                End If

                MyServices.Forms.PlaybackEngine.iwr = True
            End If

            query = Nothing
            trackDataSet.Dispose()
            Return True
        Else
            Utils.LogMe("" & CStr(trackID) & Environment.NewLine & "", True)
            Return False
        End If
    End Function

End Class
