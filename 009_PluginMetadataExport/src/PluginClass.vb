Imports System.Reflection

''' <summary>
''' The plug-in's start: the host loads it, FormMain edits its settings, and each track change or
''' title update is sent to the targets those settings switch on.
''' </summary>
Public Class PluginClass
    Implements garraVan.IPlugin

    Private updateCls As New ClassUpdateTXT
    Private updateWeb As New ClassWeb
    Private NetBroadcast As New ClassNetwork
    Private NowPlaying As garraVan.SongData
    ' The values behind the serial combo indexes, in the window's order.
    Private ReadOnly BaudRates() As Integer = {2400, 4800, 9600, 19200, 38400, 57600, 115200, 230400}
    Private ReadOnly Parities() As IO.Ports.Parity = {IO.Ports.Parity.None, IO.Ports.Parity.Even, IO.Ports.Parity.Odd, IO.Ports.Parity.Space, IO.Ports.Parity.Mark}
    Private ReadOnly Stops() As IO.Ports.StopBits = {IO.Ports.StopBits.None, IO.Ports.StopBits.One, IO.Ports.StopBits.OnePointFive, IO.Ports.StopBits.Two}
    Private ReadOnly Handshakes() As IO.Ports.Handshake = {IO.Ports.Handshake.None, IO.Ports.Handshake.RequestToSend, IO.Ports.Handshake.RequestToSendXOnXOff, IO.Ports.Handshake.XOnXOff}

#Region " EventActions "

    ''' <summary>
    ''' Set by FormMain's title button after it has handed the title to the host: True sends the
    ''' host's title, False resends the last track sent (none before one).
    ''' </summary>
    Friend WriteOnly Property UpdateTitleNow() As Boolean
        Set(ByVal value As Boolean)
            If value = True Then
                CustomTitle = MyHost.titleMain
                Export(Nothing)
            ElseIf NowPlaying IsNot Nothing Then
                Export(NowPlaying)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Sends the track, or for Nothing CustomTitle, to the file and to each active web, network
    ''' and enabled serial item, where their switch is on.
    ''' </summary>
    Private Sub Export(ByVal track As garraVan.SongData)
        If Export2File = True Then updateCls.UpdateTXTFile(track)
        If WebExport = True Then
            For Each w In listWEB.Where(Function(i) i.nActive)
                TargetURL = w.nURL : TargetPassword = w.nPASS : CustomData = w.nCustomData
                WebMethod = Array.IndexOf({"POST", "GET", "GET (CUSTOM)"}, w.nMethod)
                updateWeb.WRequest(track)
            Next
        End If
        If NetExport = True Then
            For Each n In listNetwork.Where(Function(i) i.nActive)
                NetProtocol = If(n.nProtocol = "TCP-IP", 1, 0)
                NetIP = n.nAddress : NetPort = n.nPort : NetTemplate = n.nTemplate
                NetBroadcast.NetworkUpdate(track)
            Next
        End If
        If Export2Serial = True Then
            For Each s In ListSerial.Where(Function(i) i.ItemEnabled)
                Send2Serial(s, track)
            Next
        End If
    End Sub

    ''' <summary>
    ''' Writes the item's filled template, or CustomTitle, to its port. A port that does not open
    ''' (none on this machine) is logged.
    ''' </summary>
    Private Sub Send2Serial(ByVal item As SerialExport.SerialItem, ByVal track As garraVan.SongData)
        Try
            Dim text As String = CustomTitle
            If track IsNot Nothing Then text = garraVan.Variables.Update(IO.File.ReadAllText(item.SerialTemplate), track)
            Using port As New IO.Ports.SerialPort(item.SerialPort, BaudRates(item.SerialBaudRate), Parities(item.SerialParity), item.SerialDataBits, Stops(item.SerialStopBits))
                port.Handshake = Handshakes(item.SerialHandshake)
                port.DtrEnable = item.SerialDTR
                port.RtsEnable = item.SerialRTS
                port.Encoding = txtEncoding
                port.Open()
                port.Write(text)
            End Using
        Catch ex As Exception
            garraVan.Utils.LogMe("Plugin Metadata Export Error #011: " & ex.Message, True)
        End Try
    End Sub

#End Region

#Region " Plugin Properties "
    ReadOnly Property PluginName() As String Implements garraVan.IPlugin.PluginName
        Get
            Return "Metadata Export"
        End Get
    End Property

    ReadOnly Property PluginTitle() As String Implements garraVan.IPlugin.PluginTitle
        Get
            Return garraVan.Lang.GetString(Var.PluginFileName, "MainTitle", PluginName)
        End Get
    End Property

    ReadOnly Property PluginDescription() As String Implements garraVan.IPlugin.PluginDescription
        Get
            Return garraVan.Lang.GetString(Var.PluginFileName, "topLabel", "")
        End Get
    End Property

    ReadOnly Property PluginVersion() As String Implements garraVan.IPlugin.PluginVersion
        Get
            Return Assembly.GetExecutingAssembly().GetName().Version.ToString()
        End Get
    End Property

    ReadOnly Property PluginZone() As Integer Implements garraVan.IPlugin.PluginZone
        Get
            Return Var.PluginZone
        End Get
    End Property

    ReadOnly Property NotifyOnTrackChange() As Boolean Implements garraVan.IPlugin.NotifyOnTrackChange
        Get
            Return True
        End Get
    End Property

    ReadOnly Property NotifyOnUIChange() As Boolean Implements garraVan.IPlugin.NotifyOnUIChange
        Get
            Return False
        End Get
    End Property

    ReadOnly Property NotifyOnPlaylistChange() As Boolean Implements garraVan.IPlugin.NotifyOnPlaylistChange
        Get
            Return False
        End Get
    End Property

    ReadOnly Property HasActions() As Boolean Implements garraVan.IPlugin.HasActions
        Get
            Return False
        End Get
    End Property
