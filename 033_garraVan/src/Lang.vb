' Reads and writes key/value strings in per-language XML files in the Languages folder beside the
' executable, choosing the subfolder from Vars.AppplicationLanguage. GetString falls back to the
' English (United States) folder and then to DefaultResult. SetString writes only to the current
' language folder, and builds a Settings table with key and value columns when the file does not
' exist yet.
Imports System.Globalization
Imports System.IO
Imports System.Windows.Forms

Public Module Lang


    Function GetString(ByVal targetFile As String, ByVal key As String, Optional DefaultResult As String = "") As String

        Dim Result As String = String.Empty
        Dim skipLoad As Boolean = False

        Dim DSData As New DataSet
        DSData.Locale = CultureInfo.CurrentCulture
        Dim mPath As String = Application.StartupPath & "\Languages\"

        ' check extension
        If System.IO.Path.GetExtension(targetFile) <> ".xml" Then targetFile = targetFile & ".xml"
        ' load the data file
        If System.IO.File.Exists(mPath & Vars.AppplicationLanguage & "\" & targetFile) Then
            DSData.ReadXml(mPath & Vars.AppplicationLanguage & "\" & targetFile)
        ElseIf System.IO.File.Exists(mPath & "\English (United States)\" & targetFile) Then
            DSData.ReadXml(mPath & "\English (United States)\" & targetFile)
        Else
            skipLoad = True
        End If

        If skipLoad = False Then
            ' retrieve the value
            Dim foundRows() As DataRow

            ' Single quotes are doubled for the filter expression, so a key such as it's is
            ' searched as 'it''s'.
            foundRows = DSData.Tables("Settings").Select("key = '" & Replace(key, "'", "''") & "'")
            ' A key that matches no row, or more than one row, leaves Result empty, so the default
            ' is returned.
            If foundRows.Length = 1 Then
                Result = foundRows(0)("Value").ToString
            End If
            DSData.Dispose()

        End If

        ' A stored empty value is treated like a missing key and also yields DefaultResult.
        If Result = String.Empty Then
            Result = DefaultResult
        End If
        GetString = Result
    End Function

    ''' <summary>
    ''' Unlike GetString, this method does not add .xml to targetFile, so callers must pass the full
    ''' file name.
    ''' </summary>
    Sub SetString(ByVal targetFile As String, ByVal key As String, ByVal value As String)
        ''Set value for the key.
        Dim DSData As New DataSet
        Dim foundRows() As DataRow
        Dim NewKeyRow As DataRow
        DSData.Locale = CultureInfo.CurrentCulture
        ' load the data file
        If File.Exists(Application.StartupPath & "\Languages\" & Vars.AppplicationLanguage & "\" & targetFile) Then
            DSData.ReadXml(Application.StartupPath & "\Languages\" & Vars.AppplicationLanguage & "\" & targetFile)
        Else ' it must be the first time the file is stored
            DSData.Tables.Add("Settings")
            DSData.Tables(0).Columns.Add("key", GetType(String))
            DSData.Tables(0).Columns.Add("value", GetType(String))
        End If

        ' retrieve the value
        foundRows = DSData.Tables(0).Select("key = '" & Replace(key, "'", "''") & "'")
        If foundRows.Length = 1 Then
            foundRows(0)("value") = value
        Else
            ' create a new DataRow
            NewKeyRow = DSData.Tables("Settings").NewRow
            NewKeyRow("key") = key
            NewKeyRow("value") = value
            DSData.Tables("Settings").Rows.Add(NewKeyRow)
        End If

        ' Every call rewrites the whole file with all of its rows.
        DSData.WriteXml(Application.StartupPath & "\Languages\" & Vars.AppplicationLanguage & "\" & targetFile)
        DSData.Dispose()
    End Sub
End Module
