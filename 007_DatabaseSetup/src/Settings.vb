Imports System.IO

''' <summary>
''' The database settings this utility shares with the main program: the Key/Value "Settings"
''' table of settings_database.xml in the parent folder (this program runs from the main
''' program's Setup folder).
''' </summary>
Public Class Settings

    Private Shared ReadOnly Property SettingsFile As String
        Get
            Return Path.Combine(Directory.GetParent(Application.StartupPath).FullName, "settings_database.xml")
        End Get
    End Property

    ''' <summary>The stored value of key, or defaultValue when the file or the key is missing.</summary>
    Public Shared Function GetSetting(ByVal key As String, ByVal defaultValue As String) As String
        Dim rows As DataRow() = Load().Tables("Settings").Select("Key = '" & key.Replace("'", "''") & "'")
        If rows.Length > 0 Then Return rows(0)("Value").ToString
        Return defaultValue
    End Function

    ''' <summary>Stores value under key and rewrites the file.</summary>
    Public Shared Sub SetSetting(ByVal key As String, ByVal value As String)
        Dim ds As DataSet = Load()
        Dim rows As DataRow() = ds.Tables("Settings").Select("Key = '" & key.Replace("'", "''") & "'")
        If rows.Length > 0 Then
            rows(0)("Value") = value
        Else
            ds.Tables("Settings").Rows.Add(key, value)
        End If
        ds.WriteXml(SettingsFile)
    End Sub

    Private Shared Function Load() As DataSet
        Dim ds As New DataSet
        If File.Exists(SettingsFile) Then ds.ReadXml(SettingsFile)
        If ds.Tables("Settings") Is Nothing Then
            ds.Tables.Add("Settings")
            ds.Tables("Settings").Columns.Add("Key", GetType(String))
            ds.Tables("Settings").Columns.Add("Value", GetType(String))
        End If
        Return ds
    End Function
End Class