#End Region

#Region " Plugin Functions "
    Sub ShowMain() Implements garraVan.IPlugin.ShowMain
        Dim newMain As New FormMain(Me)
        newMain.Show()
    End Sub

    Sub ShowConfig() Implements garraVan.IPlugin.ShowConfig
        Dim newMain As New FormMain(Me)
        newMain.Show()
    End Sub

    Sub ShowAbout() Implements garraVan.IPlugin.ShowAbout
        MsgBox(DateTime.Now.Year.ToString & " EXAMPLE SOFTWARE - All Rights Reserved!", MsgBoxStyle.Information, PluginTitle)
    End Sub

    Sub ReloadLanguage() Implements garraVan.IPlugin.ReloadLanguage
    End Sub

    Sub ReloadCategories() Implements garraVan.IPlugin.ReloadCategories
    End Sub
#End Region

#Region " Delegates "
    ''' <summary>
    ''' Reads back what FormMain's Save writes: the settings and the four target lists.
    ''' </summary>
    Sub Initialize(ByVal Host As garraVan.IHost) Implements garraVan.IPlugin.Initialize
        MyHost = Host
        PluginFileName = Assembly.GetExecutingAssembly().GetName().Name
        Var.PluginName = PluginName

        CustomTitle = MyHost.GetSetting(PluginFileName, "CustomTitle", "")
        TargetPath = MyHost.GetSetting(PluginFileName, "TargetPath", "C:\NowPlaying.txt")
        txtFileTemplate = MyHost.GetSetting(PluginFileName, "txtFileTemplate", "")
        Export2File = MyHost.GetSetting(PluginFileName, "Export2File", "False")
        Export2Serial = MyHost.GetSetting(PluginFileName, "Export2Serial", "False")
        WebExport = MyHost.GetSetting(PluginFileName, "Export2Web", "False")
        StreamServerExport = MyHost.GetSetting(PluginFileName, "StreamServerExport", "False")
        NetExport = MyHost.GetSetting(PluginFileName, "NetEnable", "False")
        TrackTypes.Clear()
        For Each t As String In MyHost.GetSetting(PluginFileName, "TypesToExport", "0;2;5;").Split(New Char() {";"c}, StringSplitOptions.RemoveEmptyEntries)
            TrackTypes.Add(CInt(t))
        Next
        Select Case CInt(garraVan.Settings.Item(PluginFileName, "txtEncoding", "0"))
            Case 1 : txtEncoding = Text.Encoding.ASCII
            Case 2 : txtEncoding = Text.Encoding.BigEndianUnicode
            Case 3 : txtEncoding = Text.Encoding.Unicode
            Case 4 : txtEncoding = Text.Encoding.UTF7
            Case 5 : txtEncoding = Text.Encoding.UTF8
            Case 6 : txtEncoding = Text.Encoding.UTF32
            Case Else : txtEncoding = Text.Encoding.Default
        End Select

        Dim serial As New SerialExport
        ListSerial = serial.SerialSet
        listWEB = WebListSet
        listNetwork = NetworkListSet
        listStreamServer = StreamServerListSet
    End Sub

    Sub Closing() Implements garraVan.IPlugin.Closing
    End Sub

    Sub StateChanged(ByVal Feature As garraVan.Features, ByVal e As Object) Implements garraVan.IPlugin.StateChanged
    End Sub
#End Region

#Region " Implementation "
    Sub KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Implements garraVan.IPlugin.KeyDown
    End Sub

    Sub TrackChanged(ByVal dtr As garraVan.TrackPlayer) Implements garraVan.IPlugin.TrackChanged
        ' Only the track types checked in the Filters tab are sent.
        If Not TrackTypes.Contains(dtr.TrackData.TrackType) Then Exit Sub
        NowPlaying = dtr.TrackData
        Export(NowPlaying)
    End Sub

    Sub AddTrack2Plugin(ByVal trackID As Integer, ByVal TriggerOn As Long, Optional ByVal Position As Integer = -1) Implements garraVan.IPlugin.AddTrack2Plugin
    End Sub

    Sub AddTrack2Plugin(ByVal trackID As garraVan.TrackPlayer, ByVal TriggerOn As Long, Optional ByVal Position As Integer = -1) Implements garraVan.IPlugin.AddTrack2Plugin
    End Sub

    Sub PlaylistChanged() Implements garraVan.IPlugin.PlaylistChanged
    End Sub

    Sub AutoDJStateChanged(ByVal newState As Boolean) Implements garraVan.IPlugin.AutoDJStateChanged
    End Sub

    Sub AssistedStateChanged(ByVal newState As Boolean) Implements garraVan.IPlugin.AssistedStateChanged
    End Sub

    Sub InputStateChanged(ByVal newState As Boolean) Implements garraVan.IPlugin.InputStateChanged
    End Sub

    Function AvailableActions() As List(Of garraVan.Events.EventAction) Implements garraVan.IPlugin.AvailableActions
        Return New List(Of garraVan.Events.EventAction)
    End Function

    Function LoadGUI() As System.Windows.Forms.UserControl Implements garraVan.IPlugin.LoadGUI
        Return Nothing
    End Function

    Function RunAction(ByVal ActionName As String, ByVal args() As String) As Boolean Implements garraVan.IPlugin.RunAction
        Return False
    End Function
#End Region
End Class
