' Stand-in for Devart.Data.MySql (dotConnect for MySQL), which no registry serves.
' Only the members that garraVan.MysqlClass calls; each hands on to MySql.Data.
Imports Client = MySql.Data.MySqlClient

Namespace Devart.Data.MySql

    Public Class MySqlException
        Inherits Exception
        Public Sub New(inner As Client.MySqlException)
            MyBase.New(inner.Message, inner)
        End Sub
    End Class

    Public Class MySqlConnectionStringBuilder
        Public Property Host As String
        Public Property Port As Integer = 3306
        Public Property UserId As String
        Public Property Password As String
        Public Property Database As String
        Public Property Direct As Boolean
        Public Property MaxPoolSize As Integer = 100
        Public Property ConnectionTimeout As Integer = 15
        Public Property Charset As String

        Public ReadOnly Property ConnectionString As String
            Get
                Dim b As New Client.MySqlConnectionStringBuilder With {
                    .Server = Host, .Port = CUInt(Port), .UserID = UserId, .Password = Password, .Database = Database,
                    .MaximumPoolSize = CUInt(MaxPoolSize), .ConnectionTimeout = CUInt(ConnectionTimeout), .SslMode = Client.MySqlSslMode.None}
                If Not String.IsNullOrEmpty(Charset) Then b.CharacterSet = Charset
                Return b.ConnectionString
            End Get
        End Property
    End Class

    Public Class MySqlConnection
        Implements IDisposable
        Friend ReadOnly Inner As Client.MySqlConnection

        Public Sub New(connectionString As String)
            Inner = New Client.MySqlConnection(connectionString)
        End Sub

        Public ReadOnly Property State As ConnectionState
            Get
                Return Inner.State
            End Get
        End Property

        Public Sub Open()
            Try
                Inner.Open()
            Catch ex As Client.MySqlException
                Throw New MySqlException(ex)
            End Try
        End Sub

        Public Function Ping() As Boolean
            Return Inner.Ping()
        End Function

        Public Sub Close()
            Inner.Close()
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            Inner.Dispose()
        End Sub
    End Class

    Public Class MySqlCommand
        Implements IDisposable
        Friend ReadOnly Inner As Client.MySqlCommand

        Public Sub New(sql As String, connection As MySqlConnection)
            Inner = New Client.MySqlCommand(sql, connection.Inner)
        End Sub

        Public ReadOnly Property Parameters As Client.MySqlParameterCollection
            Get
                Return Inner.Parameters
            End Get
        End Property

        Public Function ExecuteNonQuery() As Integer
            Try
                Return Inner.ExecuteNonQuery()
            Catch ex As Client.MySqlException
                Throw New MySqlException(ex)
            End Try
        End Function

        Public Sub Dispose() Implements IDisposable.Dispose
            Inner.Dispose()
        End Sub
    End Class

    Public Class MySqlDataAdapter
        Implements IDisposable
        Private ReadOnly Inner As Client.MySqlDataAdapter
        Public ReadOnly Property SelectCommand As MySqlCommand

        Public Sub New(sql As String, connection As MySqlConnection)
            SelectCommand = New MySqlCommand(sql, connection)
            Inner = New Client.MySqlDataAdapter(SelectCommand.Inner)
        End Sub

        Public Function Fill(ds As DataSet) As Integer
            Try
                Return Inner.Fill(ds)
            Catch ex As Client.MySqlException
                Throw New MySqlException(ex)
            End Try
        End Function

        Public Sub Dispose() Implements IDisposable.Dispose
            Inner.Dispose()
        End Sub
    End Class

End Namespace
