' Exposes the form's playback, playlist, AutoDJ and line-input controls to other code as
' properties and methods, all backed by the shared Vars state and by the players NowPlayingPlayer2
' and _currentPlayer. Most write-only Boolean properties act as triggers: setting them to True
' runs an action, and setting them to False does nothing. State changes end in NotifyFeature so
' listeners receive the new value, and PlaylistChanged is the single place that broadcasts the
' playlist after each mutation. Line-input unmuting builds a new input stream with either BASS
' recording or WASAPI, chosen by Vars.AudioMode.
Imports Un4seen.Bass
Imports Un4seen.BassWasapi
Imports garraVan

Partial Public Class MainForm2
    Inherits Form

    Public Property AutoDjEnabled(Optional ByVal e As Boolean = False) As Boolean
        Get
            Return Vars.AutoDJEnabled
        End Get
        Set(value As Boolean)
            ' Setting the current value again returns before the notification, so listeners only
            ' hear about real changes.
            If value = Vars.AutoDJEnabled Then Exit Property

            If value = True Then
                ' The permission check and prompt run only when AutoDJ is switched on with an
                ' empty rotation. Whatever the user answers, the flag is still stored and notified
                ' below.
                If Vars.RotationItems.Count = 0 Then
                    If CheckAclExists(Vars.currentUser, "AutoDJ", "Enable/Disable", False) = False Then
                        ShowMessageBox(ConcatThreeStrings("AutoDJ", GetNewLine(), "AccessDenied"), MsgBoxStyle.Critical, "CheckPermissions")
                    ElseIf ShowMessageBox(ConcatThreeStrings("AutoDJ", GetNewLine(), "DisableAutoDJ"), MsgBoxStyle.YesNo, "AutoDJ") = MsgBoxResult.Yes Then
                        ShowFormDialog(New RotationManagerForm())
                    End If
                End If
            End If
            Vars.AutoDJEnabled = value
            NotifyFeature(Features.AutoDJ, value)

        End Set
    End Property

    Public Function IsAssisted(Optional ByVal e As Boolean = False) As Boolean
        Return Vars.Assisted
    End Function

    Public Sub SetAssisted(ByVal e As Boolean, ByVal value As Boolean)
        ' As with AutoDJ, an unchanged value produces no notification.
        If value = Vars.Assisted Then Exit Sub

        Vars.Assisted = value
        NotifyFeature(Features.Assisted, value)
    End Sub

    Friend WriteOnly Property PlayCurrentTrack As Boolean
        Set(value As Boolean)
            If value = True Then
                PlayTrack(NowPlayingPlayer2, True, -1)
                ' Each cue trigger jumps the player and then reports the matching cue value from
                ' the track data, so listeners learn where playback resumed. This one starts from
                ' the start cue.
                NotifyFeature(Features.CuePosition, GetSongCueStart(NowPlayingPlayer2.TrackData))
            End If
        End Set
    End Property

    Friend WriteOnly Property UnloadCurrentTrack As Boolean
        Set(value As Boolean)
            If value = True Then
                ' Jumps to the intro cue and reports the intro cue value.
                PlayFromIntro(NowPlayingPlayer2)
                NotifyFeature(Features.CuePosition, GetSongCueIntro(NowPlayingPlayer2.TrackData))
            End If
        End Set
    End Property

    Friend Sub SetPlaying(ByVal e As Boolean, ByVal value As Boolean)
        If value = True Then
            ' Jumps to the loop-in cue and reports the loop-in value.
            PlayFromLoop(NowPlayingPlayer2)
            NotifyFeature(Features.CuePosition, GetSongCueLoopIn(NowPlayingPlayer2.TrackData))
        End If
    End Sub

    Friend Property CurrentTrackEnabled() As Boolean
        Get
            ' Reads the loop state of NowPlayingPlayer2. The setter keeps LoopButton2's highlight
            ' in step with that state.
            Return GetLoopPlayer(NowPlayingPlayer2)
        End Get
        Set(value As Boolean)
            SetLoopPlayer(NowPlayingPlayer2, value)
            SetButtonSelected(LoopButton2, value)
            NotifyFeature(Features.LoopEnabled, value)
        End Set
    End Property

    Friend WriteOnly Property StopCurrentTrack As Boolean
        Set(value As Boolean)
            If value = True Then
                ' Jumps to the outro cue and reports the outro cue value.
                PlayFromOutro(NowPlayingPlayer2)
                NotifyFeature(Features.CuePosition, GetSongCueOutro(NowPlayingPlayer2.TrackData))
            End If
        End Set
    End Property

    Friend Property Paused() As Boolean
        Get
            Return _isPlaying
        End Get
        Set(value As Boolean)
            ' True pauses NowPlayingPlayer2 and clears IsRecording, and False resumes both. The
            ' getter returns _isPlaying, which this setter keeps equal to the last value set.
            If value = True Then
                _isPlaying = True
                IsRecording = False
                PausePlayer(NowPlayingPlayer2)
                If _currentPlayer Is Nothing = False Then
                    ' _currentPlayer is touched only when its track has a non-zero player id, so
                    ' an unloaded second player is skipped.
                    If GetSongPlayerId(_currentPlayer.TrackData) <> 0 Then
                        PausePlayer(_currentPlayer)
                    End If
                End If
            Else
                _isPlaying = False
                IsRecording = True
                PlayTrack(NowPlayingPlayer2, False, -1)
                If _currentPlayer Is Nothing = False Then
                    If GetSongPlayerId(_currentPlayer.TrackData) <> 0 Then
                        PlayTrack(_currentPlayer, False, -1)
                    End If
                End If
            End If

            NotifyFeature(Features.Pause, value)

        End Set
    End Property

    Friend WriteOnly Property Recording As Boolean
        Set(value As Boolean)
            If value = True Then
                IsRecording = True
                ' Sets IsRecording before calling PlayAt(0, True), so that flag is already on when
                ' playback starts at position 0.
                PlayAt(0, True)
            End If
        End Set
    End Property
    Friend Sub FadeOutAndStop(ByVal e As Boolean, ByVal value As Boolean)
        If value = True Then
            ' The stop only fades or disposes players while the main sound card's mixer is
            ' actually playing. The StopPlayback notification is sent in either case.
            If GetBassChannelActive(GetSoundCardItem(Vars.sound_cards, GetMainSoundCardType(Vars.sound_cards)).Mixer) = BASSActive.BASS_ACTIVE_PLAYING Then
                IsRecording = False
                If _currentPlayer Is Nothing = False Then
                    If GetSongPlayerId(_currentPlayer.TrackData) <> 0 Then
                        SetFadeOut(_currentPlayer, Vars.stopFadeDuration, True)
                    End If
                End If

                ' e chooses between fading NowPlayingPlayer2 out over Vars.stopFadeDuration and
                ' disposing it at once. _currentPlayer always fades.
                If e = True Then
                    SetFadeOut(NowPlayingPlayer2, Vars.stopFadeDuration, True)
                Else
                    DisposeTrackPlayer(NowPlayingPlayer2)
                End If
            End If

            NotifyFeature(Features.StopPlayback, value)
        End If
    End Sub

    Friend WriteOnly Property PlaylistChanged As Boolean
        Set(value As Boolean)
            If value = True Then
                ' Sends the whole Vars.Playlist list, not just the change, so listeners can
                ' rebuild from it.
                NotifyFeature(Features.Playlist, Vars.Playlist)
            End If
        End Set
    End Property

    Friend Sub RemoveFromPlaylist(ByVal e As Integer)
        ' Indices past the end are ignored. The player is disposed before it is removed so its
        ' resources go with it.
        If e > Vars.Playlist.Count - 1 Then Exit Sub
        DisposeTrackPlayer(Vars.Playlist(e))
        Vars.Playlist.RemoveAt(e)
        PlaylistChanged = True
    End Sub

    Friend ReadOnly Property TotalDuration() As Double
        Get
            Dim total_duration As Double = 0.0
            For l = 0 To Vars.Playlist.Count - 1
                ' Durations are summed first and rounded once at the end. For example, 180.4 +
                ' 200.3 gives 380.7, which is then passed to RoundValue.
                total_duration += GetSongDuration(Vars.Playlist(l).TrackData)
            Next

            Return RoundValue(total_duration)
        End Get
    End Property

    Friend Property Playlist() As List(Of TrackPlayer)
        Get
            ' The getter hands out the shared list itself. Changes made to it directly do not
            ' trigger PlaylistChanged, but assigning a new list does.
            Return Vars.Playlist
        End Get
        Set(value As List(Of TrackPlayer))
            Vars.Playlist = value
            PlaylistChanged = True
        End Set
    End Property

    Friend Property RepeatEnabled() As Boolean
        Get
            ' Mirrors whether MainSplitter2's second panel is collapsed, and sends no
            ' notification.
            Return GetPanel2Collapsed(MainSplitter2)
        End Get
        Set(value As Boolean)
            SetPanel2Collapsed(MainSplitter2, value)
        End Set
    End Property

    Friend WriteOnly Property ClearPlaylist As Boolean
        Set(value As Boolean)
            If value = True Then
                ' Walks backwards and catches each failure, so one player that fails to dispose is
                ' logged and the rest are still disposed before the list is cleared.
                For i = Vars.Playlist.Count - 1 To 0 Step -1
                    Try
                        DisposeTrackPlayer(Vars.Playlist(i))
                    Catch ex As Exception
                        LogMessage(ConcatStrings("Playlist dispose error: ", ex.Message), True)
                    End Try
                Next
                Vars.Playlist.Clear()
                PlaylistChanged = True
            End If
        End Set
    End Property

    Friend WriteOnly Property CultureName As String
        Set(value As String)
            Vars.iCulture = CreateCulture(value)
        End Set
    End Property

    Friend WriteOnly Property StatusText As String
        Set(value As String)
            If value Is Nothing = False Then
                ' Text reaches LogListBox only in debug mode and only when the list box exists. A
                ' null value is dropped.
                If Vars.DebugOn = True Then
                    If LogListBox Is Nothing = False Then
                        AddListBoxItem(GetListBoxItems(LogListBox), value)
                    End If
                End If
            End If
        End Set
    End Property

    Friend Property LineInTitle() As String
        Get
            Return _statusText
        End Get
        Set(value As String)
            ' In VB a string compared with Nothing is also equal when empty, so both cases set
            ' IsConnected and keep the previous _statusText.
            If value = Nothing Then
                IsConnected = True
                Exit Property
            End If
            IsConnected = False
            _statusText = value
        End Set
    End Property

    Friend WriteOnly Property RefreshLibrary As Boolean
        Set(value As Boolean)
            If value = True Then

                BuildPluginViews()
            End If
        End Set
    End Property

    Friend WriteOnly Property EventsList As Boolean
        Set(value As Boolean)
            If value = True Then
                ' Reloads Vars.EventsList for the current moment through EventQueries, replacing
                ' the earlier list.
                Vars.EventsList = EventQueries.GetEventsForDate(Now, 0, Nothing)
            End If
        End Set
    End Property

    Friend ReadOnly Property CurrentPosition As Double
        Get
            If NowPlayingPlayer2 Is Nothing = False Then
                ' Returns the remaining value from the loaded track data, or 0.0 when there is no
                ' player.
                Return GetSongRemaining(NowPlayingPlayer2.TrackData)
            End If
            Return 0.0
        End Get
    End Property

    Friend ReadOnly Property CurrentSong() As SongData
        Get
            If NowPlayingPlayer2 Is Nothing Then Return Nothing
            Return NowPlayingPlayer2.TrackData
        End Get
    End Property


    Friend WriteOnly Property Volume() As Integer
        Set(value As Integer)
            ' Setting this passes the value as the first argument to
            ' PlaylistHelper.AddTrackToPlaylist and then broadcasts the playlist.
            PlaylistHelper.AddTrackToPlaylist(value, -1, 0, True, -100, False)
            PlaylistChanged = True
        End Set
    End Property

    Friend Function IsInputUnmuted(Optional ByVal e As Boolean = False) As Boolean
        Return Vars.UnmuteInput
    End Function

    Friend Sub SetInputUnmuted(ByVal e As Boolean, ByVal value As Boolean)
        Dim myNewSongInfo As BASS_WASAPI_INFO = Nothing

        ' Unchanged values return before any stream work or notification.
        If value = Vars.UnmuteInput Then Exit Sub

        Vars.UnmuteInput = value

        If value = False Then

            IsConnected = True
            ' The title is only rebuilt when NowPlayingPlayer2 has a loaded track.
            If NowPlayingPlayer2 Is Nothing = False AndAlso NowPlayingPlayer2.TrackData Is Nothing = False Then
                _statusText = UpdateVariables(Vars.TypesData(GetTrackType(NowPlayingPlayer2.TrackData)).TypeTitle, NowPlayingPlayer2.TrackData)
            End If

            ' The input channel BusyCount is slid to volume -1 over Vars.InputFadeOut only after
            ' SetMainSoundCard succeeds. The track volume goes back up to 1 only when
            ' Vars.in_Fade2Input is set.
            If SetMainSoundCard(Vars.sound_cards) Then
                SlideBassChannelAttribute(BusyCount, BASSAttribute.BASS_ATTRIB_VOL, -1, CInt(Vars.InputFadeOut))

                If Vars.in_Fade2Input = True AndAlso NowPlayingPlayer2 Is Nothing = False AndAlso NowPlayingPlayer2.TrackData Is Nothing = False Then
                    SlideBassChannelAttribute(GetSongPlayerId(NowPlayingPlayer2.TrackData), BASSAttribute.BASS_ATTRIB_VOL, 1, 300)
                End If
            End If
        Else
            If Vars.EnableLineInTitle = True Then
                LineInTitle = Vars.LineInTitle
            End If

            ' AudioMode 0 records through BASS on the Input card. Any other mode pushes WASAPI
            ' input into the Main card's output.
            If Vars.AudioMode = 0 Then
                If SetBassDevice(GetSoundCardItem(Vars.sound_cards, SoundCard.CardTypes.Main).itemno) Then
                    If InitBassRecord(GetSoundCardItem(Vars.sound_cards, SoundCard.CardTypes.Input).itemno) Then
                        SetBassRecordInput(GetSoundCardItem(Vars.sound_cards, SoundCard.CardTypes.Input).channel, BASSInput.BASS_INPUT_ON, -10)
                    End If

                    ' The previous input stream is removed from the mixer and freed before its
                    ' handle is replaced, so no stale channel stays in the mix.
                    RemoveMixerChannel(BusyCount)
                    FreeBassStream(BusyCount)
                    BusyCount = StartBassRecord(Vars.SampleRate, 2, BASSFlag.BASS_STREAM_DECODE Or BASSFlag.BASS_SAMPLE_FLOAT, 0, Nothing, IntPtr.Zero)

                    If BusyCount <> 0 Then
                        ' Each new input stream starts at volume 0 and slides up to 1 over
                        ' Vars.InputFadeIn, so the input fades in rather than cutting in.
                        SetBassChannelAttribute(BusyCount, BASSAttribute.BASS_ATTRIB_VOL, 0)

                        If AddMixerStreamChannel(GetSoundCardItem(Vars.sound_cards, SoundCard.CardTypes.Main).Mixer, BusyCount, BASSFlag.BASS_MIXER_BUFFER) Then
                            MixerChannelPlay(BusyCount)
                            SlideBassChannelAttribute(BusyCount, BASSAttribute.BASS_ATTRIB_VOL, 1, CInt(Vars.InputFadeIn))
                        End If
                    End If
                End If
            Else
                RemoveMixerChannel(BusyCount)
                FreeBassStream(BusyCount)
                WasapiInit(GetSoundCardItem(Vars.sound_cards, SoundCard.CardTypes.Input).itemno, 44100, 2, BASSWASAPIInit.BASS_WASAPI_SHARED, 1, 0.1F, WasapiCallback, IntPtr.Zero)

                If SetWasapiDevice(GetSoundCardItem(Vars.sound_cards, SoundCard.CardTypes.Input).itemno) Then
                    If WasapiIsStarted() = False Then
                        WasapiStart()
                    End If

                    WasapiSetMute(BASSWASAPIVolume.BASS_WASAPI_CURVE_DB, False)
                    myNewSongInfo = WasapiGetInfo()

                    ' The push stream takes the frequency and channel count that WasapiGetInfo
                    ' reports, not the 44100 Hz stereo requested in WasapiInit, so it matches the
                    ' device.
                    BusyCount = StreamCreatePush(myNewSongInfo.freq, myNewSongInfo.chans, BASSFlag.BASS_STREAM_DECODE Or BASSFlag.BASS_SAMPLE_FLOAT, IntPtr.Zero)

                    If BusyCount = 0 Then
                        LogMessage(ConcatStrings("Input stream error: ", GetBassError().ToString()), True)
                    Else
                        SetBassChannelAttribute(BusyCount, BASSAttribute.BASS_ATTRIB_VOL, 0)

                        ' The Main card is selected again before the channel is added, because the
                        ' Input card was selected just above.
                        If SetWasapiDevice(GetSoundCardItem(Vars.sound_cards, SoundCard.CardTypes.Main).itemno) Then
                            WasapiAddChannel(GetSoundCardItem(Vars.sound_cards, SoundCard.CardTypes.Main), BusyCount)
                            MixerChannelPlay(BusyCount)
                            SlideBassChannelAttribute(BusyCount, BASSAttribute.BASS_ATTRIB_VOL, 1, CInt(Vars.InputFadeIn))
                        End If
                    End If
                End If
            End If

            If Vars.in_Fade2Input = True Then
                ' The track volume is scaled by a tenth of Vars.vol_vt. For example, a vol_vt of 8
                ' slides it to 0.8 over 300 ms.
                SlideBassChannelAttribute(GetSongPlayerId(NowPlayingPlayer2.TrackData), BASSAttribute.BASS_ATTRIB_VOL, CSng(Vars.vol_vt / 10), 300)
            End If

        End If

        NotifyFeature(Features.UnmuteMic, value)

    End Sub

    Friend Property Locked As Boolean
        Get
            ' Locked is stored in IsResizing and shown on EventPauseButton2 when that button
            ' exists.
            Return IsResizing
        End Get
        Set(value As Boolean)
            IsResizing = value
            If EventPauseButton2 Is Nothing = False Then
                SetButtonSelected(EventPauseButton2, value)
            End If
        End Set
    End Property


End Class
