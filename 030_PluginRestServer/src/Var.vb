Imports garraVan

Module Var
    Enum WebScriptCommand
        PlayPlaylistTrack
        RemovePlaylistTrack
        StopPlayer
        PausePlayer
        RestartPlayer
        PlayFromIntro
        [Loop]
        Record
        ClearPlaylist
        LoadTrackToTop
        LoadTrackToBottom
        LoadPlaylist
        EnableAutoDJ
        EnableAssisted
        EnableEvents
        RefreshEvents
        RunEvent
        EnableInput
        PlaycartByNumber
        StatusAutoDJ
        StatusAssisted
        StatusInput
        StatusQueue
        UnknownCommand
    End Enum

    Friend MyHost As IHost
    Friend PluginFileName As String
    Friend PluginName As String
    Friend PluginZone As Integer = 2
    Friend sIP As String = "http://127.0.0.1:8080/"
    Friend xPass As String = ""
    Friend AutoStart As Boolean = False
    Friend LogMe As Boolean = False
    Friend NowPlaying As TrackPlayer = Nothing

End Module
