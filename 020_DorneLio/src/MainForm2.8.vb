Imports garraVan
Imports Un4seen.Bass
Imports Un4seen.BassWasapi

Partial Public Class MainForm2
    Inherits Form

#Region "Declarations"

#End Region

#Region "AutoDJ Functions"

    Public Property AutoDJControl(Optional flag As Boolean = False) As Boolean
        Get
            Return Vars.AutoDJEnabled
        End Get
        Set(value As Boolean)
            Dim result As MsgBoxResult
            ' Setting the current value again does nothing, so TurnAuto is dispatched only on a
            ' real change.
            If value <> Vars.AutoDJEnabled Then
                If value Then
                    ' An empty rotation only triggers a prompt: either the editor offer, for users
                    ' who may manage playlists, or an error box for everyone else. Auto mode is
                    ' switched on whatever the answer.
                    If Vars.RotationItems.Count = 0 Then
                        If AclExists(Vars.currentUser, "manage_playlist", "", False) Then
                            result = MsgBox("tmDJ10" & Environment.NewLine & "", MsgBoxStyle.YesNo, "tmDJ11")
                            If result = MsgBoxResult.Yes Then
                                ShowFormDialog(New RotationEditor())
                            End If
                        Else
                            MsgBox("tmDJ8" & Environment.NewLine & "", MsgBoxStyle.Critical, "tmDJ9")
                        End If
                    End If
                End If
                Vars.AutoDJEnabled = value
                DispatchFeature(Features.TurnAuto, value)
            End If
        End Set
    End Property

    Public Function IsAssisted(Optional flag As Boolean = False) As Boolean
        Return Vars.Assisted
    End Function

    Public Sub SetAssisted(flag As Boolean, value As Boolean)
        ' Same guard as AutoDJControl, so AssistedMode is dispatched only when the value changes.
        If Vars.Assisted <> value Then
            Vars.Assisted = value
            DispatchFeature(Features.AssistedMode, value)
        End If
    End Sub

#End Region

#Region "Players"

    Friend WriteOnly Property ShouldPlay As Boolean
        Set(value As Boolean)
            ' Only True acts here. It starts NowPlayingPlayer and reports the start cue position,
            ' and False is ignored.
            If value Then
                PlayTrack(NowPlayingPlayer, True, -1L)
                DispatchFeature(Features.CuePosition, GetCueStart(NowPlayingPlayer.TrackData))
            End If
        End Set
    End Property

    Friend WriteOnly Property ShouldPreload As Boolean
        Set(value As Boolean)
            ' Starts NowPlayingPlayer at its intro cue and dispatches that cue, in the same
            ' pattern as ShouldPlay.
            If value Then
                PlayFromIntro(NowPlayingPlayer)
                DispatchFeature(Features.CuePosition, GetCueIntro(NowPlayingPlayer.TrackData))
            End If
        End Set
    End Property

    Friend Sub PrepareTrack(flag As Boolean, value As Boolean)
        ' Starts NowPlayingPlayer from its loop-in cue and dispatches that cue when value is True.
        If value Then
            PlayFromLoop(NowPlayingPlayer)
            DispatchFeature(Features.CuePosition, GetCueLoopIn(NowPlayingPlayer.TrackData))
        End If
    End Sub

    Friend Property IsCued As Boolean
        Get
            Return IsLoopPlayer(NowPlayingPlayer)
        End Get
        Set(value As Boolean)
            ' Every set applies the loop state, highlights LoopButton and dispatches LoopTrack,
            ' even when the state has not changed.
            SetLoopPlayer(NowPlayingPlayer, value)
            SetButtonSelected(LoopButton, value)
            DispatchFeature(Features.LoopTrack, value)
        End Set
    End Property

    Friend WriteOnly Property ShouldPause As Boolean
        Set(value As Boolean)
            If value Then
                ' Starts NowPlayingPlayer from its outro cue, not a pause, and reports that cue.
                PlayFromOutro(NowPlayingPlayer)
                DispatchFeature(Features.CuePosition, GetCueOutro(NowPlayingPlayer.TrackData))
            End If
        End Set
    End Property

    Friend Property IsActive2 As Boolean
        Get
            Return IsDirty
        End Get
        Set(value As Boolean)
            ' True pauses both players, and False resumes them with PlayTrack. The second player
            ' is included only when it has a nonzero player id. ManualPause is dispatched for
            ' either value.
            If value Then
                IsDirty = True
                IsPaused = False
                PauseTrack(NowPlayingPlayer)
                If _currentPlayer IsNot Nothing Then
                    If GetPlayerId(_currentPlayer.TrackData) <> 0 Then
                        PauseTrack(_currentPlayer)
                    End If
                End If
            Else
                IsDirty = False
                IsPaused = True
                PlayTrack(NowPlayingPlayer, False, -1L)
                If _currentPlayer IsNot Nothing Then
                    If GetPlayerId(_currentPlayer.TrackData) <> 0 Then
                        PlayTrack(_currentPlayer, False, -1L)
                    End If
                End If
            End If
            DispatchFeature(Features.ManualPause, value)
        End Set
    End Property

    Friend WriteOnly Property ShouldFadeOut As Boolean
        Set(value As Boolean)
            If value Then
                ' Marks the state as paused and hands control to TryPlayEntry with index 0.
                IsPaused = True
                TryPlayEntry(0, True)
            End If
        End Set
    End Property

    Friend Sub FadeOutStop(fade As Boolean, value As Boolean)
        If value Then
            ' Acts only while the main sound card's mixer is actively playing. Otherwise nothing
            ' stops, though ManualStop is still dispatched.
            If GetChannelActiveState(GetSoundCardItem(Vars.sound_cards, GetMainSoundCardType(Vars.sound_cards)).Mixer) = BASSActive.BASS_ACTIVE_PLAYING Then
                IsPaused = False
                ' With fade, both players fade out over stopFadeDuration. Without fade, both
                ' players are disposed at once.
                If fade Then
                    FadeOutTrack(NowPlayingPlayer, Vars.stopFadeDuration, True)
                    If _currentPlayer IsNot Nothing Then
                        If GetPlayerId(_currentPlayer.TrackData) <> 0 Then
                            FadeOutTrack(_currentPlayer, Vars.stopFadeDuration, True)
                        End If
                    End If
                Else
                    DisposeTrackPlayer(NowPlayingPlayer)
                    If _currentPlayer IsNot Nothing Then
                        If GetPlayerId(_currentPlayer.TrackData) <> 0 Then
                            DisposeTrackPlayer(_currentPlayer)
                        End If
                    End If
                End If
            End If
            DispatchFeature(Features.ManualStop, value)
        End If
    End Sub

