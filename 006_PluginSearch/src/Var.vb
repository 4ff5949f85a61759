Imports PluginInterface
Imports garraVan

''' <summary>
''' Holds the plugin's shared host handle and settings; AdvancedFilters decides whether PopulateTree
''' builds the tree or the drop-down lists.
''' </summary>
Public Module Var
    Friend MyHost As IHost

    Friend PluginFileName As String
    Friend PluginName As String
    Friend RealTimeRefresh As Boolean = False
    Friend PluginZone As Integer = 2
    Friend AlbumSearch As Boolean = False
    Friend AdvancedFilters As Boolean = False
End Module
