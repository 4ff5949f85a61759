' Holds the process-wide state that the plugin class and every per-call service instance share:
' the command names opt accepts, the host reference, the loaded settings, the cached now-playing
' track and the captured UI thread. NotOnUI and OnUI let service operations run their host calls
' on that thread synchronously.
Imports garraVan

Module Var
    ''' <summary>
    ''' Members are matched by exact name against the command query value, so renaming one changes
    ''' the public command string.
    ''' </summary>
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
    ''' <summary>
    ''' The plugin's first host instance is built from this default before Initialize reads the
    ''' stored address.
    ''' </summary>
    Friend sIP As String = "http://127.0.0.1:8080/"
    Friend xPass As String = ""
    Friend AutoStart As Boolean = False
    Friend LogMe As Boolean = False
    Friend NowPlaying As TrackPlayer = Nothing
    ''' <summary>
    ''' The host's UI thread, taken in Initialize: requests arrive on WCF threads, and OnUI runs
    ''' their host calls there, as 029 does through ProgressChanged.
    ''' </summary>
    Friend UiContext As Threading.SynchronizationContext = Nothing
    Friend UiThreadID As Integer = -1

    Friend Function NotOnUI() As Boolean
        ' Stays False until Initialize captures a context; until then, operations run on whatever
        ' thread delivered them.
        Return UiContext IsNot Nothing AndAlso Threading.Thread.CurrentThread.ManagedThreadId <> UiThreadID
    End Function

    ''' <summary>
    ''' Send blocks the WCF thread until f has run on the UI thread, then hands back its result
    ''' through r. The caller's OperationContext is carried across so WebOperationContext works
    ''' inside f, and is cleared afterwards so the UI thread keeps no request's context.
    ''' </summary>
    Friend Function OnUI(Of T)(f As Func(Of T)) As T
        Dim r As T = Nothing
        Dim oc As ServiceModel.OperationContext = ServiceModel.OperationContext.Current
        UiContext.Send(Sub()
                           ServiceModel.OperationContext.Current = oc
                           r = f()
                           ServiceModel.OperationContext.Current = Nothing
                       End Sub, Nothing)
        Return r
    End Function

End Module