#End Region

#Region "Playlist"

    Friend WriteOnly Property PlaylistChanged As Boolean
        Set(value As Boolean)
            If value Then
                DispatchFeature(Features.PlaylistUpdate, Vars.Playlist)
            End If
        End Set
    End Property

    Friend Sub RemoveTrackAt(index As Integer)
        ' An index past the end is ignored, and no update is dispatched. The player is disposed
        ' before it leaves the list.
        If index <= Vars.Playlist.Count - 1 Then
            DisposeTrackPlayer(Vars.Playlist(index))
            Vars.Playlist.RemoveAt(index)
            PlaylistChanged = True
        End If
    End Sub

    Friend ReadOnly Property TotalDuration As Double
        Get
            Dim total As Double = 0
            ' Sums each entry's duration and rounds once at the end. For example, 180.4 plus 200.3
            ' gives 380.7, returned as 381. Math.Round sends a sum ending in exactly .5 to the
            ' even neighbour.
            For i As Integer = 0 To Vars.Playlist.Count - 1
                total += GetDuration(Vars.Playlist(i).TrackData)
            Next
            Return Math.Round(total)
        End Get
    End Property

    Friend Property Playlist As List(Of TrackPlayer)
        Get
            Return Vars.Playlist
        End Get
        Set(value As List(Of TrackPlayer))
            ' Replacing the whole list always dispatches PlaylistUpdate with the new list.
            Vars.Playlist = value
            PlaylistChanged = True
        End Set
    End Property

    Friend Property ShuffleEnabled As Boolean
        Get
            ' Reads and writes the collapsed state of MainSplitter's second panel.
            Return IsPanel2Collapsed(MainSplitter)
        End Get
        Set(value As Boolean)
            SetPanel2Collapsed(MainSplitter, value)
        End Set
    End Property

    Friend WriteOnly Property ClearPlaylist As Boolean
        Set(value As Boolean)
            If value Then
                Try
                    ' Disposes from the last entry to the first. If a disposal throws, the rest of
                    ' the loop is skipped, yet the list is still cleared and the change still
                    ' dispatched.
                    For i As Integer = Vars.Playlist.Count - 1 To 0 Step -1
                        DisposeTrackPlayer(Vars.Playlist(i))
                    Next
                Catch ex As Exception
                End Try
                Vars.Playlist.Clear()
                PlaylistChanged = True
            End If
        End Set
    End Property

    Friend WriteOnly Property SeekPosition As Integer
        Set(value As Integer)
            ' Passes the value as the first argument to UpdatePlaylist. PlaylistUpdate is
            ' dispatched for every value, including 0.
            PlaylistManager.UpdatePlaylist(value, -1, 0, True, -100L, False)
            PlaylistChanged = True
        End Set
    End Property

