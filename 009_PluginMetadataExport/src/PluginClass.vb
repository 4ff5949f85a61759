Imports System.Reflection

''' <summary>
''' The plug-in's start: the host loads it, FormMain edits its settings. No code in this part sends
''' metadata, so the track and state notifications have nothing to do.
''' </summary>
Public Class PluginClass
    Implements garraVan.IPlugin

#Region " EventActions "

    ''' <summary>
    ''' Set by FormMain's title button after it has handed the title to the host; there is no
    ''' sender here to push it further.
    ''' </summary>
    Friend WriteOnly Property UpdateTitleNow() As Boolean
        Set(ByVal value As Boolean)
        End Set
    End Property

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
            Return False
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
