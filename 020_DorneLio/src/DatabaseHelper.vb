Imports garraVan

Public Class DatabaseHelper

    ''' <summary>
    ''' Always returns False. A null or empty path skips the database call and the change mark. With
    ''' withFormattedPath at 0 it sends a SELECT of coverart for the track with this path. Any other
    ''' value writes sPath into path_formatted of the music_directory row with that id. Both
    ''' statements go through SQLInsert, so no rows are read back here.
    ''' </summary>
    Friend Shared Function InsertRecord(sPath As String, Optional withFormattedPath As Integer = 0) As Boolean
        If String.IsNullOrEmpty(sPath) = False Then
            Dim mySQL As MysqlClass = New MysqlClass()
            Dim sSQL As String = Nothing

            If withFormattedPath = 0 Then
                ' The path passes through Utils.QueryFix before it is placed inside the quoted SQL
                ' literal.
                sSQL = "SELECT coverart FROM tracks WHERE path = '" & Utils.QueryFix(sPath) & "'"
            Else
                sSQL = "UPDATE music_directory SET path_formatted = '" & Utils.QueryFix(sPath) & "' WHERE id = " & CStr(withFormattedPath) & ""
            End If

            mySQL.SQLInsert(sSQL)

            mySQL = Nothing
            ' The PlaybackEngine form is told that cover art data changed. Every method here does
            ' this only after its input guard passes.
            My.Forms.PlaybackEngine.MarkFeatureChanged(Features.CoverArt, True)
        End If

        Return False
    End Function

    ''' <summary>
    ''' Returns True only when the grouped query reports zero or fewer rows, after a second
    ''' statement built from the id is sent. A directoryID of zero or less returns False with no
    ''' database call and no change mark.
    ''' </summary>
    Friend Shared Function EnsureRecordExists(directoryID As Integer) As Boolean
        Dim bReturn As Boolean = False

        If directoryID > 0 Then
            Dim mySQL As MysqlClass = New MysqlClass()
            Dim DS As DataSet = New DataSet()
            Dim sSQL As String = "SELECT path FROM tracks WHERE directoryid = " & CStr(directoryID) & " GROUP BY artist, album"

            ' The result is taken as a row count. For example, three artist/album groups give 3,
            ' so the method returns False and sends nothing more.
            If mySQL.MysqlQuery(sSQL, DS) <= 0 Then
                sSQL = "" & CStr(directoryID) & ""
                mySQL.SQLInsert(sSQL)
                bReturn = True
            Else
                bReturn = False
            End If

            sSQL = Nothing
            mySQL = Nothing
            DS.Dispose()
            My.Forms.PlaybackEngine.MarkFeatureChanged(Features.CoverArt, True)
        End If

        Return bReturn
    End Function

    ''' <summary>
    ''' Always returns False. With directoryID at 0 the statement combines recordID and the path;
    ''' otherwise it combines the path and directoryID.
    ''' </summary>
    Friend Shared Function UpdateRecord(sPath As String, recordID As Integer, Optional directoryID As Integer = 0) As Boolean
        If String.IsNullOrEmpty(sPath) = False Then
            Dim mySQL As MysqlClass = New MysqlClass()
            Dim sSQL As String = Nothing

            If directoryID = 0 Then
                sSQL = "" & CStr(recordID) & "" & Utils.QueryFix(sPath) & ""
            Else
                sSQL = "" & Utils.QueryFix(sPath) & "" & CStr(directoryID) & ""
            End If

            mySQL.SQLInsert(sSQL)

            mySQL = Nothing
            My.Forms.PlaybackEngine.MarkFeatureChanged(Features.CoverArt, True)
        End If

        Return False
    End Function

    ''' <summary>
    ''' Follows the same query-then-send pattern as EnsureRecordExists. bReturn starts False, so a
    ''' directoryID of zero or less returns False untouched.
    ''' </summary>
    Friend Shared Function SyncRecords(directoryID As Integer) As Boolean
        Dim bReturn As Boolean

        If directoryID > 0 Then
            Dim mySQL As MysqlClass = New MysqlClass()
            Dim DS As DataSet = New DataSet()
            Dim sSQL As String = "" & CStr(directoryID) & ""

            If mySQL.MysqlQuery(sSQL, DS) <= 0 Then
                sSQL = "" & CStr(directoryID) & ""
                mySQL.SQLInsert(sSQL)
                bReturn = True
            Else
                bReturn = False
            End If

            sSQL = Nothing
            mySQL = Nothing
            DS.Dispose()
            My.Forms.PlaybackEngine.MarkFeatureChanged(Features.CoverArt, True)
        End If

        Return bReturn
    End Function

    ''' <summary>
    ''' Always returns False. The record id joins the statement only when it is nonzero.
    ''' </summary>
    Friend Shared Function DeleteRecord(sPath As String, Optional recordID As Integer = 0) As Boolean
        If String.IsNullOrEmpty(sPath) = False Then
            Dim mySQL As MysqlClass = New MysqlClass()
            Dim sSQL As String = Nothing

            If recordID <> 0 Then
                sSQL = "" & Utils.QueryFix(sPath) & "" & CStr(recordID) & ""
            Else
                sSQL = "" & Utils.QueryFix(sPath) & ""
            End If

            mySQL.SQLInsert(sSQL)

            mySQL = Nothing
            My.Forms.PlaybackEngine.MarkFeatureChanged(Features.CoverArt, True)
        End If

        Return False
    End Function

    Friend Shared Function WriteLogEntry(directoryID As Integer) As Boolean
        If directoryID > 0 Then
            Dim mySQL As MysqlClass = New MysqlClass()
            ' SUBSTRING_INDEX with -1 yields the text after the last slash, and LEFT keeps what precedes it.
            ' For example, 'a/b/c.jpg' becomes 'a/b/', while coverart is emptied. Only the trailing
            ' segment is cut, so 'x/x' becomes 'x/'.
            Dim sSQL As String = "UPDATE music_directory SET path_formatted = LEFT(path_formatted, CHAR_LENGTH(path_formatted) - CHAR_LENGTH(SUBSTRING_INDEX(path_formatted, '/', -1))), coverart = '' WHERE id = " & CStr(directoryID) & ""

            mySQL.SQLInsert(sSQL)

            My.Forms.PlaybackEngine.MarkFeatureChanged(Features.CoverArt, True)
        End If

        Return False
    End Function

End Class
