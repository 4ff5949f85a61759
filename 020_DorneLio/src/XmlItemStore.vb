Imports System.Xml

Friend Class XmlItemStore

    ''' <summary>
    ''' One saved server entry. Value holds the location passed as pIP, and Description holds the
    ''' token. ToString returns Name, so list controls display the name.
    ''' </summary>
    Public Class StoredItem
        Public Name As String = ""
        Public Value As String = ""
        Public Description As String = ""

        Public Overrides Function ToString() As String
            Return Name
        End Function

        Public Sub New(pName As String, pIP As String, pToken As String)
            Name = pName
            Value = pIP
            Description = pToken
        End Sub
    End Class

    ''' <summary>
    ''' Shared list that ExportItems writes out and ImportItems clears and refills.
    ''' </summary>
    Public Shared Items As List(Of StoredItem) = New List(Of StoredItem)

    ''' <summary>
    ''' Copies each item into a row with Name, Location and Token columns. The set is then written
    ''' as XML to settings.xml in the program folder, replacing any existing file. A write failure
    ''' is shown in a message box, yet True is still returned.
    ''' </summary>
    Public Shared Function ExportItems() As Boolean
        Dim DS As DataSet = New DataSet
        Dim dataTbl As DataTable = New DataTable

        With dataTbl.Columns
            .Add(New DataColumn("Name", Type.GetType("System.String")))
            .Add(New DataColumn("Location", Type.GetType("System.String")))
            .Add(New DataColumn("Token", Type.GetType("System.String")))
        End With
        Dim newRow As DataRow

        Dim I As Integer
        For I = 0 To Items.Count - 1
            newRow = dataTbl.NewRow
            newRow.Item("Name") = Items(I).Name
            newRow.Item("Location") = Items(I).Value
            newRow.Item("Token") = Items(I).Description
            dataTbl.Rows.Add(newRow)
            newRow = Nothing
        Next

        DS.Tables.Add(dataTbl)
        ' The table name becomes the element name for each row in the XML.
        DS.Tables(0).TableName = "servers"
        Try
            DS.WriteXml(System.Windows.Forms.Application.StartupPath & "/settings.xml")
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

        dataTbl.Dispose()
        DS.Dispose()
        Return True
    End Function

    ''' <summary>
    ''' Items is emptied first, so a missing file leaves the list empty and returns False. True only
    ''' means the file existed, even if no rows loaded.
    ''' </summary>
    Public Shared Function ImportItems() As Boolean
        Dim sReturn As Boolean
        Items.Clear()

        Dim DS As DataSet
        Dim xmlSettings As XmlReaderSettings = New XmlReaderSettings
        Dim reader As XmlReader
        Dim newItem As StoredItem

        If System.IO.File.Exists(Application.StartupPath + "/settings.xml") Then

            reader = XmlReader.Create(Application.StartupPath & "/settings.xml", xmlSettings)
            DS = New DataSet
            ' ReadXml infers the table layout from the file itself. Only the first table's rows
            ' are used.
            Try
                DS.ReadXml(reader)
            Finally
                reader.Close()
            End Try

            If DS.Tables.Count > 0 Then
                Dim rowIndex As Integer
                For rowIndex = 0 To DS.Tables(0).Rows.Count - 1
                    ' A row lacking a Name, Location or Token column throws. The empty Catch skips
                    ' just that row and keeps loading the rest.
                    Try
                        newItem = New StoredItem( _
                        DS.Tables(0).Rows(rowIndex).Item("Name").ToString, _
                        DS.Tables(0).Rows(rowIndex).Item("Location").ToString, _
                        DS.Tables(0).Rows(rowIndex).Item("Token").ToString)
                        Items.Add(newItem)
                    Catch ex As Exception
                    End Try

                Next
            End If

            sReturn = True
        Else
            sReturn = False
        End If

        Return sReturn
    End Function
End Class
