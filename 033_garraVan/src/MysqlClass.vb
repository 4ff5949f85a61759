Imports Devart.Data.MySql
Imports garraVan.Utils

''' <summary>
''' Each public method builds its own connection string from the Vars database settings and opens
''' and closes a new connection per call, so no connection is held between calls.
''' </summary>
Public Class MysqlClass

    Public Sub New()
        ' This class is used Like a "Wrapper" around the MySQL data provider.
        ' I've reduced the options to the bare basics, such as User/Pass DB/Server. 

    End Sub

    ''' <summary>
    ''' Returns the affected row count. On a MySqlException the error and the SQL are logged and 0
    ''' is returned, because strDataReturned is never assigned. Other exception types reach the
    ''' caller after the Finally block runs. Values, if given, are the parameters @p0, @p1... of sql.
    ''' </summary>
    Public Function SQLInsert(ByVal sql As String, ByVal ParamArray values() As Object) As Integer
        '''' This function executes a SQL Non-Query command and returns the affected rows.
        '''' It also supports logging to the event log in any unsuccessful query.
        Dim strDataReturned As Integer
        Dim Mconn As Devart.Data.MySql.MySqlConnection
        Dim MyCmd As MySqlCommand = Nothing
        Dim MysqlConn As New MySqlConnectionStringBuilder

        ' Used with non-standard MySQL ports.
        Dim strServer As String() = Nothing
        ' A "host:port" value such as "dbhost:3307" gives host dbhost and port 3307. If splitting
        ' does not give exactly two parts, the whole value is used as the host with port 3306. A
        ' non-numeric port makes CInt throw here, before the Try, so the caller gets the
        ' exception.
        If Vars.db_Server.Contains(":") Then
            strServer = Vars.db_Server.Split(New Char() {":"c}, StringSplitOptions.RemoveEmptyEntries)
            If UBound(strServer) = 1 Then
                MysqlConn.Host = strServer(0)
                MysqlConn.Port = CInt(strServer(1))
            Else
                MysqlConn.Host = Vars.db_Server
                MysqlConn.Port = 3306
            End If
        Else
            MysqlConn.Host = Vars.db_Server
            MysqlConn.Port = 3306
        End If

        ' Set default parameters
        MysqlConn.UserId = Vars.db_User
        MysqlConn.Password = Vars.db_Pass
        MysqlConn.Database = Vars.db_Name
        MysqlConn.Direct = True
        MysqlConn.MaxPoolSize = 150
        MysqlConn.ConnectionTimeout = 30
        MysqlConn.Charset = "utf8"

        Mconn = New Devart.Data.MySql.MySqlConnection(MysqlConn.ConnectionString)
        MyCmd = Nothing

        Try
            If Mconn.State = ConnectionState.Closed Then Mconn.Open()

            MyCmd = New MySqlCommand(sql, Mconn)
            For i As Integer = 0 To values.Length - 1
                MyCmd.Parameters.AddWithValue("@p" & i, values(i))
            Next
            strDataReturned = MyCmd.ExecuteNonQuery()

        Catch ex As MySqlException
            Utils.LogMe(ex.Message & " (" & sql & ")", True)
        Finally
            ' The connection is closed and disposed whether or not the command ran.
            Mconn.Close()
            Mconn.Dispose()
            If MyCmd IsNot Nothing Then MyCmd.Dispose()
        End Try
        Return strDataReturned
    End Function

    ''' <summary>
    ''' Fills the caller's DataSet and returns the row count of its first table. A MySqlException is
    ''' logged and 0 is returned. Errors from Open happen before the Try and reach the caller.
    ''' Values, if given, are the parameters @p0, @p1... of sql.
    ''' </summary>
    Public Function MysqlQuery(ByVal sql As String, ByRef ds As DataSet, ByVal ParamArray values() As Object) As Integer
        '''' This function is for dornelio only reading records
        '''' It includes a semi-hardened connection string (true,150,30 etc)
        '''' Returns Row Count
        Dim intDataReturned As Integer
        Dim da As MySqlDataAdapter
        Dim MysqlConn As New MySqlConnectionStringBuilder

        ' Used with non-standard MySQL ports.
        Dim strServer As String() = Nothing
        If Vars.db_Server.Contains(":") Then
            strServer = Vars.db_Server.Split(New Char() {":"c}, StringSplitOptions.RemoveEmptyEntries)
            If UBound(strServer) = 1 Then
                MysqlConn.Host = strServer(0)
                MysqlConn.Port = CInt(strServer(1))
            Else
                MysqlConn.Host = Vars.db_Server
                MysqlConn.Port = 3306
            End If
        Else
            MysqlConn.Host = Vars.db_Server
            MysqlConn.Port = 3306
        End If

        ' Set default parameters
        MysqlConn.UserId = Vars.db_User
        MysqlConn.Password = Vars.db_Pass
        MysqlConn.Database = Vars.db_Name
        MysqlConn.Direct = True
        MysqlConn.MaxPoolSize = 150
        MysqlConn.ConnectionTimeout = 30
        MysqlConn.Charset = "utf8"

        Dim mysqlCon As New MySqlConnection(MysqlConn.ConnectionString)
        da = New MySqlDataAdapter(sql, mysqlCon)
        For i As Integer = 0 To values.Length - 1
            da.SelectCommand.Parameters.AddWithValue("@p" & i, values(i))
        Next

        If mysqlCon.State <> ConnectionState.Open Then mysqlCon.Open()
        Try
            da.Fill(ds)
            ' Fill appends to an existing first table, so a reused DataSet reports its total rows,
            ' not only this query's rows.
            intDataReturned = ds.Tables(0).Rows.Count
        Catch ex As MySqlException
            Utils.LogMe(ex.Message & " (" & sql & ")", True)
        Finally
            da.Dispose()
            mysqlCon.Close()
        End Try
        ' To reference a value: dsSQL.Tables(0).Rows(0)("something")
        Return intDataReturned
    End Function

    ''' <summary>
    ''' Returns True only when the connection opens and Ping succeeds. A MySqlException is shown to
    ''' the user in a message box instead of being logged, and the result is False.
    ''' </summary>
    Public Function CheckMYSQL() As Boolean

        Dim Mconn As Devart.Data.MySql.MySqlConnection
        Dim MysqlConn As New MySqlConnectionStringBuilder
        ' Used with non-standard MySQL ports.
        Dim strServer As String() = Nothing
        If Vars.db_Server.Contains(":") Then
            strServer = Vars.db_Server.Split(New Char() {":"c}, StringSplitOptions.RemoveEmptyEntries)
            If UBound(strServer) = 1 Then
                MysqlConn.Host = strServer(0)
                MysqlConn.Port = CInt(strServer(1))
            Else
                MysqlConn.Host = Vars.db_Server
                MysqlConn.Port = 3306
            End If
        Else
            MysqlConn.Host = Vars.db_Server
            MysqlConn.Port = 3306
        End If

        ' Set default parameters
        MysqlConn.UserId = Vars.db_User
        MysqlConn.Password = Vars.db_Pass
        MysqlConn.Database = Vars.db_Name
        MysqlConn.Direct = True
        MysqlConn.MaxPoolSize = 150
        MysqlConn.ConnectionTimeout = 30
        MysqlConn.Charset = "utf8"

        Dim MysqlOK As Boolean = False

        Mconn = New Devart.Data.MySql.MySqlConnection(MysqlConn.ConnectionString)

        Try
            If Mconn.State = ConnectionState.Closed Then Mconn.Open()
            If Mconn.Ping() = True Then MysqlOK = True
        Catch ex As MySqlException
            MsgBox(ex.Message, MsgBoxStyle.OkOnly, "Database Error")
        Finally
            Mconn.Close()
            Mconn.Dispose()
            ' This sets the same value that the Return below gives back.
            CheckMYSQL = MysqlOK
        End Try
        Return MysqlOK
    End Function

End Class
