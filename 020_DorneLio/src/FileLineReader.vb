Imports System.IO

Friend Class FileLineReader

    Friend Function ReadFileLines(ByVal FormFileName As String) As String()

        Dim result() As String, separators() As String
        Dim fileRequest As String = Nothing, arrayFileRequest() As String = Nothing

        Try

            Using strReader As StreamReader = New StreamReader("settings_artists.txt")

                fileRequest = strReader.ReadToEnd().TrimEnd(ControlChars.Cr, ControlChars.Lf)

            End Using

        Catch ex As Exception
        End Try

        If fileRequest Is Nothing Then fileRequest = ""

        ' Each '|'-separated piece of the file becomes a delimiter. File "a|b" splits "xaybz" into
        ' x, y, z. With no pieces, the name is returned whole.
        separators = fileRequest.Split(New Char() {"|"c}, StringSplitOptions.RemoveEmptyEntries)
        If separators.Length = 0 Then Return {FormFileName}

        arrayFileRequest = FormFileName.Split(separators, StringSplitOptions.RemoveEmptyEntries)

        If arrayFileRequest Is Nothing Then

            result = {FormFileName}

        Else

            result = arrayFileRequest

        End If

        Return result

    End Function

End Class
