Public Module Var
    ''' <summary>
    ''' Host that receives the database queries.
    ''' </summary>
    Friend MyHost As garraVan.IHost
    ''' <summary>
    ''' Key for this plugin's strings in garraVan.Lang.
    ''' </summary>
    Friend PluginFileName As String
    Friend PluginName As String
End Module

''' <summary>
''' Which list the window shows: the search results or one of the two duplicate views.
''' </summary>
Friend Enum DuplicateTypes
    None = 0
    ArtistAndTitle = 1
    Title = 2
End Enum
