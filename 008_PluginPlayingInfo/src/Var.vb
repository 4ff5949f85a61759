''' <summary>
''' Holds the state shared by the plugin class and its helpers: the host reference, the plugin file
''' name and every output setting. Initialize fills most fields through LoadSettings, so the initial
''' values below apply only until it runs.
''' </summary>
Public Module Var

#Region " Public Variables "

    Friend MyHost As garraVan.IHost
    Friend PluginFileName As String
    Friend PluginName As String
    Friend PluginZone As Integer = 2
    Friend StationName As String = ""
    Friend StationSlogan As String = ""
    ''' <summary>
    ''' Stays Nothing until Initialize, TrackChanged or UpdateTitleNow(True) copies the host's title
    ''' into it.
    ''' </summary>
    Friend CustomTitle As String = Nothing
    Friend Export2File As Boolean = False
    Friend TargetPath As String = ""
    Friend txtFileTemplate As String = ""
    Friend Export2Web As Boolean = False
    Friend TargetURL As String = ""
    Friend TargetPassword As String = ""
    Friend WebMethod As Integer = 0
    Friend CustomData As String = ""
    Friend SerialTemplate As String = ""
    Friend Export2Serial As Boolean = False
    ''' <summary>
    ''' The text "NO SERIAL PORT" here makes NewClass skip serial output in UpdateTitleNow and
    ''' InputStateChanged.
    ''' </summary>
    Friend TargetPort As String = ""
    Friend Serialdtr As Boolean = False
    Friend Serialrts As Boolean = False
    Friend SerialBaudRate As Integer = 0
    Friend SerialHandshake As Integer = 0
    Friend SerialParity As Integer = 0
    Friend SerialStopBits As Integer = 0
    Friend SerialDataBits As Integer = 0
    Friend txtEncoding As Text.Encoding = Text.Encoding.Default
    ''' <summary>
    ''' LoadSettings replaces this True with its own "False" default when no setting is stored.
    ''' </summary>
    Friend NetEnable As Boolean = True
    Friend NetProtocol As Integer = 0
    Friend NetPort As Integer = 8888
    Friend NetTemplate As String = ""
    Friend NetIP As String = "127.0.0.1"

#End Region

End Module
