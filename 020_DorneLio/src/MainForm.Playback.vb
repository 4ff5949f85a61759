' Runs the playback side of the main form: it sets up the BASS output devices, keeps the playlist,
' starts tracks into the shared main mixer, switches the live line input and fires timed events.
' PlayNext takes a playlist index. Event entries are removed and handed to StartEvent. Other
' entries go through PlayerStart, which makes the entry NowPlaying, plays it, removes it from
' Playlist and calls UpdateTrack. UpdateTrack starts a background thread that notifies plugins and
' writes play history to MySQL. State shared across these members includes Playlist with its
' PlaylistChanged flag, NowPlaying, bgPlayer, Vars.MainMixer and the main device index
' Vars.sc_main(0). StartSoundEngine has to initialise the devices before any BASS_SetDevice or
' channel call can work on them.
Imports System.Threading
Imports System.IO
Imports Un4seen.Bass
Imports Un4seen.Bass.AddOn.Mix
Imports garraVan

Partial Public Class MainForm
    Inherits Form

#Region "Properties"
    ''' <summary>
    ''' Backed by Vars.AutoDJEnabled. Plugins hear about it only when the value really changes, and
    ''' only those whose NotifyOnUIChange is set.
    ''' </summary>
    Public Property AutoDJ As Boolean
        Get
            Return Vars.AutoDJEnabled
        End Get
        Set(value As Boolean)
            If value <> Vars.AutoDJEnabled Then
                Vars.AutoDJEnabled = value
                If PluginList.Count > 0 Then
                    For Each pl As IPlugin In PluginList
                        If pl.NotifyOnUIChange Then pl.AutoDJStateChanged(value)
                    Next
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' Same pattern as AutoDJ, backed by Vars.Assisted and reported through AssistedStateChanged.
    ''' </summary>
    Public Property PlayAssisted As Boolean
        Get
            Return Vars.Assisted
        End Get
        Set(value As Boolean)
            If Vars.Assisted <> value Then
                Vars.Assisted = value
                If PluginList.Count > 0 Then
                    For Each pl As IPlugin In PluginList
                        If pl.NotifyOnUIChange Then pl.AssistedStateChanged(value)
                    Next
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' Switches the live line input on or off, acting only on a real change. On: the form title may
    ''' take Vars.LineInTitle, a new recording channel is created and mixed in, and the current
    ''' track may be ducked. Off: the automatic title is rebuilt, the track may be restored and the
    ''' recording is faded out and stopped.
    ''' </summary>
    Friend Property UnmuteInput As Boolean
        Get
            Return Vars.UnmuteInput
        End Get
        Set(value As Boolean)
            If Vars.UnmuteInput <> value Then
                Vars.UnmuteInput = value
                If value Then
                    If Vars.EnableLineInTitle Then MainTitle = Vars.LineInTitle
                    ' Selects the main device, opens recording device sc_input(0) and sets input
                    ' sc_input(1) to line type. The volume argument of -10 is passed on to BASS as
                    ' it is.
                    Bass.BASS_SetDevice(Vars.sc_main(0))
                    If Bass.BASS_RecordInit(Vars.sc_input(0)) Then
                        Bass.BASS_RecordSetInput(Vars.sc_input(1), BASSInput.BASS_INPUT_TYPE_LINE, -10)
                    End If
                    ' The previous recording channel is taken out of the mixer and freed before a
                    ' new one is started, so switching on repeatedly never leaves more than one
                    ' live input channel in the mixer.
                    BassMix.BASS_Mixer_ChannelRemove(recChannel)
                    Bass.BASS_StreamFree(recChannel)
                    ' A decoding channel sends nothing to a device by itself. The main mixer pulls
                    ' its data, at 44100 Hz stereo float.
                    recChannel = Bass.BASS_RecordStart(44100, 2, BASSFlag.BASS_STREAM_DECODE Or BASSFlag.BASS_SAMPLE_FLOAT, 0, Nothing, IntPtr.Zero)
                    ' A return of 0 means recording could not start, so all mixer steps are
                    ' skipped and the input stays silent.
                    If recChannel <> 0 Then
                        Bass.BASS_ChannelSetAttribute(recChannel, BASSAttribute.BASS_ATTRIB_VOL, 0) 'mute the recording to avoid playing it
                        Bass.BASS_SetDevice(Vars.sc_main(0))
                        ' BASS_MIXER_BUFFER makes the mixer keep a copy of the source data, so
                        ' level or sample data can still be read from the channel while it is
                        ' mixed.
                        If BassMix.BASS_Mixer_StreamAddChannel(Vars.MainMixer, recChannel, BASSFlag.BASS_MIXER_BUFFER) Then
                            BassMix.BASS_Mixer_ChannelPlay(recChannel)
                            ' The channel starts at volume 0 and slides to 1, giving a fade-in
                            ' that lasts Vars.InputFadeIn milliseconds.
                            Bass.BASS_ChannelSlideAttribute(recChannel, BASSAttribute.BASS_ATTRIB_VOL, 1, CInt(Vars.InputFadeIn))
                        End If
                    End If
                    ' Ducks the current track under the live input. For example, vol_onsweeper 3
                    ' gives a volume of 0.3, reached over 300 ms.
                    If Vars.in_Fade2Input = True Then Bass.BASS_ChannelSlideAttribute(NowPlaying.TrackData.PlayerID, BASSAttribute.BASS_ATTRIB_VOL, Vars.vol_onsweeper / 10, 300)
                Else
                    ' Brings back the automatic title: the template for the current track's type
                    ' is filled in by Variables.Update with that track's data.
                    AutoTitle = True
                    GlobalTitle = Vars.TypesData(CInt(NowPlaying.TrackData.TrackType)).TypeTitle
                    GlobalTitle = Variables.Update(GlobalTitle, NowPlaying.TrackData, False)
                    If Vars.in_Fade2Input = True Then 'Fade back in sync with player track
                        Bass.BASS_SetDevice(Vars.sc_main(0))
                        Bass.BASS_ChannelSlideAttribute(NowPlaying.TrackData.PlayerID, BASSAttribute.BASS_ATTRIB_VOL, 1, 300)
                    End If
                    Bass.BASS_SetDevice(Vars.sc_main(0))
                    ' In BASS, a volume slide target of -1 fades the channel out over the given
                    ' time and then stops it. Here that time is Vars.InputFadeOut ms.
                    Bass.BASS_ChannelSlideAttribute(recChannel, BASSAttribute.BASS_ATTRIB_VOL, -1, CInt(Vars.InputFadeOut))
                End If
                If PluginList.Count > 0 Then
                    For Each pl As IPlugin In PluginList
                        If pl.NotifyOnUIChange Then pl.InputStateChanged(value)
                    Next
                End If
            End If
        End Set
    End Property

    'Get the current playlist
    Friend Property MainPlaylist As List(Of TrackPlayer)
        Get
            ' The setter swaps in the list reference itself and raises PlaylistChanged, so the new
            ' list is picked up as a change.
            Return Playlist
        End Get
        Set(value As List(Of TrackPlayer))
            Playlist = value
            PlaylistChanged = True
        End Set
    End Property

    ''' <summary>
    ''' Mirrors the event pause button. EventTimerTick reads the same button, and while it is
    ''' selected any due event is removed without being run.
    ''' </summary>
    Friend Property PauseEvents As Boolean
        Get
            Return butEventPause.Selected
        End Get
        Set(value As Boolean)
            butEventPause.Selected = value
        End Set
    End Property

    ''' <summary>
    ''' True hides the second panel of MainSplitter, so the first panel fills the form.
    ''' </summary>
    Friend Property FullPlaylist As Boolean
        Get
            Return MainSplitter.Panel2Collapsed
        End Get
        Set(value As Boolean)
            MainSplitter.Panel2Collapsed = value
        End Set
    End Property

    ''' <summary>
    ''' Refills cbRotation from the rotations table, sorted by name. RotationLoaded is False while
    ''' the box is being refilled and True again at the end. An Integer defaultRot of Nothing is 0,
    ''' so with no argument the first row stays selected.
    ''' </summary>
    Private Sub PopulateRotations(Optional defaultRot As Integer = Nothing)
        Dim MySQL As New MysqlClass
        Dim dataRes As New DataSet
        Dim resCount As Integer
        resCount = MySQL.MysqlQuery("SELECT `ID`, `name` FROM `rotations` ORDER BY `name` ASC;", dataRes)
        RotationLoaded = False
        cbRotation.Items.Clear()
        If resCount > 0 Then
            For ii As Integer = 0 To resCount - 1
                ' The ID column goes through ToString and then CInt. Each item pairs that numeric
                ' ID with the rotation name.
                cbRotation.Items.Add(New garraVan.Utils.TableData(CInt(dataRes.Tables(0).Rows(ii).Item("ID").ToString), dataRes.Tables(0).Rows(ii).Item("name").ToString))
            Next
            If cbRotation.Items.Count > 0 Then cbRotation.SelectedIndex = 0
        End If
        ' Chooses the row whose TableID equals defaultRot. With no match, or a value of 0 or less,
        ' the first row set above stays selected.
        If defaultRot > 0 Then
            For Each rot As garraVan.Utils.TableData In cbRotation.Items
                If rot.TableID = defaultRot Then
                    cbRotation.SelectedItem = rot
                    Exit For
                End If
            Next
        End If

        MySQL = Nothing
        dataRes.Dispose()
        resCount = Nothing
        RotationLoaded = True
    End Sub

    ''' <summary>
    ''' A positive value is stored as the current rotation and loaded through
    ''' Rotations.LoadRotationID. The combo box is refilled every time. A value of 0 or less leaves
    ''' Vars.RotationID as it was and selects the first row.
    ''' </summary>
    Friend WriteOnly Property LoadRotation As Integer
        Set(value As Integer)
            If (value > 0) Then
                Vars.RotationID = value
                Rotations.LoadRotationID(value)
            End If
            PopulateRotations(value)
        End Set
    End Property

    ''' <summary>
    ''' The getter reads Vars.SweepersCategory. The setter only selects the ToolStripSweeper item
    ''' with a matching TableID, and a value with no match leaves the selection as it is.
    ''' </summary>
    Public Property SweeperCategory As Integer
        Get
            Return Vars.SweepersCategory
        End Get
        Set(value As Integer)
            For Each row As garraVan.Utils.TableData In ToolStripSweeper.Items
                If row.TableID = value Then
                    ToolStripSweeper.SelectedItem = row
                    Exit For
                End If
            Next
        End Set
    End Property