#End Region

#Region "NormalFunctioning"

    Friend WriteOnly Property CultureName As String
        Set(value As String)
            ' Replaces the shared culture with one built from the given name.
            Vars.iCulture = CreateCulture(value)
        End Set
    End Property

    Friend WriteOnly Property TrackListItems As String
        Set(value As String)
            ' Lines are added only when the value is not Nothing, debug mode is on and TrackList
            ' exists.
            If value IsNot Nothing Then
                If Vars.DebugOn Then
                    TrackList?.Items.Add(value)
                End If
            End If
        End Set
    End Property

    Friend Property CurrentTitle As String
        Get
            Return CurrentFormat
        End Get
        Set(value As String)
            ' In VB a string compared with Nothing counts as empty, so both Nothing and "" leave
            ' the title and IsReady unchanged.
            If value <> Nothing Then
                IsReady = False
                CurrentFormat = value
            End If
        End Set
    End Property

    Friend WriteOnly Property ShouldRefreshDisplay As Boolean
        Set(value As Boolean)
            If value Then
                BuildLayout()
            End If
        End Set
    End Property

    Friend WriteOnly Property RefreshEvents As Boolean
        Set(value As Boolean)
            If value Then
                ' Reloads the shared event list starting from the current time.
                Vars.EventsList = DatabaseHelpers.GetEvents(DateTime.Now, 0, Nothing)
            End If
        End Set
    End Property

#End Region

#Region "Control"

    Friend ReadOnly Property CurrentPosition As Double
        Get
            ' Returns 0 when no track is on air. Otherwise it returns the remaining time of the
            ' playing track, not the elapsed position.
            If NowPlayingPlayer Is Nothing Then
                Return 0
            End If
            Return GetRemainingTime(NowPlayingPlayer.TrackData)
        End Get
    End Property

    Friend ReadOnly Property CurrentSong As SongData
        Get
            If NowPlayingPlayer Is Nothing Then
                Return Nothing
            End If
            Return NowPlayingPlayer.TrackData
        End Get
    End Property

#End Region

