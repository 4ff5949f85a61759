' Holds the plugin's shared settings as module-level fields, and loads and saves four lists of
' export targets (serial ports, web endpoints, network endpoints and stream servers) as XML files
' in a Plugins folder under the application's base directory. Each list property follows one
' pattern. Its getter reads the file into a DataSet, takes at most LimitItems rows from the first
' table and builds item objects. Its setter builds a string-typed table named Item from the
' objects and writes it back. The getter and setter of a list must agree on the file name and
' column names, so renaming a column means changing both. Two helpers list the machine's serial
' port names and read a template file as text.
Imports garraVan

Public Module Var

  Friend MyHost As IHost
    Friend PluginFileName As String, PluginName As String
    ''' <summary>
    ''' Every settings path below is built by appending to this base directory, so the XML files
    ''' live in a Plugins folder beneath it; changing this value before a getter or setter runs
    ''' moves where all four lists are read from and written to.
    ''' </summary>
    Friend PluginZone As Integer = 2, PluginLocation As String = AppDomain.CurrentDomain.BaseDirectory
    Friend StationName As String = "", StationSlogan As String = ""
    Friend CustomTitle As String = Nothing, CustomTitleEnabled As Boolean = False
    ''' <summary>
    ''' Encoding.Default is the platform default encoding, so text written with it can differ
    ''' between machines.
    ''' </summary>
    Friend txtEncoding As System.Text.Encoding = System.Text.Encoding.Default
    Friend TrackTypes As New List(Of Integer)

    'File
    Friend Export2File As Boolean = False
    Friend TargetPath As String = "", txtFileTemplate As String = ""
    ''' <summary>
    ''' Caps how many rows each list getter turns into items; with the default 3, a file holding 5
    ''' rows yields only rows 0, 1 and 2. The setters are not capped, so a save can write more rows
    ''' than a later load returns. A value of 0 or less makes every getter return an empty list.
    ''' </summary>
    Friend LimitItems As Integer = 3

    'SerialExport
    Friend Export2Serial As Boolean = False
    ''' <summary>
    ''' SerialSet and GetSerialPorts keep no per-instance data: they work only on module-level state
    ''' and the shared settings file. Every SerialExport instance therefore reads and writes the
    ''' same items.
    ''' </summary>
    Friend Class SerialExport
        ''' <summary>
        ''' One serial target. The numeric settings are stored as text in the XML file and turned
        ''' back into Integer and Boolean on load.
        ''' </summary>
        Friend Class SerialItem
            Friend Property SerialPort As String = ""
            Friend Property SerialTemplate As String = ""
            Friend Property SerialDTR As Boolean = False
            Friend Property SerialRTS As Boolean = False
            Friend Property SerialBaudRate As Integer = 0
            Friend Property SerialHandshake As Integer = 0
            Friend Property SerialParity As Integer = 0
            Friend Property SerialStopBits As Integer = 0
            Friend Property SerialDataBits As Integer = 0
            Friend Property ItemEnabled As Boolean = False
        End Class

        ''' <summary>
        ''' The getter rebuilds the module list ListSerial from the serial XML file on every read.
        ''' The setter replaces that file with the given items. Nothing is cached between reads, so
        ''' each Get goes back to disk.
        ''' </summary>
        Friend Property SerialSet As List(Of SerialItem)
            Get
                Dim TempList As New List(Of SerialItem)
                ' ListSerial is emptied before the file check, so when the file is missing the
                ' module list stays empty even though a separate new list is returned.
                ListSerial.Clear()

                Const xml_settings As String = "Plugin_MetadataExport_serial_items.xml"
                Dim settings_path As String = PluginLocation & "Plugins\" & xml_settings

                ' A missing file is not an error: the caller gets an empty list and no file is
                ' created until the setter runs.
                If Not IO.File.Exists(settings_path) Then
                    Return TempList
                End If
                ' Parse errors from a malformed file are not caught here and reach the caller of
                ' the getter.
                Dim xtr As Xml.XmlReader = Xml.XmlReader.Create(settings_path, New Xml.XmlReaderSettings)
                Dim RadioDS As New DataSet
                RadioDS.ReadXml(xtr)
                xtr.Close()

                ' ReadXml creates a table only when the file has rows to infer one from, so a file
                ' with no Item elements leaves Tables empty and the loop is skipped.
                If RadioDS.Tables.Count > 0 Then '1 ITEM
                    Dim tmp_SerialItem As SerialItem
                    For i As Integer = 0 To (RadioDS.Tables(0).Rows.Count - 1)
                        ' Rows are numbered from 0, so with LimitItems = 3 the row at i = 3 gives
                        ' 4 > 3 and is skipped, as is every row after it.
                        If i + 1 > LimitItems Then Continue For
                        tmp_SerialItem = New SerialItem()

                        ' Each column is read by name, so a file that lacks any one of the ten
                        ' columns makes Item throw ArgumentException for that row.
                        tmp_SerialItem.SerialPort = RadioDS.Tables(0).Rows(i).Item("PORT").ToString
                        tmp_SerialItem.SerialTemplate = RadioDS.Tables(0).Rows(i).Item("TEMPLATE").ToString
                        ' The text is converted to Boolean by Visual Basic's implicit conversion:
                        ' "True" and "False" work, as the setter writes them. Text that is neither
                        ' a Boolean word nor a number throws InvalidCastException.
                        tmp_SerialItem.SerialDTR = RadioDS.Tables(0).Rows(i).Item("DTR").ToString
                        tmp_SerialItem.SerialRTS = RadioDS.Tables(0).Rows(i).Item("RTS").ToString
                        ' The same implicit conversion applies to the Integer settings, so a
                        ' stored "9600" becomes 9600. Non-numeric text throws
                        ' InvalidCastException.
                        tmp_SerialItem.SerialBaudRate = RadioDS.Tables(0).Rows(i).Item("BAUDRATE").ToString
                        tmp_SerialItem.SerialHandshake = RadioDS.Tables(0).Rows(i).Item("HANDSHAKE").ToString
                        tmp_SerialItem.SerialParity = RadioDS.Tables(0).Rows(i).Item("PARITY").ToString
                        tmp_SerialItem.SerialStopBits = RadioDS.Tables(0).Rows(i).Item("STOPBITS").ToString
                        tmp_SerialItem.SerialDataBits = RadioDS.Tables(0).Rows(i).Item("DATABITS").ToString
                        tmp_SerialItem.ItemEnabled = RadioDS.Tables(0).Rows(i).Item("ENABLED").ToString

                        ListSerial.Add(tmp_SerialItem)
                    Next
                End If

                ' The returned object is ListSerial itself, not a copy. A caller holding it sees
                ' it cleared and refilled by the next read.
                Return ListSerial
            End Get

            Set(value As List(Of SerialItem))
                Const xml_settings As String = "Plugin_MetadataExport_serial_items.xml"
                Dim settings_path As String = PluginLocation & "Plugins\" & xml_settings

                Dim ds As New DataSet
                Dim dt As New DataTable

                ' Every column is typed String, so the numbers and flags below are stored as their
                ' text forms and the getter converts them back.
                dt.Columns.Add(New DataColumn("PORT", GetType(System.String)))
                dt.Columns.Add(New DataColumn("TEMPLATE", GetType(System.String)))
                dt.Columns.Add(New DataColumn("DTR", GetType(System.String)))
                dt.Columns.Add(New DataColumn("RTS", GetType(System.String)))
                dt.Columns.Add(New DataColumn("BAUDRATE", GetType(System.String)))
                dt.Columns.Add(New DataColumn("HANDSHAKE", GetType(System.String)))
                dt.Columns.Add(New DataColumn("PARITY", GetType(System.String)))
                dt.Columns.Add(New DataColumn("STOPBITS", GetType(System.String)))
                dt.Columns.Add(New DataColumn("DATABITS", GetType(System.String)))
                dt.Columns.Add(New DataColumn("ENABLED", GetType(System.String)))

                ' All items are written, with no LimitItems cap. Passing Nothing throws
                ' NullReferenceException here, before any file is touched.
                For MyItem As Integer = 0 To (value.Count - 1)
                    Dim dr As DataRow = dt.NewRow()

                    dr("PORT") = value.Item(MyItem).SerialPort
                    dr("TEMPLATE") = value.Item(MyItem).SerialTemplate
                    ' The Boolean is converted to the column's String type, giving "True" or
                    ' "False", which the getter's conversion reads back.
                    dr("DTR") = value.Item(MyItem).SerialDTR
                    dr("RTS") = value.Item(MyItem).SerialRTS
                    ' Integer values land as their decimal text, so 9600 is stored as "9600".
                    dr("BAUDRATE") = value.Item(MyItem).SerialBaudRate
                    dr("HANDSHAKE") = value.Item(MyItem).SerialHandshake
                    dr("PARITY") = value.Item(MyItem).SerialParity
                    dr("STOPBITS") = value.Item(MyItem).SerialStopBits
                    dr("DATABITS") = value.Item(MyItem).SerialDataBits
                    dr("ENABLED") = value.Item(MyItem).ItemEnabled.ToString

                    dt.Rows.Add(dr)
                    dr = Nothing
                Next

                ' Naming the table Item makes each row an Item element in the written XML. ReadXml
                ' later infers a single table from those elements, which is why the getters only
                ' look at Tables(0).
                ds.Tables.Add(dt)
                ds.Tables(0).TableName = "Item"

                ' A failed write is logged and not rethrown. The caller gets no sign that the
                ' settings were not saved.
                Try
                    ' WriteXml overwrites any existing file, so the file always holds exactly the
                    ' items passed in. An empty list still writes a file, but with no Item
                    ' elements.
                    ds.WriteXml(settings_path)
                Catch ex As Exception
                    Utils.LogMe("Plugin Metadata Export Error [Serial Settings Saving]: " & ex.Message, True)
                End Try
                dt.Dispose()
                ds.Dispose()
            End Set
        End Property

        ''' <summary>
        ''' Returns the port names the system reports, or a single placeholder entry when there are
        ''' none. If listing the ports throws, the error is logged and Nothing is returned, so
        ''' callers must handle a Nothing result as well as the placeholder.
        ''' </summary>
        Friend Function GetSerialPorts() As String()
            Dim SerialList As String() = Nothing
            Try
                SerialList = IO.Ports.SerialPort.GetPortNames

                If SerialList Is Nothing OrElse SerialList.Length = 0 Then
                    SerialList = {"No Serial Ports!"}
                End If
            Catch ex As Exception
                Utils.LogMe("Plugin Metadata Export Error #006: " & ex.Message, True)
            End Try

            Return SerialList
        End Function

    End Class

    ''' <summary>
    ''' The module-level serial list that SerialSet's getter clears, fills and returns.
    ''' </summary>
    Friend ListSerial As New List(Of SerialExport.SerialItem)

    'WebExport
    Friend WebExport As Boolean = False
    ''' <summary>
    ''' One web target as loaded from or saved to the web XML file. The method is kept as text here,
    ''' unlike the numeric WebMethod used when sending.
    ''' </summary>
    Friend Class WebItem
        Friend nURL As String = "", nPASS As String = "", nMethod As String = "", nCustomData As String = ""
        Friend nActive As Boolean

        Public Sub New(ByVal URL As String, ByVal PASS As String, ByVal Method As String, ByVal CustomData As String, ByVal Active As Boolean)
            nURL = URL
            nPASS = PASS
            nMethod = Method
            nCustomData = CustomData
            nActive = Active
        End Sub
    End Class
    Friend listWEB As New List(Of WebItem)
    ''' <summary>
    ''' The web target ClassWeb sends to, set by PluginClass from each active WebItem. WebMethod is
    ''' the method's place in the window's list: 0 POST, 1 GET, 2 GET (CUSTOM).
    ''' </summary>
    Friend TargetURL As String = "", TargetPassword As String = "", WebMethod As Integer = 0, CustomData As String = ""
    ''' <summary>
    ''' Loads and saves the web targets in their own XML file, following the same read, cap and
    ''' write steps as the serial list.
    ''' </summary>
    Friend Property WebListSet As List(Of WebItem)
        Get
            Dim TempList As New List(Of WebItem)
            ' Unlike the serial getter, this clears listWEB but fills and returns the separate
            ' TempList.
            listWEB.Clear()

            Const xml_settings As String = "Plugin_MetadataExport_web_items.xml"
            Dim settings_path As String = PluginLocation & "Plugins\" & xml_settings

            If Not IO.File.Exists(settings_path) Then
                Return TempList
            End If
            Dim xtr As Xml.XmlReader = Xml.XmlReader.Create(settings_path, New Xml.XmlReaderSettings)
            Dim RadioDS As New DataSet
            RadioDS.ReadXml(xtr)
            xtr.Close()

            If RadioDS.Tables.Count > 0 Then '1 ITEM
                Dim nItem As WebItem
                For i As Integer = 0 To (RadioDS.Tables(0).Rows.Count - 1)
                    If i + 1 > LimitItems Then Continue For
                    Dim nURL As String = ""
                    Dim nPASS As String = ""
                    Dim nMethod As String = ""
                    Dim nCustomData As String = ""
                    Dim nActive As Boolean = False
                    ' Only columns that exist in the file are read; any missing one keeps the
                    ' empty or False default, so files lacking CUSTOMDATA or ACTIVE still load.
                    For Each column As DataColumn In RadioDS.Tables(0).Columns
                        Select Case column.ColumnName
                            Case "URL"
                                nURL = RadioDS.Tables(0).Rows(i).Item("URL").ToString
                            Case "PASS"
                                nPASS = RadioDS.Tables(0).Rows(i).Item("PASS").ToString
                            Case "METHOD"
                                nMethod = RadioDS.Tables(0).Rows(i).Item("METHOD").ToString
                            Case "CUSTOMDATA"
                                nCustomData = RadioDS.Tables(0).Rows(i).Item("CUSTOMDATA").ToString
                            Case "ACTIVE"
                                ' Converted to Boolean from text in the same way as the serial
                                ' flags; text that is not a Boolean word or a number throws
                                ' InvalidCastException.
                                nActive = RadioDS.Tables(0).Rows(i).Item("ACTIVE").ToString
                        End Select
                    Next
                    nItem = New WebItem(nURL, nPASS, nMethod, nCustomData, nActive)

                    TempList.Add(nItem)
                Next
            End If

            Return TempList
        End Get

        Set(value As List(Of WebItem))
            Const xml_settings As String = "Plugin_MetadataExport_web_items.xml"
            Dim settings_path As String = PluginLocation & "Plugins\" & xml_settings

            Dim ds As New DataSet
            Dim dt As New DataTable

            dt.Columns.Add(New DataColumn("URL", GetType(System.String)))
            dt.Columns.Add(New DataColumn("USER", GetType(System.String)))
            dt.Columns.Add(New DataColumn("PASS", GetType(System.String)))
            dt.Columns.Add(New DataColumn("METHOD", GetType(System.String)))
            dt.Columns.Add(New DataColumn("CUSTOMDATA", GetType(System.String)))
            dt.Columns.Add(New DataColumn("ACTIVE", GetType(System.String)))

            For MyItem As Integer = 0 To (value.Count - 1)
                Dim dr As DataRow = dt.NewRow()

                dr("URL") = value.Item(MyItem).nURL
                dr("PASS") = value.Item(MyItem).nPASS
                dr("METHOD") = value.Item(MyItem).nMethod
                dr("CUSTOMDATA") = value.Item(MyItem).nCustomData.ToString
                dr("ACTIVE") = value.Item(MyItem).nActive.ToString

                dt.Rows.Add(dr)
                dr = Nothing
            Next

            ds.Tables.Add(dt)
            ds.Tables(0).TableName = "Item"

            Try
                ds.WriteXml(settings_path)
            Catch ex As Exception
                Utils.LogMe("Plugin Metadata Export Error [Web Settings Saving]: " & ex.Message, True)
            End Try
            dt.Dispose()
            ds.Dispose()
        End Set
    End Property

    'NetExport
    Friend NetExport As Boolean = False
    ''' <summary>
    ''' One network target. The port is held as an Integer here but saved as text.
    ''' </summary>
    Friend Class NetworkItem
        Friend nTemplate As String, nProtocol As String, nAddress As String, nPort As Integer
        Friend nActive As Boolean

        Public Sub New(ByVal FileTemplate As String, ByVal NetworkProtocol As String, ByVal NetworkAddress As String, ByVal NetworkPort As Integer, ByVal IsActive As Boolean)
            nTemplate = FileTemplate
            nProtocol = NetworkProtocol
            nAddress = NetworkAddress
            nPort = NetworkPort
            nActive = IsActive
        End Sub
    End Class
    Friend listNetwork As New List(Of NetworkItem)
    ''' <summary>
    ''' The network target ClassNetwork sends to, set by PluginClass from each active NetworkItem.
    ''' NetProtocol 1 is TCP-IP, 0 UDP-IP.
    ''' </summary>
    Friend NetProtocol As Integer = 0, NetIP As String = "", NetPort As Integer = 0, NetTemplate As String = ""
    ''' <summary>
    ''' Loads and saves the network targets in their own XML file with the same pattern as the other
    ''' lists.
    ''' </summary>
    Friend Property NetworkListSet As List(Of NetworkItem)
        Get
            Dim TempList As New List(Of NetworkItem)
            listNetwork.Clear()

            Const xml_settings As String = "Plugin_MetadataExport_network_items.xml"
            Dim settings_path As String = PluginLocation & "Plugins\" & xml_settings

            If Not IO.File.Exists(settings_path) Then
                Return TempList
            End If
            Dim xtr As Xml.XmlReader = Xml.XmlReader.Create(settings_path, New Xml.XmlReaderSettings)
            Dim RadioDS As New DataSet
            RadioDS.ReadXml(xtr)
            xtr.Close()

            If RadioDS.Tables.Count > 0 Then '1 ITEM
                Dim nItem As NetworkItem
                For i As Integer = 0 To (RadioDS.Tables(0).Rows.Count - 1)
                    If i + 1 > LimitItems Then Continue For
                    ' All five columns are read by name, so a file missing any of them throws
                    ' ArgumentException. Port and Active go through implicit text conversion to
                    ' Integer and Boolean, so "5000" becomes 5000 and "True" becomes True.
                    nItem = New NetworkItem(RadioDS.Tables(0).Rows(i).Item("Template").ToString, RadioDS.Tables(0).Rows(i).Item("Protocol").ToString, RadioDS.Tables(0).Rows(i).Item("Address").ToString, RadioDS.Tables(0).Rows(i).Item("Port").ToString, RadioDS.Tables(0).Rows(i).Item("Active").ToString)

                    TempList.Add(nItem)
                Next
            End If

            Return TempList
        End Get

        Set(value As List(Of NetworkItem))
            Const xml_settings As String = "Plugin_MetadataExport_network_items.xml"
            Dim settings_path As String = PluginLocation & "Plugins\" & xml_settings

            Dim ds As New DataSet
            Dim dt As New DataTable

            dt.Columns.Add(New DataColumn("Template", GetType(System.String)))
            dt.Columns.Add(New DataColumn("Protocol", GetType(System.String)))
            dt.Columns.Add(New DataColumn("Address", GetType(System.String)))
            dt.Columns.Add(New DataColumn("Port", GetType(System.String)))
            dt.Columns.Add(New DataColumn("Active", GetType(System.String)))

            For MyItem As Integer = 0 To (value.Count - 1)
                Dim dr As DataRow = dt.NewRow()

                dr("Template") = value.Item(MyItem).nTemplate
                dr("Protocol") = value.Item(MyItem).nProtocol
                dr("Address") = value.Item(MyItem).nAddress
                ' The Integer port is written as text, which the getter converts back on load.
                dr("Port") = value.Item(MyItem).nPort.ToString
                dr("Active") = value.Item(MyItem).nActive.ToString

                dt.Rows.Add(dr)
                dr = Nothing
            Next

            ds.Tables.Add(dt)
            ds.Tables(0).TableName = "Item"

            Try
                ds.WriteXml(settings_path)
            Catch ex As Exception
                Utils.LogMe("Plugin Metadata Export Error [Network Settings Saving]: " & ex.Message, True)
            End Try
            dt.Dispose()
            ds.Dispose()
        End Set
    End Property

    'StreamServerExport
    Friend StreamServerExport As Boolean = False
    ''' <summary>
    ''' One stream server target, including its credentials, as loaded from or saved to its own XML
    ''' file.
    ''' </summary>
    Friend Class StreamServer
        Friend Ip As String = "", nMOUNTPOINT As String = "", nUSER As String = "", nPASS As String = "", nCUSTOMDATA As String = "", nSERVERTYPE As String = ""
        Friend nACTIVE As Boolean

        Public Sub New(ByVal ServerIP As String, ByVal MountPoint As String, ByVal UserName As String, ByVal Password As String, ByVal CustomData As String, ByVal ServerType As String, ByVal Active As Boolean)
            Ip = ServerIP
            nMOUNTPOINT = MountPoint
            nUSER = UserName
            nPASS = Password
            nCUSTOMDATA = CustomData
            nSERVERTYPE = ServerType
            nACTIVE = Active
        End Sub
    End Class
    Friend listStreamServer As New List(Of StreamServer)
    ''' <summary>
    ''' Loads and saves the stream server targets. Like the web getter, it clears its module list
    ''' and returns a fresh one, reading only the columns present in the file.
    ''' </summary>
    Friend Property StreamServerListSet As List(Of StreamServer)
        Get
            Dim TempList As New List(Of StreamServer)
            listStreamServer.Clear()

            Const xml_settings As String = "Plugin_MetadataExport_streamserver_items.xml"
            Dim settings_path As String = PluginLocation & "\Plugins\" & xml_settings

            If Not IO.File.Exists(settings_path) Then
                Return TempList
            End If
            Dim xtr As Xml.XmlReader = Xml.XmlReader.Create(settings_path, New Xml.XmlReaderSettings)
            Dim RadioDS As New DataSet
            RadioDS.ReadXml(xtr)
            xtr.Close()

            If RadioDS.Tables.Count > 0 Then '1 ITEM
                Dim nItem As StreamServer
                For i As Integer = 0 To (RadioDS.Tables(0).Rows.Count - 1)
                    If i + 1 > LimitItems Then Continue For
                    Dim nIP As String = ""
                    Dim nMOUNTPOINT As String = ""
                    Dim nUSER As String = ""
                    Dim nPASS As String = ""
                    Dim nCUSTOMDATA As String = ""
                    Dim nSERVERTYPE As String = ""
                    Dim nACTIVE As Boolean = False
                    ' Each known column name fills its own local; any other column in the file is
                    ' ignored, and any missing one leaves an empty string or False.
                    For Each column As DataColumn In RadioDS.Tables(0).Columns
                        Select Case column.ColumnName
                            Case "IP"
                                nIP = RadioDS.Tables(0).Rows(i).Item("IP").ToString
                            Case "MOUNTPOINT"
                                nMOUNTPOINT = RadioDS.Tables(0).Rows(i).Item("MOUNTPOINT").ToString
                            Case "USER"
                                nUSER = RadioDS.Tables(0).Rows(i).Item("USER").ToString
                            Case "PASS"
                                nPASS = RadioDS.Tables(0).Rows(i).Item("PASS").ToString
                            Case "CUSTOMDATA"
                                nCUSTOMDATA = RadioDS.Tables(0).Rows(i).Item("CUSTOMDATA").ToString
                            Case "SERVERTYPE"
                                nSERVERTYPE = RadioDS.Tables(0).Rows(i).Item("SERVERTYPE").ToString
                            Case "ACTIVE"
                                nACTIVE = RadioDS.Tables(0).Rows(i).Item("ACTIVE").ToString
                        End Select

                    Next
                    nItem = New StreamServer(nIP, nMOUNTPOINT, nUSER, nPASS, nCUSTOMDATA, nSERVERTYPE, nACTIVE)

                    TempList.Add(nItem)
                Next
            End If

            Return TempList
        End Get

        Set(value As List(Of StreamServer))
            Const xml_settings As String = "Plugin_MetadataExport_streamserver_items.xml"
            Dim settings_path As String = PluginLocation & "\Plugins\" & xml_settings

            Dim ds As New DataSet
            Dim dt As New DataTable

            dt.Columns.Add(New DataColumn("IP", GetType(System.String)))
            dt.Columns.Add(New DataColumn("MOUNTPOINT", GetType(System.String)))
            dt.Columns.Add(New DataColumn("USER", GetType(System.String)))
            dt.Columns.Add(New DataColumn("PASS", GetType(System.String)))
            dt.Columns.Add(New DataColumn("CUSTOMDATA", GetType(System.String)))
            dt.Columns.Add(New DataColumn("SERVERTYPE", GetType(System.String)))
            dt.Columns.Add(New DataColumn("ACTIVE", GetType(System.String)))

            For MyItem As Integer = 0 To (value.Count - 1)
                Dim dr As DataRow = dt.NewRow()

                dr("IP") = value.Item(MyItem).Ip
                dr("MOUNTPOINT") = value.Item(MyItem).nMOUNTPOINT
                dr("USER") = value.Item(MyItem).nUSER
                dr("PASS") = value.Item(MyItem).nPASS
                dr("CUSTOMDATA") = value.Item(MyItem).nCUSTOMDATA
                dr("SERVERTYPE") = value.Item(MyItem).nSERVERTYPE
                dr("ACTIVE") = value.Item(MyItem).nACTIVE.ToString

                dt.Rows.Add(dr)
                dr = Nothing
            Next

            ds.Tables.Add(dt)
            ds.Tables(0).TableName = "Item"

            Try
                ds.WriteXml(settings_path)
            Catch ex As Exception
                Utils.LogMe("Plugin Metadata Export Error [Stream Server Settings Saving]: " & ex.Message, True)
            End Try
            dt.Dispose()
            ds.Dispose()
        End Set
    End Property

    ''' <summary>
    ''' Reads a whole text file, such as an export template, and returns its contents. On any
    ''' failure the error is logged and Nothing is returned instead of throwing, so callers must
    ''' check for Nothing.
    ''' </summary>
    Friend Function GetFileContents(ByVal FullPath As String, Optional ByRef ErrInfo As String = "") As String
        Dim strContents As String = Nothing
        Try
            ' The True argument lets the reader detect the encoding from a byte order mark. Files
            ' without one are read with the reader's default encoding, not txtEncoding.
            Using objReader As New System.IO.StreamReader(FullPath, True)
                strContents = objReader.ReadToEnd()
            End Using
        Catch ex As Exception
            Utils.LogMe("Plugin Metadata Export Error #001 [Template Reading]: " & ex.Message, True)
        End Try
        Return strContents
    End Function
End Module