#End Region

    ''' <summary>
    ''' True disposes every queued player and empties the list. False does nothing.
    ''' </summary>
    Friend WriteOnly Property ClearPlaylist As Boolean
        Set(value As Boolean)
            If value Then
                ' An error while disposing one player is swallowed, so the others are still disposed
                ' and the list is always cleared and flagged.
                ' Runs from the end so a failing Dispose can't shift the indexes still to
                ' come.
                For i As Integer = Playlist.Count - 1 To 0 Step -1
                    Try
                        Playlist(i).Dispose()
                    Catch ex As Exception

                    End Try
                Next
                Playlist.Clear()
                PlaylistChanged = True
            End If
        End Set
    End Property

    ''' <summary>
    ''' True marks playback as running and starts playlist entry 0, fading out the current track.
    ''' </summary>
    Friend WriteOnly Property PlayNextTrack As Boolean
        Set(value As Boolean)
            If value Then
                PlayingOn = True
                PlayNext(0, True)
            End If
        End Set
    End Property

    'Stop main player
    Friend Default WriteOnly Property StopPlayers(WithFade As Boolean) As Boolean
        Set(value As Boolean)
            ' Acts only while the main mixer is playing. It clears PlayingOn, fades out any
            ' background player that has a channel, then fades NowPlaying over stopFadeDuration
            ' or, without WithFade, disposes it at once.
            If value Then
                If Bass.BASS_ChannelIsActive(Vars.MainMixer) = BASSActive.BASS_ACTIVE_PLAYING Then
                    PlayingOn = False
                    If bgPlayer IsNot Nothing Then
                        If bgPlayer.TrackData.PlayerID <> Nothing Then bgPlayer.FadeOut(Vars.stopFadeDuration) = True
                    End If
                    If WithFade Then
                        NowPlaying.FadeOut(Vars.stopFadeDuration) = True
                    Else
                        NowPlaying.Dispose()
                    End If
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' Muting sets the mixer volume to 0 but leaves Vars._mainVolume alone, so unmuting brings back
    ''' the last level set through MainVolume. The menu check mark follows the state.
    ''' </summary>
    Friend Property MainMute() As Boolean
        Get
            Return isMuted
        End Get
        Set(MuteON As Boolean)
            isMuted = MuteON
            If MuteON = True Then
                Bass.BASS_SetDevice(Vars.sc_main(0))
                Bass.BASS_ChannelSetAttribute(Vars.MainMixer, BASSAttribute.BASS_ATTRIB_VOL, 0)
                isMuted = True
                toolStripMenuItem2.Checked = True
            Else
                Bass.BASS_SetDevice(Vars.sc_main(0))
                Bass.BASS_ChannelSetAttribute(Vars.MainMixer, BASSAttribute.BASS_ATTRIB_VOL, Vars._mainVolume)
                isMuted = False
                toolStripMenuItem2.Checked = False
            End If
        End Set
    End Property

    ''' <summary>
    ''' The getter reads the live mixer volume, so it returns 0 while muted. The setter stores the
    ''' value and applies it to the mixer at once, whatever isMuted says.
    ''' </summary>
    Friend Property MainVolume() As Single
        Get
            Dim myVolume As Single = 0
            Bass.BASS_SetDevice(Vars.sc_main(0))
            Bass.BASS_ChannelGetAttribute(Vars.MainMixer, BASSAttribute.BASS_ATTRIB_VOL, myVolume)
            Return myVolume
        End Get
        Set(ByVal value As Single)
            Vars._mainVolume = value
            Bass.BASS_SetDevice(Vars.sc_main(0))
            Bass.BASS_ChannelSetAttribute(Vars.MainMixer, BASSAttribute.BASS_ATTRIB_VOL, Vars._mainVolume)
        End Set
    End Property

    ''' <summary>
    ''' Works on the current track's channel only. PlayerStart applies the stored
    ''' Vars._mainTrackVolume to every track it starts, so the level carries over to later tracks.
    ''' </summary>
    Friend Property MainTrackVolume() As Single
        Get
            Dim myVolume As Single = 0
            Bass.BASS_SetDevice(Vars.sc_main(0))
            Bass.BASS_ChannelGetAttribute(NowPlaying.TrackData.PlayerID, BASSAttribute.BASS_ATTRIB_VOL, myVolume)
            Return myVolume
        End Get
        Set(ByVal value As Single)
            Vars._mainTrackVolume = value
            Bass.BASS_SetDevice(Vars.sc_main(0))
            Bass.BASS_ChannelSetAttribute(NowPlaying.TrackData.PlayerID, BASSAttribute.BASS_ATTRIB_VOL, Vars._mainTrackVolume)
        End Set
    End Property

    'Initialize Sound Engine
    Private Function StartSoundEngine() As Boolean
        ' Returns False if any device fails to initialise, but still tries the rest. If an
        ' exception is caught, it is logged and the result gathered so far is returned.
        Dim returnvalue As Boolean = True
        ' Builds the list of distinct device indexes: main first, then each role's device only if
        ' it is not already there. For example, main 1, cue 2 and sweeper 1 give the list 1, 2, so
        ' a shared card is initialised only once.
        Dim SoundCards As New List(Of Integer)
        Bass.BASS_SetConfig(BASSConfig.BASS_CONFIG_UPDATETHREADS, 2) 'Use two update threads
        Bass.BASS_SetConfig(BASSConfig.BASS_CONFIG_VISTA_TRUEPOS, Vars.BASS_CONFIG_VISTA_TRUEPOS)
        Try
            SoundCards.Add(Vars.sc_main(0))
            If Not SoundCards.Contains(Vars.sc_cue(0)) Then SoundCards.Add(Vars.sc_cue(0))
            If Not SoundCards.Contains(Vars.sc_sweeper(0)) Then SoundCards.Add(Vars.sc_sweeper(0))
            If Not SoundCards.Contains(Vars.sc_vt(0)) Then SoundCards.Add(Vars.sc_vt(0))
            If Not SoundCards.Contains(Vars.sc_carts(0)) Then SoundCards.Add(Vars.sc_carts(0))
            If Not SoundCards.Contains(Vars.sc_aux1(0)) Then SoundCards.Add(Vars.sc_aux1(0))
            If Not SoundCards.Contains(Vars.sc_aux2(0)) Then SoundCards.Add(Vars.sc_aux2(0))
            If Not SoundCards.Contains(Vars.sc_aux3(0)) Then SoundCards.Add(Vars.sc_aux3(0))
            If Not SoundCards.Contains(Vars.sc_aux4(0)) Then SoundCards.Add(Vars.sc_aux4(0))
            If Not SoundCards.Contains(Vars.sc_aux5(0)) Then SoundCards.Add(Vars.sc_aux5(0))
            For Each SoundCard As Integer In SoundCards
                If Not Bass.BASS_Init(SoundCard, 44100, BASSInit.BASS_DEVICE_CPSPEAKERS Or BASSInit.BASS_DEVICE_SPEAKERS, IntPtr.Zero) Then
                    returnvalue = False
                End If
            Next
            ' The buffer settings are applied after the devices are initialised. BASS uses them
            ' for streams and recordings created from then on.
            Bass.BASS_SetDevice(Vars.sc_main(0))
            Bass.BASS_SetConfig(BASSConfig.BASS_CONFIG_BUFFER, Vars.BASS_CONFIG_BUFFER)
            Bass.BASS_SetConfig(BASSConfig.BASS_CONFIG_REC_BUFFER, Vars.BASS_CONFIG_REC_BUFFER)
            Bass.BASS_SetConfig(BASSConfig.BASS_CONFIG_MIXER_BUFFER, Vars.BASS_CONFIG_MIXER_BUFFER)
            Bass.BASS_SetConfig(BASSConfig.BASS_CONFIG_NET_PLAYLIST, True) 'process playlists in stream URLs
        Catch ex As Exception
            LogMe("#ERROR003 :" & ex.Message & " BASS Code: " & Un4seen.Bass.Bass.BASS_ErrorGetCode().ToString, True)
            AddDebugLine = "Start Sound Engine Error :" & ex.Message & " BASS Code: " & Un4seen.Bass.Bass.BASS_ErrorGetCode().ToString
        Finally
            SoundCards = Nothing
        End Try
        Return returnvalue
    End Function

    'Add track to playlist
    Friend Sub Add2Playlist(ByVal trackData As TrackPlayer, Optional ByVal playlistPosition As Integer = Nothing)
        ' Voiceover, stream and playlist-event entries skip the file check, because their Path is
        ' not taken as a local file here. Any other entry whose file is missing is dropped without
        ' a message.
        Dim fileExists As Boolean = True
        Select Case trackData.TrackData.TrackType
            Case Tracks.TrackTypes.Voiceover, Tracks.TrackTypes.InternetStream, Tracks.TrackTypes.PlaylistEvent
            Case Else
                fileExists = System.IO.File.Exists(trackData.TrackData.Path)
        End Select
        If fileExists Then
            ' The default position of 0 inserts at the top. A position at or past the end appends.
            ' For example, with 3 entries, position 5 appends and position 1 inserts second.
            If playlistPosition >= Playlist.Count Then
                Playlist.Add(trackData)
            Else
                Playlist.Insert(playlistPosition, trackData)
            End If
            PlaylistChanged = True
        End If
    End Sub
    'Play next track in list / Load next track in player
    Friend Function PlayNext(ByVal TrackId As Integer, ByVal WithFade As Boolean) As Boolean
        ' An index past the end returns False before any player or button state is touched.
        If TrackId > Playlist.Count - 1 Then Return False
        PlayNext = False
        playersPaused = False
        butPause.Selected = False
        PlayingOn = True
        SweeperPlayed = True
        PlayerSweeper.TrackData.ID = Nothing
        If butLoop.Selected Then butLoop.Selected = False
        ' A playlist-event entry does not interrupt the current track. It is removed from the list
        ' and its Path is run through StartEvent.
        If Playlist(TrackId).TrackData.TrackType <> Tracks.TrackTypes.PlaylistEvent Then
            If WithFade Then
                NowPlaying.FadeOut(Vars.dur_fadeout) = True
            End If
            If TrackId < Playlist.Count Then
                ' When an overlay follows a non-overlay track, the current track is ducked to
                ' vol_overlay/10 over 700 ms and kept as bgPlayer. An existing bgPlayer is
                ' replaced only if it has stopped. A non-overlay next track fades any background
                ' player out over one second.
                If Playlist(TrackId).TrackData.isOverlay = 1 Then
                    If NowPlaying.TrackData.isOverlay <> 1 Then
                        NowPlaying.ReduceVolume(700) = Vars.vol_overlay / 10
                        If bgPlayer IsNot Nothing Then
                            If Not bgPlayer.IsPlaying Then bgPlayer = NowPlaying
                        Else
                            bgPlayer = NowPlaying
                        End If
                    End If
                ElseIf bgPlayer IsNot Nothing Then
                    If bgPlayer.TrackData.PlayerID <> Nothing Then bgPlayer.FadeOut(1000) = True
                End If
            End If
            If TrackId < Playlist.Count Then
                ' PlayerStart makes the entry NowPlaying and removes it from the list. On success
                ' the retry count is reset. For tracks other than voiceovers, a sweeper with swID
                ' 0 or above is loaded into a fresh PlayerSweeper, and the voice track is
                ' prepared.
                If PlayerStart(TrackId) Then
                    plRetries = 0
                    If NowPlaying.TrackData.TrackType <> Tracks.TrackTypes.Voiceover Then
                        If NowPlaying.TrackData.swID >= 0 Then
                            PlayerSweeper.Dispose()
                            PlayerSweeper = New TrackPlayer
                            LoadSweeper(NowPlaying.TrackData.swID)
                        End If
                        PrepareVT(False)
                    End If
                    PlayNext = True
                Else
                    PlayNext = False
                End If
            Else
                PlayNext = False
                LogMe("#PlayNext02 No song to play in playlist, Program Stopped!", True)
                AddDebugLine = "#PlayNext02 No song to play in playlist, Program Stopped!"
            End If
        Else
            If TrackId < Playlist.Count Then
                Dim eventPath As String = Playlist(TrackId).TrackData.Path
                Playlist.RemoveAt(TrackId)
                StartEvent(eventPath)
                PlaylistChanged = True
                eventPath = Nothing
            End If
        End If
        ' Runs on every path that gets past the index check, whether or not anything started
        ' playing.
        CleanMemoryTracks()
    End Function

    ''' <summary>
    ''' Plays Playlist(TrackID) as NowPlaying, using the existing channel if there is one or
    ''' creating one on the main card. Both paths apply the stored track volume and the loop button
    ''' state before Play(True, -1).
    ''' </summary>
    Private Function PlayerStart(ByVal TrackID As Integer) As Boolean
        PlayerStart = True
        NowPlaying = Playlist(TrackID)
        If NowPlaying.IsCreated Then
            Bass.BASS_SetDevice(Vars.sc_main(0))
            Bass.BASS_ChannelSetAttribute(NowPlaying.TrackData.PlayerID, BASSAttribute.BASS_ATTRIB_VOL, Vars._mainTrackVolume) 'SetMainVolume()
            NowPlaying.LoopPlayer = butLoop.Selected
            If NowPlaying.Play(True, -1) Then
                ' A voice track still playing keeps the new track ducked to vol_vt/10 until half a
                ' second before the voice track ends. For example, 4.0 s remaining and vol_vt 5
                ' give volume 0.5 for 3.5 s. Otherwise the voice-track state and overlay label are
                ' cleared.
                If PlayerVT.IsPlaying Then
                    NowPlaying.ReduceVolumeForSeconds(PlayerVT.TrackData.Remaining - 0.5, True, Vars.vol_vt / 10)
                Else
                    VTPlayed = True
                    VT2ID = Nothing
                    lbOverlayInfo.Text = "" 'hide vt2 details if not playing
                End If
                ' With the live input on and fading to it, the new track starts ducked (0 ms slide).
                If UnmuteInput AndAlso Vars.in_Fade2Input Then Bass.BASS_ChannelSlideAttribute(NowPlaying.TrackData.PlayerID, BASSAttribute.BASS_ATTRIB_VOL, Vars.vol_onsweeper / 10, 0)
                ' Refreshes the now-playing display, flags the playlist and starts the background
                ' plugin and history update.
                UpdateNowPlaying()
                PlaylistChanged = True
                UpdateTrack(NowPlaying, True)
            Else
                LogMe("ERROR #200: " & NowPlaying.TrackData.Path & Bass.BASS_ErrorGetCode().ToString(), True)
                AddDebugLine = "ERROR #200: " & NowPlaying.TrackData.Path & Bass.BASS_ErrorGetCode().ToString()
                PlayerStart = False
            End If
        ElseIf NowPlaying.Create(SoundCards.Main, True, True) Then
            Bass.BASS_SetDevice(Vars.sc_main(0))
            Bass.BASS_ChannelSetAttribute(NowPlaying.TrackData.PlayerID, BASSAttribute.BASS_ATTRIB_VOL, Vars._mainTrackVolume) 'SetMainVolume()
            NowPlaying.LoopPlayer = butLoop.Selected
            If NowPlaying.Play(True, -1) Then
                If PlayerVT.IsPlaying Then
                    NowPlaying.ReduceVolumeForSeconds(PlayerVT.TrackData.Remaining - 0.5, True, Vars.vol_vt / 10)
                Else
                    VTPlayed = True
                    VT2ID = Nothing
                    lbOverlayInfo.Text = "" 'hide vt2 details if not playing
                End If
                If UnmuteInput AndAlso Vars.in_Fade2Input Then Bass.BASS_ChannelSlideAttribute(NowPlaying.TrackData.PlayerID, BASSAttribute.BASS_ATTRIB_VOL, Vars.vol_onsweeper / 10, 0)
                UpdateNowPlaying()
                PlaylistChanged = True
                UpdateTrack(NowPlaying, True)
            Else
                LogMe("ERROR #200: " & NowPlaying.TrackData.Path & Bass.BASS_ErrorGetCode().ToString(), True)
                AddDebugLine = "ERROR #200: " & NowPlaying.TrackData.Path & Bass.BASS_ErrorGetCode().ToString()
                PlayerStart = False
            End If
        Else
            PlayerStart = False
            LogMe("ERROR #201: " & NowPlaying.TrackData.Path & Bass.BASS_ErrorGetCode().ToString(), True)
            AddDebugLine = "ERROR #201: " & NowPlaying.TrackData.Path & Bass.BASS_ErrorGetCode().ToString()
        End If
        ' The entry at TrackID is removed whether it played or failed. That way a failed track is
        ' not tried again at the same index.
        If Playlist.Count >= TrackID Then
            Playlist.RemoveAt(TrackID)
            PlaylistChanged = True
        End If
    End Function

    ''' <summary>
    ''' Each call starts a new background thread with the track and flag packed in a ThreadArgument.
    ''' notifyThread always holds the latest one.
    ''' </summary>
    Private Sub UpdateTrack(ByVal TrackData As TrackPlayer, ByVal UpdatePlugins As Boolean)
        notifyThread = New Thread(AddressOf NotifyPlugins)
        notifyThread.IsBackground = True
        notifyThread.Priority = ThreadPriority.Normal
        notifyThread.Start(New ThreadArgument(TrackData, UpdatePlugins))
    End Sub

    ''' <summary>
    ''' Runs off the UI thread. When notifyAll is set, it rebuilds GlobalTitle if AutoTitle is on
    ''' and hands TrackChanged to each interested plugin. When called from another thread, that
    ''' hand-off goes through BeginInvoke, which does not wait for the plugin. It then builds an SQL
    ''' batch and sends it with SQLInsert.
    ''' </summary>
    Private Sub NotifyPlugins(ByVal args As Object)
        Dim threadArgs As ThreadArgument = CType(args, ThreadArgument)
        Dim SongData As TrackPlayer = threadArgs.SngData
        Dim notifyAll As Boolean = threadArgs.updatePlugins
        Dim SQLQ As String = Nothing
        Dim MySQL As New MysqlClass
        If notifyAll Then
            If AutoTitle Then
                GlobalTitle = Vars.TypesData(CInt(NowPlaying.TrackData.TrackType)).TypeTitle
                GlobalTitle = Variables.Update(GlobalTitle, NowPlaying.TrackData, False)
            End If
            For Each pl As IPlugin In PluginList
                If pl.NotifyOnTrackChange Then
                    If Me.InvokeRequired Then
                        Me.BeginInvoke(New TrackChangedDelegate(AddressOf pl.TrackChanged), New Object() {SongData})
                    Else
                        pl.TrackChanged(SongData)
                    End If
                End If
            Next
        End If
        ' Teasers write no history at all. Every other type calls the UpdateTracks procedure with
        ' the track ID, type, listener count, days of history to keep and the priority reduction.
        If SongData.TrackData.TrackType <> Tracks.TrackTypes.Teaser Then
            SQLQ = "CALL UpdateTracks(" & SongData.TrackData.ID & "," & CInt(SongData.TrackData.TrackType) & "," & Vars.ListenersNumber & "," & Vars.DAYS_2_KEEP_HISTORY & "," & garraVan.Utils.Double2String(Convert.ToDouble(Vars.ReducePriorityBy)) & ");" & Environment.NewLine
            ' With artist separation on, a music track also stamps artist_played on every song
            ' whose artist contains the played name, as a LIKE substring match.
            If Vars.ArtistSeparation AndAlso SongData.TrackData.TrackType = Tracks.TrackTypes.Music Then
                Dim updTracks As New UpdateTracks
                Dim Artists() As String = updTracks.UpdatePlayedTracks(SongData.TrackData.Artist)
                If Vars.DebugOn Then
                    Try
                        Dim artistList As String = ""
                        For Each artist As String In Artists
                            artistList = artistList & artist.Trim() & " + "
                        Next
                        AddDebugLine = "Current artist split: " & artistList
                    Catch ex As Exception

                    End Try
                End If
                ' When the split finds a single name, the full original artist string is matched.
                ' Otherwise there is one UPDATE for each trimmed name; for example, a split into
                ' two names gives two statements.
                If Artists.Length = 1 Then
                    SQLQ = SQLQ & "UPDATE `songs` SET `artist_played`=NOW() WHERE `artist` LIKE '%" & garraVan.Utils.QueryFix(SongData.TrackData.Artist) & "%';"
                Else
                    For Each artist As String In Artists
                        SQLQ = SQLQ & "UPDATE `songs` SET `artist_played`=NOW() WHERE `artist` LIKE '%" & garraVan.Utils.QueryFix(artist.Trim()) & "%';" & Environment.NewLine
                    Next
                End If
                updTracks = Nothing
            End If
            MySQL.SQLInsert(SQLQ)
        End If
        ' In debug mode the batch is written to a fixed file, and each write replaces the file's
        ' contents. For teasers SQLQ is Nothing, so only the line breaks are written.
        If Vars.DebugOn Then
            Try
                Using writer As New StreamWriter("C:\DorneLio Debug - UPDATE History.txt")
                    writer.Write(SQLQ & Environment.NewLine & Environment.NewLine)
                End Using
            Catch ex As Exception

            End Try
        End If
        SQLQ = Nothing
        MySQL = Nothing
        Thread.CurrentThread.Abort()
    End Sub

#Region "Events Editor"
    'Timer to trigger items
    Private Sub EventTimerTick(ByVal sender As Object, ByVal e As System.EventArgs) Handles EventTimer.Tick
        ' With no events queued, the button shows dashes and eventTimeDiff is set to -1000. Events
        ' are reloaded during the minute after midnight.
        If Vars.EventsList.Count = 0 Then
            butEventsList.Text = "- - -"
            eventTimeDiff = -1000
            If Date.Now.Hour = 0 And Date.Now.Minute = 0 Then LoadEvents()
        Else
            ' Both times are cut down to HH:mm:ss and parsed again, so only the time of day is
            ' compared. The difference is now minus the event time. For example, an event at
            ' 14:00:00 seen at 13:58:30 gives -90, shown as a countdown of 00:01:30.
            Dim eventTime As DateTime = CDate(DateTime.Parse(Vars.EventsList(0).EventTime).ToString("HH:mm:ss"))
            Dim timenow As DateTime = CDate(Date.Now.ToString("HH:mm:ss"))
            eventTimeDiff = DateDiff("s", eventTime, timenow)
            Dim myTime As TimeSpan = New TimeSpan(0, 0, -eventTimeDiff)
            eventTime = Nothing
            timenow = Nothing
            butEventsList.Text = myTime.ToString() & " " & Vars.EventsList(0).EventName
            eventTime = CDate(DateTime.Parse(Vars.EventsList(0).EventTime).ToString("HH:mm:ss"))
            timenow = CDate(Date.Now.ToString("HH:mm:ss"))
            ' A compare result of 0 or -1 means the event time has been reached or passed. Only
            ' entry 0 is checked on each tick, so later entries wait until it has been removed.
            Dim compareVar As Integer = DateTime.Compare(eventTime, timenow)
            If compareVar = 0 Or compareVar = -1 Then
                ' Either way the due entry is removed. While events are paused, it is dropped
                ' without being started or logged.
                If Not butEventPause.Selected Then
                    StartEvent(Vars.EventsList(0).EventAction)
                    LogMe("Running Event: " & Vars.EventsList(0).EventName, False)
                    Vars.EventsList.RemoveAt(0)
                Else
                    Vars.EventsList.RemoveAt(0)
                End If
            End If
            eventTime = Nothing
            timenow = Nothing
        End If
    End Sub

    ''' <summary>
    ''' Removes line feed characters and then any Environment.NewLine sequences from the string.
    ''' </summary>
    Private Function FixEventString(ByVal str As String) As String
        str = str.Replace(Chr(10), "")
        str = str.Replace(Environment.NewLine, "")
        Return str
    End Function
    'Start the process with main UI thread
    Friend Sub StartEvent(EvData As String)
        ' Calls from other threads are sent to the UI thread with Invoke, which waits for it. On
        ' the UI thread, ThreadProcess is then run on a new background thread with the event
        ' string.
        If Me.InvokeRequired Then
            Dim d As New StartEventDelegate(AddressOf StartEvent)
            Me.Invoke(d, New Object() {EvData})
        Else
            Dim thread As New System.Threading.Thread(AddressOf ThreadProcess)
            thread.IsBackground = True
            thread.Start(EvData)
        End If
    End Sub

#End Region

End Class
