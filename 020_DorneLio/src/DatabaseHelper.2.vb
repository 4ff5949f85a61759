' Writes rows to MySQL through MysqlClass, building each statement by string concatenation with
' Utils.QueryFix applied to any text value. The insert methods skip empty or Nothing text, while
' the check methods skip ids below 1. SyncRecord and CheckAndRecord first query by id and insert
' only when that query reports no rows. Every path that reaches the database ends by calling
' App.Core.AppSession.gjm with the same Features value and True.
Imports garraVan

Public Class DatabaseHelper

    Friend Shared Function InsertEntry(ByVal value As String, Optional ByVal id As Integer = 0) As Boolean

        Dim mysql As MysqlClass
        Dim sqlQuery As String

        If Not String.IsNullOrEmpty(value) Then

            mysql = New MysqlClass()
            sqlQuery = Nothing

            ' Because id defaults to 0, zero means no id was given; any other value, negative
            ' included, selects the form that appends the id after the text.
            If id <> 0 Then
                sqlQuery = "" & Utils.QueryFix(value) & "" & CStr(id) & ""
            Else
                sqlQuery = "" & Utils.QueryFix(value) & ""
            End If

            ' Insert
            mysql.SQLInsert(sqlQuery)
            mysql = Nothing

            App.Core.AppSession.gjm(CType(25, Features), True)

        End If

        ' Returns False on every path, whether or not the insert ran, so callers cannot use the
        ' result to detect success.
        Return False

    End Function

    Friend Shared Function SyncRecord(ByVal id As Integer) As Boolean

        Dim mysql As MysqlClass
        Dim dsResult As DataSet
        Dim sqlQuery As String
        Dim result As Boolean = False

        If id > 0 Then

            mysql = New MysqlClass()
            dsResult = New DataSet()

            sqlQuery = "" & CStr(id) & ""

            ' A positive count from MysqlQuery means a row for this id already exists, so nothing
            ' is written and False is returned; a count of 0 or less leads to the insert and True.
            ' For example, id 7 with a count of 0 inserts and returns True.
            If mysql.MysqlQuery(sqlQuery, dsResult) > 0 Then
                result = False
            Else
                sqlQuery = "" & CStr(id) & ""
                mysql.SQLInsert(sqlQuery)
                result = True
            End If

            dsResult.Dispose()
            App.Core.AppSession.gjm(CType(25, Features), True)

            sqlQuery = Nothing
            mysql = Nothing

        End If

        Return result

    End Function

    Friend Shared Function InsertLogEntry(ByVal value As String, ByVal id As Integer, Optional ByVal refId As Integer = 0) As Boolean

        Dim mysql As MysqlClass
        Dim sqlQuery As String

        If Not String.IsNullOrEmpty(value) Then

            mysql = New MysqlClass()
            sqlQuery = Nothing

            ' The two forms order their pieces differently: with a nonzero refId the text comes
            ' first, and without it the id comes first.
            If refId <> 0 Then
                sqlQuery = "" & Utils.QueryFix(value) & "" & CStr(refId) & ""
            Else
                sqlQuery = "" & CStr(id) & "" & Utils.QueryFix(value) & ""
            End If

            ' Insert
            mysql.SQLInsert(sqlQuery)
            mysql = Nothing

            App.Core.AppSession.gjm(CType(25, Features), True)

        End If

        Return False

    End Function

    Friend Shared Function CheckAndRecord(ByVal id As Integer) As Boolean

        Dim result As Boolean
        Dim mysql As MysqlClass
        Dim dsResult As DataSet
        Dim sqlQuery As String

        ' Ids of 0 or less skip everything, leaving result at its Boolean default of False.
        If id > 0 Then

            mysql = New MysqlClass()
            dsResult = New DataSet()

            sqlQuery = "" & CStr(id) & ""

            If mysql.MysqlQuery(sqlQuery, dsResult) <= 0 Then
                sqlQuery = "" & CStr(id) & ""
                mysql.SQLInsert(sqlQuery)
                result = True
            Else
                result = False
            End If

            sqlQuery = Nothing
            mysql = Nothing
            dsResult.Dispose()

            App.Core.AppSession.gjm(CType(25, Features), True)

        End If

        Return result

    End Function

    Friend Shared Function InsertStatus(ByVal value As String, Optional ByVal id As Integer = 0) As Boolean

        Dim mysql As MysqlClass
        Dim sqlQuery As String

        If Not String.IsNullOrEmpty(value) Then

            mysql = New MysqlClass()
            sqlQuery = Nothing

            If id <> 0 Then
                sqlQuery = "" & Utils.QueryFix(value) & "" & CStr(id) & ""
            Else
                sqlQuery = "" & Utils.QueryFix(value) & ""
            End If

            ' Insert
            mysql.SQLInsert(sqlQuery)
            mysql = Nothing

            App.Core.AppSession.gjm(CType(25, Features), True)

        End If

        Return False

    End Function

    Friend Shared Function InsertCount(ByVal id As Integer) As Boolean

        If id > 0 Then

            Dim mysql As MysqlClass = New MysqlClass()
            Dim sqlQuery As String = "" & CStr(id) & ""

            mysql.SQLInsert(sqlQuery)

            App.Core.AppSession.gjm(CType(25, Features), True)

        End If

        Return False

    End Function

End Class
