' Fills the playlist from the rotation. Each rotation item yields one MySQL query that picks a
' single enabled, in-date, unqueued song, ordered by that item's selection type, and the song ID
' goes to MainForm.AddToPlaylist at position 9999, with or without a sweeper. The code reads the
' shared RotationItems, ROTpath, TrackRepeat and ArtistRepeat values.
Imports DorneLio.Classes
Imports grpfrm
Imports System.IO

Public Class ClassAutodj

    ''' <summary>
    ''' Returns False when the ROTpath file is missing or RotationItems is empty. Otherwise each
    ''' pass overwrites ChooseTrack, so the result reflects only the last rotation item.
    ''' </summary>
    Friend Function ChooseTrack() As Boolean
        Dim cls As Classes = New Classes()
        If Not File.Exists(ROTpath) Then Exit Function

        Dim mRow As MysqlClass
        Dim rotQuery As String = Nothing

        Dim rotCount As Integer = 0
        If RotationItems.Count > 0 Then
            For rotCount = 0 To RotationItems.Count - 1
                mRow = New MysqlClass
                rotQuery = Nothing
                ' A zero ID means no filter. With SubcategoryID 3 and GenreID 0 the clause is "AND
                ' songs.id_subcat = 3 " plus the date window; a Nothing rotQuery concatenates as
                ' empty.
                If RotationItems(rotCount).SubcategoryID <> 0 Then rotQuery = "AND songs.id_subcat = " & RotationItems(rotCount).SubcategoryID & " "
                If RotationItems(rotCount).GenreID <> 0 Then rotQuery += "AND songs.id_genre = " & RotationItems(rotCount).GenreID & " "
                ' A song qualifies after its start_date and until its end_date, or always when
                ' end_date holds the fixed sentinel timestamp used for open-ended songs.
                rotQuery += "AND ((`start_date` <= Now()) AND (`end_date` >= NOW() OR `end_date` = '2002-01-01 00:00:01'))"

                ' Types 0 to 4 favour the oldest play, newest play, fewest plays, most plays or
                ' highest weight, with RAND() breaking ties; 5 and any other value are purely
                ' random.
                Dim querySel As Integer = RotationItems(rotCount).SelectionType
                Select Case querySel
                    Case 0
                        rotQuery += " ORDER BY `date_played` ASC, RAND()"
                    Case 1
                        rotQuery += " ORDER BY `date_played` DESC, RAND()"
                    Case 2
                        rotQuery += " ORDER BY `count_played` ASC, RAND()"
                    Case 3
                        rotQuery += " ORDER BY `count_played` DESC, RAND()"
                    Case 4
                        rotQuery += " ORDER BY `weight` DESC, RAND()"
                    Case 5
                        rotQuery += " ORDER BY RAND()"
                    Case Else
                        rotQuery += " ORDER BY RAND()"
                End Select

                Dim sqlQ As String
                ' Repeat rules also reject songs played within TrackRepeat minutes or whose artist
                ' played within ArtistRepeat minutes.
                If RotationItems(rotCount).RepeatRules = True Then
                    sqlQ = "SELECT songs.ID, songs.artist FROM `songs` LEFT JOIN `queuelist` ON (songs.ID = queuelist.songID OR songs.artist = queuelist.artist) " & _
                            "WHERE (queuelist.songID IS NULL OR queuelist.artist IS NULL) AND songs.enabled = 'True' AND (TIMESTAMPDIFF(MINUTE, songs.date_played, NOW()) > " & TrackRepeat & ") AND (TIMESTAMPDIFF(MINUTE, songs.artist_played, NOW()) > " & ArtistRepeat & ") " & rotQuery & " LIMIT 0,1"
                Else
                    sqlQ = "SELECT songs.ID FROM `songs` LEFT JOIN `queuelist` ON (songs.ID = queuelist.songID) WHERE (queuelist.songID IS NULL) AND songs.enabled = 'True' " & rotQuery & " LIMIT 0,1"
                End If

                mRow.MysqlQuery(sqlQ)

                If mRow.MaxRows > 0 Then
                    If RotationItems(rotCount).WithSweeper = True Then
                        If Not MainForm.AddToPlaylist(mRow.ds.Tables("myquery").Rows(0).Item("ID"), True, 9999) Then
                            cls.LogMe("No tracks added to playlist!", True)
                        End If
                    Else
                        If Not MainForm.AddToPlaylist(mRow.ds.Tables("myquery").Rows(0).Item("ID"), False, 9999) Then
                            cls.LogMe("No tracks added to playlist!", True)
                        End If
                    End If
                    ChooseTrack = True
                    querySel = Nothing
                Else
                    ChooseTrack = False
                End If

                mRow.ds.Dispose()
                mRow = Nothing
                sqlQ = Nothing
            Next
        End If
        rotCount = Nothing
        rotQuery = Nothing
        cls = Nothing
    End Function
End Class
