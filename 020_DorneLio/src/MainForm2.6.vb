Imports System.IO
Imports System.Threading
Imports garraVan
Imports garraVan.Evritec.Forms.Controls

Partial Public Class MainForm2
    Inherits Form

#Region "Global Variables"
#End Region

#Region "Inits"

    ''' <summary>
    ''' Restarts the audio engine and resumes the current track. It captures the track's position
    ''' and song id, frees every card and the library, re-registers BASS, reloads plugins,
    ''' reinitialises the cards, rebuilds the player from the song id, and resumes at the saved
    ''' position. An exception from the library reload onward is logged and makes the method
    ''' return False.
    ''' </summary>
    Friend Function StartPlayback() As Boolean
        Dim position As Long
        Dim songId As Integer
        Dim duration As Double
        ' Announced before anything is torn down. It pairs with EngineRestarted, which is
        ' dispatched after the cards are reinitialised.
        DispatchFeature(Features.EngineRestarting, True)
        ' In passive mode the playlist is not saved here, although it is still reloaded from
        ' LoadPlaylistTracks near the end.
        If Not Vars.IsPassiveMode Then
            SavePlaylist()
        End If
        ' Position and song id must be read now, while the old player still holds its track data.
        ' They are the only state carried across the restart.
        position = GetBPosition(NowPlayingPlayer.TrackData)
        songId = GetSongId(NowPlayingPlayer.TrackData)
        CreateTrackPlayer()
        ' Errors while disposing the old player are ignored so that card teardown always runs.
        Try
            DisposeTrackPlayer(NowPlayingPlayer)
        Catch ex As Exception
        End Try
        'SoundCard Init
        For Each card As SoundCard.Item In Vars.sound_cards.SoundCardsList
            ' Cards with a mode above zero are released through WASAPI and the rest through a BASS
            ' device. A card whose device cannot be selected is skipped, not freed.
            If card.mode > 0 Then
                If Not SetWasapiDevice(card.itemno) Then Continue For
                FreeWasapi()
                Try
                    WasapiCallback = Nothing
                Catch ex As Exception
                End Try
            Else
                If Not SetBassDevice(card.itemno) Then Continue For
                FreeBass()
            End If
        Next
        Try
            ' Everything else in the restart runs only when the library is freed. Otherwise the
            ' engine stays down and the method still returns True.
            If FreeBassLibrary() Then
                ' Registration and plugin loading are repeated because the library was just freed,
                ' and both must happen before InitSoundCards.
                RegisterBass("registered.user@mail.example", "BASS_REGISTRATION_KEY")
                LoadBassPlugins(GetStartupPath() & "")
                ' A failed card initialisation only shows a message. The restart carries on and
                ' EngineRestarted is still dispatched.
                If Not InitSoundCards() Then
                    MsgBox("The load process was not completed due to an initialization error, please restart Anthem.", MsgBoxStyle.Critical, "")
                End If
                DispatchFeature(Features.EngineRestarted, True)
                ' The new player is filled by song id, not by the old track object, so the track
                ' is reloaded from its stored data.
                NowPlayingPlayer = CreateTrackPlayer()
                LoadTrackInfo(NowPlayingPlayer, songId, True, True)
                ' For an internet stream, any positive duration loaded by LoadTrackInfo is kept so
                ' it can be written back once playback is created. Zero or negative values leave
                ' it at 0.
                duration = 0
                If GetTrackType(NowPlayingPlayer.TrackData) = Tracks.TrackTypes.InternetStream Then
                    If GetDuration(NowPlayingPlayer.TrackData) > 0 Then
                        duration = GetDuration(NowPlayingPlayer.TrackData)
                    End If
                End If
                If CreateTrackPlayback(NowPlayingPlayer, GetSoundCardOutput(NowPlayingPlayer.TrackData), True, True) Then
                    If GetTrackType(NowPlayingPlayer.TrackData) = Tracks.TrackTypes.InternetStream Then
                        ' The stream's duration becomes its next and end cue as well. For example,
                        ' 180 seconds sets all three second-based values to 180.
                        SetDuration(NowPlayingPlayer.TrackData, duration)
                        SetCueNext(NowPlayingPlayer.TrackData, duration)
                        SetCueEnd(NowPlayingPlayer.TrackData, duration)
                        ' The byte cue is converted once from the new channel and copied to next
                        ' and end, so the byte cue points match the second-based ones.
                        SetBCueDuration(NowPlayingPlayer.TrackData, ConvertSecondsToBytes(GetPlayerId(NowPlayingPlayer.TrackData), duration))
                        SetBCueNext(NowPlayingPlayer.TrackData, GetBCueDuration(NowPlayingPlayer.TrackData))
                        SetBCueEnd(NowPlayingPlayer.TrackData, GetBCueDuration(NowPlayingPlayer.TrackData))
                    End If
                    ' The volume is applied only when the track's output card becomes the main
                    ' card. Otherwise the BASS error is logged and the channel keeps its default
                    ' volume.
                    Vars.sound_cards.CurrentSoundCard = GetSoundCardOutput(NowPlayingPlayer.TrackData)
                    If SetMainSoundCard(Vars.sound_cards) Then
                        SetChannelAttribute(GetPlayerId(NowPlayingPlayer.TrackData), Un4seen.Bass.BASSAttribute.BASS_ATTRIB_VOL, Vars.mainTrackVolume)
                    Else
                        WriteLog("" & GetBassError().ToString(), True)
                    End If
                    ' The restarted player's loop setting follows the Loop button's current
                    ' selected state.
                    SetLoopPlayer(NowPlayingPlayer, IsButtonSelected(LoopButton))
                    ' Playback resumes at the position captured before teardown.
                    If PlayTrack(NowPlayingPlayer, True, position) Then
                        If IsTrackPlaying(VTPlayer) Then
                            ' While a voice track plays, the main track is lowered for the voice
                            ' track's remaining time less half a second, at vol_vt tenths. For
                            ' example, 12 s remaining and vol_vt 3 lower it for 11.5 s at 0.3.
                            ReduceVolumeForSeconds(NowPlayingPlayer, GetRemainingTime(VTPlayer.TrackData) - 0.5, True, CSng(Vars.vol_vt / 10))
                        Else
                            ' With no voice track, level tracking and the retry counter are reset
                            ' and the overlay label gets its localized text.
                            HasLevelData = True
                            _retryCount = 0
                            SetLabelText(OverlayVTLabel, GetLocalizedString(AppKey, "", ""))
                        End If
                        If IsInputUnmuted(False) AndAlso Vars.in_Fade2Input Then
                            ' With the input unmuted and fading to it, the volume is slid to
                            ' vol_onsweeper tenths with a time of 0. For example, a setting of 5
                            ' gives 0.5.
                            SlideChannelAttribute(GetPlayerId(NowPlayingPlayer.TrackData), Un4seen.Bass.BASSAttribute.BASS_ATTRIB_VOL, CSng(Vars.vol_onsweeper / 10), 0)
                        End If
                        DescribeSoundCard()
                    Else
                        ' When playback fails, the track path plus the BASS error is both logged
                        ' and shown through TrackListItems.
                        WriteLog("" & GetTrackPath(NowPlayingPlayer.TrackData) & GetBassError().ToString(), True)
                        TrackListItems = "" & GetTrackPath(NowPlayingPlayer.TrackData) & "" & GetBassError().ToString()
                    End If
                End If
                ' Rotation tables are reloaded only when the row sync and the rotation load both
                ' succeed.
                If SyncTableRows() Then
                    If LoadRotation(Vars.RotationID) Then
                        ReloadTables(Vars.RotationID)
                    End If
                End If
                ' The in-memory playlist is replaced, not merged, with the tracks returned for -1.
                Playlist.Clear()
                Playlist.AddRange(LoadPlaylistTracks(-1, True))
            End If
        Catch ex As Exception
            WriteLog(ex.ToString(), True)
            Return False
        End Try
        Return True
    End Function

#End Region

#Region "Error Handlers"

    ''' <summary>
    ''' Handles unhandled AppDomain exceptions. The report goes to errors.txt, then to the Utils
    ''' log, then to a tray balloon. Each write has its own Try, so one failing sink does not stop
    ''' the next. The balloon text is fixed and carries no exception detail.
    ''' </summary>
    Private Sub HandleUnhandledException(ByVal sender As Object, ByVal e As UnhandledExceptionEventArgs)
        Dim ex As Exception = CType(e.ExceptionObject, Exception)
        Try
            Dim s As StreamWriter = CreateStreamWriter("errors.txt", True)
            Try
                s.WriteLine(DateTime.Now.ToString("") & Environment.NewLine & ex.ToString & ex.StackTrace & Environment.NewLine)
            Finally
                If (s IsNot Nothing) Then s.Dispose()
            End Try
        Catch
        End Try
        Try
            Utils.LogMe("Unhandled Exception: " & ex.ToString & ex.StackTrace, True)
        Catch
        End Try
        TrayNotifyIcon.ShowBalloonTip(3, "Error", "Unexpected Exception: #ex#", ToolTipIcon.Error)
    End Sub

    ''' <summary>
    ''' Handles UI-thread exceptions the same way. Here the file gets only the message and stack
    ''' trace, while the log gets the full exception text.
    ''' </summary>
    Private Sub HandleThreadException(ByVal sender As Object, ByVal e As ThreadExceptionEventArgs)
        Try
            Dim s As StreamWriter = CreateStreamWriter("errors.txt", True)
            Try
                s.WriteLine(DateTime.Now.ToString("") & Environment.NewLine & e.Exception.Message & e.Exception.StackTrace & Environment.NewLine)
            Finally
                If (s IsNot Nothing) Then s.Dispose()
            End Try
        Catch
        End Try
        Try
            Utils.LogMe("Unhandled Exception: " & e.Exception.ToString & e.Exception.StackTrace, True)
        Catch
        End Try
        ' The balloon call sits outside any Try, so a failure here escapes the handler.
        TrayNotifyIcon.ShowBalloonTip(3, "Error", "Unexpected Exception: #ex#", ToolTipIcon.Error)
    End Sub

