''' <summary>
''' Splits text on separator strings kept in cache.json, which is read from the current directory.
''' The file's content is cut at each '|' into separators. When the file cannot be read, "cache" and
''' "test" are used instead. The text is then split on any of them, with empty pieces dropped.
''' </summary>
Friend Class FileSplitter

    Friend Function ReadFileFields(sText As String) As String()
        Dim sReturn As String() = Nothing
        Dim sJSON As String = Nothing
        Dim JSON_split As String() = Nothing
        Dim separators As String() = Nothing

        Try
            Using reader As System.IO.StreamReader = New System.IO.StreamReader("cache.json")
                sJSON = reader.ReadToEnd().TrimEnd(ControlChars.Cr, ControlChars.Lf)
            End Using
        Catch ex As Exception
        End Try

        If sJSON Is Nothing Then sJSON = "cache|test"

        separators = sJSON.Split({"|"c}, System.StringSplitOptions.RemoveEmptyEntries)
        If separators.Length = 0 Then Return New String() {sText}
        ' With the default separators, "acachebtestc" gives {"a","b","c"}.
        JSON_split = sText.Split(separators, System.StringSplitOptions.RemoveEmptyEntries)

        If JSON_split Is Nothing Then
            sReturn = New String() {sText}
        Else
            sReturn = JSON_split
        End If

        Return sReturn
    End Function

End Class
