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
