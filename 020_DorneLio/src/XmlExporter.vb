' Keeps a shared in-memory list of RecordItem values and saves it to, or reloads it from, an XML
' file under the application's startup folder through a DataSet. Export copies each item's Title,
' Content and Summary into the AlbumName, ArtistName and ImageLocation columns. Import reads those
' same columns back from the first table, so the two methods must keep matching column names.
Imports System.IO
Imports System.Xml

Friend Class XmlExporter

    Public Class RecordItem
        Public Title As String = ""
        Public Content As String = ""
        Public Summary As String = ""

        Public Sub New(ByVal sName As String, ByVal sLocation As String, ByVal sHandle As String)
            Title = sName
            Content = sLocation
            Summary = sHandle
        End Sub

        Public Overrides Function ToString() As String
            Return (Title)
        End Function
    End Class

    ''' <summary>
    ''' Shared by both methods: export reads it as it stands, and import replaces its contents.
    ''' </summary>
    Public Shared Records As New List(Of RecordItem)

    Public Shared Function ExportToXml() As Boolean

        Dim dsXMLbuffer As New DataSet
        Dim dtXMLbuffer As DataTable
        Dim dRow As DataRow

        Dim fullFilePath As String = Application.StartupPath & ""

        ' Add Columns
        dtXMLbuffer = New DataTable
        With dtXMLbuffer.Columns
            .Add(New DataColumn("AlbumName", Type.GetType("System.String")))
            .Add(New DataColumn("ArtistName", Type.GetType("System.String")))
            .Add(New DataColumn("ImageLocation", Type.GetType("System.String")))
        End With

        For iCount As Integer = 0 To Records.Count - 1
            dRow = dtXMLbuffer.NewRow
            dRow("AlbumName") = Records(iCount).Title
            dRow("ArtistName") = Records(iCount).Content
            dRow("ImageLocation") = Records(iCount).Summary
            dtXMLbuffer.Rows.Add(dRow)
            dRow = Nothing
        Next

        dsXMLbuffer.Tables.Add(dtXMLbuffer)
        dsXMLbuffer.Tables(0).TableName = ""

        ' A write failure is shown to the user in a message box rather than thrown, and the method
        ' still returns True.
        Try
            dsXMLbuffer.WriteXml(fullFilePath)
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

        ' Release
        dtXMLbuffer.Dispose()

        With dsXMLbuffer
            .Dispose()
        End With


        Return True

    End Function

    Public Shared Function ImportFromXml() As Boolean

        Dim dsXMLbuffer As DataSet, Xrd As XmlReader, Xrs As XmlReaderSettings
        Dim indexbuffer As Integer

        ' Clearing first means a missing file leaves the list empty, not stale, before False is
        ' returned.
        Records.Clear()

        If Not File.Exists(Application.StartupPath & "") Then Return False

        ' Load the file
        Xrs = New XmlReaderSettings
        Xrd = XmlReader.Create(Application.StartupPath & "", Xrs)


        ' Set the dataset
        dsXMLbuffer = New DataSet

        ' Read
        Try
            dsXMLbuffer.ReadXml(Xrd)
        Finally
            Xrd.Close()
        End Try

        ' Controllo la quantità

        If dsXMLbuffer.Tables.Count > 0 Then

            ' Only the first table is read; a row whose column is missing or null makes the lookup
            ' or CStr throw, and only that row is skipped.
            For indexbuffer = 0 To dsXMLbuffer.Tables(0).Rows.Count - 1

                ' Silent exception if it happens
                Try
                    Records.Add(New RecordItem(CStr(dsXMLbuffer.Tables(0).Rows(indexbuffer)("AlbumName")), CStr(dsXMLbuffer.Tables(0).Rows(indexbuffer)("ArtistName")), CStr(dsXMLbuffer.Tables(0).Rows(indexbuffer)("ImageLocation"))))
                Catch ex As Exception
                End Try

            Next

        End If

        Return True

    End Function

End Class
