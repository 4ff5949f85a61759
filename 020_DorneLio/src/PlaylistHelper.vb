''' <summary>
''' Adds a track, chosen by its numeric id, to the shared playlist in garraVan.Vars.Playlist, or
''' swaps it in for an entry that already has the same id. AddTrackToPlaylist first checks the id
''' with a database query. It then loads the track into a new TrackPlayer and checks its file on
''' disk. It may also attach a sweeper before inserting or appending the player. The other Friend
''' Shared functions are one-line wrappers over the database, file system, DataSet and logging calls
''' used on that path.
''' </summary>
Public Class PlaylistHelper
    ''' <summary>
    ''' Returns True whenever the query finds the track, even if its file is missing and nothing is
    ''' added. Returns False only when the query reports no rows, after logging an error. A
    ''' sweeperTime of -100 or less, which is the default, means no sweeper.
    ''' </summary>
    Public Shared Function AddTrackToPlaylist(trackId As Integer, sweeperCategory As Integer, position As Integer, replaceExisting As Boolean, Optional sweeperTime As Long = (-100), Optional overrideType As Boolean = False) As Boolean
        Dim result As Boolean
        Dim player As garraVan.TrackPlayer
        Dim ds As DataSet
        Dim fileFound As Boolean
        Dim trackType As garraVan.Tracks.TrackTypes
        Dim i As Integer
        ' Negative positions are moved to the head. Positions past the end are handled further
        ' down by appending.
        If position < 0 Then
            position = 0
        End If
        player = CreateTrackPlayer()
        Dim db As garraVan.MysqlClass = CreateMysqlClient()
        ds = CreateDataSet()
        ' The id sits between two fixed query fragments, and the count returned by RunQuery
        ' decides whether the track is known.
        Dim query As String = ConcatStrings([Module].dp(Of String)(2718901540UI), IntToText(trackId), [Module].dq(Of String)(3747779363UI))
        If RunQuery(db, query, ds) > 0 Then
            LoadTrackInfo(player, trackId, False, True)
            ' The type is forced before it is read below. LiveShow is neither stream nor podcast,
            ' so an overridden track still needs its file on disk.
            If overrideType Then
                SetTrackType(player.TrackData, garraVan.Tracks.TrackTypes.LiveShow)
            End If
            ' Streams and podcasts have no local file, so they pass without a disk check. Every
            ' other type must exist at its Path.
            fileFound = True
            trackType = GetTrackType(player.TrackData)
            If trackType <> garraVan.Tracks.TrackTypes.InternetStream AndAlso trackType <> garraVan.Tracks.TrackTypes.Podcast Then
                fileFound = FileExists(GetTrackPath(player.TrackData))
            End If
            If fileFound Then
                If replaceExisting Then
                    ' Only the first entry with a matching id is replaced. Inserting at i and then
                    ' removing i+1 puts the new player into that exact slot, so ids [4,9,2] with 9
                    ' replaced become [4,new,2]. With no match nothing is added, and position is
                    ' ignored in this mode.
                    For i = 0 To garraVan.Vars.Playlist.Count - 1
                        If GetTrackId(garraVan.Vars.Playlist(i).TrackData) = trackId Then
                            garraVan.Vars.Playlist.Insert(i, player)
                            garraVan.Vars.Playlist.RemoveAt(i + 1)
                            Exit For
                        End If
                    Next
                Else
                    If sweeperTime > -100 Then
                        ' The sweeper needs three things: a time was given, a column of the first
                        ' result row is not 5, and the category is not -1. CInt throws on empty or
                        ' non-numeric text, so a DBNull value in that column raises an exception
                        ' here.
                        If ParseInteger(ObjectToString(GetRowValue(GetRow(GetRows(GetTable(GetTables(ds), 0)), 0), [Module].dq(Of String)(689761883UI)))) <> 5 Then
                            If sweeperCategory <> -1 Then
                                SweepTrackData(player.TrackData, sweeperCategory, sweeperTime)
                            End If
                        End If
                    End If
                    ' Example: with 3 entries, position 7 appends at index 3, while position 1
                    ' inserts before the current second entry.
                    If position > garraVan.Vars.Playlist.Count - 1 Then
                        garraVan.Vars.Playlist.Add(player)
                    Else
                        garraVan.Vars.Playlist.Insert(position, player)
                    End If
                End If
                ' Set as soon as the file check passes, including replace mode when no entry
                ' matched.
                App.Core.AppSession.ixx = True
            End If
            query = Nothing
            DisposeComponent(ds)
            result = True
        Else
            ' The logged message joins a fixed prefix, the id, a line break and a fixed suffix,
            ' and it is logged with the error flag set.
            LogMessage(JoinStrings([Module].dn(Of String)(180449693UI), IntToText(trackId), GetNewLine(), [Module].dr(Of String)(1584746027UI)), True)
            result = False
        End If
        Return result
    End Function

    Friend Shared Function CreateTrackPlayer() As garraVan.TrackPlayer
        Return New garraVan.TrackPlayer()
    End Function

    Friend Shared Function CreateMysqlClient() As garraVan.MysqlClass
        Return New garraVan.MysqlClass()
    End Function

    Friend Shared Function CreateDataSet() As DataSet
        Return New DataSet()
    End Function

    Friend Shared Function IntToText(value As Integer) As String
        Return CStr(value)
    End Function

    Friend Shared Function ConcatStrings(first As String, second As String, third As String) As String
        Return (first + second + third)
    End Function

    Friend Shared Function RunQuery(db As garraVan.MysqlClass, query As String, ByRef results As DataSet) As Integer
        Return db.MysqlQuery(query, results)
    End Function

    Friend Shared Function LoadTrackInfo(player As garraVan.TrackPlayer, trackId As Integer, firstFlag As Boolean, secondFlag As Boolean) As Boolean
        Return player.LoadInfo(trackId, firstFlag, secondFlag)
    End Function

    Friend Shared Sub SetTrackType(track As garraVan.SongData, trackType As garraVan.Tracks.TrackTypes)
        track.TrackType = trackType
    End Sub

    Friend Shared Function GetTrackType(track As garraVan.SongData) As garraVan.Tracks.TrackTypes
        Return track.TrackType
    End Function

    Friend Shared Function GetTrackPath(track As garraVan.SongData) As String
        Return track.Path
    End Function

    Friend Shared Function FileExists(path As String) As Boolean
        Return IO.File.Exists(path)
    End Function

    Friend Shared Function GetTrackId(track As garraVan.SongData) As Integer
        Return track.ID
    End Function

    Friend Shared Function GetTables(data As DataSet) As DataTableCollection
        Return data.Tables
    End Function

    Friend Shared Function GetTable(tables As DataTableCollection, index As Integer) As DataTable
        Return tables(index)
    End Function

    Friend Shared Function GetRows(table As DataTable) As DataRowCollection
        Return table.Rows
    End Function

    Friend Shared Function GetRow(rows As DataRowCollection, index As Integer) As DataRow
        Return rows(index)
    End Function

    Friend Shared Function GetRowValue(row As DataRow, column As String) As Object
        Return row(column)
    End Function

    Friend Shared Function ObjectToString(value As Object) As String
        Return value.ToString()
    End Function

    ''' <summary>
    ''' CInt rounds numeric text and throws InvalidCastException for text that is not a number.
    ''' </summary>
    Friend Shared Function ParseInteger(text As String) As Integer
        Return CInt(text)
    End Function

    ''' <summary>
    ''' The track is passed ByRef so the sweeper lookup can change it. The caller ignores the
    ''' Boolean result.
    ''' </summary>
    Friend Shared Function SweepTrackData(ByRef track As garraVan.SongData, sweeperCategory As Integer, sweeperTime As Long) As Boolean
        Return garraVan.Tracks.GetSweeper(track, sweeperCategory, sweeperTime)
    End Function

    Friend Shared Function GetNewLine() As String
        Return Environment.NewLine
    End Function

    Friend Shared Function JoinStrings(first As String, second As String, third As String, fourth As String) As String
        Return (first + second + third + fourth)
    End Function

    Friend Shared Function LogMessage(message As String, isError As Boolean) As Boolean
        Return garraVan.Utils.LogMe(message, isError)
    End Function

    Friend Shared Sub DisposeComponent(component As ComponentModel.MarshalByValueComponent)
        component.Dispose()
    End Sub
End Class
