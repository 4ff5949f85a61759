Imports System.ComponentModel
Imports Un4seen.Bass
Imports Un4seen.Bass.AddOn.Fx
Imports Un4seen.Bass.Misc

Partial Public Class CueEditorForm
    Inherits Form

#Region "Cue Editor"

    ''' <summary>
    ''' Rebuilds the fade envelope from the current markers and applies it to _envelopeChannel; the
    ''' level argument is never read, since loudness comes from the track data.
    ''' </summary>
    Private Sub BuildVolumeEnvelope(Optional level As Single = 1.0F)
        Dim nodes As BASS_BFX_ENV_NODE()
        Dim envelope As BASS_BFX_VOLUME_ENV

        ' Clearing first keeps exactly the five points added below, so repeated calls do not pile
        ' up old points.
        ClearVolumePoints(_waveForm)
        ' The first two points keep the envelope silent from 0 until 1 ms before the first marker.
        AddVolumePoint(_waveForm, 0.0, 0.0F)
        AddVolumePoint(_waveForm, BytesToSeconds(GetPlayerId(CurrentTrackPlayer.TrackData), GetWaveMarker(_waveForm, "<str01>")) - 0.001, 0.0F)
        ' The fade-in ends FadeInBox seconds after this marker, e.g. a marker at 10 s with a fade
        ' of 2 gives a point at 12 s at full track loudness.
        AddVolumePoint(_waveForm, BytesToSeconds(GetPlayerId(CurrentTrackPlayer.TrackData), GetWaveMarker(_waveForm, "<str02>")) + CDbl(GetNumericValue(FadeInBox)), CSng(GetLoudness(CurrentTrackPlayer.TrackData)))
        ' The level stays at loudness until FadeOutBox seconds before the final marker, then falls
        ' to silence 1 ms after it (e.g. a marker at 180 s with a fade of 3 starts the ramp at 177
        ' s).
        AddVolumePoint(_waveForm, BytesToSeconds(GetPlayerId(CurrentTrackPlayer.TrackData), GetWaveMarker(_waveForm, "<str03>")) - CDbl(GetNumericValue(FadeOutBox)), CSng(GetLoudness(CurrentTrackPlayer.TrackData)))
        AddVolumePoint(_waveForm, BytesToSeconds(GetPlayerId(CurrentTrackPlayer.TrackData), GetWaveMarker(_waveForm, "<str03>")) + 0.001, 0.0F)

        ' VB array bounds are inclusive, so the upper bound is the count minus one.
        nodes = New BASS_BFX_ENV_NODE(GetVolumePointCount(_waveForm) - 1) {}

        For i As Integer = 0 To GetVolumePointCount(_waveForm) - 1
            ' Each stored point's Position is passed through BytesToSeconds for the player before
            ' it is copied into the node.
            nodes(i).pos = BytesToSeconds(GetPlayerId(CurrentTrackPlayer.TrackData), GetVolumePoint(_waveForm, i).Position)
            nodes(i).val = GetVolumePoint(_waveForm, i).Level
        Next

        envelope = CreateVolumeEnvelope(nodes)
        SetFxParameters(_envelopeChannel, envelope)
        ' A single non-forced call only flips the parity flag and may not redraw.
        UpdateWaveformState(False)

    End Sub

    ''' <summary>
    ''' Enables each cue menu item only while its marker is absent (GetWaveMarker returns -1), so
    ''' each marker can be added once from the menu.
    ''' </summary>
    Private Sub HandleFormClosing(sender As Object, e As CancelEventArgs)

        If GetWaveMarker(_waveForm, "<str04>") <> -1L Then
            SetMenuEnabled(StartMenuItem2, False)
        Else
            SetMenuEnabled(StartMenuItem2, True)
        End If

        If GetWaveMarker(_waveForm, "<str05>") = -1L Then
            SetMenuEnabled(NextMenuItem2, True)
        Else
            SetMenuEnabled(NextMenuItem2, False)
        End If

        If GetWaveMarker(_waveForm, "<str06>") = -1L Then
            SetMenuEnabled(EndMenuItem2, True)
        Else
            SetMenuEnabled(EndMenuItem2, False)
        End If

        If GetWaveMarker(_waveForm, "<str07>") = -1L Then
            SetMenuEnabled(IntroMenuItem2, True)
        Else
            SetMenuEnabled(IntroMenuItem2, False)
        End If

        If GetWaveMarker(_waveForm, "<str08>") <> -1L Then
            SetMenuEnabled(LoopInMenuItem2, False)
        Else
            SetMenuEnabled(LoopInMenuItem2, True)
        End If

        If GetWaveMarker(_waveForm, "<str09>") = -1L Then
            SetMenuEnabled(LoopOutMenuItem2, True)
        Else
            SetMenuEnabled(LoopOutMenuItem2, False)
        End If

        If GetWaveMarker(_waveForm, "<str10>") = -1L Then
            SetMenuEnabled(HookInMenuItem2, True)
        Else
            SetMenuEnabled(HookInMenuItem2, False)
        End If

        If GetWaveMarker(_waveForm, "<str11>") = -1L Then
            SetMenuEnabled(HookOutMenuItem2, True)
        Else
            SetMenuEnabled(HookOutMenuItem2, False)
        End If

        If GetWaveMarker(_waveForm, "<str12>") <> -1L Then
            SetMenuEnabled(OutroMenuItem2, False)
        Else
            SetMenuEnabled(OutroMenuItem2, True)
        End If

    End Sub

    Private Sub HandleRewindStep(sender As Object, e As EventArgs)
        ' A negative _lastPosition means no position is known, so no marker is placed.
        If _lastPosition >= 0L Then
            AddWaveMarker(_waveForm, "<str13>", _lastPosition)
            StatusText = "<str14>"
            UpdateWaveformState(False)
            ' Called twice because a single non-forced call only flips _isEnabled; the pair always
            ' produces exactly one redraw, whatever the flag's starting value.
            UpdateWaveformState(False)
        End If

    End Sub

    Private Sub HandleFastForwardStep(sender As Object, e As EventArgs)
        If _lastPosition >= 0L Then
            AddWaveMarker(_waveForm, "<str15>", _lastPosition)
            ' StatusText records the marker name that PromptAndSaveTrack would later offer for
            ' removal.
            StatusText = "<str15>"
            UpdateWaveformState(False)
            UpdateWaveformState(False)
        End If

    End Sub

    Private Sub HandleJumpToStart(sender As Object, e As EventArgs)
        If _lastPosition >= 0L Then
            AddWaveMarker(_waveForm, "<str09>", _lastPosition)
            StatusText = "<str16>"
            UpdateWaveformState(False)
            UpdateWaveformState(False)
        End If

    End Sub

    Private Sub HandleJumpToEnd(sender As Object, e As EventArgs)
        If _lastPosition >= 0L Then
            AddWaveMarker(_waveForm, "<str17>", _lastPosition)
            StatusText = "<str18>"
            UpdateWaveformState(False)
            UpdateWaveformState(False)
        End If

    End Sub

    Private Sub HandleLoopStart(sender As Object, e As EventArgs)
        If _lastPosition >= 0L Then
            AddWaveMarker(_waveForm, "<str19>", _lastPosition)
            StatusText = "<str20>"
            UpdateWaveformState(False)
            UpdateWaveformState(False)
        End If

    End Sub

    Private Sub HandleLoopEnd(sender As Object, e As EventArgs)
        If _lastPosition >= 0L Then
            AddWaveMarker(_waveForm, "<str21>", _lastPosition)
            StatusText = "<str12>"
            UpdateWaveformState(False)
            UpdateWaveformState(False)
        End If

    End Sub

    Private Sub HandlePreviousMarker(sender As Object, e As EventArgs)
        If _lastPosition >= 0L Then
            AddWaveMarker(_waveForm, "<str22>", _lastPosition)
            StatusText = "<str01>"
            UpdateWaveformState(False)
            UpdateWaveformState(False)
        End If

    End Sub

    Private Sub HandleNextMarker(sender As Object, e As EventArgs)
        If _lastPosition >= 0L Then
            AddWaveMarker(_waveForm, "<str23>", _lastPosition)
            StatusText = "<str23>"
            UpdateWaveformState(False)
            UpdateWaveformState(False)
        End If

    End Sub

    Private Sub HandleResetPlayback(sender As Object, e As EventArgs)
        If _lastPosition >= 0L Then
            AddWaveMarker(_waveForm, "<str24>", _lastPosition)
            StatusText = "<str25>"
            UpdateWaveformState(False)
            UpdateWaveformState(False)
        End If

    End Sub

    Private Sub HandleRefreshRequest(sender As Object, e As EventArgs)
        ' Offers to delete the marker named in StatusText.
        PromptAndSaveTrack()
    End Sub

    Private Sub HandleLeftChannelChanged(sender As Object, e As EventArgs)
        ' Sets StatusText only when the button is selected, so deselecting leaves the previous
        ' name in place.
        If IsButtonSelected(CueStartButton2) Then
            StatusText = "<str01>"
        End If
    End Sub

    Private Sub HandleRightChannelChanged(sender As Object, e As EventArgs)
        If IsButtonSelected(CueIntroButton2) Then
            StatusText = "<str07>"
        End If
    End Sub

    Private Sub HandleVolumeChanged(sender As Object, e As EventArgs)
        If IsButtonSelected(CueLinButton) Then
            StatusText = "<str26>"
        End If
    End Sub

    Private Sub HandlePanChanged(sender As Object, e As EventArgs)
        If IsButtonSelected(CueLoutButton) Then
            StatusText = "<str16>"
        End If
    End Sub

    Private Sub HandleMuteChanged(sender As Object, e As EventArgs)
        If IsButtonSelected(CueHinButton) Then
            StatusText = "<str10>"
        End If
    End Sub

    Private Sub HandleSoloChanged(sender As Object, e As EventArgs)
        If IsButtonSelected(CueHoutButton) Then
            StatusText = "<str27>"
        End If
    End Sub

    Private Sub HandleTempoChanged(sender As Object, e As EventArgs)
        If IsButtonSelected(CueOutroButton2) Then
            StatusText = "<str12>"
        End If
    End Sub

    Private Sub HandlePitchChanged(sender As Object, e As EventArgs)
        If IsButtonSelected(CueNextButton2) Then
            StatusText = "<str05>"
        End If
    End Sub

    Private Sub HandleFilterChanged(sender As Object, e As EventArgs)
        If IsButtonSelected(CueEndButton2) Then
            StatusText = "<str06>"
        End If
    End Sub

    Private Sub SaveDisplaySettings(sender As Object, e As EventArgs)
        If _isLoaded Then
            ' Stores the selection state as the text True or False.
            garraVan.Settings.Item("<str28>", "<str29>", "<str30>") = IsButtonSelected(AutoCueButton2).ToString()
        End If
    End Sub

    Private Sub HandleTrackLoaded(sender As Object, e As EventArgs)
        ' Places a marker named after the current StatusText at the track's GetBPosition value.
        AddWaveMarker(_waveForm, StatusText, GetBPosition(CurrentTrackPlayer.TrackData))
        UpdateWaveformState(False)
        UpdateWaveformState(False)
    End Sub

    Private Sub HandleTrackSelectionChanged(sender As Object, e As EventArgs)
        PromptAndSaveTrack()
    End Sub

    ''' <summary>
    ''' Deletes the marker whose name is in StatusText after a Yes/No confirmation; nothing happens
    ''' when StatusText is Nothing.
    ''' </summary>
    Private Sub PromptAndSaveTrack()
        If StatusText IsNot Nothing Then
            Select Case StatusText
                ' These three marker names are refused with a warning and never removed here.
                Case "<str01>", "<str05>", "<str06>"
                    MsgBox("<str31>", MsgBoxStyle.Exclamation, "<str32>")
                    Return
            End Select

            If ShowMessageBox("<str33>" & StatusText & "<str34>", "<str35>", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                RemoveWaveMarker(_waveForm, StatusText)
                UpdateWaveformState(False)
                UpdateWaveformState(False)
            End If
        End If

    End Sub

    ''' <summary>
    ''' Creates and styles a new waveform for the current track, then fills it either from a saved
    ''' file or by rendering the audio.
    ''' </summary>
    Private Sub InitializeWaveform()
        Dim newWave As WaveForm = CreateWaveForm(GetSongPath(CurrentTrackPlayer.TrackData), New WAVEFORMPROC(AddressOf OnWaveformProgress), Me)
        SetFrameResolution(newWave, 0.01)
        ' Progress callbacks arrive at this frequency and drive OnWaveformProgress.
        SetCallbackFrequency(newWave, 250)
        SetVolumeCurveZeroLevel(newWave, True)
        SetDrawVolume(newWave, WaveForm.VOLUMEDRAWTYPE.Solid)
        SetColorBackground(newWave, Color.FromArgb(garraVan.Vars.ColorScheme.Tracks.waveBackground))
        SetColorLeft(newWave, Color.FromArgb(garraVan.Vars.ColorScheme.Tracks.waveForm))
        SetColorRight(newWave, Color.FromArgb(garraVan.Vars.ColorScheme.Tracks.waveForm))
        SetColorLeftEnvelope(newWave, Color.GreenYellow)
        SetColorRightEnvelope(newWave, Color.Green)
        SetDrawEnvelope(newWave, False)
        SetColorMarker(newWave, Color.FromArgb(garraVan.Vars.ColorScheme.Tracks.MarkerColor))
        SetDrawMarker(newWave, WaveForm.MARKERDRAWTYPE.Line Or WaveForm.MARKERDRAWTYPE.Name Or WaveForm.MARKERDRAWTYPE.NameBoxOutline)
        SetMarkerLength(newWave, 0.7F)
        ' The field is assigned only after all settings are applied, so the redraw code never sees
        ' a partly configured waveform.
        _waveForm = newWave

        ' A saved waveform is used only when the file exists and SaveWaformCheckBox is checked;
        ' otherwise the audio is rendered from scratch as float samples.
        If FileExists(GetSongPath(CurrentTrackPlayer.TrackData) & "<str36>") AndAlso IsChecked(SaveWaformCheckBox) Then
            LoadWaveFormFromFile(_waveForm, GetSongPath(CurrentTrackPlayer.TrackData) & "<str37>", True)
        Else
            RenderStart(_waveForm, True, BASSFlag.BASS_SAMPLE_FLOAT)
        End If

        ' Ties the waveform to the track's player id so it follows playback.
        SyncPlayback(_waveForm, GetPlayerId(CurrentTrackPlayer.TrackData))

    End Sub

    ''' <summary>
    ''' Redraw callback for rendering: intermediate progress redraws on every second call because of
    ''' the parity flag, and completion forces a final redraw.
    ''' </summary>
    Private Sub OnWaveformProgress(framesToRender As Integer, framesRendered As Integer, elapsedTime As TimeSpan, finished As Boolean)
        UpdateWaveformState(False)
        If finished Then
            UpdateWaveformState(True)
        End If
    End Sub

    ''' <summary>
    ''' Redraws the waveform image and then copies the two loop markers onto the track; force skips
    ''' the parity toggle.
    ''' </summary>
    Private Sub UpdateWaveformState(Optional force As Boolean = False)
        Dim loopInPosition As Long
        Dim loopOutPosition As Long

        If Not force Then
            _isEnabled = Not _isEnabled
            ' With force False, a call that sets _isEnabled to True returns at once, so only the
            ' call that flips it back to False goes on.
            If _isEnabled Then Return
        End If

        If _waveForm IsNot Nothing Then
            SetBackgroundImage(WaveFormBox2, CreateBitmap(_waveForm, GetWidth(WaveFormBox2), GetHeight(WaveFormBox2), SelectionStartIndex, SelectionEndIndex, force))
            ' Loop points are not written while rendering is still running, because the markers
            ' may not be final.
            If IsRenderingInProgress(_waveForm) Then Return
        Else
            SetBackgroundImage(WaveFormBox2, Nothing)
        End If

        loopInPosition = GetWaveMarker(_waveForm, "<str38>")
        loopOutPosition = GetWaveMarker(_waveForm, "<str16>")

        ' Only positive positions are stored, so a missing marker (-1) or one at byte 0 leaves the
        ' track's loop value unchanged.
        If loopInPosition > 0L Then
            SetCueLoopInBytes(CurrentTrackPlayer.TrackData, loopInPosition)
        End If

        If loopOutPosition > 0L Then
            SetCueLoopOutBytes(CurrentTrackPlayer.TrackData, loopOutPosition)
        End If

        ' Any redraw that gets this far clears the looping state and resets the loop button's
        ' style.
        IsLooping = False
        SetUseVisualStyle(LoopButton2, True)

    End Sub

#End Region

End Class
