''' <summary>
''' Module-wide state shared by the plugin forms: host, settings file name, zone, window mode and
''' grid size.
''' </summary>
Public Module Var
    Friend SepWindow As Boolean = False
    Friend MyHost As garraVan.IHost
    Friend PluginFileName As String
    Friend PluginName As String
    Friend pluginZone As Int32 = 2
    Friend swRows As Int32 = 4
    Friend swColumns As Int32 = 8
    Friend DefaultCartID As Int32 = 0
End Module
