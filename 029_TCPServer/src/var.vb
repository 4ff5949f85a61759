''' <summary>
''' Holds the host reference and the plugin settings that TCPServer loads and the server reads, with
''' initial values equal to the defaults Initialize passes to GetSetting. WebScriptCommand
''' enumerates the remote commands and ends with UnknownCommand.
''' </summary>
Public Module Var
    Friend MyHost As garraVan.IHost
    Friend PluginFileName As String
    Friend sIP As String = "127.0.0.1", sPort As Integer = 4444, xPass As String = ""
    Friend AutoStart As Boolean = False
    Friend LogMe As Boolean = False
        
    Friend Enum WebScriptCommand
        PlayPlaylistTrack
        StopPlayer
        PausePlayer
        UnpausePlayer
        RestartPlayer
        PlayFromIntro
        ClearPlaylist
        LoadTrackToTop
        LoadTrackToBottom
        LoadPlaylist
        EnableAutoDJ
        DisableAutoDJ
        EnableAssisted
        DisableAssisted
        EnableEvents
        DisableEvents
        RefreshEvents
        EnableInput
        DisableInput
        PlaycartByNumber
        UnknownCommand
    End Enum
End Module
