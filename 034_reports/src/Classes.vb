' Holds helpers for a reports app: escaping text for SQL strings, filtering key codes, tidying
' titles, splitting file paths, filling in wildcard time parts, collecting files from a directory
' tree and emptying the songs table. The methods do not call each other or share state. Most are
' instance members, so callers create a Classes object first. TrapKey and GetFilesRecursive are
' Shared.
Imports System.IO

Public Class Classes

    Public Sub New()
    End Sub

#Region "Functions Security"
    ''' <summary>
    ''' Doubles each single quote and then each backslash, so "it's" becomes "it''s". If the
    ''' replacement throws, as it does for Nothing, the exception is swallowed and the input is
    ''' returned unchanged.
    ''' </summary>
    Public Function QueryPrevent(ByVal txtInput As String) As String
        Try
            txtInput = txtInput.Replace("'", "''")
            txtInput = txtInput.Replace("\", "\\")
        Catch ex As Exception
        End Try

        Return txtInput
    End Function

    ''' <summary>
    ''' Returns False only for the key codes of the digits 0 to 9 (48 to 57) and for 8 (Backspace).
    ''' Every other code returns True.
    ''' </summary>
    Public Shared Function TrapKey(ByVal KCode As String) As Boolean
        If (KCode >= Asc("0") And KCode <= Asc("9")) = True Or KCode = 8 Then
            Return False
        Else
            Return True
        End If
    End Function
#End Region

#Region "Functions General"
    ''' <summary>
    ''' Turns "my_song [live]" into "My Song (Live)". One pass over double spaces turns three spaces
    ''' into two, not one.
    ''' </summary>
    Friend Function FormatTitle(ByVal txtInput As String) As String
        Try
            txtInput = txtInput.Replace("_", " ")
            txtInput = txtInput.Replace("  ", " ")
            txtInput = txtInput.Replace("[", "(")
            txtInput = txtInput.Replace("]", ")")
            txtInput = StrConv(txtInput, VbStrConv.ProperCase)
        Catch ex As Exception
        End Try

        Return txtInput
    End Function

    Friend Function FileNameWithoutExtension(ByVal FullPath As String) As String
        Return Path.GetFileNameWithoutExtension(FullPath)
    End Function

    Friend Function FileNameExtension(ByVal FullPath As String) As String
        Return LCase(Path.GetExtension(FullPath))
    End Function

    Friend Function GetFileName(ByVal FullPath As String) As String
        Return LCase(Path.GetFileName(FullPath))
    End Function

    ''' <summary>
    ''' Expects at least three colon-separated parts, or indexing throws. A part containing "**"
    ''' takes the current clock value without padding, so "**:30:**" at 14:05:09 gives "14:30:9".
    ''' </summary>
    Friend Function SplitEventTime(ByVal EventTime As String) As String
        Dim timeSplit() As String = Nothing
        Dim returnValue As String
        timeSplit = EventTime.Split(New [Char]() {":"c})

        If timeSplit(0).Contains("**") = True Then
            returnValue = DateTime.Now.Hour & ":"
        Else
            returnValue = timeSplit(0).ToString & ":"
        End If
        If timeSplit(1).Contains("**") = True Then
            returnValue = returnValue & DateTime.Now.Minute & ":"
        Else
            returnValue = returnValue & timeSplit(1).ToString & ":"
        End If
        If timeSplit(2).Contains("**") = True Then
            returnValue = returnValue & DateTime.Now.Second
        Else
            returnValue = returnValue & timeSplit(2).ToString
        End If

        Erase timeSplit

        Return returnValue
    End Function

    ''' <summary>
    ''' Walks the tree depth-first with an explicit stack instead of recursion. A directory whose
    ''' listing throws, for example on access denied, is skipped without a message. targetFile is
    ''' passed to Directory.GetFiles as the search pattern.
    ''' </summary>
    Public Shared Function GetFilesRecursive(ByVal targetPath As String, ByVal targetFile As String, ByVal recurseDir As Boolean) As List(Of String)
        Dim result As New List(Of String)()
        Dim stack As New Stack(Of String)()
        stack.Push(targetPath)
        While stack.Count > 0
            Dim dir As String = stack.Pop()
            Try
                result.AddRange(Directory.GetFiles(dir, targetFile))
                If recurseDir Then
                    For Each dn As String In Directory.GetDirectories(dir)
                        stack.Push(dn)
                    Next
                End If
            Catch ex As Exception
            End Try
        End While
        stack = Nothing
        Return result
    End Function

    Friend Function ClearDatabase() As Boolean
        Dim MySQLData As MysqlClass = New MysqlClass
        Dim MysqlWork As String

        MysqlWork = "TRUNCATE songs"
        ' The message appears before the TRUNCATE statement is sent. The function returns True
        ' whatever SQLInsert does.
        MsgBox("The database is empty!", MsgBoxStyle.Information, "Deleted all tracks")

        MySQLData.SQLInsert(MysqlWork)

        MySQLData = Nothing
        MysqlWork = Nothing

        Return True
    End Function
#End Region

    ''' <summary>
    ''' ToString returns TableName, so controls that display items through ToString show the name
    ''' rather than the type.
    ''' </summary>
    Public Class TableData
        Public TableId As Integer
        Public TableName As String

        Public Sub New(ByVal newId As Integer, ByVal newTableName As String)
            TableId = newId
            TableName = newTableName
        End Sub

        Public Overrides Function ToString() As String
            Return TableName
        End Function
    End Class
End Class
