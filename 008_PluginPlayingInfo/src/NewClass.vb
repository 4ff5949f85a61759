' Connects the host player to several now-playing outputs: a text file, a web request, a serial
' port and a network broadcast. Initialize must run first, because it stores the host and the
' plugin file name in the shared Var module and then loads every setting from that section. After
' that, TrackChanged, InputStateChanged and UpdateTitleNow read the Export2File, Export2Web,
' Export2Serial and NetEnable flags in Var and pass either the current track or Nothing to each
' helper class. RunAction lets host events change the host's main title through the two actions
' that AvailableActions publishes.
Imports System.Reflection

Public Class NewClass
    Implements garraVan.IPlugin

#Region " Public Variables "

    ''' <summary>
    ''' The list handed out by AvailableActions; it lives as long as the plugin instance.
    ''' </summary>
    Private MyEvents As New List(Of garraVan.Events.EventAction)
    ''' <summary>
    ''' Each output helper is created once per plugin instance and reused on every send.
    ''' </summary>
    Private SerialClass As New ClassSerial
    Private updateCls As New ClassUpdateTXT
    Private updateWeb As New ClassWeb
    Private NetBroadcast As New ClassNetwork
    ''' <summary>
    ''' The last track seen by TrackChanged, kept so UpdateTitleNow(False) can resend it.
    ''' </summary>
    Private NowPlaying As garraVan.SongData

#End Region

#Region " EventActions "

    ''' <summary>
    ''' True pushes the host's title, taken into CustomTitle, to each enabled output (Nothing for
    ''' track data). False resends NowPlaying,
    ''' the track from the last TrackChanged, which is still Nothing until a track has changed.
    ''' </summary>
    Friend WriteOnly Property UpdateTitleNow() As Boolean
        Set(ByVal value As Boolean)
            If value = True Then
                CustomTitle = MyHost.titleMain
                If Export2File = True Then updateCls.UpdateTXTFile(Nothing)
                If Export2Web = True Then updateWeb.WRequest(Nothing)
                ' VB's And evaluates both sides; serial output also needs the template file to
                ' exist and the port not to be the "NO SERIAL PORT" marker.
                If Export2Serial = True And TargetPort <> "NO SERIAL PORT" Then If IO.File.Exists(SerialTemplate) Then SerialClass.Send2Serial(Nothing)
            Else
                If Export2File = True Then updateCls.UpdateTXTFile(NowPlaying)
                If Export2Web = True Then updateWeb.WRequest(NowPlaying)
                If Export2Serial = True And TargetPort <> "NO SERIAL PORT" Then If IO.File.Exists(SerialTemplate) Then SerialClass.Send2Serial(NowPlaying)
            End If
        End Set
    End Property

#End Region

#Region " Plugin Properties "
    ReadOnly Property PluginName() As String Implements garraVan.IPlugin.PluginName
        Get
            Return "Playing Info"
        End Get
    End Property

    ReadOnly Property PluginTitle() As String Implements garraVan.IPlugin.PluginTitle
        Get
            ' The section name is PluginFileName, which is set only in Initialize; the empty
            ' default is used when the language key is missing.
            Return garraVan.Lang.GetString(Var.PluginFileName, "MainTitle", "")
        End Get
    End Property

    ReadOnly Property PluginDescription() As String Implements garraVan.IPlugin.PluginDescription
        Get
            Return garraVan.Lang.GetString(Var.PluginFileName, "topLabel", "")
        End Get
    End Property


    ReadOnly Property PluginVersion() As String Implements garraVan.IPlugin.PluginVersion
        Get
            Return Reflection.Assembly.GetExecutingAssembly().GetName().Version.ToString()
        End Get
    End Property

    ReadOnly Property PluginZone() As Integer Implements garraVan.IPlugin.PluginZone
        Get
            Return Var.PluginZone
        End Get
    End Property

    ''' <summary>
    ''' These flags tell the host which notifications to deliver: track and UI changes, but no
    ''' playlist changes.
    ''' </summary>
    ReadOnly Property NotifyOnTrackChange() As Boolean Implements garraVan.IPlugin.NotifyOnTrackChange
        Get
            Return True
        End Get
    End Property

    ReadOnly Property NotifyOnUIChange() As Boolean Implements garraVan.IPlugin.NotifyOnUIChange
        Get
            Return True
        End Get
    End Property

    ReadOnly Property NotifyOnPlaylistChange() As Boolean Implements garraVan.IPlugin.NotifyOnPlaylistChange
        Get
            Return False
        End Get
    End Property

    ReadOnly Property HasActions() As Boolean Implements garraVan.IPlugin.HasActions
        Get
            Return True
        End Get
    End Property

