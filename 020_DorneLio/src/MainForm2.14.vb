Imports TagLib
Imports Un4seen.Bass
Imports garraVan
Imports System.Data.SqlClient

Partial Public Class MainForm2
    Inherits Form

#Region "UIEvents"

    ''' <summary>
    ''' The flag is cleared before saving, so further moves without a new mouse event leave the
    ''' stored FileSplit_Path value unchanged.
    ''' </summary>
    Private Sub HandleSplitterMoved(sender As Object, e As SplitterEventArgs)
        If IsInitialized = True Then
            IsInitialized = False
            SetSetting("Settings", "FileSplit_Path", "", ToStringValue(GetSplitterDistance(PrimarySplitter)))
        End If
    End Sub

    ''' <summary>
    ''' Arms IsInitialized so the next HandleSplitterMoved call persists the splitter distance.
    ''' </summary>
    Private Sub FlagPendingError(sender As Object, e As MouseEventArgs)
        IsInitialized = True
    End Sub

    ''' <summary>
    ''' Flips the flag and persists it as its Boolean string, "True" or "False", under
    ''' Settings/Full_Clock.
    ''' </summary>
    Private Sub ToggleFullClock(sender As Object, e As EventArgs)
        If Vars.full_clock = True Then
            Vars.full_clock = False
        Else
            Vars.full_clock = True
        End If
        Settings.Item("Settings", "Full_Clock", "") = Vars.full_clock.ToString()
    End Sub

    ''' <summary>
    ''' Each call alternates the text; starting from False, the first call shows Full_Format and the
    ''' second shows WMP_Format.
    ''' </summary>
    Private Sub ToggleLyricsPanel(sender As Object, e As EventArgs)
        If _isDirty = True Then
            _isDirty = False
            SetLabelText(RemainingTopLabel, GetLocalizedString(AppKey, "WMP_Format", ""))
        Else
            _isDirty = True
            SetLabelText(RemainingTopLabel, GetLocalizedString(AppKey, "Full_Format", ""))
        End If
    End Sub

    ''' <summary>
    ''' The scheme colours are packed ARGB integers turned into colours by Color.FromArgb;
    ''' ResetLabelColors undoes only the colours and leaves this text in place.
    ''' </summary>
    Private Sub ApplyLabelColors()
        SetControlForeColor(_statusLabel, Color.FromArgb(Vars.ColorScheme.Labels.SweeperColor))
        SetLabelText(_statusLabel, GetLocalizedString(AppKey, "Ready_Text", "Ready"))
        SetLabelText(OverlayVTLabel, GetLocalizedString(AppKey, "VT_Text", "VT"))
        SetControlForeColor(OverlayVTLabel, Color.FromArgb(Vars.ColorScheme.Labels.VoiceTrackColor))
    End Sub

    Private Sub ResetLabelColors()
        SetControlForeColor(_statusLabel, Color.Red)
        SetControlForeColor(OverlayVTLabel, Color.Red)
    End Sub

    Private Sub ShowPrimaryPanel(sender As Object, e As EventArgs)
        PlayFromIntro(NowPlayingPlayer)
    End Sub

    Private Sub HidePrimaryPanel(sender As Object, e As EventArgs)
        PlayFromOutro(NowPlayingPlayer)
    End Sub


    ''' <summary>
    ''' The editor gets a new player that carries only the current track's song id, not
    ''' NowPlayingPlayer itself; nothing opens when the Load_Previous_Track check fails.
    ''' </summary>
    Private Sub CopyCurrentTrack(sender As Object, e As EventArgs)
        If AclExists(Vars.currentUser, "Load_Previous_Track", "Not authorized to load previous track.", True) = True Then
            Dim player As TrackPlayer = CreateTrackPlayer()
            SetSongId(player.TrackData, GetSongId(NowPlayingPlayer.TrackData))
            Dim editor As New TrackEditForm
            editor.Player2 = player
            ShowControl(editor)
        End If
    End Sub

    ''' <summary>
    ''' Same steps as CopyCurrentTrack, but gated by the Load_Next_Track right.
    ''' </summary>
    Private Sub CopyTrackAndRecord(sender As Object, e As EventArgs)
        If AclExists(Vars.currentUser, "Load_Next_Track", "Not authorized to load next track.", True) = True Then
            Dim player As TrackPlayer = CreateTrackPlayer()
            SetSongId(player.TrackData, GetSongId(NowPlayingPlayer.TrackData))

            Dim editor As New TrackEditForm
            editor.Player2 = player
            ShowControl(editor)
        End If
    End Sub

    ''' <summary>
    ''' Same steps as CopyCurrentTrack, gated by Load_Previous_Track with a different refusal
    ''' message.
    ''' </summary>
    Private Sub RecordTrackCopy(sender As Object, e As EventArgs)
        If AclExists(Vars.currentUser, "Load_Previous_Track", "Not authorized to reload track.", True) = True Then
            Dim player As TrackPlayer = CreateTrackPlayer()
            SetSongId(player.TrackData, GetSongId(NowPlayingPlayer.TrackData))
            Dim editor As New TrackEditForm
            editor.Player2 = player
            ShowControl(editor)
        End If
    End Sub

    ''' <summary>
    ''' Only the second argument to StartRecording differs: True when IsEncoding is False, otherwise
    ''' False.
    ''' </summary>
    Private Sub ToggleOverlay(sender As Object, e As EventArgs)
        If IsEncoding = False Then
            StartRecording(False, True)
        Else
            StartRecording(False, False)
        End If
    End Sub

    ''' <summary>
    ''' When nothing is playing, the first call only clears IsActive2; the clean-up runs only on a
    ''' later call that also finds NowPlayingPlayer idle and IsActive2 already False.
    ''' </summary>
    Private Sub UpdateMenuState(sender As Object, e As EventArgs)
        If IsTrackPlaying(NowPlayingPlayer) = True Then
            IsActive2 = True
        Else
            If IsActive2 = True Then
                IsActive2 = False
            Else
                ' Idle path: free whichever voice-track or sweeper player is still playing, record
                ' it in its flag, then start playlist entry 0 if the playlist has any entry.
                If IsTrackPlaying(VTPlayer) = True Then
                    FreeTrackPlayer(VTPlayer)
                    HasLevelData = True
                End If
                If IsTrackPlaying(SweeperPlayer) = True Then
                    FreeTrackPlayer(SweeperPlayer)
                    IsActive = True
                End If
                If Vars.Playlist.Count > 0 Then
                    TryPlayEntry(0, True)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Runs only when a track is playing and the main sound card can be selected. The mixer channel
    ''' is moved to the track's B cue start, and the CuePosition feature is sent the cue start.
    ''' </summary>
    Private Sub ShowTrackInfo(sender As Object, e As EventArgs)
        If IsTrackPlaying(NowPlayingPlayer) = True Then
            If SetMainSoundCard(Vars.sound_cards) = True Then
                SetMixerChannelPosition(GetPlayerId(NowPlayingPlayer.TrackData), GetBCueStart(NowPlayingPlayer.TrackData))
                DispatchFeature(Features.CuePosition, GetCueStart(NowPlayingPlayer.TrackData))
            End If
        End If
    End Sub

    ''' <summary>
    ''' Unlike UpdateMenuState, this also zeroes each disposed player's song id. The fade-out runs
    ''' even when neither side player was playing, provided the main sound card can be selected.
    ''' </summary>
    Private Sub ClearPlaybackState(sender As Object, e As EventArgs)
        If IsTrackPlaying(VTPlayer) = True Then
            DisposeTrackPlayer(VTPlayer)
            HasLevelData = True
            SetSongId(VTPlayer.TrackData, 0)
        End If
        If IsTrackPlaying(SweeperPlayer) = True Then
            DisposeTrackPlayer(SweeperPlayer)
            IsActive = True
            SetSongId(SweeperPlayer.TrackData, 0)
        End If
        If SetMainSoundCard(Vars.sound_cards) = True Then
            FadeOutStop(True, True)
        End If
    End Sub


    ''' <summary>
    ''' IsCued simply mirrors whether LoopButton is selected at the time of the event.
    ''' </summary>
    Private Sub LoadSelectedItem(sender As Object, e As EventArgs)
        IsCued = IsButtonSelected(LoopButton)
    End Sub

    ''' <summary>
    ''' Swaps the sweeper label for an open, focused drop-down placed in RotationSweeperTable at
    ''' position 0, 1; ShowAltPanel restores the label.
    ''' </summary>
    Private Sub ShowMainPanelDocked(sender As Object, e As EventArgs)
        AddTableLayoutControl(GetTableLayoutControls(RotationSweeperTable), SweeperCategoryComboBox, 0, 1)
        SetControlDock(SweeperCategoryComboBox, DockStyle.Fill)
        SetControlVisibility(SweeperCategoryComboBox, True)
        SetComboBoxDroppedDown(SweeperCategoryComboBox, True)
        FocusControl(SweeperCategoryComboBox)
        SetControlVisibility(SweeperCategoryLabel, False)
    End Sub

    Private Sub ShowAltPanel(sender As Object, e As EventArgs)
        SetControlVisibility(SweeperCategoryComboBox, False)
        SetControlVisibility(SweeperCategoryLabel, True)
    End Sub

    ''' <summary>
    ''' Same swap for the rotation list at position 0, 0, gated by the Show_History right;
    ''' HideAlternatePanel reverses it.
    ''' </summary>
    Private Sub ShowAlternatePanelDocked(sender As Object, e As EventArgs)
        If AclExists(Vars.currentUser, "Show_History", "Not authorized to view history.", True) = True Then
            AddTableLayoutControl(GetTableLayoutControls(RotationSweeperTable), RotationComboBox, 0, 0)
            SetControlDock(RotationComboBox, DockStyle.Fill)
            SetControlVisibility(RotationComboBox, True)
            SetComboBoxDroppedDown(RotationComboBox, True)
            FocusControl(RotationComboBox)
            SetControlVisibility(RotationLabel, False)
        End If
    End Sub

    Private Sub HideAlternatePanel(sender As Object, e As EventArgs)
        SetControlVisibility(RotationComboBox, False)
        SetControlVisibility(RotationLabel, True)
    End Sub

    Private Sub OpenTrackDetails(sender As Object, e As EventArgs)
        Dim artwork As New ArtworkForm
        artwork.ArtworkFile = GetAlbumArt(NowPlayingPlayer.TrackData)
        ShowFormDialog(artwork)
    End Sub

    ''' <summary>
    ''' Closes this window.
    ''' </summary>
    Private Sub OpenSettings(sender As Object, e As EventArgs)
        CloseFormWindow(Me)
    End Sub

    Private Sub ToggleFlag(sender As Object, e As EventArgs)
        If SoundEnabled = True Then
            SoundEnabled = False
        Else
            SoundEnabled = True
        End If
    End Sub

    ''' <summary>
    ''' Acts only on a left click and only while minimized; it pairs with MinimizeToTrayIfEnabled,
    ''' which hides the form. Any exception while restoring is swallowed.
    ''' </summary>
    Private Sub RestoreFromMinimized(sender As Object, e As MouseEventArgs)
        If GetMouseButton(e) = MouseButtons.Left Then
            Try
                If GetWindowState(Me) = FormWindowState.Minimized Then
                    SetControlVisible(Me, True)
                    SetWindowState(Me, FormWindowState.Maximized)
                End If
            Catch ex As Exception
            End Try
        End If
    End Sub

    Private Sub MaximizeWindow(sender As Object, e As EventArgs)
        SetControlVisible(Me, True)
        SetWindowState(Me, FormWindowState.Maximized)
    End Sub

    ''' <summary>
    ''' Hiding the minimized form leaves only the handlers that make it visible again,
    ''' RestoreFromMinimized and MaximizeWindow, to bring it back.
    ''' </summary>
    Private Sub MinimizeToTrayIfEnabled(sender As Object, e As EventArgs)
        If Vars.Minimize2Tray = True Then
            If GetWindowState(Me) = FormWindowState.Minimized Then
                SetControlVisible(Me, False)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Flips the flag, persists it under Settings/ShowInfoWindow and keeps the menu check mark in
    ''' step.
    ''' </summary>
    Private Sub ToggleInfoWindow(sender As Object, e As EventArgs)
        If Vars.ShowInfoWindow = True Then
            Vars.ShowInfoWindow = False
        Else
            Vars.ShowInfoWindow = True
        End If
        Settings.Item("Settings", "ShowInfoWindow", "") = Vars.ShowInfoWindow.ToString()
        ShowNotificationMenuItem.Checked = Vars.ShowInfoWindow
    End Sub

    ''' <summary>
    ''' Walks the list from the end so RemoveAt never shifts an index still to be visited; with
    ''' three entries where only index 1 reports device -1, indexes 2, 1 and 0 are visited and the
    ''' count ends at 2.
    ''' </summary>
    Private Sub RebuildHistoryMenu()
        Try
            For i As Integer = Vars.History.Count - 1 To 0 Step -1
                ' An entry whose channel reports device -1 is disposed and dropped; other entries
                ' are only described in debug mode.
                If GetChannelDevice(GetPlayerId(Vars.History(i).TrackData)) = -1 Then
                    DisposeTrackPlayer(Vars.History(i))
                    Vars.History(i) = Nothing
                    Vars.History.RemoveAt(i)
                Else
                    If Vars.DebugOn = True Then
                        TrackListItems = JoinStrings(New String() {"", ToStringValue(GetSongId(Vars.History(i).TrackData)), "", ToStringValue(GetPlayerId(Vars.History(i).TrackData)), "", GetTrackPath(Vars.History(i).TrackData)})
                    End If
                End If
            Next
        Catch ex As Exception
        End Try
        If Vars.DebugOn = True Then
            TrackListItems = ConcatText("failed to remove track", ToStringValue(Vars.History.Count))
        End If
    End Sub

#End Region

    ''' <summary>
    ''' The getter returns IsStopping. The setter re-applies the whole layout even when the value is
    ''' unchanged and always rewrites the Side_swap setting.
    ''' </summary>
    Friend Property CompactLayout As Boolean
        Get
            Return IsStopping
        End Get
        Set(value As Boolean)
            ' Compact: meters one and two are 7 px tall with 5 px LEDs, placed at y 3 and 9, and
            ' meters three to six are shown. Full: they are 23 px tall at y 3 and 23, and meters
            ' three to six are hidden.
            If value = True Then
                CType(FirstVuMeter, Control).Location = New Point(2, 3)
                FirstVuMeter.LedSize = New Size(1, 5)
                CType(FirstVuMeter, Control).Size = New Size(155, 7)
                CType(SecondVuMeter, Control).Location = New Point(2, 9)
                SecondVuMeter.LedSize = New Size(1, 5)
                CType(SecondVuMeter, Control).Size = New Size(155, 7)
                CType(VuMeterThree, Control).Visible = True
                CType(VuMeterFour, Control).Visible = True
                CType(VuMeterFive, Control).Visible = True
                CType(VuMeterSix, Control).Visible = True
                IsStopping = True
            Else
                CType(FirstVuMeter, Control).Location = New Point(2, 3)
                FirstVuMeter.LedSize = New Size(1, 23)
                CType(FirstVuMeter, Control).Size = New Size(155, 23)
                CType(SecondVuMeter, Control).Location = New Point(2, 23)
                SecondVuMeter.LedSize = New Size(1, 23)
                CType(SecondVuMeter, Control).Size = New Size(155, 23)
                CType(VuMeterFive, Control).Visible = False
                CType(VuMeterSix, Control).Visible = False
                CType(VuMeterThree, Control).Visible = False
                CType(VuMeterFour, Control).Visible = False
                IsStopping = False
            End If
            Settings.Item("Settings", "Side_swap", "") = IsStopping.ToString()
        End Set
    End Property

    ''' <summary>
    ''' Toggling through the property keeps the layout, IsStopping and the stored setting in step.
    ''' </summary>
    Private Sub ToggleCompactLayout()
        If CompactLayout = True Then
            CompactLayout = False
        Else
            CompactLayout = True
        End If
    End Sub

    ''' <summary>
    ''' Each of these handlers only forwards to ToggleCompactLayout, so every control toggles the
    ''' same state.
    ''' </summary>
    Private Sub OnCompactMenuItemClicked(sender As Object, e As EventArgs)
        ToggleCompactLayout()
    End Sub


    Private Sub OnCompactButtonClicked(sender As Object, e As EventArgs)
        ToggleCompactLayout()
    End Sub

    Private Sub OnCompactToolClicked(sender As Object, e As EventArgs)
        ToggleCompactLayout()
    End Sub

    Private Sub OnCompactCheckChanged(sender As Object, e As EventArgs)
        ToggleCompactLayout()
    End Sub
    Private Sub OnCompactKeyPressed(sender As Object, e As EventArgs)
        ToggleCompactLayout()
    End Sub

    Private Sub OnCompactLinkClicked(sender As Object, e As EventArgs)
        ToggleCompactLayout()
    End Sub

    ''' <summary>
    ''' Linear map with no clamping: 0.5 in 0..2 onto 0..100 gives 25, while 2.4 gives 120. CInt
    ''' rounds to the nearest integer, sending halves to the even value.
    ''' </summary>
    Private Shared Function MapToPercent(value As Single, inMin As Single, inMax As Single, outMin As Integer, outMax As Integer) As Integer
        Return CInt((value - inMin) / (inMax - inMin) * (outMax - outMin) + outMin)
    End Function

    Private Sub UpdateLevelMeters(sender As Object, e As EventArgs)
        ' Modes 1 and 2 read WASAPI levels for the main sound card; any other mode reads the
        ' packed level of that card's mixer.
        Select Case Vars.AudioMode
            Case 1, 2
                Try
                    ' New Single(6) gives seven slots, indexes 0 to 6, which covers the six meters
                    ' read below.
                    Dim levels As Single() = New Single(6) {}
                    If SetWasapiDevice(GetSoundCardItem(Vars.sound_cards, GetMainSoundCardType(Vars.sound_cards)).itemno) = True Then
                        If GetWasapiLevel(levels, 0.2F, BASSLevel.BASS_LEVEL_ALL) Then
                            SetVuMeterLevel(FirstVuMeter, MapToPercent(levels(0), 0, 2, 0, 100))
                            SetVuMeterLevel(SecondVuMeter, MapToPercent(levels(1), 0, 2, 0, 100))
                            ' Levels 2 to 5 feed meters three to six only in the compact layout,
                            ' since those meters are hidden otherwise.
                            If IsStopping = True Then
                                SetVuMeterLevel(VuMeterThree, MapToPercent(levels(2), 0, 2, 0, 100))
                                SetVuMeterLevel(VuMeterFour, MapToPercent(levels(3), 0, 2, 0, 100))
                                SetVuMeterLevel(VuMeterFive, MapToPercent(levels(4), 0, 2, 0, 100))
                                SetVuMeterLevel(VuMeterSix, MapToPercent(levels(5), 0, 2, 0, 100))
                            End If
                        End If
                    End If
                Catch ex As Exception
                End Try
            Case Else
                Try
                    ' Each 16-bit half is divided by 500; a low word of 25000 sets the first meter
                    ' to 50.
                    SkipCount = GetChannelLevel(GetSoundCardItem(Vars.sound_cards, GetMainSoundCardType(Vars.sound_cards)).Mixer)
                    SetVuMeterLevel(FirstVuMeter, CInt(GetLowWord(SkipCount) / 500))
                    SetVuMeterLevel(SecondVuMeter, CInt(GetHighWord2(SkipCount) / 500))
                Catch ex As Exception
                End Try
        End Select
        ' Autoplay happens once: as soon as the playlist has an entry, entry 0 is started and the
        ' flag is cleared, while an empty playlist leaves it armed for the next call.
        If Vars.AutoPlayEnabled = True Then
            If Vars.Playlist.Count > 0 Then
                TryPlayEntry(0, True)
                Vars.AutoPlayEnabled = False
            End If
        End If
    End Sub
End Class
