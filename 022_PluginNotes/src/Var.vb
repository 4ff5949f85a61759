''' <summary>
''' Friend fields share the host, plugin names and zone across the assembly.
''' </summary>
Module Var
    Friend MyHost As garraVan.IHost
    Friend PluginFileName As String
    Friend PluginName As String
    Friend PluginZone As Integer = 2
End Module
