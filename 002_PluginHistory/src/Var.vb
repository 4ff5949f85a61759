''' <summary>
''' Settings shared by the history plugin: host reference, plugin names, grid row limit and
''' listener-file options.
''' </summary>
Public Module Var

    Friend MyHost As garraVan.IHost

    Friend PluginFileName As String
    Friend PluginName As String
    Friend RowsDisplay As Integer = 30
    Friend PluginZone As Integer = 3

    Friend ShowListeners As Boolean = False
    Friend ListenersFile As String = ""

End Module
