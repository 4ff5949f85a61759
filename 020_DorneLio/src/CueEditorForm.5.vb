Imports Un4seen.Bass
Imports Un4seen.Bass.Misc

Partial Public Class CueEditorForm
    Inherits Form

    ''' <summary>
    ''' Rebuilds the cue string from scratch and, at the same time, stores each cue in the track
    ''' data both in seconds and in bytes. A marker counts as set only when its position is above
    ''' zero; otherwise both fields are stored as 0 and its key is left out of the string. Keys are
    ''' appended in a fixed order (start, intro, loop in, loop out, hook in, hook out, outro, next,
    ''' end), followed by both fades, which are always written.
    ''' </summary>
    Private Function BuildTrackSummary() As String
        ' The string is emptied first because every later step appends to whatever is already
        ' stored.
        SetCueTimes(CurrentTrackPlayer.TrackData, Nothing)

        Dim StartPos As Long = _waveForm.GetMarker(ThresholdStartMarker)
        Dim IntroPos As Long = _waveForm.GetMarker(IntroMarker)
        Dim LoopInPos As Long = _waveForm.GetMarker(LoopInMarker)
        Dim LoopOutPos As Long = _waveForm.GetMarker(LoopOutMarker)
        Dim OutroPos As Long = _waveForm.GetMarker(OutroMarker)
        Dim NextPos As Long = _waveForm.GetMarker(ThresholdNextMarker)
        Dim EndPos As Long = _waveForm.GetMarker(AudioEndMarker)

        If StartPos > 0 Then
            ' Each cue key is followed by the byte position converted to seconds with this track's
            ' channel handle.
            SetCueTimes(CurrentTrackPlayer.TrackData, GetCueTimes(CurrentTrackPlayer.TrackData) & CueStartKey & CStr(Bass.BASS_ChannelBytes2Seconds(CurrentTrackPlayer.TrackData.PlayerID, StartPos)))
            SetCueStart(CurrentTrackPlayer.TrackData, Bass.BASS_ChannelBytes2Seconds(CurrentTrackPlayer.TrackData.PlayerID, StartPos))
            SetCueStartBytes(CurrentTrackPlayer.TrackData, StartPos)
        Else
            SetCueStart(CurrentTrackPlayer.TrackData, 0)
            SetCueStartBytes(CurrentTrackPlayer.TrackData, 0)
        End If

        If IntroPos > 0 Then
            SetCueTimes(CurrentTrackPlayer.TrackData, GetCueTimes(CurrentTrackPlayer.TrackData) & CueIntroKey & CStr(Bass.BASS_ChannelBytes2Seconds(CurrentTrackPlayer.TrackData.PlayerID, IntroPos)))
            SetCueIntro(CurrentTrackPlayer.TrackData, Bass.BASS_ChannelBytes2Seconds(CurrentTrackPlayer.TrackData.PlayerID, IntroPos))
            SetCueIntroBytes(CurrentTrackPlayer.TrackData, IntroPos)
        Else
            SetCueIntro(CurrentTrackPlayer.TrackData, 0)
            SetCueIntroBytes(CurrentTrackPlayer.TrackData, 0)
        End If

        If LoopInPos > 0 Then
            SetCueTimes(CurrentTrackPlayer.TrackData, GetCueTimes(CurrentTrackPlayer.TrackData) & CueLoopInKey & CStr(Bass.BASS_ChannelBytes2Seconds(CurrentTrackPlayer.TrackData.PlayerID, LoopInPos)))
            SetCueLoopIn(CurrentTrackPlayer.TrackData, Bass.BASS_ChannelBytes2Seconds(CurrentTrackPlayer.TrackData.PlayerID, LoopInPos))
            SetCueLoopInBytes(CurrentTrackPlayer.TrackData, LoopInPos)
        Else
            SetCueLoopIn(CurrentTrackPlayer.TrackData, 0)
            SetCueLoopInBytes(CurrentTrackPlayer.TrackData, 0)
        End If

        If LoopOutPos > 0 Then
            SetCueTimes(CurrentTrackPlayer.TrackData, GetCueTimes(CurrentTrackPlayer.TrackData) & CueLoopOutKey & CStr(Bass.BASS_ChannelBytes2Seconds(CurrentTrackPlayer.TrackData.PlayerID, LoopOutPos)))
            SetCueLoopOut(CurrentTrackPlayer.TrackData, Bass.BASS_ChannelBytes2Seconds(CurrentTrackPlayer.TrackData.PlayerID, LoopOutPos))
            SetCueLoopOutBytes(CurrentTrackPlayer.TrackData, LoopOutPos)
        Else
            SetCueLoopOut(CurrentTrackPlayer.TrackData, 0)
            SetCueLoopOutBytes(CurrentTrackPlayer.TrackData, 0)
        End If

        Dim HookInPos As Long = _waveForm.GetMarker(HookInMarker)
        If HookInPos > 0 Then
            SetCueTimes(CurrentTrackPlayer.TrackData, GetCueTimes(CurrentTrackPlayer.TrackData) & CueHookInKey & CStr(Bass.BASS_ChannelBytes2Seconds(CurrentTrackPlayer.TrackData.PlayerID, HookInPos)))
            SetCueHookIn(CurrentTrackPlayer.TrackData, Bass.BASS_ChannelBytes2Seconds(CurrentTrackPlayer.TrackData.PlayerID, HookInPos))
            SetCueHookInBytes(CurrentTrackPlayer.TrackData, HookInPos)
        Else
            SetCueHookIn(CurrentTrackPlayer.TrackData, 0)
            SetCueHookInBytes(CurrentTrackPlayer.TrackData, 0)
        End If

        Dim HookOutPos As Long = _waveForm.GetMarker(HookOutMarker)
        If HookOutPos > 0 Then
            SetCueTimes(CurrentTrackPlayer.TrackData, GetCueTimes(CurrentTrackPlayer.TrackData) & CueHookOutKey & CStr(Bass.BASS_ChannelBytes2Seconds(CurrentTrackPlayer.TrackData.PlayerID, HookOutPos)))
            SetCueHookOut(CurrentTrackPlayer.TrackData, Bass.BASS_ChannelBytes2Seconds(CurrentTrackPlayer.TrackData.PlayerID, HookOutPos))
            SetCueHookOutBytes(CurrentTrackPlayer.TrackData, HookOutPos)
        Else
            SetCueHookOut(CurrentTrackPlayer.TrackData, 0)
            SetCueHookOutBytes(CurrentTrackPlayer.TrackData, 0)
        End If

        If OutroPos > 0 Then
            SetCueTimes(CurrentTrackPlayer.TrackData, GetCueTimes(CurrentTrackPlayer.TrackData) & CueOutroKey & CStr(Bass.BASS_ChannelBytes2Seconds(CurrentTrackPlayer.TrackData.PlayerID, OutroPos)))
            SetCueOutro(CurrentTrackPlayer.TrackData, Bass.BASS_ChannelBytes2Seconds(CurrentTrackPlayer.TrackData.PlayerID, OutroPos))
            SetCueOutroBytes(CurrentTrackPlayer.TrackData, OutroPos)
        Else
            SetCueOutro(CurrentTrackPlayer.TrackData, 0)
            SetCueOutroBytes(CurrentTrackPlayer.TrackData, 0)
        End If

        If NextPos > 0 Then
            SetCueTimes(CurrentTrackPlayer.TrackData, GetCueTimes(CurrentTrackPlayer.TrackData) & CueNextKey & CStr(Bass.BASS_ChannelBytes2Seconds(CurrentTrackPlayer.TrackData.PlayerID, NextPos)))
            SetCueNext(CurrentTrackPlayer.TrackData, Bass.BASS_ChannelBytes2Seconds(CurrentTrackPlayer.TrackData.PlayerID, NextPos))
            SetCueNextBytes(CurrentTrackPlayer.TrackData, NextPos)
        Else
            SetCueNext(CurrentTrackPlayer.TrackData, 0)
            SetCueNextBytes(CurrentTrackPlayer.TrackData, 0)
        End If

        If EndPos > 0 Then
            SetCueTimes(CurrentTrackPlayer.TrackData, GetCueTimes(CurrentTrackPlayer.TrackData) & CueEndKey & CStr(Bass.BASS_ChannelBytes2Seconds(CurrentTrackPlayer.TrackData.PlayerID, EndPos)))
            SetCueEnd(CurrentTrackPlayer.TrackData, Bass.BASS_ChannelBytes2Seconds(CurrentTrackPlayer.TrackData.PlayerID, EndPos))
            SetCueEndBytes(CurrentTrackPlayer.TrackData, EndPos)
        Else
            SetCueEnd(CurrentTrackPlayer.TrackData, 0)
            SetCueEndBytes(CurrentTrackPlayer.TrackData, 0)
        End If

        ' The fade values are appended whether or not any markers are set, so the string always
        ' ends with them.
        SetCueTimes(CurrentTrackPlayer.TrackData, GetCueTimes(CurrentTrackPlayer.TrackData) & CueFadeInKey & CStr(FadeInBox.Value))
        SetCueTimes(CurrentTrackPlayer.TrackData, GetCueTimes(CurrentTrackPlayer.TrackData) & CueFadeOutKey & CStr(FadeOutBox.Value))

        ' Duration runs from start to next, not to end. For example, a start of 1.5 s and a next
        ' of 181.5 s give 180 s; an unset start counts as 0.
        SetDuration(CurrentTrackPlayer.TrackData, GetCueNext(CurrentTrackPlayer.TrackData) - GetCueStart(CurrentTrackPlayer.TrackData))
        SetFadeIn(CurrentTrackPlayer.TrackData, CDbl(FadeInBox.Value))
        SetFadeOut(CurrentTrackPlayer.TrackData, CDbl(FadeOutBox.Value))

        ' The string now holds only keys appended since the reset on the first line.
        Return GetCueTimes(CurrentTrackPlayer.TrackData)

    End Function

    ''' <summary>
    ''' Stops playback and then plays again from byte 0, so restarting always begins at the top of
    ''' the track rather than at a marker.
    ''' </summary>
    Private Sub OnPlaybackReset(ByVal sender As System.Object, ByVal e As System.EventArgs)
        StopTrackPlayer(CurrentTrackPlayer)
        PlayTrack(CurrentTrackPlayer, False, 0)
    End Sub

    ''' <summary>
    ''' Stops the player exactly as OnStopClicked does.
    ''' </summary>
    Private Sub OnPauseClicked(ByVal sender As System.Object, ByVal e As System.EventArgs)
        StopTrackPlayer(CurrentTrackPlayer)
    End Sub

    ''' <summary>
    ''' Each call either highlights a window of _scaleFactor seconds starting at the current play
    ''' position or clears it, depending on IsAlternate.
    ''' </summary>
    Private Sub RecalculateSelection()
        If _waveForm IsNot Nothing Then
            If Not IsAlternate Then
                Dim Position As Long = Bass.BASS_ChannelGetPosition(CurrentTrackPlayer.TrackData.PlayerID)
                SelectionStartIndex = PositionToFrames(_waveForm, Position)
                _startPosition = FramesToBytes(_waveForm, SelectionStartIndex)
                ' The minus one makes the end index inclusive, so the window spans exactly
                ' SecondsToFrames frames.
                SelectionEndIndex = SelectionStartIndex + SecondsToFrames(_waveForm, _scaleFactor) - 1

                ' If the window would run past the last frame, it is shifted back so that it ends
                ' on the last frame. With 1000 frames, a 200-frame window and a start of 900, the
                ' end is clamped to 999 and the start becomes 800.
                If SelectionEndIndex >= GetWaveBuffer(_waveForm).data.Length Then
                    SelectionEndIndex = GetWaveBuffer(_waveForm).data.Length - 1
                    SelectionStartIndex = SelectionEndIndex - SecondsToFrames(_waveForm, _scaleFactor) + 1
                    _startPosition = FramesToBytes(_waveForm, SelectionStartIndex)
                End If
            Else
                ' A value of -1 in all three fields marks that no window is highlighted.
                SelectionStartIndex = -1
                _startPosition = -1
                SelectionEndIndex = -1
            End If

            IsAlternate = Not IsAlternate
            UpdateWaveformState(False)
        End If
    End Sub

    ''' <summary>
    ''' Toggles looping. While looping is on the button shows dark green, and turning it off
    ''' restores the normal visual style.
    ''' </summary>
    Private Sub OnHighlightToggled(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If IsLooping Then
            IsLooping = False
            LoopButton2.UseVisualStyleBackColor = True
        Else
            IsLooping = True
            LoopButton2.BackColor = Color.DarkGreen
        End If
        SetLoopPlayer(CurrentTrackPlayer, IsLooping)
    End Sub

    Private Sub OnAutoAdvanceTick(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Runs on a timer; once the form is loaded it copies the loudness box into the track data
        ' and rebuilds the volume envelope.
        If _isLoaded Then
            SetLoudness(CurrentTrackPlayer.TrackData, CDbl(LoudnessNumeric.Value))
            BuildVolumeEnvelope(1)
        End If
    End Sub

    ''' <summary>
    ''' Moves the selected marker, named by StatusText, 10000 bytes earlier and seeks playback to
    ''' the new spot.
    ''' </summary>
    Private Sub OnNudgeBackward(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim NewPos As Long

        If StatusText IsNot Nothing Then
            NewPos = _waveForm.GetMarker(StatusText) - 10000

            ' A move that would go below byte 0 is skipped entirely, but the track info is still
            ' refreshed.
            If NewPos >= 0 Then
                SetPlayerPosition(CurrentTrackPlayer, NewPos)

                ' Start and end markers may move anywhere. Other markers move only if the new spot
                ' lies strictly between the start and end markers, for example between 5000 and
                ' 900000. Playback still seeks to the new spot even when the marker itself stays
                ' put.
                If StatusText <> ThresholdStartMarker And StatusText <> AudioEndMarker Then
                    If NewPos > _waveForm.GetMarker(ThresholdStartMarker) And NewPos < _waveForm.GetMarker(AudioEndMarker) Then
                        _waveForm.AddMarker(StatusText, NewPos)
                    End If
                Else
                    _waveForm.AddMarker(StatusText, NewPos)
                End If

                UpdateWaveformState(False)
                BuildVolumeEnvelope(1)
            End If

            UpdateTrackInfo()
        End If
    End Sub

    ''' <summary>
    ''' Mirror of OnNudgeBackward, moving 10000 bytes later. The move is allowed up to and including
    ''' the channel length in bytes.
    ''' </summary>
    Private Sub OnNudgeForward(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim NewPos As Long

        If StatusText IsNot Nothing Then
            NewPos = _waveForm.GetMarker(StatusText) + 10000

            If NewPos <= Bass.BASS_ChannelGetLength(CurrentTrackPlayer.TrackData.PlayerID) Then
                SetPlayerPosition(CurrentTrackPlayer, NewPos)

                If StatusText <> ThresholdStartMarker And StatusText <> AudioEndMarker Then
                    If NewPos > _waveForm.GetMarker(ThresholdStartMarker) And NewPos < _waveForm.GetMarker(AudioEndMarker) Then
                        _waveForm.AddMarker(StatusText, NewPos)
                    End If
                Else
                    _waveForm.AddMarker(StatusText, NewPos)
                End If

                UpdateWaveformState(False)
                BuildVolumeEnvelope(1)
            End If

            UpdateTrackInfo()
        End If
    End Sub

    ''' <summary>
    ''' Switches BASS output to the sound card configured for the track editor, then restarts
    ''' playback there.
    ''' </summary>
    Private Sub OnSoundCardSelected(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim StartPos As Long

        Bass.BASS_SetDevice(GetSoundCardItem(garraVan.Vars.sound_cards, garraVan.SoundCard.CardTypes.TrackEditor).itemno)

        ' Playback resumes at the selected marker; a negative position is raised to 0 so playback
        ' starts at the beginning instead.
        StartPos = _waveForm.GetMarker(StatusText)
        If StartPos < 0 Then
            StartPos = 0
        End If

        PlayTrack(CurrentTrackPlayer, False, StartPos)

        ' The waveform is redrawn only if it has already been rendered.
        If IsWaveRendered(_waveForm) Then
            UpdateWaveformState(False)
        End If
    End Sub

    Private Sub OnStopClicked(ByVal sender As System.Object, ByVal e As System.EventArgs)
        StopTrackPlayer(CurrentTrackPlayer)
    End Sub

    ''' <summary>
    ''' Loads the saved default thresholds into the three boxes, runs detection with those defaults,
    ''' and places the start, next and end markers from the resulting seconds.
    ''' </summary>
    Private Sub OnApplyThresholds(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim StartTime As Double
        Dim NextStartTime As Double
        Dim EndTime As Double

        DbInSelector.Value = garraVan.Vars.ThresholdStart
        NextThresholdBox.Value = garraVan.Vars.ThresholdNext
        DbOutSelector.Value = garraVan.Vars.ThresholdEnd

        ' The three Double locals are handed to SetCuePoints and then read below as the detected
        ' times in seconds.
        garraVan.Tracks.SetCuePoints(CurrentTrackPlayer.TrackData.Path, StartTime, NextStartTime, EndTime, garraVan.Vars.ThresholdStart, garraVan.Vars.ThresholdNext, garraVan.Vars.ThresholdEnd)

        ' Detected times are in seconds, while markers are byte positions on this track's channel,
        ' so each time is converted first.
        _waveForm.AddMarker(ThresholdStartMarker, Bass.BASS_ChannelSeconds2Bytes(CurrentTrackPlayer.TrackData.PlayerID, StartTime))
        _waveForm.AddMarker(ThresholdNextMarker, Bass.BASS_ChannelSeconds2Bytes(CurrentTrackPlayer.TrackData.PlayerID, NextStartTime))
        _waveForm.AddMarker(AudioEndMarker, Bass.BASS_ChannelSeconds2Bytes(CurrentTrackPlayer.TrackData.PlayerID, EndTime))
        Try
            ' The fade-out is set to the gap from next to end, for example 185 s − 180 s = 5 s.
            ' Setting a NumericUpDown outside its Minimum and Maximum throws, and the empty Catch
            ' then leaves the old fade-out value in place.
            FadeOutBox.Value = EndTime - NextStartTime
        Catch ex As Exception

        End Try
        UpdateWaveformState(False)

        BuildVolumeEnvelope(1)

        StartTime = 0
        NextStartTime = 0
        EndTime = 0

    End Sub

    ''' <summary>
    ''' Same as OnApplyThresholds, but uses the thresholds currently in the boxes instead of the
    ''' saved defaults, and leaves the boxes unchanged.
    ''' </summary>
    Private Sub OnRecalculateCuePoints(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim StartTime As Double
        Dim NextStartTime As Double
        Dim EndTime As Double

        garraVan.Tracks.SetCuePoints(CurrentTrackPlayer.TrackData.Path, StartTime, NextStartTime, EndTime, DbInSelector.Value, NextThresholdBox.Value, DbOutSelector.Value)

        _waveForm.AddMarker(ThresholdStartMarker, Bass.BASS_ChannelSeconds2Bytes(CurrentTrackPlayer.TrackData.PlayerID, StartTime))
        _waveForm.AddMarker(ThresholdNextMarker, Bass.BASS_ChannelSeconds2Bytes(CurrentTrackPlayer.TrackData.PlayerID, NextStartTime))
        _waveForm.AddMarker(AudioEndMarker, Bass.BASS_ChannelSeconds2Bytes(CurrentTrackPlayer.TrackData.PlayerID, EndTime))

        Try
            FadeOutBox.Value = EndTime - NextStartTime
        Catch ex As Exception
        End Try

        UpdateWaveformState(False)
        BuildVolumeEnvelope(1)

        StartTime = 0
        NextStartTime = 0
        EndTime = 0

    End Sub

    ''' <summary>
    ''' After the user confirms with OK, copies the three boxes into the shared threshold variables
    ''' read by OnApplyThresholds and writes them to the settings under the "General" section.
    ''' Cancel leaves both the variables and the settings unchanged.
    ''' </summary>
    Private Sub OnSaveThresholds(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If MsgBoxResult.Ok = MsgBox("Ok to save cue point values?", MsgBoxStyle.OkCancel, "Update Cue Points") Then
            garraVan.Vars.ThresholdStart = DbInSelector.Value
            garraVan.Settings.Item("General", "JukeboxThresholdStart", "") = garraVan.Vars.ThresholdStart.ToString()

            garraVan.Vars.ThresholdNext = NextThresholdBox.Value
            garraVan.Vars.ThresholdEnd = DbOutSelector.Value

            garraVan.Settings.Item("General", "JukeboxThresholdNext", "") = garraVan.Vars.ThresholdNext.ToString()
            garraVan.Settings.Item("General", "JukeboxThresholdEnd", "") = garraVan.Vars.ThresholdEnd.ToString()
        End If
    End Sub

    Private Sub RefreshPositionLabel()
        ' Shows the remaining-time text for the current player.
        PositionLabel.Text = GetRemainingString(CurrentTrackPlayer)
    End Sub

    ''' <summary>
    ''' Timer handler that redraws the waveform only while the channel is actually playing, passing
    ''' the current position and total length in bytes.
    ''' </summary>
    Private Sub OnPlaybackTick(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim CBL As Long
        Dim CBR As Long

        If Bass.BASS_ChannelIsActive(CurrentTrackPlayer.TrackData.PlayerID) = BASSActive.BASS_ACTIVE_PLAYING Then
            CBL = Bass.BASS_ChannelGetPosition(CurrentTrackPlayer.TrackData.PlayerID)
            CBR = Bass.BASS_ChannelGetLength(CurrentTrackPlayer.TrackData.PlayerID)

            ' With StepIndex starting at zero, the count goes 1 to 5 and then wraps to 0, so the
            ' waveform is redrawn on three of every five ticks (counts 2, 3 and 4).
            StepIndex += 1
            If StepIndex = 0 Or StepIndex = 2 Or StepIndex = 3 Or StepIndex = 4 Then
                RenderWaveform(CBL, CBR)
            End If
            If StepIndex = 5 Then
                StepIndex = 0
            End If
        End If
    End Sub

    ''' <summary>
    ''' Rebuilds the volume envelope whenever the view scrolls, so it follows the visible part of
    ''' the waveform.
    ''' </summary>
    Private Sub OnScrollChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        BuildVolumeEnvelope(1)
    End Sub

    ''' <summary>
    ''' Rebuilds the volume envelope on demand, in the same way as a scroll.
    ''' </summary>
    Private Sub OnWaveformRefresh(ByVal sender As System.Object, ByVal e As System.EventArgs)
        BuildVolumeEnvelope(1)
    End Sub

End Class
