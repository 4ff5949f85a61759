' Wraps MySQL access: MysqlCreate and MysqlInsert run statements and return an affected-row count,
' MysqlQuery fills a DataSet with a SELECT's rows, and CheckMYSQL tests whether the server
' answers. Each method opens a fresh connection built from the DbServer, DbUsername, DbPass and
' DbName values in ModuleSettings and closes it in a Finally block. The DataSet and MaxRows are
' instance state shared between queries, so a returned DataSet is the same object that the next
' MysqlQuery resets, and Dispose releases it.
Imports MySql.Data.MySqlClient
Imports MySql.Data
Imports System.Data
Imports System

Class MysqlClass
    Implements IDisposable
    Friend ds As New DataSet
    Friend MaxRows As Integer
    Dim MyClasses As New Classes
    ''' <summary>
    ''' This string is built once when the instance is constructed, so later changes to the database
    ''' settings reach only new instances; pooling keeps up to 100 connections and reuses them when
    ''' the same string is opened again.
    ''' </summary>
    Dim dbConnection As String = "server=" & DbServer & ";username=" & DbUsername & ";password=" & DbPass & ";database=" & DbName & ";Logging=false;charset=utf8;Connection Lifetime=15;Min Pool Size=0;Max Pool Size=100"

    Sub Dispose() Implements IDisposable.Dispose
        ds.Dispose()
        GC.SuppressFinalize(Me)
    End Sub

    ''' <summary>
    ''' Connects to the server's mysql database rather than DbName and shows errors in a message
    ''' box; on failure the returned count stays 0.
    ''' </summary>
    Friend Function MysqlCreate(ByVal sql As String)
        Dim dbConnection As String = "server=" & DbServer & ";user id=" & DbUsername & ";password=" & DbPass & ";database=mysql"
        Dim objConnection As New MySqlConnection(dbConnection)
        dbConnection = Nothing
        Dim myCommand As New MySqlCommand
        Dim NumberOfAffectedRows As Single
        Try
            With objConnection
                If objConnection.State = ConnectionState.Closed Then objConnection.Open()
                myCommand = New MySqlCommand(sql, objConnection)
                NumberOfAffectedRows = myCommand.ExecuteNonQuery()
            End With
        Catch myerror As MySqlException
            MsgBox(myerror.Message)
        Finally
            objConnection.Close()
            myCommand.Dispose()
            objConnection.Dispose()
        End Try
        Return NumberOfAffectedRows
    End Function

    ''' <summary>
    ''' Uses the pooled instance string; errors are logged with the failing SQL appended, and the
    ''' caller then gets 0 affected rows.
    ''' </summary>
    Friend Function MysqlInsert(ByVal sql As String)
        Dim objConnection As New MySqlConnection(dbConnection)
        Dim myCommand As MySqlCommand = Nothing
        Dim NumberOfAffectedRows As Single
        Try
            With objConnection
                If objConnection.State = ConnectionState.Closed Then objConnection.Open()
                myCommand = New MySqlCommand(sql, objConnection)
                NumberOfAffectedRows = myCommand.ExecuteNonQuery()
            End With
        Catch myerror As MySqlException
            MyClasses.LogMe(myerror.Message & " (" & sql & ")", True)
        Finally
            objConnection.Close()
            objConnection.Dispose()
            If myCommand IsNot Nothing Then myCommand.Dispose()
        End Try
        Return NumberOfAffectedRows
    End Function

    Friend Function MysqlQuery(ByVal sql As String)
        Dim myDataAdapter As MySqlDataAdapter = Nothing
        Dim ObjConn As New MySqlConnection(dbConnection)
        ' ds lives as long as the instance, so it is reset first and each call returns only its
        ' own rows, with MaxRows counting them.
        ds.Reset()
        ds.Locale = System.Globalization.CultureInfo.CurrentCulture
        Try
            If ObjConn.State = ConnectionState.Closed Then
                ObjConn.Open()
            End If
            myDataAdapter = New MySqlDataAdapter(sql, ObjConn)
            myDataAdapter.Fill(ds, "myquery")
            MaxRows = ds.Tables("myquery").Rows.Count
            myDataAdapter.Fill(ds)
        Catch myerror As MySqlException
            MyClasses.LogMe(myerror.Message & " (" & sql & ")", True)
        Finally
            ObjConn.Close()
            ObjConn.Dispose()
            If myDataAdapter IsNot Nothing Then myDataAdapter.Dispose()
        End Try
        Return ds
    End Function

    ''' <summary>
    ''' Returns True only when the connection opens and Ping succeeds; a MySqlException is swallowed
    ''' and, with no Return reached, the function yields the Boolean default False.
    ''' </summary>
    Friend Function CheckMYSQL() As Boolean
        Dim dbConnection As String = "server=" & DbServer & ";user id=" & DbUsername & ";password=" & DbPass & ";database=" & DbName
        Dim objConnection As New MySqlConnection(dbConnection)
        dbConnection = Nothing
        Try
            With objConnection
                If objConnection.State = ConnectionState.Closed Then objConnection.Open()
                If objConnection.Ping = True Then
                    Return True
                Else
                    Return False
                End If
            End With
        Catch myerror As MySqlException
        Finally
            objConnection.Close()
            objConnection.Dispose()
        End Try
    End Function
End Class
