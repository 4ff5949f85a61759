Imports System.IO
Imports System.Globalization

Class Settings

    ''' <summary>
    ''' Returns an empty string when the key is missing or appears more than once. Nothing is
    ''' written here, so a missing file triggers the message on every call until SetSetting saves
    ''' one.
    ''' </summary>
    Public Shared Function GetSetting(ByVal targetFile As String, ByVal Key As String) As String

        Dim retVal As String = String.Empty
        Dim xmlData As DataSet = New DataSet()

        ' Ensure that the culture information is the same for every global operation
        xmlData.Locale = CultureInfo.CurrentCulture

        ' If the file exists, read the xml into memory
        If File.Exists(Application.StartupPath & "\" & targetFile & ".xml") Then
            xmlData.ReadXml(Application.StartupPath & "\" & targetFile & ".xml")
        Else
            MsgBox("Settings file doesn't exists. Creating a new one", MsgBoxStyle.Exclamation, "Settings File")
            xmlData.Tables.Add("Settings")
            xmlData.Tables(0).Columns.Add("Key", GetType(String))
            xmlData.Tables(0).Columns.Add("Value", GetType(String))
        End If

        ' Read the settings from the xml file
        If xmlData.Tables("Settings").Select("Key = '" & Key & "'").Length() = 1 Then
            retVal = xmlData.Tables("Settings").Select("Key = '" & Key & "'")(0)("Value").ToString()
        End If
        xmlData.Dispose()
        Return retVal
    End Function

    ''' <summary>
    ''' A key matched exactly once is updated. Otherwise a new row is added, so a duplicated key
    ''' gains yet another row. The whole file is rewritten on each call.
    ''' </summary>
    Public Shared Sub SetSetting(ByVal targetFile As String, ByVal Key As String, ByVal Value As String)

        Dim xmlData As DataSet = New DataSet()

        xmlData.Locale = CultureInfo.CurrentCulture  ' Ensure that the culture information is the same for every global operation

        If File.Exists(Application.StartupPath & "\" & targetFile & ".xml") Then    ' If the file exists, read the xml into memory
            xmlData.ReadXml(Application.StartupPath & "\" & targetFile & ".xml")
        Else
            xmlData.Tables.Add("Settings")
            xmlData.Tables(0).Columns.Add("Key", GetType(String))
            xmlData.Tables(0).Columns.Add("Value", GetType(String))
        End If

        ' Set the setting in the xml 
        Dim DataRow As DataRow
        ' The first table is assumed to be the Settings table.
        If xmlData.Tables(0).Select("Key = '" & Key & "'").Length() = 1 Then
            xmlData.Tables(0).Select("Key = '" & Key & "'")(0)("Value") = Value
        Else
            DataRow = xmlData.Tables("Settings").NewRow()
            DataRow("Key") = Key
            DataRow("Value") = Value
            xmlData.Tables("Settings").Rows.Add(DataRow)
        End If

        ' Save the XML file back to disk
        xmlData.WriteXml(Application.StartupPath & "\" & targetFile & ".xml")
        xmlData.Dispose()
    End Sub
End Class
