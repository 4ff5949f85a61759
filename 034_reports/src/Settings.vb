''' <summary>
''' Stores string settings as Key/Value rows in Settings.xml, which sits in the application's
''' startup folder, using a DataSet. Each call reloads the file, and a missing file is treated as an
''' empty Settings table. SetSetting writes the whole set back after changing one row, so it must
''' run before a later GetSetting can see the value.
''' </summary>
Public Class Settings

#Region "Public Functions"
    Public Shared Function GetSetting(ByVal Key As String) As String
        Dim Value As String = String.Empty

        Dim oSettings As DataSet = New DataSet()

        If IO.File.Exists(Application.StartupPath & "\Settings.xml") = True Then
            oSettings.ReadXml(Application.StartupPath & "\Settings.xml")
        Else
            oSettings.Tables.Add("Settings")
            oSettings.Tables(0).Columns.Add("Key", GetType(System.String))
            oSettings.Tables(0).Columns.Add("Value", GetType(System.String))
        End If

        ' Single quotes are doubled so the key stays one literal in the Select filter. The value
        ' is returned only when exactly one row matches. No match or duplicate keys give
        ' String.Empty.
        Dim SettingRows() As DataRow = oSettings.Tables("Settings").Select("Key = '" & Replace(Key, "'", "''") & "'")
        If SettingRows.Length = 1 Then
            Value = SettingRows(0)("Value").ToString
        End If

        Return Value
    End Function

    Public Shared Sub SetSetting(ByVal Key As String, ByVal Value As String)
        Dim oSettings As DataSet = New DataSet()

        If IO.File.Exists(Application.StartupPath & "\Settings.xml") = True Then
            oSettings.ReadXml(Application.StartupPath & "\Settings.xml")
        Else
            oSettings.Tables.Add("Settings")
            oSettings.Tables(0).Columns.Add("Key", GetType(System.String))
            oSettings.Tables(0).Columns.Add("Value", GetType(System.String))
        End If

        Dim SettingRows() As DataRow = oSettings.Tables(0).Select("Key = '" & Replace(Key, "'", "''") & "'")
        ' Any count other than one adds a new row, so an existing duplicate key gains yet another
        ' row rather than being updated.
        If SettingRows.Length = 1 Then
            SettingRows(0)("Value") = Value
        Else
            Dim NewSetting As DataRow = oSettings.Tables("Settings").NewRow
            NewSetting("Key") = Key
            NewSetting("Value") = Value
            oSettings.Tables("Settings").Rows.Add(NewSetting)
        End If

        ' The file is created here on the first save if it did not exist.
        oSettings.WriteXml(Application.StartupPath & "\Settings.xml")
    End Sub
#End Region
End Class
