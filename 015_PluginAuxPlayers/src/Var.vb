''' <summary>
''' Variables for the Plugin.
''' </summary>
''' <remarks></remarks>
Public Module Var
#Region "Public Variables"
    ''' <summary>
    ''' IHost variable, Used to load the Host functions.
    ''' </summary>
    ''' <remarks></remarks>
    Friend MyHost As garraVan.IHost
    ''' <summary>
    ''' String Variable, This is used to load the Plugin file name.
    ''' </summary>
    ''' <remarks></remarks>
    Friend PluginFileName As String
    ''' <summary>
    ''' Set in Initialize from the plugin's fixed name and used as the source name for its actions.
    ''' </summary>
    Friend PluginName As String

    ''' <summary>
    ''' Plugin Zone. This is what Zone the Plugin Director will use to load the plugin.
    ''' </summary>
    ''' <remarks></remarks>
    Friend PluginZone As Integer = 4
    ''' <summary>
    ''' How many Players to create.
    ''' </summary>
    ''' <remarks></remarks>
    Friend playerCount As Integer = 3
    ''' <summary>
    ''' Fade time in milliseconds when a player stops; 0 disables it. The dialog allows 0 to 10000.
    ''' </summary>
    Friend StopFadeDuration As Integer = 0
#End Region

#Region "Private Variables"
#End Region

End Module
