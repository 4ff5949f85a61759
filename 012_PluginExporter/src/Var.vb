''' <summary>
''' Assembly-wide shared state: host reference, plugin file name, plugin name, and zone (default 2).
''' </summary>
Friend Module Var
    Friend MyHost As garraVan.IHost
    Friend PluginFileName As String
    Friend PluginName As String
    Friend PluginZone As Integer = 2
End Module
