''' <summary>
''' Shared plugin state: the host interface, plugin file and display names, a zone number that
''' defaults to 2, the padActions a button can trigger (NoAction is 0, the others count up in
''' order), and padButtons, which binds a button id to one action.
''' </summary>
Module Var
    Friend MyHost As garraVan.IHost
    Friend PluginFileName As String
    Friend PluginName As String
    Friend PluginZone As Integer = 2

    Friend Enum padActions
        NoAction = 0
        PlayTrack1
        PlayTrack2
        PlayTrack3
        PlayTrack4
        PlayTrack5
        PlayTrack6
        PlayTrack7
        PlayTrack8
        PlayTrack9
        PlayTrack10
        PlayCart1
        PlayCart2
        PlayCart3
        PlayCart4
        PlayCart5
        PlayCart6
        PlayCart7
        PlayCart8
        PlayCart9
        PlayCart10
        StopPlaying
        ClearPlaylist
        ToggleAutoDJ
        ToggleAssisted
        ToggleInput
        RestartPlayingTrack
        PlayFromIntro
    End Enum

    Friend Class padButtons
        Friend buttonID As Integer
        Friend buttonAction As padActions
    End Class
End Module
