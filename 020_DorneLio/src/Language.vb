' Reads and writes localized strings stored as key/value rows in a Settings table of XML files
' under Languages\<language>\ beside the executable. GetString looks up a key and falls back to
' the English folder when the requested language file is missing. SetString updates or appends a
' row and rewrites the file. Each call loads and disposes its own DataSet, so nothing is cached
' between calls.
Imports System
Imports System.IO
Imports System.Data

Public Class Language

    ''' <summary>
    ''' Returns the stored value only when exactly one row matches the key; no match, or duplicate
    ''' rows for that key, gives an empty string.
    ''' </summary>
    Overloads Shared Function GetString(ByVal targetLanguage As String, ByVal targetFile As String, ByVal key As String) As String
        Dim dataSet As DataSet = New DataSet
        Dim selectedLanguage As DataRow()
        Dim message As String = String.Empty
        dataSet.Locale = System.Globalization.CultureInfo.CurrentCulture

        ' The fallback applies only when the requested file is absent, and the English file is
        ' read without any existence check.
        If File.Exists(Application.StartupPath & "\Languages\" & targetLanguage & "\" & targetFile) Then
            dataSet.ReadXml(Application.StartupPath & "\Languages\" & targetLanguage & "\" & targetFile)
        Else
            dataSet.ReadXml(Application.StartupPath & "\Languages\English\" & targetFile) 'default
        End If

        selectedLanguage = dataSet.Tables("Settings").Select("key = '" & key & "'")

        If selectedLanguage.Length = 1 Then
            message = selectedLanguage(0).Item("Value").ToString
        End If

        dataSet.Dispose()
        If message = String.Empty Then message = ""
        Return message
    End Function

    ' Sets the message for specified key, creates if doesn't exist
    Overloads Shared Sub SetString(ByVal targetLanguage As String, ByVal targetFile As String, ByVal key As String, ByVal value As String)
        Dim dataSet As DataSet = New DataSet
        Dim selectedLanguage As DataRow()
        Dim langRow As DataRow

        dataSet.Locale = System.Globalization.CultureInfo.CurrentCulture

        If File.Exists(Application.StartupPath & "\Languages\" & targetLanguage & "\" & targetFile) = True Then
            dataSet.ReadXml(Application.StartupPath & "\Languages\" & targetLanguage & "\" & targetFile)
        Else
            ' Creates the Settings table and Key/Value columns
            dataSet.Tables.Add("Settings")
            dataSet.Tables(0).Columns.Add("key", GetType(String))
            dataSet.Tables(0).Columns.Add("value", GetType(String))
        End If

        ' Selects the row(s) with specific name for checking
        selectedLanguage = dataSet.Tables(0).Select("key = '" & key & "'")

        ' An existing single match is overwritten; with no match, or with duplicates, another row
        ' is appended instead, so two rows for one key become three.
        If (selectedLanguage.Length = 1) Then
            selectedLanguage(0).Item("value") = value
        Else
            'Creates a new row
            langRow = dataSet.Tables("Settings").NewRow
            'Sets the data for the new Row
            langRow("key") = key
            langRow("value") = value
            dataSet.Tables("Settings").Rows.Add(langRow)
        End If

        ' The file is always written to the requested language folder, even when the table was
        ' built fresh above rather than loaded.
        dataSet.WriteXml(Application.StartupPath & "\Languages\" & targetLanguage & "\" & targetFile)
        dataSet.Dispose()
    End Sub
End Class
