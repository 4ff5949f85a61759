' Event handlers and small helpers for the main window. They toggle display flags and save them
' through Settings, open the tag editor for the now-playing track, and start, pause or stop
' playback and the encoder. They also swap inline combo boxes into the rotation/sweeper table and
' handle tray and window-state changes. Shared state lives in Vars (playlist, history, flags) and
' in form members such as CompactLayout, NowPlayingPlayer2, PlayerVT and PlayerSweeper.
' UpdateLevelMeters polls output levels through BASS to drive the VU meters and also performs a
' one-shot auto-start of the playlist, while six ToggleCompactFrom handlers all route through
' ToggleCompactMode into the CompactMode setter.
Imports garraVan
Imports Un4seen.Bass

Partial Public Class MainForm2
    Inherits Form

    ''' <summary>
    ''' Flips the full-clock flag and stores it as Boolean.ToString text ("True" or "False") under
    ''' the DateTime/Full setting.
    ''' </summary>
    Private Sub ToggleFullClock(sender As Object, e As EventArgs)
        If Vars.full_clock Then
            Vars.full_clock = False
        Else
            Vars.full_clock = True
        End If
        Settings.Item("DateTime", "Full", "") = Vars.full_clock.ToString()
    End Sub

    ''' <summary>
    ''' Flips AlternateTimerOn and rewrites RemainingTopLabel2 from the localized string lookup
    ''' after each flip.
    ''' </summary>
    Private Sub ToggleAlternateTimer(sender As Object, e As EventArgs)
        If AlternateTimerOn Then
            AlternateTimerOn = False
            SetLabelText(RemainingTopLabel2, GetLocalizedString(ConfigPath, "", ""))
        Else
            AlternateTimerOn = True
            SetLabelText(RemainingTopLabel2, GetLocalizedString(ConfigPath, "", ""))
        End If
    End Sub

#Region "TopTimer Stuff"
    ''' <summary>
    ''' Colors the status and voice-track overlay labels from the scheme's stored ARGB integers,
    ''' then resets their text; ResetColorsToRed below sets both labels to red.
    ''' </summary>
    Private Sub ApplySweeperColors()
        SetControlForeColor(_statusLabel, Color.FromArgb(Vars.ColorScheme.Labels.SweeperColor))
        SetLabelText(_statusLabel, GetLocalizedString(ConfigPath, "", ""))
        SetControlForeColor(OverlayVTLabel, Color.FromArgb(Vars.ColorScheme.Labels.VoiceTrackColor))
        SetLabelText(OverlayVTLabel, GetLocalizedString(ConfigPath, "", ""))
    End Sub

    Private Sub ResetColorsToRed()
        SetControlForeColor(_statusLabel, Color.Red)
        SetControlForeColor(OverlayVTLabel, Color.Red)
    End Sub

