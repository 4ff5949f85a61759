' Keeps the plugin's folder sync entries in syncList and persists them to an XML file beside the
' plugin assembly. SaveSyncs flattens the list into a one-table DataSet and writes it; LoadSyncs
' clears the list and rebuilds it from that file. Both use the same column names, which must stay
' identical for a saved list to load back.
Imports System.Data
Imports System.IO
Imports System.Reflection
Imports System.Xml
Module Var

    ''' <summary>
    ''' Built from the executing assembly's folder, so the file sits next to the plugin DLL.
    ''' </summary>
    Friend syncsXML As String = System.IO.Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly().Location) & "\" & "Plugin_FolderSyncList.xml"
    Friend MyHost As garraVan.IHost
    Friend PluginFileName As String
    Friend PluginName As String
    Friend PluginZone As Integer = 2

    Friend syncList As New List(Of Sync)

    Class Sync
        Public catID As Integer = -1
        Public subcatID As Integer = -1
        Public genreID As Integer = -1
        Public trackType As Integer = -1
        Public folderPath As String = ""
    End Class

    Friend Function SaveSyncs() As Boolean

        Dim ds As New DataSet
        Dim dt As New DataTable


        ' Columns are typed as strings, so each integer is written as its text, e.g. -1 becomes
        ' "-1".
        dt.Columns.Add(New DataColumn("catID", System.Type.GetType("System.String")))
        dt.Columns.Add(New DataColumn("subcatID", System.Type.GetType("System.String")))
        dt.Columns.Add(New DataColumn("genreID", System.Type.GetType("System.String")))
        dt.Columns.Add(New DataColumn("trackType", System.Type.GetType("System.String")))
        dt.Columns.Add(New DataColumn("Folder", System.Type.GetType("System.String")))

        For i = 0 To syncList.Count - 1

            Dim row = dt.NewRow
            row.Item("catID") = syncList(i).catID
            row.Item("subcatID") = syncList(i).subcatID
            row.Item("genreID") = syncList(i).genreID
            row.Item("trackType") = syncList(i).trackType
            row.Item("Folder") = syncList(i).folderPath
            dt.Rows.Add(row)

            row = Nothing
        Next

        ds.Tables.Add(dt)
        ' This name becomes each row's element name in the file; LoadSyncs reads the first table
        ' whatever its name.
        ds.Tables(0).TableName = "SyncItem"

        Dim saved As Boolean = True
        Try
            ds.WriteXml(syncsXML)
        Catch ex As Exception
            MsgBox(ex.Message)
            saved = False
        End Try

        dt.Dispose()
        ds.Dispose()

        ' False is returned when the write failed.
        Return saved
    End Function


    Friend Function LoadSyncs() As Boolean

        ' Cleared before the existence check, so a missing file leaves syncList empty.
        syncList.Clear()

        If Not File.Exists(syncsXML) Then
            Return False
        End If

        Dim fs As XmlReader = XmlReader.Create(syncsXML, New XmlReaderSettings())

        Dim ds As New DataSet
        Try
            ' A malformed file throws out of LoadSyncs; the Finally still closes the reader.
            ds.ReadXml(fs)
        Finally
            fs.Close()
        End Try

        If ds.Tables.Count > 0 Then

            Dim syncItem As Sync

            For i = 0 To ds.Tables(0).Rows.Count - 1

                syncItem = New Sync()

                ' The text converts back to Integer on assignment, so a non-numeric value or a
                ' missing column throws.
                syncItem.catID = ds.Tables(0).Rows(i).Item("catID").ToString()
                syncItem.subcatID = ds.Tables(0).Rows(i).Item("subcatID").ToString()
                syncItem.genreID = ds.Tables(0).Rows(i).Item("genreID").ToString()
                syncItem.trackType = ds.Tables(0).Rows(i).Item("trackType").ToString()
                syncItem.folderPath = ds.Tables(0).Rows(i).Item("Folder").ToString()

                syncList.Add(syncItem)

            Next

        End If

        ' True even when the file held no rows.
        Return True
    End Function

End Module