#Region "SourceMic"

    Friend Function IsInputUnmuted(Optional flag As Boolean = False) As Boolean
        Return Vars.UnmuteInput
    End Function

    Friend Sub SetInputUnmuted(flag As Boolean, value As Boolean)
        Dim info As BASS_WASAPI_INFO = Nothing
        ' Repeating the current state does nothing, so streams are built or faded only on a real
        ' change.
        If Vars.UnmuteInput <> value Then
            Vars.UnmuteInput = value
            If value Then
                If Vars.EnableLineInTitle Then
                    CurrentTitle = Vars.LineInTitle
                End If
                ' AudioMode 0 uses BASS recording into the main mixer. Any other mode uses WASAPI
                ' capture with a push stream.
                If Vars.AudioMode = 0 Then
                    If SetBassDevice(GetSoundCardItem(Vars.sound_cards, SoundCard.CardTypes.Main).itemno) Then
                        If InitRecording(GetSoundCardItem(Vars.sound_cards, SoundCard.CardTypes.Input).itemno) Then
                            SetRecordInput(GetSoundCardItem(Vars.sound_cards, SoundCard.CardTypes.Input).channel, BASSInput.BASS_INPUT_ON, -10.0F)
                        End If
                        ' The previous input stream is removed and freed before a new one is
                        ' created, so the mixer never holds two input streams.
                        RemoveMixerChannel(ChannelIndex)
                        FreeStream(ChannelIndex)
                        ' The stream is created as a float decode stream so that the mixer can
                        ' pull from it rather than it playing on its own.
                        ChannelIndex = StartRecording(Vars.SampleRate, 2, BASSFlag.BASS_STREAM_DECODE Or BASSFlag.BASS_SAMPLE_FLOAT, 0, Nothing, IntPtr.Zero)
                        If ChannelIndex <> 0 Then
                            ' The stream starts silent and slides to full volume over InputFadeIn,
                            ' so the input fades in rather than cutting in.
                            SetChannelAttribute(ChannelIndex, BASSAttribute.BASS_ATTRIB_VOL, 0.0F)
                            If AddMixerStreamChannel(GetSoundCardItem(Vars.sound_cards, SoundCard.CardTypes.Main).Mixer, ChannelIndex, BASSFlag.BASS_MIXER_BUFFER) Then
                                PlayMixerChannel(ChannelIndex)
                                SlideChannelAttribute(ChannelIndex, BASSAttribute.BASS_ATTRIB_VOL, 1.0F, CInt(Vars.InputFadeIn))
                            End If
                        End If
                    End If
                Else
                    RemoveMixerChannel(ChannelIndex)
                    FreeStream(ChannelIndex)
                    ' The input device is initialised with WasapiCallback and the main device is
                    ' selected again before mixing. A failed push-stream creation is only logged,
                    ' with the BASS error code.
                    InitWasapi(GetSoundCardItem(Vars.sound_cards, SoundCard.CardTypes.Input).itemno, 44100, 2, BASSWASAPIInit.BASS_WASAPI_SHARED, 1.0F, 0.1F, WasapiCallback, IntPtr.Zero)
                    If SetWasapiDevice(GetSoundCardItem(Vars.sound_cards, SoundCard.CardTypes.Input).itemno) Then
                        If Not IsWasapiStarted() Then
                            StartWasapi()
                        End If
                        SetWasapiMute(BASSWASAPIVolume.BASS_WASAPI_CURVE_DB, False)
                        info = GetWasapiInfo()
                        ' The push stream copies the rate and channel count that the WASAPI device
                        ' reports.
                        ChannelIndex = CreatePushStream(info.freq, info.chans, BASSFlag.BASS_STREAM_DECODE Or BASSFlag.BASS_SAMPLE_FLOAT, IntPtr.Zero)
                        If ChannelIndex <> 0 Then
                            SetChannelAttribute(ChannelIndex, BASSAttribute.BASS_ATTRIB_VOL, 0.0F)
                            If SetWasapiDevice(GetSoundCardItem(Vars.sound_cards, SoundCard.CardTypes.Main).itemno) Then
                                AddSoundCardChannel(GetSoundCardItem(Vars.sound_cards, SoundCard.CardTypes.Main), ChannelIndex)
                                PlayMixerChannel(ChannelIndex)
                                SlideChannelAttribute(ChannelIndex, BASSAttribute.BASS_ATTRIB_VOL, 1.0F, CInt(Vars.InputFadeIn))
                            End If
                        Else
                            WriteLog("linein_cant_open" & GetBassError().ToString(), True)
                        End If
                    End If
                End If
                If Vars.in_Fade2Input Then
                    ' Ducks the playing track to vol_vt divided by 10 over 300 ms. For example, a
                    ' vol_vt of 5 gives a volume of 0.5.
                    SlideChannelAttribute(GetPlayerId(NowPlayingPlayer.TrackData), BASSAttribute.BASS_ATTRIB_VOL, CSng(Vars.vol_vt / 10), 300)
                End If
            Else
                ' Muting restores the title from the playing track's type template. It writes
                ' CurrentFormat directly, so IsReady ends up True.
                IsReady = True
                If NowPlayingPlayer IsNot Nothing Then
                    CurrentFormat = UpdateVariables(Vars.TypesData(CInt(GetTrackType(NowPlayingPlayer.TrackData))).TypeTitle, NowPlayingPlayer.TrackData)
                End If
                If SetMainSoundCard(Vars.sound_cards) Then
                    ' The input stream slides to -1 over InputFadeOut. With in_Fade2Input set, the
                    ' track is brought back to full volume.
                    SlideChannelAttribute(ChannelIndex, BASSAttribute.BASS_ATTRIB_VOL, -1.0F, CInt(Vars.InputFadeOut))
                    If Vars.in_Fade2Input AndAlso NowPlayingPlayer IsNot Nothing Then
                        SlideChannelAttribute(GetPlayerId(NowPlayingPlayer.TrackData), BASSAttribute.BASS_ATTRIB_VOL, 1.0F, 300)
                    End If
                End If
            End If
            ' UnmuteInput is dispatched only after the streams have been set up or faded.
            DispatchFeature(Features.UnmuteInput, value)
        End If
    End Sub

    Friend Property Monitoring As Boolean
        Get
            Return IsFlashing
        End Get
        Set(value As Boolean)
            ' Mirrors the value on EventPauseButton when that button exists.
            IsFlashing = value
            If EventPauseButton IsNot Nothing Then
                SetButtonSelected(EventPauseButton, value)
            End If
        End Set
    End Property

#End Region

End Class
