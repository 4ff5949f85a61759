Imports System.IO

''' <summary>
''' Reads and writes one key of a language file: a DataSet whose table Settings has the columns key
''' and value, the format Lang.GetString reads.
''' </summary>
Public Class Settings

    Public Shared Function GetSetting(fileName As String, key As String) As String
        If Not File.Exists(fileName) Then Return ""
        Dim ds As New DataSet
        ds.ReadXml(fileName)
        Dim rows() As DataRow = ds.Tables("Settings").Select("key = '" & key.Replace("'", "''") & "'")
        If rows.Length = 0 Then Return ""
        Return rows(0)("value").ToString
    End Function

    Public Shared Sub SetSetting(fileName As String, key As String, value As String)
        Dim ds As New DataSet
        If File.Exists(fileName) Then
            ds.ReadXml(fileName)
        Else
            ds.Tables.Add("Settings")
            ds.Tables(0).Columns.Add("key", GetType(String))
            ds.Tables(0).Columns.Add("value", GetType(String))
        End If
        Dim rows() As DataRow = ds.Tables("Settings").Select("key = '" & key.Replace("'", "''") & "'")
        If rows.Length > 0 Then
            rows(0)("value") = value
        Else
            ds.Tables("Settings").Rows.Add(key, value)
        End If
        ds.WriteXml(fileName)
    End Sub

End Class