#End Region

    ''' <summary>
    ''' Restarts the now-playing player from its intro point; the handler below does the same from
    ''' the outro.
    ''' </summary>
    Private Sub MoveTrackUp(sender As Object, e As EventArgs)
        PlayFromIntro(NowPlayingPlayer2)
    End Sub

    Private Sub MoveTrackDown(sender As Object, e As EventArgs)
        PlayFromOutro(NowPlayingPlayer2)
    End Sub

    ''' <summary>
    ''' Only runs when the ACL check for the current user passes. It opens TagEditorForm on a player
    ''' from CreateTrackPlayer that has the now-playing song id copied in, so the editor gets a
    ''' separate object from NowPlayingPlayer2.
    ''' </summary>
    Private Sub EnqueueSelectedTrack(sender As Object, e As EventArgs)
        Dim player As TrackPlayer = Nothing
        If CheckAclExists(Vars.currentUser, "", "", True) Then
            player = CreateTrackPlayer()
            SetSongId(player.TrackData, GetSongId(NowPlayingPlayer2.TrackData))
            ShowControl(New TagEditorForm() With {.Track = player})
        End If
    End Sub

    ''' <summary>
    ''' Same ACL-gated path as EnqueueSelectedTrack: new player, copied song id, tag editor.
    ''' </summary>
    Private Sub InsertTrackFirst(sender As Object, e As EventArgs)
        Dim player As TrackPlayer = Nothing
        If CheckAclExists(Vars.currentUser, "", "", True) Then
            player = CreateTrackPlayer()
            SetSongId(player.TrackData, GetSongId(NowPlayingPlayer2.TrackData))
            ShowControl(New TagEditorForm() With {.Track = player})
        End If
    End Sub

    ''' <summary>
    ''' Same ACL-gated path again, ending in the tag editor on a copied song id.
    ''' </summary>
    Private Sub CopyTrackToPlaylist(sender As Object, e As EventArgs)
        Dim player As TrackPlayer = Nothing
        If CheckAclExists(Vars.currentUser, "", "", True) Then
            player = CreateTrackPlayer()
            SetSongId(player.TrackData, GetSongId(NowPlayingPlayer2.TrackData))
            ShowControl(New TagEditorForm() With {.Track = player})
        End If
    End Sub

    ''' <summary>
    ''' The second argument to StartEncoder is the inverse of IsEncoding: with IsEncoding True the
    ''' call is StartEncoder(False, False), otherwise StartEncoder(False, True).
    ''' </summary>
    Private Sub ResetViewState(sender As Object, e As EventArgs)
        If IsEncoding Then
            StartEncoder(False, False)
        Else
            StartEncoder(False, True)
        End If
    End Sub

    ''' <summary>
    ''' Three-way play/pause logic. A playing main track sets Paused, and a paused state clears it.
    ''' Otherwise any playing voice-track and sweeper players are freed (setting IsPaused and
    ''' IsFading) before playlist entry 0 starts. With an empty playlist nothing starts.
    ''' </summary>
    Private Sub UpdateMenuState(sender As Object, e As EventArgs)
        If IsTrackPlaying(NowPlayingPlayer2) Then
            Paused = True
        ElseIf Paused Then
            Paused = False
        Else
            If IsTrackPlaying(PlayerVT) Then
                FreePlayer(PlayerVT)
                IsPaused = True
            End If
            If IsTrackPlaying(PlayerSweeper) Then
                FreePlayer(PlayerSweeper)
                IsFading = True
            End If
            If Vars.Playlist.Count > 0 Then
                PlayAt(0, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Acts only while the main track is playing and the main sound card can be selected. It first
    ''' moves the mixer position of the track's channel to its cue start, then reports that cue
    ''' start through NotifyFeature.
    ''' </summary>
    Private Sub ShowTrackInfo(sender As Object, e As EventArgs)
        If IsTrackPlaying(NowPlayingPlayer2) Then
            If SetMainSoundCard(Vars.sound_cards) Then
                SetMixerPosition(GetSongPlayerId(NowPlayingPlayer2.TrackData), GetBCueStart(NowPlayingPlayer2.TrackData))
                NotifyFeature(Features.CueStart, GetSongCueStart(NowPlayingPlayer2.TrackData))
            End If
        End If
    End Sub

    ''' <summary>
    ''' Disposes any playing voice-track and sweeper players, sets their flags and zeroes their song
    ''' ids. It then fades out and stops when the main sound card can be selected.
    ''' </summary>
    Private Sub UpdateVolumeControls(sender As Object, e As EventArgs)
        If IsTrackPlaying(PlayerVT) Then
            DisposeTrackPlayer(PlayerVT)
            IsPaused = True
            SetSongId(PlayerVT.TrackData, 0)
        End If
        If IsTrackPlaying(PlayerSweeper) Then
            DisposeTrackPlayer(PlayerSweeper)
            IsFading = True
            SetSongId(PlayerSweeper.TrackData, 0)
        End If
        If SetMainSoundCard(Vars.sound_cards) Then
            FadeOutAndStop(True, True)
        End If
    End Sub

    Private Sub CaptureTrackState(sender As Object, e As EventArgs)
        ' Mirrors the loop button's selected state into CurrentTrackEnabled.
        CurrentTrackEnabled = IsButtonSelected(LoopButton2)
    End Sub

    ''' <summary>
    ''' Inline edit: puts SweeperCategoryBox2 into cell (0,1) of RotationSweeperTable2, opens and
    ''' focuses it, and hides the label it covers. ShowPlayerPanel reverses this.
    ''' </summary>
    Private Sub LayoutPlaylistPanel(sender As Object, e As EventArgs)
        AddTableControl(GetTableControls(RotationSweeperTable2), SweeperCategoryBox2, 0, 1)
        SetControlDock(SweeperCategoryBox2, DockStyle.Fill)
        SetControlShown(SweeperCategoryBox2, True)
        SetDroppedDown(SweeperCategoryBox2, True)
        FocusControl(SweeperCategoryBox2)
        SetControlShown(SweeperCategoryLabel2, False)
    End Sub

    Private Sub ShowPlayerPanel(sender As Object, e As EventArgs)
        SetControlShown(SweeperCategoryBox2, False)
        SetControlShown(SweeperCategoryLabel2, True)
    End Sub

    ''' <summary>
    ''' Same inline swap for RotationCombo at cell (0,0), but gated by the ACL check. The reversing
    ''' handler below has no check, so hiding is always possible.
    ''' </summary>
    Private Sub ShowSettingsPanel(sender As Object, e As EventArgs)
        If CheckAclExists(Vars.currentUser, "", "", True) Then
            AddTableControl(GetTableControls(RotationSweeperTable2), RotationCombo, 0, 0)
            SetControlDock(RotationCombo, DockStyle.Fill)
            SetControlShown(RotationCombo, True)
            SetDroppedDown(RotationCombo, True)
            FocusControl(RotationCombo)
            SetControlShown(RotationLabel2, False)
        End If
    End Sub

    Private Sub ShowOptionsPanel(sender As Object, e As EventArgs)
        SetControlShown(RotationCombo, False)
        SetControlShown(RotationLabel2, True)
    End Sub

    Private Sub ShowTrackDetails(sender As Object, e As EventArgs)
        ' Shows the now-playing track's album art in a modal viewer.
        Dim viewer As New ArtworkViewer()
        viewer.ArtworkFile = GetAlbumArt(NowPlayingPlayer2.TrackData)
        ShowFormDialog(viewer)
    End Sub

    Private Sub ShowAboutDialog(sender As Object, e As EventArgs)
        ' Closes this form through CloseWindow.
        CloseWindow(Me)
    End Sub

    Private Sub ToggleTopMost(sender As Object, e As EventArgs)
        ' Flips AudioEnabled.
        If AudioEnabled Then
            AudioEnabled = False
        Else
            AudioEnabled = True
        End If
    End Sub

    ''' <summary>
    ''' Handles only the left button. A minimized window is made visible first, because
    ''' MinimizeToTray hides it, and then maximized. Any exception is swallowed.
    ''' </summary>
    Private Sub HandleMouseMaximize(sender As Object, e As MouseEventArgs)
        If GetMouseButtons(e) = MouseButtons.Left Then
            Try
                If GetWindowState(Me) = FormWindowState.Minimized Then
                    SetControlVisible(Me, True)
                    SetFormWindowState(Me, FormWindowState.Maximized)
                End If
            Catch ex As Exception
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Unconditional restore: visible and maximized.
    ''' </summary>
    Private Sub MaximizeWindow(sender As Object, e As EventArgs)
        SetControlVisible(Me, True)
        SetFormWindowState(Me, FormWindowState.Maximized)
    End Sub

    ''' <summary>
    ''' Hides the form only when tray minimizing is enabled and the window is already minimized; the
    ''' two handlers above bring it back.
    ''' </summary>
    Private Sub MinimizeToTray(sender As Object, e As EventArgs)
        If Vars.Minimize2Tray Then
            If GetWindowState(Me) = FormWindowState.Minimized Then
                SetControlVisible(Me, False)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Flips the info-window flag, saves it and keeps the menu check mark in step.
    ''' </summary>
    Private Sub ToggleInfoWindow(sender As Object, e As EventArgs)
        If Vars.ShowInfoWindow Then
            Vars.ShowInfoWindow = False
        Else
            Vars.ShowInfoWindow = True
        End If
        Settings.Item("", "", "") = Vars.ShowInfoWindow.ToString()
        ShowTracyNotificationMenuItem.Checked = Vars.ShowInfoWindow
    End Sub

    ''' <summary>
    ''' Drops history entries whose player channel reports device -1, disposing each before removal.
    ''' Any exception ends the pass silently, but the debug count is still written afterwards.
    ''' </summary>
    Private Sub RefreshHistoryList()
        Try
            ' Walks backwards so RemoveAt never shifts an unvisited entry. With three entries
            ' where index 1 is dead, i=2 is kept, i=1 is removed, and the entry at 0 is still
            ' visited.
            For i As Integer = Vars.History.Count - 1 To 0 Step -1
                If GetChannelDevice(GetSongPlayerId(Vars.History(i).TrackData)) <> -1 Then
                    If Vars.DebugOn Then
                        StatusText = ConcatStringArray(New String() {"", ToStringValue(GetSongId(Vars.History(i).TrackData)), "", ToStringValue(GetSongPlayerId(Vars.History(i).TrackData)), "", GetSongPath(Vars.History(i).TrackData)})
                    End If
                Else
                    DisposeTrackPlayer(Vars.History(i))
                    Vars.History(i) = Nothing
                    Vars.History.RemoveAt(i)
                End If
            Next
        Catch ex As Exception
        End Try

        If Vars.DebugOn Then
            StatusText = ConcatStrings("", ToStringValue(Vars.History.Count))
        End If
    End Sub

    ''' <summary>
    ''' The getter returns the CompactLayout field. Every set rearranges the meters and writes the
    ''' setting, even when the value is unchanged.
    ''' </summary>
    Friend Property CompactMode As Boolean
        Get
            Return CompactLayout
        End Get
        Set(value As Boolean)
            ' Compact mode gives two thin meters (5-pixel LEDs at y=3 and y=9) and shows four
            ' extra level meters. Normal mode uses 23-pixel meters at y=3 and y=23 and hides the
            ' extras.
            If value Then
                VuMeterOne.Location = New Point(2, 3)
                VuMeterOne.LedSize = New Size(1, 5)
                VuMeterOne.Size = New Size(155, 7)
                VuMeterTwo.Location = New Point(2, 9)
                VuMeterTwo.LedSize = New Size(1, 5)
                VuMeterTwo.Size = New Size(155, 7)
                LevelMeter3.Visible = True
                LevelMeter4.Visible = True
                LevelMeter5.Visible = True
                LevelMeter6.Visible = True
                CompactLayout = True
            Else
                VuMeterOne.Location = New Point(2, 3)
                VuMeterOne.LedSize = New Size(1, 23)
                VuMeterOne.Size = New Size(155, 23)
                VuMeterTwo.Location = New Point(2, 23)
                VuMeterTwo.LedSize = New Size(1, 23)
                VuMeterTwo.Size = New Size(155, 23)
                LevelMeter3.Visible = False
                LevelMeter4.Visible = False
                LevelMeter5.Visible = False
                LevelMeter6.Visible = False
                CompactLayout = False
            End If
            Settings.Item("", "", "") = CompactLayout.ToString()
        End Set
    End Property

    Private Sub ToggleCompactMode()
        ' Every ToggleCompactFrom handler below calls this, so they all behave the same.
        If CompactMode Then
            CompactMode = False
        Else
            CompactMode = True
        End If
    End Sub

    Private Sub ToggleCompactFromMenu(sender As Object, e As EventArgs)
        ToggleCompactMode()
    End Sub

    Private Sub ToggleCompactFromTray(sender As Object, e As EventArgs)
        ToggleCompactMode()
    End Sub

    Private Sub ToggleCompactFromKey(sender As Object, e As EventArgs)
        ToggleCompactMode()
    End Sub

    Private Sub ToggleCompactFromLabel(sender As Object, e As EventArgs)
        ToggleCompactMode()
    End Sub

    Private Sub ToggleCompactFromPanel(sender As Object, e As EventArgs)
        ToggleCompactMode()
    End Sub

    Private Sub ToggleCompactFromTimer(sender As Object, e As EventArgs)
        ToggleCompactMode()
    End Sub

    ''' <summary>
    ''' Linear map from [minimum, maximum] to [lowest, highest], then rounded. For example, value
    ''' 1.0 with range 0 to 2 onto 0 to 100 gives 1/2*100+0 = 50. Callers here always pass 0 and 2,
    ''' so the range is never zero.
    ''' </summary>
    Private Shared Function ScaleToPercent(value As Single, minimum As Single, maximum As Single, lowest As Integer, highest As Integer) As Integer
        Return CInt(RoundValue((value - minimum) / (maximum - minimum) * (highest - lowest) + lowest))
    End Function

    ''' <summary>
    ''' Audio modes 1 and 2 read levels through the WASAPI path, and other modes read the main mixer
    ''' channel. Both paths swallow exceptions, so a failed read leaves the meters unchanged.
    ''' </summary>
    Private Sub UpdateLevelMeters(sender As Object, e As EventArgs)
        Select Case Vars.AudioMode
            Case 1, 2
                Try
                    ' Seven slots (indices 0 to 6); indices 0 to 5 are read below.
                    Dim levels(6) As Single
                    If SetWasapiDevice(GetSoundCardItem(Vars.sound_cards, GetMainSoundCardType(Vars.sound_cards)).itemno) Then
                        If GetWasapiLevel(levels, 0.2F, BASSLevel.BASS_LEVEL_ALL) Then
                            ' A level of 0.5 on the 0 to 2 scale shows as 25.
                            SetVuLevel(VuMeterOne, ScaleToPercent(levels(0), 0.0F, 2.0F, 0, 100))
                            SetVuLevel(VuMeterTwo, ScaleToPercent(levels(1), 0.0F, 2.0F, 0, 100))
                            ' Channels 2 to 5 are shown only in the compact layout, where their
                            ' meters are visible.
                            If CompactLayout Then
                                SetVuLevel(LevelMeter3, ScaleToPercent(levels(2), 0.0F, 2.0F, 0, 100))
                                SetVuLevel(LevelMeter4, ScaleToPercent(levels(3), 0.0F, 2.0F, 0, 100))
                                SetVuLevel(LevelMeter5, ScaleToPercent(levels(4), 0.0F, 2.0F, 0, 100))
                                SetVuLevel(LevelMeter6, ScaleToPercent(levels(5), 0.0F, 2.0F, 0, 100))
                            End If
                        End If
                    End If
                Catch ex As Exception
                End Try
            Case Else
                Try
                    ' The packed level is kept in LoopCount. Its low word drives VuMeterOne and
                    ' its high word VuMeterTwo, each divided by 500, so a word of 16000 shows as
                    ' 32.
                    LoopCount = GetChannelLevel(GetSoundCardItem(Vars.sound_cards, GetMainSoundCardType(Vars.sound_cards)).Mixer)
                    SetVuLevel(VuMeterOne, CInt(RoundValue(GetLowWord(LoopCount) / 500.0)))
                    SetVuLevel(VuMeterTwo, CInt(RoundValue(GetHighWord2(LoopCount) / 500.0)))
                Catch ex As Exception
                End Try
        End Select

        ' One-shot auto-start: the flag is cleared only once the playlist has an entry, so the
        ' check repeats on each call until something can be played.
        If Vars.AutoPlayEnabled Then
            If Vars.Playlist.Count > 0 Then
                PlayAt(0, True)
                Vars.AutoPlayEnabled = False
            End If
        End If
    End Sub
End Class
