' Announces the current time by playing a recorded hour clip and then, unless it is exactly on the
' hour, a minute clip. The clips come from a SayTime folder beside the plugin assembly. SayTimeNow
' builds the paths, creates the BASS streams, ducks the current track, starts the hour clip and
' launches bgWorker. The worker's DoWork loop polls every 50 ms to chain the minute clip after the
' hour clip and free both streams. Its final progress report optionally resumes the playlist and
' restores the host's assisted mode.
Imports garraVan
Imports garraVan.Events
Imports System.Threading
Imports un4seen.Bass
Imports un4seen.Bass.AddOn.Mix
Imports System.IO
Imports System.ComponentModel

Friend Class ClassHour
    Private PlayerHour As Integer
    Private PlayerMinute As Integer
    Private thisHour As String = ""
    Private thisMinute As String = ""
    ''' <summary>
    ''' Starts as the full assembly file path; the constructor cuts it down to its directory before
    ''' any clip path is built.
    ''' </summary>
    Private PluginPath As String = System.Reflection.Assembly.GetExecutingAssembly.Location
    Private WithEvents bgWorker As New BackgroundWorker
    ''' <summary>
    ''' Loop flag for DoWork, shared across threads: SayTimeNow sets it False before starting the
    ''' worker and True to stop it early, and the loop sets it True itself once both clips are done.
    ''' </summary>
    Private WorkerCancel As Boolean = False
    ''' <summary>
    ''' Host assisted mode as it was before an auto-assisted announcement forced it on; restored in
    ''' bgWorkerReport.
    ''' </summary>
    Private AssistedState As Boolean
    Private AutoAssisted As Boolean = False

    Friend Sub New()
        PluginPath = System.IO.Path.GetDirectoryName(PluginPath)

        bgWorker.WorkerReportsProgress = True
        bgWorker.WorkerSupportsCancellation = True
    End Sub

    ''' <summary>
    ''' A call made while the worker is busy acts as a stop: both streams are stopped and freed, the
    ''' current track is ducked for one second and the worker is cancelled, and no new announcement
    ''' starts on that call.
    ''' </summary>
    Friend Sub SayTimeNow(ByVal SetAutoAssisted As Boolean)
        Bass.BASS_SetDevice(MyHost.GetSoundCard(SoundCards.Main)(0))
        Bass.BASS_ChannelStop(PlayerHour)
        Bass.BASS_ChannelStop(PlayerMinute)
        Bass.BASS_StreamFree(PlayerHour)
        Bass.BASS_StreamFree(PlayerMinute)
        If bgWorker.IsBusy Then
            If Not PluginClass.NowPlaying Is Nothing Then
                PluginClass.NowPlaying.ReduceVolumeForSeconds(1, True, -1)
            End If
            WorkerCancel = True
            bgWorker.CancelAsync()
        Else
            AutoAssisted = SetAutoAssisted

            If SetAutoAssisted = True Then
                AssistedState = MyHost.MainAssisted
            End If

            ' On the hour only the _o hour clip is used, and thisMinute keeps the bare text "00",
            ' which both this method and DoWork test to skip the minute clip. For example, at
            ' 14:05 the paths end in hrs14.mp3 and min05.mp3, and at 14:00 in hrs14_o.mp3.
            thisHour = Now.ToString("HH")
            thisMinute = Now.ToString("mm")
            If thisMinute = "00" Then
                thisHour = PluginPath & "\SayTime\hrs" & thisHour & "_o.mp3"
            Else
                thisHour = PluginPath & "\SayTime\hrs" & thisHour & ".mp3"
                thisMinute = PluginPath & "\SayTime\min" & thisMinute & ".mp3"
            End If
            Dim dblTotalHour As Double = 0
            Dim dblTotalMinute As Double = 0

            ' If the hour clip is missing nothing plays and the worker is not started.
            If System.IO.File.Exists(thisHour) Then
                ' When the input and main sound cards match, the clips are made as decode streams
                ' and fed paused into the main mixer; otherwise they are ordinary streams played
                ' directly on the main device. DoWork repeats this test to start the minute clip
                ' the same way.
                If MyHost.GetSoundCard(SoundCards.Input)(0) = MyHost.GetSoundCard(SoundCards.Main)(0) Then
                    'PLAY HOUR
                    Bass.BASS_SetDevice(MyHost.GetSoundCard(SoundCards.Main)(0))
                    PlayerHour = Bass.BASS_StreamCreateFile(thisHour, 0, 0, BASSFlag.BASS_DEFAULT Or BASSFlag.BASS_SAMPLE_FLOAT Or BASSFlag.BASS_STREAM_PRESCAN Or BASSFlag.BASS_STREAM_DECODE)
                    Bass.BASS_ChannelPause(PlayerHour)
                    dblTotalHour = Bass.BASS_ChannelBytes2Seconds(PlayerHour, Bass.BASS_ChannelGetLength(PlayerHour))
                    If Not PlayerHour = 0 Then
                        Bass.BASS_SetDevice(MyHost.GetSoundCard(SoundCards.Main)(0))
                        BassMix.BASS_Mixer_StreamAddChannel(Vars.MainMixer, PlayerHour, BASSFlag.BASS_MIXER_PAUSE)
                        BassMix.BASS_Mixer_ChannelPause(PlayerHour)

                        If Not thisMinute = "00" Then
                            'PLAY MINUTE
                            Bass.BASS_SetDevice(MyHost.GetSoundCard(SoundCards.Main)(0))
                            PlayerMinute = Bass.BASS_StreamCreateFile(thisMinute, 0, 0, BASSFlag.BASS_DEFAULT Or BASSFlag.BASS_SAMPLE_FLOAT Or BASSFlag.BASS_STREAM_PRESCAN Or BASSFlag.BASS_STREAM_DECODE)
                            dblTotalMinute = Bass.BASS_ChannelBytes2Seconds(PlayerMinute, Bass.BASS_ChannelGetLength(PlayerMinute))
                            If Not PlayerMinute = 0 Then
                                BassMix.BASS_Mixer_ChannelRemove(PlayerMinute)
                                BassMix.BASS_Mixer_StreamAddChannel(Vars.MainMixer, PlayerMinute, BASSFlag.BASS_MIXER_PAUSE)
                                BassMix.BASS_Mixer_ChannelPause(PlayerMinute)
                            End If
                        End If

                        If Not PluginClass.NowPlaying Is Nothing Then
                            ' Ducks the current track for both clip lengths plus half a second,
                            ' e.g. 1.2 s + 0.8 s + 0.5 = 2.5 s.
                            PluginClass.NowPlaying.ReduceVolumeForSeconds(dblTotalHour + dblTotalMinute + 0.5, True, -1)
                        End If

                        Bass.BASS_SetDevice(MyHost.GetSoundCard(SoundCards.Main)(0))
                        BassMix.BASS_Mixer_ChannelPlay(PlayerHour)
                    End If
                Else
                    'PLAY HOUR
                    Bass.BASS_SetDevice(MyHost.GetSoundCard(SoundCards.Main)(0))
                    PlayerHour = Bass.BASS_StreamCreateFile(thisHour, 0, 0, BASSFlag.BASS_DEFAULT Or BASSFlag.BASS_SAMPLE_FLOAT Or BASSFlag.BASS_STREAM_PRESCAN)
                    Bass.BASS_ChannelPause(PlayerHour)
                    dblTotalHour = Bass.BASS_ChannelBytes2Seconds(PlayerHour, Bass.BASS_ChannelGetLength(PlayerHour))
                    If Not thisMinute = "00" Then
                        'PLAY MINUTE
                        PlayerMinute = Bass.BASS_StreamCreateFile(thisMinute, 0, 0, BASSFlag.BASS_DEFAULT Or BASSFlag.BASS_SAMPLE_FLOAT Or BASSFlag.BASS_STREAM_PRESCAN)
                        Bass.BASS_ChannelPause(PlayerMinute)
                        dblTotalMinute = Bass.BASS_ChannelBytes2Seconds(PlayerMinute, Bass.BASS_ChannelGetLength(PlayerMinute))
                    End If

                    If Not PlayerHour = 0 Then
                        If Not PluginClass.NowPlaying Is Nothing Then
                            PluginClass.NowPlaying.ReduceVolumeForSeconds(dblTotalHour + dblTotalMinute + 0.5, True, -1)
                        End If

                        Bass.BASS_SetDevice(MyHost.GetSoundCard(SoundCards.Main)(0))
                        Bass.BASS_ChannelPlay(PlayerHour, False)
                    End If
                End If

                If SetAutoAssisted = True Then
                    ' Forced on for the announcement; the earlier value was saved in
                    ' AssistedState.
                    MyHost.MainAssisted = True
                End If

                WorkerCancel = False
                bgWorker.RunWorkerAsync()
            End If
        End If
    End Sub

    Private Sub bgWorkerWork() Handles bgWorker.DoWork
        Dim Part1Ended As Boolean = False
        Dim Part2Ended As Boolean = False

        ' Each pass waits for the hour channel to stop, then frees it and starts the minute clip,
        ' then waits for the minute channel to stop.
        While WorkerCancel = False
            If Not Bass.BASS_ChannelIsActive(PlayerHour) = BASSActive.BASS_ACTIVE_PLAYING Then
                BassMix.BASS_Mixer_ChannelRemove(PlayerHour)
                Bass.BASS_StreamFree(PlayerHour)
                Part1Ended = True
                If Not thisMinute = "00" Then
                    If MyHost.GetSoundCard(SoundCards.Input)(0) = MyHost.GetSoundCard(SoundCards.Main)(0) Then
                        BassMix.BASS_Mixer_ChannelPlay(PlayerMinute)
                    Else
                        Bass.BASS_ChannelPlay(PlayerMinute, False)
                    End If
                Else
                    Part2Ended = True
                End If
            End If

            If Part1Ended = True And Part2Ended = False Then
                If Not Bass.BASS_ChannelIsActive(PlayerMinute) = BASSActive.BASS_ACTIVE_PLAYING Then
                    BassMix.BASS_Mixer_ChannelRemove(PlayerMinute)
                    Bass.BASS_StreamFree(PlayerMinute)
                    Part2Ended = True
                    WorkerCancel = True
                End If
            End If

            If Part1Ended = True And Part2Ended = True Then
                WorkerCancel = True
            End If
            Thread.Sleep(50)
        End While

        ' Reached on both normal finish and cancellation, so bgWorkerReport runs once per worker
        ' run; the repeated stop and free covers streams still open after an early exit.
        bgWorker.ReportProgress(100)
        bgWorker.CancelAsync()
        Bass.BASS_ChannelStop(PlayerHour)
        Bass.BASS_ChannelStop(PlayerMinute)
        Bass.BASS_StreamFree(PlayerHour)
        Bass.BASS_StreamFree(PlayerMinute)

    End Sub

    ''' <summary>
    ''' Raised through the synchronization context BackgroundWorker captured at RunWorkerAsync; for
    ''' an auto-assisted call it plays playlist track 0 and puts MainAssisted back to its saved
    ''' state.
    ''' </summary>
    Private Sub bgWorkerReport() Handles bgWorker.ProgressChanged
        If AutoAssisted = True Then
            MyHost.PlayPlaylistTrack(0, True)
            MyHost.MainAssisted = AssistedState
        End If
    End Sub

End Class
