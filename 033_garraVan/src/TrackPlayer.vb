' Wraps one BASS audio stream for a track: it loads the track's data into a SongData, creates the
' handle on a chosen sound-card set, plays from cue points, and shapes volume with FX and mixer
' envelopes. Once playback starts, a BackgroundWorker polls the channel position and writes timing
' fields back into TrackData. It also posts progress codes, which ProgressChanged turns into Tick,
' cueNext and cueEnd events or into StopPlayer and Dispose calls. The expected order is LoadInfo,
' then Create, then Play or a PlayFrom method; most members do nothing while TrackData.PlayerID is
' 0. Most BASS calls are preceded by BASS_SetDevice(sCardID) so they target the device picked in
' Create. The class also picks a sweeper for the track from the database and drives an optional
' waveform view.
Imports Un4seen.Bass
Imports Un4seen.Bass.Bass
Imports Un4seen.Bass.AddOn.Fx
Imports Un4seen.Bass.AddOn.Mix
Imports Un4seen.Bass.AddOn.Mix.BassMix

Public Class TrackPlayer
    ''' <summary>
    ''' The events are raised only from bwProgressChanged, so they run on the context that started
    ''' the worker, not on the polling thread.
    ''' </summary>
    Public Event cueIntro()
    Public Event cueNext()
    Public Event cueEnd()
    Public Event Tick()
    ''' <summary>
    ''' Holds cue points in seconds plus matching byte positions in the b-prefixed fields; the
    ''' worker thread writes Position, Elapsed, Remaining and Duration here while the UI reads them.
    ''' </summary>
    Public TrackData As SongData = Nothing
    ''' <summary>
    ''' Set only after a handle was made in Create; Create returns early while it is True, and
    ''' FreePlayer clears it.
    ''' </summary>
    Public IsCreated As Boolean = False
    ''' <summary>
    ''' One-shot guards for the worker's cue checks, so each progress code fires once per run; every
    ''' play, pause and worker start resets them.
    ''' </summary>
    Private trig_Next As Boolean = False
    Private trig_End As Boolean = False
    Private trig_Stop As Boolean = False
    Private trig_Free As Boolean = False
    ''' <summary>
    ''' FX handle of the volume envelope added by ApplyVolumeFades, kept so the envelope can be
    ''' removed before a new one is applied.
    ''' </summary>
    Private EnvelopeID As Integer = 0
    ''' <summary>
    ''' Sync handle of the loop set by LoopPlayer; 0 means no loop is active, and the LoopPlayer
    ''' getter reports exactly that.
    ''' </summary>
    Private SyncLoopID As Integer = 0
    ''' <summary>
    ''' Holding the delegate in a field keeps it reachable for the garbage collector while BASS
    ''' holds the native callback.
    ''' </summary>
    Private SyncLoop As SYNCPROC
    ''' <summary>
    ''' Device number chosen in Create, passed to BASS_SetDevice before channel calls so they act on
    ''' that sound card.
    ''' </summary>
    Private sCardID As Integer
    Private xForm As garraVan.trackWaveForm = Nothing
    Private WithEvents bw As System.ComponentModel.BackgroundWorker = Nothing
    ''' <summary>
    ''' Handle of the DAMP effect from ApplyAGC, removed before a new one is set so effects do not
    ''' stack.
    ''' </summary>
    Private fx As Integer = 0

    Public Sub New()
        ' Initialize track
        TrackData = Nothing
        ' A fresh SongData lets members read TrackData.PlayerID before any load without failing on
        ' Nothing.
        TrackData = New SongData()
        IsCreated = False
    End Sub

    ''' <summary>
    ''' Tears down in order: cancels the worker, drops the waveform view, then frees the stream. It
    ''' is also reached through progress code 5 when AutoFree is on.
    ''' </summary>
    Public Sub Dispose()
        ' Dispose resources
        If Not bw Is Nothing Then
            Try
                bw.CancelAsync()
                bw.Dispose()
            Catch ex As Exception

            End Try
        End If

        ' The waveform object is disposed but xForm keeps its reference.
        If Not xForm Is Nothing Then
            xForm.Dispose()
        End If

        If Not TrackData.PlayerID = 0 Then
            FreePlayer()

            ' With AutoFree the loaded track data is replaced by an empty SongData, so a disposed
            ' player no longer carries the old cues.
            If TrackData.AutoFree Then
                TrackData = Nothing
                TrackData = New SongData()
            End If

            TrackData.PlayerID = 0
        End If
    End Sub

    ''' <summary>
    ''' Frees the BASS stream and marks the player as not created, so a later Create builds a new
    ''' handle.
    ''' </summary>
    Public Sub FreePlayer()
        If Not TrackData.PlayerID = 0 Then
            ' BASS device selection is per thread, so the device is set before the stream is
            ' freed.
            BASS_SetDevice(sCardID)
            Bass.BASS_StreamFree(TrackData.PlayerID)
            TrackData.PlayerID = 0
            ' Freeing the stream also drops its syncs in BASS, so only the stored sync ID is
            ' cleared here.
            SyncLoopID = 0

            ' Dispose resources
            If Not bw Is Nothing Then
                Try
                    bw.CancelAsync()
                    bw.Dispose()
                Catch ex As Exception

                End Try
            End If

            IsCreated = False
        End If
    End Sub

    ' Data info loads
    Public Function LoadInfo(ByVal trackID As Integer, Optional ByVal OnlyEnabled As Boolean = False, Optional ByVal RefreshInfo As Boolean = True) As Boolean
        ' Load track data from DB
        TrackData.ID = trackID
        ' The whole SongData is replaced by what LoadTrackInfo returns; success is judged by that
        ' result having a nonzero ID.
        TrackData = garraVan.Tracks.LoadTrackInfo(trackID, OnlyEnabled, RefreshInfo)
        Return Not TrackData.ID = 0
    End Function

    ''' <summary>
    ''' Loads a track from a file path; it returns True only when the returned data already carries
    ''' a player handle, otherwise it falls through to the default False.
    ''' </summary>
    Public Function LoadInfo(ByVal FilePath As String, ByVal TrackType As Tracks.TrackTypes, Optional ByVal AutoFades As Boolean = True) As Boolean
        TrackData = garraVan.Tracks.GetFileInfo(FilePath, TrackType, AutoFades)

        If Not TrackData.PlayerID = 0 Then
            Return True
        End If
    End Function

    ' Player related actions
    Public Function Create(ByVal soundCardSet As SoundCards, ByVal ApplyFades As Boolean, ByVal AutoFree As Boolean) As Boolean
        If Me.IsCreated Then
            Return True
        End If

        ' AutoFree is stored before any early exit on the create path, and it later decides
        ' whether the worker posts code 5 and whether Dispose resets the data.
        TrackData.AutoFree = AutoFree

        ' Create track handle
        If Not TrackData.PlayerID = 0 Then
            ' An existing handle is freed first, so Create never leaks the previous stream.
            FreePlayer()

            ' Dispose resources
            If Not bw Is Nothing Then
                Try
                    bw.CancelAsync()
                    bw.Dispose()
                Catch ex As Exception

                End Try
            End If
        End If

        Dim result As Boolean = False

        If Not TrackData Is Nothing Then
            ' Each sound-card set maps to element 0 of its own array; unknown values fall back to
            ' the main set.
            Select Case soundCardSet
                Case SoundCards.Main
                    sCardID = sc_main(0)
                Case SoundCards.Sweeper
                    sCardID = sc_sweeper(0)
                Case SoundCards.Aux1
                    sCardID = sc_aux1(0)
                Case SoundCards.Aux2
                    sCardID = sc_aux2(0)
                Case SoundCards.Aux3
                    sCardID = sc_aux3(0)
                Case SoundCards.Aux4
                    sCardID = sc_aux4(0)
                Case SoundCards.Aux5
                    sCardID = sc_aux5(0)
                Case SoundCards.Monitor
                    sCardID = sc_cue(0)
                Case SoundCards.Carts
                    sCardID = sc_carts(0)
                Case SoundCards.VT
                    sCardID = sc_vt(0)
                Case Else
                    sCardID = sc_main(0)
            End Select

            ' CreateTrackHandle fills TrackData.PlayerID; everything after this runs only when it
            ' succeeds.
            result = garraVan.Tracks.CreateTrackHandle(TrackData, soundCardSet, AutoFree)

            If result Then
                History.Add(Me)
                IsCreated = True

                If ApplyFades Then
                    ' Apply fades
                    BASS_SetDevice(sCardID)
                    ' Setting this property adds the volume envelope built from the current cues;
                    ' the device is set first so the FX lands on the right card.
                    ApplyVolumeFades = True
                End If

                ' The worker is created once and reused for later runs; it must support
                ' cancellation because Pause, FreePlayer and Dispose call CancelAsync.
                If bw Is Nothing Then
                    bw = New System.ComponentModel.BackgroundWorker()
                    bw.WorkerSupportsCancellation = True
                    bw.WorkerReportsProgress = True
                End If
            End If
        End If

        Return result
    End Function

    ''' <summary>
    ''' Turns a track that has hook cues into a short teaser that plays only between hook-in and
    ''' hook-out with a 1.5 second tail. Example: hook-in 30 s and hook-out 45 s give cueStart 30,
    ''' cueNext 45, cueEnd 46.5 and Duration 15.
    ''' </summary>
    Public WriteOnly Property CreateHooks As Boolean
        Set(ByVal value As Boolean)
            ' Hooks exist, there are new settings to apply
            If value AndAlso TrackData.HasHooks Then
                ' Apply new settings

                TrackData.TrackType = Tracks.TrackTypes.Teaser
                ' The intro cue is cleared because the teaser starts at the hook, so an intro
                ' count would be meaningless.
                TrackData.cueIntro = 0
                TrackData.bCueIntro = 0

                TrackData.cueStart = TrackData.cueHookIN
                TrackData.cueNext = TrackData.cueHookOut
                TrackData.cueEnd = TrackData.cueHookOut + 1.5

                TrackData.bCueStart = TrackData.bcueHookIN
                TrackData.bCueNext = TrackData.bcueHookOut
                ' The 1.5 second tail is converted to bytes with the channel's own format, so byte
                ' and second cues stay in step.
                TrackData.bCueEnd = TrackData.bcueHookOut + Bass.BASS_ChannelSeconds2Bytes(TrackData.PlayerID, 1.5)

                TrackData.Duration = TrackData.cueNext - TrackData.cueStart
                TrackData.bCueDuration = TrackData.bCueNext - TrackData.bCueStart

                TrackData.FadeOut = 1.5
                TrackData.FadeIn = 0.1
                ' Setting False removes the old envelope by EnvelopeID, and setting True builds a
                ' new one from the hook cues just written.
                ApplyVolumeFades = False
                ApplyVolumeFades = True
            End If
        End Set
    End Property

    ''' <summary>
    ''' Plays from a byte position when one is given (0 or more). Otherwise, with AutoCUE, it seeks
    ''' to the start cue; with neither, it resumes from the current position. The worker is started
    ''' if it is idle.
    ''' </summary>
    Public Function Play(ByVal AutoCUE As Boolean, Optional ByVal position As Long = -1) As Boolean
        Dim playResult As Boolean = False

        If Not TrackData.PlayerID = 0 Then
            ' Clearing the triggers lets cueNext, cueEnd, auto-stop and auto-free fire again for
            ' this run.
            trig_Next = False
            trig_End = False
            trig_Stop = False
            trig_Free = False

            If position >= 0 Then
                setPosition(position)
            ElseIf AutoCUE Then
                ' Internet streams have no meaningful start cue, so they seek to 0.
                If TrackData.TrackType = Tracks.TrackTypes.InternetStream Then
                    setPosition(0)
                Else
                    setPosition(TrackData.bCueStart)
                End If
            End If

            If BASS_SetDevice(sCardID) Then
                ' A channel fed into the main mixer must be controlled through BassMix; a plain
                ' channel uses BASS_ChannelPlay without restarting.
                If TrackData.PlayOnMainMixer Then
                    playResult = BassMix.BASS_Mixer_ChannelPlay(TrackData.PlayerID)
                Else
                    playResult = Bass.BASS_ChannelPlay(TrackData.PlayerID, False)
                End If
            End If

            If Not playResult Then
                ' BASS_ErrorGetCode holds the last error of this thread, so it describes the
                ' failed play call.
                LogMe("Cannot start player! Error msg: " & Bass.BASS_ErrorGetCode.ToString & "! File: " & TrackData.Path, True)
            End If

            ' The polling worker is started here; without it no Tick or cue events would follow
            ' playback.
            If Not bw Is Nothing Then
                If Not bw.IsBusy Then
                    bw.RunWorkerAsync()
                End If
            End If
        End If

        Return playResult
    End Function

    Public Function PlayFromIntro() As Boolean
        Dim playResult As Boolean = False

        ' Starts only when the intro cue lies after the start cue; otherwise it returns False
        ' without touching the player.
        If TrackData.PlayerID <> 0 AndAlso TrackData.bCueIntro > TrackData.bCueStart Then
            trig_Next = False
            trig_End = False
            trig_Stop = False
            trig_Free = False

            setPosition(TrackData.bCueIntro)

            If BASS_SetDevice(sCardID) Then
                If TrackData.PlayOnMainMixer Then
                    playResult = BassMix.BASS_Mixer_ChannelPlay(TrackData.PlayerID)
                Else
                    playResult = Bass.BASS_ChannelPlay(TrackData.PlayerID, False)
                End If
            End If

            If Not playResult Then
                LogMe("Cannot play from intro! Error msg: " & Bass.BASS_ErrorGetCode.ToString & "! File: " & TrackData.Path, True)
            End If

            If Not bw Is Nothing Then
                If Not bw.IsBusy Then
                    bw.RunWorkerAsync()
                End If
            End If
        End If

        Return playResult
    End Function

    Public Function PlayFromLoop() As Boolean
        Dim playResult As Boolean = False

        ' Needs a loop-in cue after the start cue; the seek target is the byte loop-in position.
        If TrackData.PlayerID <> 0 AndAlso TrackData.bCueLoopIn > TrackData.bCueStart Then
            trig_Next = False
            trig_End = False
            trig_Stop = False
            trig_Free = False

            setPosition(TrackData.bCueLoopIn)

            If BASS_SetDevice(sCardID) Then
                If TrackData.PlayOnMainMixer Then
                    playResult = BassMix.BASS_Mixer_ChannelPlay(TrackData.PlayerID)
                Else
                    playResult = Bass.BASS_ChannelPlay(TrackData.PlayerID, False)
                End If
            End If

            If Not playResult Then
                LogMe("Cannot loop player! Error msg: " & Bass.BASS_ErrorGetCode.ToString & "! File: " & TrackData.Path, True)
            End If

            If Not bw Is Nothing Then
                If Not bw.IsBusy Then
                    bw.RunWorkerAsync()
                End If
            End If
        End If

        Return playResult
    End Function

    Public Function PlayFromOutro() As Boolean
        Dim playResult As Boolean = False

        ' Needs an outro cue after the start cue; playback resumes from that byte position.
        If TrackData.PlayerID <> 0 AndAlso TrackData.bCueOutro > TrackData.bCueStart Then
            trig_Next = False
            trig_End = False
            trig_Stop = False
            trig_Free = False

            setPosition(TrackData.bCueOutro)

            If BASS_SetDevice(sCardID) Then
                If TrackData.PlayOnMainMixer Then
                    playResult = BassMix.BASS_Mixer_ChannelPlay(TrackData.PlayerID)
                Else
                    playResult = Bass.BASS_ChannelPlay(TrackData.PlayerID, False)
                End If
            End If

            If Not playResult Then
                LogMe("Cannot play from outro! Error msg: " & Bass.BASS_ErrorGetCode.ToString & "! File: " & TrackData.Path, True)
            End If

            If Not bw Is Nothing Then
                If Not bw.IsBusy Then
                    bw.RunWorkerAsync()
                End If
            End If
        End If

        Return playResult
    End Function

    ''' <summary>
    ''' Pauses through BassMix for mixer channels and plain BASS otherwise, logging the BASS error
    ''' code on failure.
    ''' </summary>
    Public Function Pause() As Boolean
        Dim pauseResult As Boolean = False

        If Not TrackData.PlayerID = 0 Then
            ' The triggers are reset so that events fire again after resuming.
            trig_Next = False
            trig_End = False
            trig_Stop = False
            trig_Free = False

            If BASS_SetDevice(sCardID) Then
                If TrackData.PlayOnMainMixer Then
                    pauseResult = BassMix.BASS_Mixer_ChannelPause(TrackData.PlayerID)
                Else
                    pauseResult = Bass.BASS_ChannelPause(TrackData.PlayerID)
                End If
            End If

            If Not pauseResult Then
                LogMe("Cannot pause player! Error msg: " & Bass.BASS_ErrorGetCode.ToString & "! File: " & TrackData.Path, True)
            End If

            If Not bw Is Nothing Then
                If Not bw.IsBusy Then
                    bw.CancelAsync()
                End If
            End If
        End If

        Return pauseResult
    End Function

    ''' <summary>
    ''' A mixer source has no stop call, so it is paused and rewound to 0; a plain channel is
    ''' stopped with BASS_ChannelStop.
    ''' </summary>
    Public Function StopPlayer() As Boolean
        ' Stop player
        If Not TrackData.PlayerID = 0 Then
            If BASS_SetDevice(sCardID) Then
                If TrackData.PlayOnMainMixer Then
                    BassMix.BASS_Mixer_ChannelPause(TrackData.PlayerID)
                    BassMix.BASS_Mixer_ChannelSetPosition(TrackData.PlayerID, 0)
                Else
                    Bass.BASS_ChannelStop(TrackData.PlayerID)
                End If
            End If
        End If
    End Function

    ''' <summary>
    ''' The Long overload takes a byte position, as used with the b-prefixed cues.
    ''' </summary>
    Public Function setPosition(ByVal Position As Long) As Boolean
        If Not TrackData.PlayerID = 0 Then
            If BASS_SetDevice(sCardID) Then
                If TrackData.PlayOnMainMixer Then
                    BassMix.BASS_Mixer_ChannelSetPosition(TrackData.PlayerID, Position)
                Else
                    Bass.BASS_ChannelSetPosition(TrackData.PlayerID, Position)
                End If
            End If
        End If
    End Function

    ''' <summary>
    ''' The Double overload takes seconds. In the mixer branch they are converted to bytes with the
    ''' channel's format; Bass.Net's BASS_ChannelSetPosition has a seconds overload for the plain
    ''' branch.
    ''' </summary>
    Public Function setPosition(ByVal Position As Double) As Boolean
        If Not TrackData.PlayerID = 0 Then
            If BASS_SetDevice(sCardID) Then
                If TrackData.PlayOnMainMixer Then
                    BassMix.BASS_Mixer_ChannelSetPosition(TrackData.PlayerID, Bass.BASS_ChannelSeconds2Bytes(TrackData.PlayerID, Position))
                Else
                    Bass.BASS_ChannelSetPosition(TrackData.PlayerID, Position)
                End If
            End If
        End If
    End Function

    ''' <summary>
    ''' Jumps ten seconds past the last position sampled by the worker, then plays. Example:
    ''' Position 42.3 seeks to 52.3 s.
    ''' </summary>
    Public Function ForwardTenSeconds() As Boolean
        Dim playResult As Boolean = False

        If Not TrackData.PlayerID = 0 Then
            trig_Next = False
            trig_End = False
            trig_Stop = False
            trig_Free = False

            setPosition(TrackData.Position + 10)

            If BASS_SetDevice(sCardID) Then
                If TrackData.PlayOnMainMixer Then
                    playResult = BassMix.BASS_Mixer_ChannelPlay(TrackData.PlayerID)
                Else
                    playResult = Bass.BASS_ChannelPlay(TrackData.PlayerID, False)
                End If
            End If
        End If

        Return playResult
    End Function

    ''' <summary>
    ''' True swaps in a fresh DAMP effect with the hard preset; False removes the effect whose
    ''' handle is stored in fx.
    ''' </summary>
    Public WriteOnly Property ApplyAGC As Boolean
        Set(ByVal value As Boolean)
            ' Apply AGC
            If value Then
                If Not TrackData.PlayerID = 0 Then
                    If BASS_SetDevice(sCardID) Then
                        ' Any earlier effect is removed first, so repeated calls leave only one
                        ' damper on the channel.
                        Bass.BASS_ChannelRemoveFX(TrackData.PlayerID, fx)
                        Dim agc As New BASS_BFX_DAMP
                        agc.Preset_Hard()
                        ' BASS_ChannelSetFX returns the FX handle that the parameters and a later
                        ' removal need.
                        fx = Bass.BASS_ChannelSetFX(TrackData.PlayerID, BASSFXType.BASS_FX_BFX_DAMP, 1)
                        Bass.BASS_FXSetParameters(fx, agc)
                    End If
                End If
                Exit Property
            End If

            If Not TrackData.PlayerID = 0 Then
                Bass.BASS_ChannelRemoveFX(TrackData.PlayerID, fx)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Despite the name it both reads and sets the channel's BASS volume attribute, where 1 is full
    ''' level.
    ''' </summary>
    Public Property SetTrackVolume As Single
        Get
            BASS_SetDevice(sCardID)
            Dim vol As Single = 0
            BASS_ChannelGetAttribute(TrackData.PlayerID, BASSAttribute.BASS_ATTRIB_VOL, vol)
            Return vol
        End Get
        Set(ByVal value As Single)
            BASS_SetDevice(sCardID)
            BASS_ChannelSetAttribute(TrackData.PlayerID, BASSAttribute.BASS_ATTRIB_VOL, value)
        End Set
    End Property

    ''' <summary>
    ''' In BASS, sliding volume to -1 fades the channel out and then stops it; Speed is the slide
    ''' time in milliseconds.
    ''' </summary>
    Public WriteOnly Property FadeOut(ByVal Speed As Integer) As Boolean
        Set(ByVal value As Boolean)
            If value Then
                If Not TrackData.PlayerID = 0 Then
                    If BASS_SetDevice(sCardID) Then
                        BASS_ChannelSlideAttribute(TrackData.PlayerID, BASSAttribute.BASS_ATTRIB_VOL, -1, Speed)
                    End If
                End If
            End If
        End Set
    End Property

    Public WriteOnly Property ReduceVolume(ByVal Speed As Integer) As Single
        Set(ByVal value As Single)
            ' Negative targets are ignored, so the slide only goes to a volume of 0 or more over
            ' Speed milliseconds.
            If value >= 0 Then
                If Not TrackData.PlayerID = 0 Then
                    If BASS_SetDevice(sCardID) Then
                        BASS_ChannelSlideAttribute(TrackData.PlayerID, BASSAttribute.BASS_ATTRIB_VOL, value, Speed)
                    End If
                End If
            End If
        End Set
    End Property

    ' Set Volume Fades
    Private WriteOnly Property ApplyVolumeFades As Boolean
        Set(ByVal value As Boolean)
            ' True adds a volume-envelope FX with priority 100 shaped by the cues; False removes
            ' the FX stored in EnvelopeID. Example: cueStart 2, FadeIn 0.1, cueEnd 180 and FadeOut
            ' 1.5 give nodes 0→0, 2→0, 2.1→1, 178.5→1, 179.99→0 and 180.01→0.
            If Not TrackData.PlayerID = 0 Then
                If value Then
                    EnvelopeID = BASS_ChannelSetFX(TrackData.PlayerID, BASSFXType.BASS_FX_BFX_VOLUME_ENV, 100)
                    ' An unset end cue (0, as for internet streams) gets no fade-out nodes, so the
                    ' track keeps full level to its end.
                    Dim Nodes(If(TrackData.cueEnd > 0, 5, 2)) As BASS_BFX_ENV_NODE

                    ' at starting point
                    Nodes(0) = New BASS_BFX_ENV_NODE(0, 0) 'start at 0%

                    ' at cue start
                    Nodes(1) = New BASS_BFX_ENV_NODE(TrackData.cueStart, 0) 'start at 0%

                    ' at fade in
                    Nodes(2) = New BASS_BFX_ENV_NODE(TrackData.cueStart + TrackData.FadeIn, 1) 'Fade-in ends at 100%

                    ' The fade-out ends just before cueEnd and holds silence just after it, so
                    ' playback is already silent when the worker reaches the end cue.
                    If TrackData.cueEnd > 0 Then
                        ' at fade out
                        Nodes(3) = New BASS_BFX_ENV_NODE(TrackData.cueEnd - TrackData.FadeOut, 1) 'Fade-out begins at 100%

                        ' at cue end
                        Nodes(4) = New BASS_BFX_ENV_NODE(TrackData.cueEnd - 0.01, 0) 'Fade-out ends at 0%

                        ' at ending point
                        Nodes(5) = New BASS_BFX_ENV_NODE(TrackData.cueEnd + 0.01, 0) 'ending point
                    End If

                    ' apply the envelope
                    Dim env As New BASS_BFX_VOLUME_ENV(Nodes)
                    ' The device is set again right before the parameters are applied, so they
                    ' target this card.
                    BASS_SetDevice(sCardID)
                    Bass.BASS_FXSetParameters(EnvelopeID, env)
                    env = Nothing
                Else
                    BASS_SetDevice(sCardID)
                    Bass.BASS_ChannelRemoveFX(TrackData.PlayerID, EnvelopeID)
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' Ducks the track in the main mixer for a number of seconds using a mixer volume envelope.
    ''' With FadeInOut and duration 5, the level reaches nvol at 0.3 s, holds until 4.8 s, and
    ''' returns to full at 5.3 s. Without FadeInOut, a single node sets full volume at the given
    ''' time.
    ''' </summary>
    Public Function ReduceVolumeForSeconds(ByVal duration As Double, ByVal FadeInOut As Boolean, Optional ByVal lowVol As Single = -1) As Boolean
        Dim dck_env() As BASS_MIXER_NODE
        Dim result As Boolean = False
        If TrackData.PlayerID = 0 Then
            Return result
        End If

        Dim nvol As Single = 0

        ' -1 means no level was given, so the level comes from vol_onsweeper divided by 10.
        If lowVol = -1 Then
            nvol = vol_onsweeper / 10
        Else
            nvol = lowVol
        End If

        ' Node positions are converted with MainMixer's byte rate, so the main device is selected
        ' for these calls.
        BASS_SetDevice(sc_main(0))

        If FadeInOut Then
            ReDim dck_env(2)

            dck_env(0) = New BASS_MIXER_NODE(Bass.BASS_ChannelSeconds2Bytes(MainMixer, 0.3F), nvol)
            dck_env(1) = New BASS_MIXER_NODE(Bass.BASS_ChannelSeconds2Bytes(MainMixer, duration - 0.2F), nvol)
            dck_env(2) = New BASS_MIXER_NODE(Bass.BASS_ChannelSeconds2Bytes(MainMixer, duration + 0.3F), 1)

            ' The envelope is applied only while the track is playing; otherwise the result stays
            ' False.
            If IsPlaying Then
                result = BASS_Mixer_ChannelSetEnvelope(TrackData.PlayerID, BASSMIXEnvelope.BASS_MIXER_ENV_VOL, dck_env)
            End If

            dck_env = Nothing
        Else
            If IsPlaying Then
                ReDim dck_env(0)
                dck_env(0) = New BASS_MIXER_NODE(Bass.BASS_ChannelSeconds2Bytes(MainMixer, duration), 1)
                result = BASS_Mixer_ChannelSetEnvelope(TrackData.PlayerID, BASSMIXEnvelope.BASS_MIXER_ENV_VOL, dck_env)
                dck_env = Nothing
            End If
        End If

        Return result
    End Function

    ' Sweepers management
    Public Function AddSweeper(ByVal sweeperID As Integer, ByVal playPosition As Long, Optional ByVal subcatID As Integer = Nothing) As Boolean
        ' Negative IDs are rejected. 0 picks a sweeper automatically and a positive ID forces that
        ' one. An omitted subcategory arrives as 0 and is replaced by SweepersCategory.
        If sweeperID < 0 Then Return False
        If subcatID = Nothing Then subcatID = SweepersCategory
        Dim success As Boolean = False

        ' Add sweeper and force its play on position specified
        Dim sql As String = Nothing
        Dim sql2 As String
        Dim SQLWhere As String
        Dim resultSet As New DataSet
        Dim n As Integer
        Dim inNumber As Integer
        Dim Sweepers() As String
        Dim sweeperNum As Integer
        Dim wsIN As Double
        Dim MySQL As New MysqlClass()

        ' An intro at or above SweeperIntroOverride forces play mode -10, labelled "[SS]" below.
        If TrackData.cueIntro > 0 Then
            If TrackData.cueIntro >= SweeperIntroOverride Then
                playPosition = -10
            End If
        End If

        ' Common filter: enabled rows of song_type 2 that have started and have not ended, or that
        ' carry the stored no-end date.
        SQLWhere = "(`enabled`='1' AND `song_type`='2') AND ((`start_date` <= Now()) AND (`end_date` >= NOW() OR `end_date` = '2002-01-01 00:00:01'))"
        wsIN = 0

        ' wsIN is the intro length in seconds, rounded to three decimals, and later caps sweeper
        ' duration so it fits the intro; it stays 0 when the intro does not follow the start cue.
        If TrackData.cueIntro > 0 Then
            If TrackData.cueIntro > TrackData.cueStart Then
                wsIN = Math.Round(TrackData.cueIntro, 3)
            End If
        End If

        If sweeperID = 0 Then
            ' A sweeper list of one character or less is treated as no list.
            If TrackData.Sweepers IsNot Nothing AndAlso TrackData.Sweepers.Length <= 1 Then TrackData.Sweepers = Nothing

            If String.IsNullOrEmpty(TrackData.Sweepers) Then
                ' get random
                If playPosition = -20 Then
                    If TrackData.cueIntro > 0 Then
                        If TrackData.cueIntro > TrackData.cueStart Then
                            sql = "SELECT `ID`, `artist`, `title` FROM `songs` "
                            sql += "WHERE `id_subcat`='" & subcatID & "' AND " & SQLWhere
                            sql += " AND `duration` < " & Utils.Double2String(Math.Round(TrackData.cueIntro, 3))
                            sql += " ORDER BY `date_played` ASC LIMIT 1;"
                        End If
                    End If
                Else
                    ' Each query takes the least recently played match, and that date is updated
                    ' after a hit, so picks rotate. With fit on, duration is capped by wsIN.
                    If SweeperOverrideFit Then
                        sql = "SELECT `ID`, `artist`, `title` FROM `songs` "
                        sql += "WHERE `id_subcat`='" & subcatID & "' AND " & SQLWhere
                        If Not wsIN <= 0 Then
                            sql += " AND `duration` < " & Utils.Double2String(wsIN)
                        End If
                        sql += " ORDER BY `date_played` ASC LIMIT 1;"
                    Else
                        sql = "SELECT `ID`, `artist`, `title` FROM `songs` "
                        sql += "WHERE `id_subcat`='" & subcatID & "' AND " & SQLWhere
                        sql += " ORDER BY `date_played` ASC LIMIT 1;"
                    End If
                End If
            Else
                ' get from defined list
                Sweepers = TrackData.Sweepers.Split(New Char() {"&"c}, StringSplitOptions.RemoveEmptyEntries)
                ' Only entries that parse as integers are kept and joined with commas. Example:
                ' "12&x&40" becomes "12,40".
                sql2 = Nothing

                For n = 0 To UBound(Sweepers, 1)
                    If Integer.TryParse(Sweepers(n), sweeperNum) Then
                        If Not String.IsNullOrEmpty(sql2) Then sql2 += ","
                        sql2 += sweeperNum.ToString
                    End If
                Next

                If playPosition = -20 Then
                    If TrackData.cueIntro > 0 Then
                        If TrackData.cueIntro > TrackData.cueStart Then
                            If Not String.IsNullOrEmpty(sql2) Then
                                sql = "SELECT `ID`, `artist`, `title` FROM `songs` "
                                sql += "WHERE " & SQLWhere & " AND `ID` IN (" & sql2 & ") "
                                sql += "AND `duration` < " & Utils.Double2String(Math.Round(TrackData.cueIntro, 3))
                                sql += " ORDER BY `date_played` ASC LIMIT 1;"
                            Else
                                ' When no list entry parsed, mode -20 falls back to any active
                                ' sweeper whose duration is at most the intro.
                                sql = "SELECT `ID`, `artist`, `title` FROM `songs` "
                                sql += "WHERE " & SQLWhere & " AND (`duration` <= " & Utils.Double2String(Math.Round(TrackData.cueIntro, 3)) & ")"
                                sql += " ORDER BY `date_played` ASC LIMIT 1;"
                            End If
                        End If
                    End If
                Else
                    If Not String.IsNullOrEmpty(sql2) Then
                        If SweeperOverrideFit Then
                            sql = "SELECT `ID`, `artist`, `title` FROM `songs` "
                            sql += "WHERE " & SQLWhere & " AND `ID` IN (" & sql2 & ")"
                            If Not wsIN <= 0 Then
                                sql += " AND `duration` < " & Utils.Double2String(wsIN)
                            End If
                            sql += " ORDER BY `date_played` ASC LIMIT 1;"
                        Else
                            sql = "SELECT `ID`, `artist`, `title` FROM `songs` "
                            sql += "WHERE " & SQLWhere & " AND `ID` IN (" & sql2 & ") "
                            sql += "ORDER BY `date_played` ASC LIMIT 1;"
                        End If
                    Else
                        If SweeperOverrideFit Then
                            sql = "SELECT `ID`, `artist`, `title` FROM `songs`"
                            sql += " WHERE " & SQLWhere
                            If Not wsIN <= 0 Then
                                sql += " AND `duration` < " & Utils.Double2String(wsIN)
                            End If
                            sql += " ORDER BY `date_played` ASC LIMIT 1;"
                        Else
                            sql = "SELECT `ID`, `artist`, `title` FROM `songs` "
                            sql += "WHERE " & SQLWhere
                            sql += "ORDER BY `date_played` ASC LIMIT 1;"
                        End If
                    End If
                End If

                sql2 = Nothing
                Sweepers = Nothing
            End If
        End If

        ' A forced ID replaces any query built above.
        If sweeperID > 0 Then
            ' force specific sweeper
            sql = "SELECT `ID`, `artist`, `title` FROM `songs` WHERE `ID` = '" & sweeperID & "' AND " & SQLWhere & " LIMIT 1;"
        End If

        ' When no query was built, the sweeper fields are left unchanged and False is returned.
        If Not String.IsNullOrEmpty(sql) Then
            inNumber = MySQL.MysqlQuery(sql, resultSet)
            sql = Nothing

            If inNumber > 0 Then
                ' Only the first row is used; every query is limited to one row.
                TrackData.swID = CInt(resultSet.Tables(0).Rows(0)("ID").ToString)
                TrackData.swPlay = playPosition

                Dim LetterP As String

                ' The prefix shows the play mode. Example: mode -20 with artist A and title B
                ' gives "[SI] A - B".
                Select Case TrackData.swPlay
                    Case -10
                        LetterP = "[SS] "
                    Case -20
                        LetterP = "[SI] "
                    Case -30
                        LetterP = "[SE] "
                    Case Else
                        LetterP = "[S] "
                End Select

                TrackData.swName = LetterP & resultSet.Tables(0).Rows(0)("artist").ToString & " - " & resultSet.Tables(0).Rows(0)("title").ToString

                ' Update play date
                Dim MySSQL As New MysqlClass()
                ' Stamping date_played moves this sweeper to the back of the least-recently-played
                ' order.
                Dim sqlS As String = "UPDATE `songs` SET `date_played`=NOW() WHERE `ID`='" & TrackData.swID & "';"
                MySSQL.SQLInsert(sqlS)
                sqlS = Nothing
                MySSQL = Nothing

                success = True
            Else
                ' A miss is marked with ID 0, name "---" and play mode -100.
                TrackData.swID = 0
                TrackData.swName = "---"
                TrackData.swPlay = -100
                success = False
            End If

            inNumber = 0
        End If

        MySQL = Nothing
        wsIN = 0
        resultSet.Dispose()

        Return success
    End Function

    ' Track timing checks
    Public ReadOnly Property IsPlaying As Boolean
        Get
            ' For a mixer source, both the mixer's view and the channel's own state must report
            ' playing; a missing handle counts as not playing.
            Dim PlayStatus As BASSActive = BASSActive.BASS_ACTIVE_PAUSED
            If Not TrackData.PlayerID = 0 Then
                If TrackData.PlayOnMainMixer Then
                    If BassMix.BASS_Mixer_ChannelIsActive(TrackData.PlayerID) = BASSActive.BASS_ACTIVE_PLAYING And _
                        Bass.BASS_ChannelIsActive(TrackData.PlayerID) = BASSActive.BASS_ACTIVE_PLAYING Then
                        PlayStatus = BASSActive.BASS_ACTIVE_PLAYING
                    End If
                Else
                    PlayStatus = Bass.BASS_ChannelIsActive(TrackData.PlayerID)
                End If
            End If

            If PlayStatus = BASSActive.BASS_ACTIVE_PLAYING Then
                Return True
            Else
                Return False
            End If
        End Get
    End Property

    Public ReadOnly Property IsPaused As Boolean
        Get
            Dim PauseStatus As BASSActive = BASSActive.BASS_ACTIVE_STOPPED

            If Not TrackData.PlayerID = 0 Then
                If TrackData.PlayOnMainMixer Then
                    ' Unlike IsPlaying, either state reporting paused is enough here for a mixer
                    ' source.
                    If BassMix.BASS_Mixer_ChannelIsActive(TrackData.PlayerID) = BASSActive.BASS_ACTIVE_PAUSED Or _
                        Bass.BASS_ChannelIsActive(TrackData.PlayerID) = BASSActive.BASS_ACTIVE_PAUSED Then
                        PauseStatus = BASSActive.BASS_ACTIVE_PAUSED
                    End If
                Else
                    PauseStatus = Bass.BASS_ChannelIsActive(TrackData.PlayerID)
                End If
            End If

            If PauseStatus = BASSActive.BASS_ACTIVE_PAUSED Then
                Return True
            Else
                Return False
            End If
        End Get
    End Property

    ''' <summary>
    ''' The loop sync callback: the byte target is carried in the user pointer and set when the sync
    ''' fires.
    ''' </summary>
    Private Sub LoopSub(ByVal handle As Integer, ByVal channel As Integer, ByVal data As Integer, ByVal user As System.IntPtr)
        If Not TrackData.PlayerID = 0 Then
            BASS_SetDevice(sCardID)
            BASS_ChannelSetPosition(TrackData.PlayerID, user.ToInt64)
        End If
    End Sub

    Public ReadOnly Property DurationString As String
        Get
            If Not TrackData.PlayerID = 0 Then
                ' Duration is clamped at 0, and a zero length shows a dash placeholder instead of
                ' a time.
                Dim l As Double = TrackData.Duration
                If l < 0 Then l = 0
                If l > 0 Then
                    Return FixThisTimespan(l, "HHMMSS")
                Else
                    Return "--:--:--"
                End If
            Else
                Return "--:--:--"
            End If
        End Get
    End Property

    Public ReadOnly Property ElapsedString As String
        Get
            If Not TrackData.PlayerID = 0 Then
                Dim e As Double = TrackData.Elapsed
                If e < 0 Then e = 0
                If e > 0 Then
                    Return FixThisTimespan(e, "HHMMSS")
                Else
                    Return "--:--:--"
                End If
            Else
                Return "--:--:--"
            End If
        End Get
    End Property

    Public ReadOnly Property RemainingString As String
        Get
            If Not TrackData.PlayerID = 0 Then
                ' Counts down to the end cue from the last sampled position. Example: cueEnd 180
                ' and Position 170.25 gives 9.75 s.
                Dim r As Double = Math.Round(TrackData.cueEnd - TrackData.Position, 3)
                If r < 0 Then r = 0
                If r > 0 Then
                    Return FixThisTimespan(r, "HHMMSS")
                Else
                    Return "--:--:--"
                End If
            Else
                Return "--:--:--"
            End If
        End Get
    End Property

    Public ReadOnly Property RemainingToNextString As String
        Get
            If Not TrackData.PlayerID = 0 Then
                ' Uses the Remaining value written by the worker, which counts to cueNext, not to
                ' the end cue.
                Dim r As Double = TrackData.Remaining
                If r < 0 Then r = 0
                If r > 0 Then
                    Return FixThisTimespan(r, "HHMMSS")
                Else
                    Return "--:--:--"
                End If
            Else
                Return "--:--:--"
            End If
        End Get
    End Property

    Public ReadOnly Property IntroCountString As String
        Get
            If Not TrackData.PlayerID = 0 Then
                ' Intro time is measured from the start cue via Elapsed, while the outro count
                ' below uses the absolute Position.
                Dim r As Double = Math.Round(TrackData.cueIntro - TrackData.Elapsed, 3)
                If r < 0 Then r = 0
                If r > 0 Then
                    Return FixThisTimespan(r, "MMSS")
                Else
                    Return "--:--"
                End If
            Else
                Return "--:--"
            End If
        End Get
    End Property

    Public ReadOnly Property OutroString As String
        Get
            If Not TrackData.PlayerID = 0 Then
                Dim r As Double = Math.Round(TrackData.cueOutro - TrackData.Position, 3)
                If r < 0 Then r = 0
                If r > 0 Then
                    Return FixThisTimespan(r, "MMSS")
                Else
                    Return "--:--"
                End If
            Else
                Return "--:--"
            End If
        End Get
    End Property

    Public ReadOnly Property Intro As Double
        Get
            If Not TrackData.PlayerID = 0 Then
                Dim r As Double = Math.Round(TrackData.cueIntro - TrackData.Elapsed, 3)
                If r < 0 Then r = 0
                Return r
            Else
                Return 0
            End If
        End Get
    End Property

    Public ReadOnly Property Outro As Double
        Get
            If Not TrackData.PlayerID = 0 Then
                Dim r As Double = Math.Round(TrackData.cueOutro - TrackData.Position, 3)
                If r < 0 Then r = 0
                Return r
            Else
                Return 0
            End If
        End Get
    End Property

    Public ReadOnly Property Remaining As Double
        Get
            If Not TrackData.PlayerID = 0 Then
                Dim r As Double = Math.Round(TrackData.cueEnd - TrackData.Position, 3)
                If r < 0 Then r = 0
                Return r
            Else
                Return 0
            End If
        End Get
    End Property

    ''' <summary>
    ''' Without a handle there is no Return, so the Double result is 0.
    ''' </summary>
    Public ReadOnly Property RemainingToNext As Double
        Get
            If Not TrackData.PlayerID = 0 Then
                Dim r As Double = TrackData.Remaining
                If r < 0 Then r = 0
                Return r
            End If
        End Get
    End Property

    ' Continuous thread related! Do NOT TOUCH!!!
    Public Property LoopPlayer As Boolean
        Get
            ' Reports whether a loop sync is installed, not whether the channel is playing.
            If SyncLoopID = 0 Then
                Return False
            Else
                Return True
            End If
        End Get
        Set(ByVal value As Boolean)
            If Not TrackData.PlayerID = 0 Then
                If value Then
                    ' Uses the loop-in/loop-out pair only when both are set and in order.
                    ' Otherwise the whole cued span loops, from bCueNext back to bCueStart.
                    If TrackData.bCueLoopIn > 0 And TrackData.bCueLoopOut > 0 And TrackData.bCueLoopIn < TrackData.bCueLoopOut Then
                        ' Loop in-out loop
                        ' Remove previous sync if any
                        If Not SyncLoopID = 0 Then
                            BASS_SetDevice(sCardID)
                            BASS_ChannelRemoveSync(TrackData.PlayerID, SyncLoopID)
                        End If

                        ' Create loop sync
                        SyncLoop = New SYNCPROC(AddressOf LoopSub)

                        BASS_SetDevice(sCardID)
                        ' MIXTIME makes BASS run the callback in the mixing thread as the position
                        ' is reached, so the jump back is seamless. The target byte position rides
                        ' in the user pointer.
                        SyncLoopID = BASS_ChannelSetSync(TrackData.PlayerID, BASSSync.BASS_SYNC_POS Or BASSSync.BASS_SYNC_MIXTIME, TrackData.bCueLoopOut, SyncLoop, New IntPtr(TrackData.bCueLoopIn))
                    Else
                        ' Loop START-END of track
                        ' Remove previous sync if any
                        If Not SyncLoopID = 0 Then
                            BASS_SetDevice(sCardID)
                            BASS_ChannelRemoveSync(TrackData.PlayerID, SyncLoopID)
                        End If

                        ' Create loop sync
                        SyncLoop = New SYNCPROC(AddressOf LoopSub)

                        BASS_SetDevice(sCardID)
                        SyncLoopID = BASS_ChannelSetSync(TrackData.PlayerID, BASSSync.BASS_SYNC_POS Or BASSSync.BASS_SYNC_MIXTIME, TrackData.bCueNext, SyncLoop, New IntPtr(TrackData.bCueStart))
                    End If
                Else
                    ' Removing the sync and clearing the ID makes LoopPlayer report False and lets
                    ' cueNext fire again.
                    If Not SyncLoopID = 0 Then
                        BASS_SetDevice(sCardID)
                        BASS_ChannelRemoveSync(TrackData.PlayerID, SyncLoopID)
                        SyncLoopID = 0
                    End If
                End If
            End If
        End Set
    End Property

    ' Background thread

    Private Sub trackProcess(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles bw.DoWork
        ' exitMon records that the track was seen playing, or that a stream wait ran. Only then
        ' does the closing block post final stop and end codes.
        Dim exitMon As Boolean = False
        Dim isNetStream As Boolean = False
        Dim inTime As Integer = 0

        trig_Next = False
        trig_End = False
        trig_Stop = False
        trig_Free = False

        ' If it has a player handle....
        If Not TrackData.PlayerID = 0 Then
            ' An internet stream may not be playing yet at start, so this waits up to about 1001
            ' sleeps of 100 ms, roughly 100 s, for it to begin.
            If TrackData.TrackType = Tracks.TrackTypes.InternetStream Then
                isNetStream = True

                ' Netstream... do check if it is loading for DEBUG!
                Do While Not IsPlaying
                    ' CancelAsync only sets this flag, so the loop must check it on each pass.
                    If bw.CancellationPending Then
                        ' set cancel flags and free resources
                        e.Cancel = True
                        Exit Do
                    End If

                    If inTime <= 1000 Then
                        exitMon = True
                        System.Threading.Thread.Sleep(100)
                        inTime += 1
                    Else
                        ' Dead stream...kill it soon....
                        exitMon = True
                        ' A stream that never starts is flagged AutoFree, so the end handling
                        ' below posts code 5 and disposes it.
                        TrackData.AutoFree = True
                        Exit Do
                    End If
                Loop
            End If
        End If

        ' Runs while the track is playing or paused, so a pause keeps polling; after a stop, the
        ' loop ends.
        Do While IsPlaying Or IsPaused
            If bw.CancellationPending Then
                ' set cancel flags and free resources
                e.Cancel = True
                Exit Do
            End If

            If Not TrackData.PlayerID = 0 Then
                ' The first pass that sees playback skips the short sleep; later passes sleep 100
                ' ms here plus 100 ms, or 1000 ms for streams, at the bottom.
                If IsPlaying And Not exitMon Then
                    exitMon = True
                Else
                    System.Threading.Thread.Sleep(100)
                End If

                ' Byte position is sampled first and converted to seconds with the channel's
                ' format. Example: cueStart 2, cueNext 180 and Position 50 give Elapsed 48,
                ' Remaining 130 and Duration 178.
                TrackData.bPosition = BASS_ChannelGetPosition(TrackData.PlayerID)
                TrackData.Position = BASS_ChannelBytes2Seconds(TrackData.PlayerID, TrackData.bPosition)
                TrackData.Elapsed = TrackData.Position - TrackData.cueStart
                If TrackData.cueNext > TrackData.cueStart Then
                    TrackData.Remaining = TrackData.cueNext - TrackData.Position

                    If TrackData.Duration <> TrackData.cueNext - TrackData.cueStart Then
                        TrackData.Duration = TrackData.cueNext - TrackData.cueStart
                    End If
                End If

                ' Code 2 fires once when the next cue is passed; the handler raises cueNext only
                ' when no loop sync is set.
                If TrackData.bCueNext > TrackData.bCueStart AndAlso (Not trig_Next And TrackData.bPosition >= TrackData.bCueNext) Then
                    trig_Next = True
                    bw.ReportProgress(2)
                End If

                If TrackData.bCueEnd > TrackData.bCueStart Then
                    ' Auto-stop posts code 4 once at the end cue. Setting e.Cancel does not leave
                    ' the loop; it ends when StopPlayer makes the channel inactive.
                    If TrackData.AutoStop And Not trig_Stop And TrackData.bPosition >= TrackData.bCueEnd Then
                        trig_Stop = True
                        bw.ReportProgress(4)
                        e.Cancel = True
                    End If

                    ' Code 3 (cueEnd) is posted before code 5, so handlers see the end event
                    ' before the track is disposed.
                    If Not trig_End And TrackData.bPosition >= TrackData.bCueEnd Then
                        trig_End = True
                        bw.ReportProgress(3)

                        If TrackData.AutoFree Then
                            bw.ReportProgress(5)
                            e.Cancel = True
                            Exit Do
                        End If
                    End If
                End If

                ' Code 0 drives the Tick event on every polling pass.
                bw.ReportProgress(0)
            Else
                exitMon = True
                Exit Do
            End If

            If Not isNetStream Then
                System.Threading.Thread.Sleep(100)
            Else
                System.Threading.Thread.Sleep(1000)
            End If
        Loop

        ' When playback stopped before the end cue, the missing codes are posted now. Code 5 goes
        ' before code 3 here, so Dispose runs before cueEnd is raised.
        If exitMon Then
            If Not trig_Stop And TrackData.AutoStop Then
                bw.ReportProgress(4)
            End If

            If Not trig_End Then
                If TrackData.AutoFree Then
                    bw.ReportProgress(5)
                End If

                bw.ReportProgress(3)
            End If
        End If
    End Sub

    ''' <summary>
    ''' The worker reports through codes in ProgressPercentage, not real percentages: 0 Tick, 1
    ''' cueIntro, 2 cueNext, 3 cueEnd, 4 stop, 5 dispose.
    ''' </summary>
    Private Sub bwProgressChanged(sender As Object, e As System.ComponentModel.ProgressChangedEventArgs) Handles bw.ProgressChanged
        ' Take action when progress has reported by the background worker!
        Select Case e.ProgressPercentage
            Case 0
                ' Tick event that reports every 100ms
                RaiseEvent Tick()
            Case 1
                ' Event with position at cue in
                RaiseEvent cueIntro()
            Case 2
                ' Trigger auto-cue next or loop
                If Not LoopPlayer Then
                    RaiseEvent cueNext()
                End If
            Case 3
                ' Trigger auto-cue end!
                RaiseEvent cueEnd()
            Case 4
                ' Auto-stop is on, stop player
                StopPlayer()
            ' Dispose frees the stream from the handler's thread once the worker has posted this
            ' code.
            Case 5
                ' Auto-free is on, dispose track handiler
                Me.Dispose()
        End Select
    End Sub

    ''' <summary>
    ''' Any earlier waveform view is disposed, and a new one is bound to the current TrackData and
    ''' the given PictureBox and then drawn.
    ''' </summary>
    Public Function CreateWaveform(ByRef pb As PictureBox) As Boolean
        ' Create in new form
        If Not xForm Is Nothing Then
            xForm.Dispose()
        End If

        xForm = New garraVan.trackWaveForm(Me.TrackData, pb)

        If Not xForm Is Nothing Then
            xForm.RefreshWaveForm(TrackData)
        End If
    End Function

    ''' <summary>
    ''' The pixel position is mapped to a track position by the waveform view, and that result is
    ''' passed to setPosition.
    ''' </summary>
    Public Sub setPositionFromWaveform(ByVal position As Integer)
        ' Get position from waveform
        If Not xForm Is Nothing Then
            Me.setPosition(xForm.GetPositionFromWaveform(position))
        End If
    End Sub

    Public Sub UpdateWaveForm()
        If Not xForm Is Nothing Then
            xForm.RefreshWaveForm(TrackData)
        End If
    End Sub

    ''' <summary>
    ''' Needs a waveform made by CreateWaveform first; xForm is used here without a Nothing check.
    ''' </summary>
    Public Sub SetCuePosition(ByVal position As Integer)
        xForm.SetCuePosition(position)
    End Sub

    ''' <summary>
    ''' Also depends on CreateWaveform having run; the call is passed straight to the waveform view.
    ''' </summary>
    Public Function GetNearestCuePoint(ByVal position As Integer) As Boolean
        Return xForm.GetNearestCuePoint(position)
    End Function
End Class