#End Region

#Region "Load Colors"

    ''' <summary>
    ''' Pushes Vars.ColorScheme onto the window: first button and panel styles, then back colours,
    ''' then label colours, then tab themes and track-type colours. Any exception shows its message
    ''' and skips every later step, including the ColorSchemeChanged dispatch.
    ''' </summary>
    Friend Sub ApplyColorScheme()
        Try
            ApplyButtonStyle(Vars.ColorScheme, PlayButton, True)
            ApplyButtonStyle(Vars.ColorScheme, StopButton, True)
            ApplyButtonStyle(Vars.ColorScheme, RestartButton, True)
            ApplyButtonStyle(Vars.ColorScheme, LoopButton, True)
            ApplyButtonStyle(Vars.ColorScheme, LoopButton, True)
            ApplyButtonStyle(Vars.ColorScheme, RecordButton, True)
            ApplyPanelStyle(Vars.ColorScheme, BottomPanel)
            ApplyPanelStyle(Vars.ColorScheme, TopPanel)
            ApplyGradientPanelStyle(Vars.ColorScheme, BackgroundPanel, True)
            ' Scheme colours are stored as ARGB integers, so each one passes through
            ' Color.FromArgb.
            SetBackColor(Zone2Panel, Color.FromArgb(Vars.ColorScheme.MainColor))
            SetBackColor(Zone3Panel, Color.FromArgb(Vars.ColorScheme.MainColor))
            SetBackColor(Zone4Panel, Color.FromArgb(Vars.ColorScheme.MainColor))
            SetBackColor(VuTable, Color.FromArgb(Vars.ColorScheme.MainColor))
            SetBackColor(PrimarySplitter, Color.FromArgb(Vars.ColorScheme.MainColor))
            SetBackColor(SecondarySplitter, Color.FromArgb(Vars.ColorScheme.MainColor))
            SetBackColor(MainSplitter, Color.FromArgb(Vars.ColorScheme.MainColor))
            SetFormBackColor(Me, Color.FromArgb(Vars.ColorScheme.MainColor))
            ' The four counter headings share one colour, while each counter value below them has
            ' its own.
            SetControlForeColor(IntroTopLabel, Color.FromArgb(Vars.ColorScheme.Labels.CounterLabels))
            SetControlForeColor(OutroTopLabel, Color.FromArgb(Vars.ColorScheme.Labels.CounterLabels))
            SetControlForeColor(RemainingTopLabel, Color.FromArgb(Vars.ColorScheme.Labels.CounterLabels))
            SetControlForeColor(ClockLabel, Color.FromArgb(Vars.ColorScheme.Labels.CounterLabels))
            SetControlForeColor(IntroLabel, Color.FromArgb(Vars.ColorScheme.Labels.Intro_CounterColor))
            SetControlForeColor(OutroLabel, Color.FromArgb(Vars.ColorScheme.Labels.Outro_CounterColor))
            SetControlForeColor(RemainingLabel, Color.FromArgb(Vars.ColorScheme.Labels.Remaining_CounterColor))
            SetControlForeColor(TimeLabel, Color.FromArgb(Vars.ColorScheme.Labels.ClockColor))
            SetControlForeColor(DateLabel, Color.FromArgb(Vars.ColorScheme.Labels.DateTimeColor))
            SetControlForeColor(_statusLabel, Color.FromArgb(Vars.ColorScheme.Labels.SweeperColor))
            SetControlForeColor(OverlayVTLabel, Color.FromArgb(Vars.ColorScheme.Labels.VoiceTrackColor))
            SetControlForeColor(PlayingTitleLabel, Color.FromArgb(Vars.ColorScheme.Labels.TitleColor))
            SetControlForeColor(PlayingArtistLabel, Color.FromArgb(Vars.ColorScheme.Labels.ArtistColor))
            SetControlForeColor(AlbumYearLabel, Color.FromArgb(Vars.ColorScheme.Labels.AlbumColor))
            SetControlForeColor(RotationLabel, Color.FromArgb(Vars.ColorScheme.Labels.CurrentRotationColor))
            SetControlForeColor(SweeperCategoryLabel, Color.FromArgb(Vars.ColorScheme.Labels.CurrentRotationColor))
            ' Layout is enabled before the tab panels are themed.
            LayoutEnabled = True
            ApplyTabControlTheme(Zone2Panel)
            ApplyTabControlTheme(Zone3Panel)
            ApplyTabControlTheme(Zone4Panel)
            SetControlEnabled(EventPauseButton, Vars.EventsStopButton)
            Dim i As Integer
            ' Colours are copied by position for every TrackTypes value, so both TypesData and the
            ' scheme's TrackTypes need at least that many entries. For example, five enum values
            ' copy indices 0 to 4.
            For i = 0 To [Enum].GetValues(GetType(Tracks.TrackTypes)).Length - 1
                Vars.TypesData(i).TypeColor = Vars.ColorScheme.Tracks.TrackTypes(i).TypeColor
            Next
            ' AlertColor is read after the scheme has been applied, so it takes the new
            ' selected-hover colour.
            If EventPauseButton IsNot Nothing Then
                AlertColor = GetSelectedHoverColor1(EventPauseButton)
                AlertColor = GetSelectedHoverColor1(EventPauseButton)
            End If
            ' Listeners hear of the change only after every control has been restyled.
            DispatchFeature(Features.ColorSchemeChanged, True)
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Gives a button the full top/bottom button style. Hover and selected-hover share the Over
    ''' colours, click and selected share the Selected colours, and all borders use Color2. A
    ''' Nothing button is left alone.
    ''' </summary>
    Private Sub StyleHoverButton(ByRef btn As HoverGradientButton)
        If btn IsNot Nothing Then
            SetBackColor1(btn, Color.FromArgb(Vars.ColorScheme.TopBottomButtons.Color1))
            SetBackColor2(btn, Color.FromArgb(Vars.ColorScheme.TopBottomButtons.Color2))
            SetHoverColor1(btn, Color.FromArgb(Vars.ColorScheme.TopBottomButtons.Color1Over))
            SetHoverColor2(btn, Color.FromArgb(Vars.ColorScheme.TopBottomButtons.Color2Over))
            SetClickColor1(btn, Color.FromArgb(Vars.ColorScheme.TopBottomButtons.Color1Selected))
            SetClickColor2(btn, Color.FromArgb(Vars.ColorScheme.TopBottomButtons.Color2Selected))
            SetSelectedColor1(btn, Color.FromArgb(Vars.ColorScheme.TopBottomButtons.Color1Selected))
            SetSelectedColor2(btn, Color.FromArgb(Vars.ColorScheme.TopBottomButtons.Color2Selected))
            SetSelectedHoverColor1(btn, Color.FromArgb(Vars.ColorScheme.TopBottomButtons.Color1Over))
            SetSelectedHoverColor2(btn, Color.FromArgb(Vars.ColorScheme.TopBottomButtons.Color2Over))
            SetControlForeColor(btn, Color.FromArgb(Vars.ColorScheme.TopBottomButtons.TextColor))
            SetHoverForeColor(btn, Color.FromArgb(Vars.ColorScheme.TopBottomButtons.TextColor))
            SetBorderNormal(btn, True)
            SetBorderSelected(btn, True)
            SetBorderHover(btn, True)
            SetBorderNormalColor(btn, Color.FromArgb(Vars.ColorScheme.TopBottomButtons.Color2))
            SetBorderSelectedColor(btn, Color.FromArgb(Vars.ColorScheme.TopBottomButtons.Color2))
            SetBorderHoverColor(btn, Color.FromArgb(Vars.ColorScheme.TopBottomButtons.Color2))
            SetButtonType(btn, HoverGradientButton.HoverButtonType.None)
            SetControlCursor(btn, GetHandCursor())
            SetButtonDialogResult(btn, DialogResult.None)
            ' With Dock set to Fill, the container sizes the button when it is docked in a parent,
            ' so the fixed size below matters only before that.
            SetControlDock(btn, DockStyle.Fill)
            SetControlFont(btn, CreateFont("Microsoft Sans Serif", 10.25F, FontStyle.Bold))
            SetImageAlign(btn, ContentAlignment.MiddleCenter)
            btn.Location = New Point(1, 0)
            btn.Margin = New Padding(0)
            btn.Size = New Size(130, 50)
            btn.ToolTipActive = True
            ' Every call adds another handler. Styling the same button twice makes
            ' HandleButtonClick run twice per click.
            AddHandler btn.Click, AddressOf HandleButtonClick
        End If
    End Sub

#End Region

End Class