#End Region

#Region " Plugin Functions "
    Sub ShowMain() Implements garraVan.IPlugin.ShowMain
        ' Each call opens a new window; ShowConfig below opens the same form.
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

    Sub Initialize(ByVal Host As garraVan.IHost) Implements garraVan.IPlugin.Initialize
        MyHost = Host
        ' The assembly name becomes the settings and language section, so it must be set before
        ' LoadSettings runs.
        PluginFileName = Assembly.GetExecutingAssembly().GetName().Name

        ' Unqualified PluginName means the property here ("Playing Info"), so the module field is
        ' named in full; AvailableActions labels its actions with it.
        Var.PluginName = PluginName

        LoadSettings()
        UpdateInfo()
    End Sub

    Sub Closing() Implements garraVan.IPlugin.Closing
    End Sub

    Sub StateChanged(ByVal Feature As garraVan.Features, ByVal e As Object) Implements garraVan.IPlugin.StateChanged
    End Sub

    Private Sub LoadSettings()
        ' Defaults are given as strings such as "False" or "21100" and are converted to the type
        ' of each Var field on assignment.
        CustomTitle = MyHost.GetSetting(PluginFileName, "CustomTitle", "")
        Export2File = MyHost.GetSetting(PluginFileName, "Export2File", "False")
        TargetPath = MyHost.GetSetting(PluginFileName, "TargetPath", "C:\NowPlaying.txt")
        txtFileTemplate = MyHost.GetSetting(PluginFileName, "txtFileTemplate", "")
        Export2Web = MyHost.GetSetting(PluginFileName, "Export2Web", "False")
        TargetPassword = MyHost.GetSetting(PluginFileName, "TargetPassword", "changeme")
        TargetURL = MyHost.GetSetting(PluginFileName, "TargetURL", "http://")
        ' WebMethod and txtEncoding come from garraVan.Settings.Item, not from MyHost.GetSetting.
        WebMethod = garraVan.Settings.Item(PluginFileName, "WebMethod", "0")
        ' The value is stored under the key "TargetData".
        CustomData = MyHost.GetSetting(PluginFileName, "TargetData", "-")

        Export2Serial = MyHost.GetSetting(PluginFileName, "Export2Serial", "False")
        SerialTemplate = MyHost.GetSetting(PluginFileName, "SerialTemplate", "")
        TargetPort = MyHost.GetSetting(PluginFileName, "TargetPort", "COM1")
        Serialdtr = MyHost.GetSetting(PluginFileName, "Serialdtr", "False")
        Serialrts = MyHost.GetSetting(PluginFileName, "Serialrts", "False")
        SerialBaudRate = MyHost.GetSetting(PluginFileName, "SerialBaudRate", "1")
        SerialHandshake = MyHost.GetSetting(PluginFileName, "SerialHandshake", "0")
        SerialParity = MyHost.GetSetting(PluginFileName, "SerialParity", "0")
        SerialStopBits = MyHost.GetSetting(PluginFileName, "SerialStopBits", "1")
        SerialDataBits = MyHost.GetSetting(PluginFileName, "SerialDataBits", "8")

        ' A stored "5" selects UTF8; any number outside 0 to 6 falls back to Default; a value CInt
        ' cannot convert throws out of LoadSettings and so out of Initialize.
        Select Case CInt(garraVan.Settings.Item(PluginFileName, "txtEncoding", "0"))
            Case 0
                txtEncoding = Text.Encoding.Default
            Case 1
                txtEncoding = Text.Encoding.ASCII
            Case 2
                txtEncoding = Text.Encoding.BigEndianUnicode
            Case 3
                txtEncoding = Text.Encoding.Unicode
            Case 4
                txtEncoding = Text.Encoding.UTF7
            Case 5
                txtEncoding = Text.Encoding.UTF8
            Case 6
                txtEncoding = Text.Encoding.UTF32
            Case Else
                txtEncoding = Text.Encoding.Default
        End Select

        NetEnable = MyHost.GetSetting(PluginFileName, "NetEnable", "False")
        NetProtocol = MyHost.GetSetting(PluginFileName, "NetProtocol", "0")
        NetPort = MyHost.GetSetting(PluginFileName, "NetPort", "21100")
        NetTemplate = MyHost.GetSetting(PluginFileName, "NetTemplate", "")
        NetIP = MyHost.GetSetting(PluginFileName, "NetIP", "127.0.0.1")
    End Sub

    Private Sub UpdateInfo()
        ' A failed read is swallowed, so StationName and StationSlogan keep their earlier values
        ' ("" at start).
        Try 'StationName
            StationName = MyHost.GetSetting("settings_general", "StationName", "0")
            StationSlogan = MyHost.GetSetting("settings_general", "StationSlogan", "0")
        Catch ex As Exception

        End Try

    End Sub

