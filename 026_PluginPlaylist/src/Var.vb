Public Module Var
    Friend MyHost As garraVan.IHost
    ''' <summary>
    ''' Host application's base folder, which may differ from where the add-on file sits.
    ''' </summary>
    Friend PluginLocation As String = AppDomain.CurrentDomain.BaseDirectory
    Friend PluginFileName As String
    Friend PluginName As String
    Friend PlaylistStyle As Integer = 0
    Friend cartsNo As Integer = 5
    Friend PluginZone As Integer = 1
    Friend SlotsTotal As Integer = 8
    ''' <summary>
    ''' Shows each slot's output-card button (SlotPlayer.Assigned); no setting turns it on.
    ''' </summary>
    Friend monitorAudioSlots As Boolean = False
End Module
