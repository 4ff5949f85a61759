''' <summary>
''' Shared state: PluginLocation holds the app domain's base directory, and the other fields start
''' as Nothing.
''' </summary>
Public Module Var
    Friend PluginLocation As String = AppDomain.CurrentDomain.BaseDirectory
    Friend MyHost As garraVan.IHost
    Friend PluginName, PluginFileName As String
End Module