#End Region

#Region " Implementation "

    Sub KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Implements garraVan.IPlugin.KeyDown
        'nothing to do here
    End Sub

    Sub TrackChanged(ByVal dtr As garraVan.TrackPlayer) Implements garraVan.IPlugin.TrackChanged
        ' Stored before any output so a later UpdateTitleNow(False) resends this track.
        NowPlaying = dtr.TrackData

        ' The title is refreshed from the host before any output is sent.
        CustomTitle = MyHost.titleMain

        If Export2File = True Then updateCls.UpdateTXTFile(dtr.TrackData)

        If Export2Web = True Then updateWeb.WRequest(dtr.TrackData)

        ' The network broadcast is sent only from here, not from UpdateTitleNow or
        ' InputStateChanged.
        If NetEnable = True Then NetBroadcast.NetworkUpdate(dtr.TrackData)

        ' Here serial output checks only Export2Serial, with no port or template-file test.
        If Export2Serial = True Then SerialClass.Send2Serial(dtr.TrackData)
    End Sub

    Sub AddTrack2Plugin(ByVal trackID As Integer, ByVal TriggerOn As Long, Optional ByVal Position As Integer = -1) Implements garraVan.IPlugin.AddTrack2Plugin
        'nothing to do here
    End Sub

    Sub AddTrack2Plugin(ByVal trackID As garraVan.TrackPlayer, ByVal TriggerOn As Long, Optional ByVal Position As Integer = -1) Implements garraVan.IPlugin.AddTrack2Plugin
        'nothing to do here
    End Sub

    Sub PlaylistChanged() Implements garraVan.IPlugin.PlaylistChanged
        'nothing to do here
    End Sub

    Sub AutoDJStateChanged(ByVal newState As Boolean) Implements garraVan.IPlugin.AutoDJStateChanged
        'nothing to do here
    End Sub

    Sub AssistedStateChanged(ByVal newState As Boolean) Implements garraVan.IPlugin.AssistedStateChanged
        'nothing to do here
    End Sub

    Sub InputStateChanged(ByVal newState As Boolean) Implements garraVan.IPlugin.InputStateChanged
        ' newState is not read; the outputs are resent with Nothing for track data only when the
        ' host's line-in title flag is on, and CustomTitle is not refreshed here.
        If garraVan.Vars.EnableLineInTitle = True Then
            If Export2File = True Then updateCls.UpdateTXTFile(Nothing)
            If Export2Web = True Then updateWeb.WRequest(Nothing)
            If Export2Serial = True And TargetPort <> "NO SERIAL PORT" Then If IO.File.Exists(SerialTemplate) Then SerialClass.Send2Serial(Nothing)
        End If
    End Sub

    Function AvailableActions() As List(Of garraVan.Events.EventAction) Implements garraVan.IPlugin.AvailableActions
        ' The action names must match the Case labels in RunAction exactly.
        Dim AutoTitle As New garraVan.Events.EventAction(Var.PluginName, "Enable Auto Title", garraVan.PluginActionTypes.Bool, "Enables the automatic title display.")
        MyEvents.Add(AutoTitle)
        ' This local shadows the CustomTitle field of Var inside this function.
        Dim CustomTitle As New garraVan.Events.EventAction(Var.PluginName, "Set Custom Title", garraVan.PluginActionTypes.String, "Add new title as argument. Don't use semicolon!")
        MyEvents.Add(CustomTitle)
        Return MyEvents
    End Function

    Function LoadGUI() As System.Windows.Forms.UserControl Implements garraVan.IPlugin.LoadGUI
        Return Nothing
    End Function

    Function RunAction(ByVal ActionName As String, ByVal args() As String) As Boolean Implements garraVan.IPlugin.RunAction
        Select Case ActionName
            Case "Enable Auto Title"
                ' Setting the host title to Nothing clears any custom title.
                MyHost.titleMain = Nothing
            Case "Set Custom Title"
                ' With no arguments the host title stays unchanged; names not listed above do
                ' nothing.
                If args.Length > 0 Then MyHost.titleMain = args(0).ToString()
        End Select
    End Function

#End Region
End Class
