' Loads, edits and saves a track's cue points by moving them between a cue text string, the fade
' numerics and named markers on _waveForm. TryApplyTrackSettings parses cue text into numerics and
' markers, and SerializeTrackData reads the markers back into CurrentSong.TrackData and rebuilds
' the text. Markers hold byte positions on the track's player channel, while the track data keeps
' both a seconds value and a byte value for each cue. The handlers stop, replay or seek the
' player, nudge the marker named by StatusText, or compute start, next and end cues from dB
' thresholds. Most edits end with RefreshWaveform and BuildVolumeEnvelope so the display and the
' volume envelope follow the markers.
Imports garraVan
Imports Un4seen.Bass
Imports Un4seen.Bass.Misc

Partial Public Class MainForm
    Inherits Form

    ''' <summary>
    ''' Looks up each field of cueString with SplitSongCue and a key, fills the two fade numerics
    ''' and places markers. When the text is null or empty nothing changes, and the result is True
    ''' on both paths.
    ''' </summary>
    Private Function TryApplyTrackSettings(cueString As String) As Boolean
        If Not IsNullOrEmptyText(cueString) Then
            Dim fadeIn As Decimal = CDec(SplitSongCue(cueString, [Module].dn(Of String)(295039649UI)))
            ' A fade-in above the control's maximum is replaced by 0, not clamped; with a maximum
            ' of 10, a value of 15 becomes 0. This keeps the numeric from receiving an
            ' out-of-range value.
            If fadeIn > GetMaximum(FadeInNumeric) Then
                SetNumericValue(FadeInNumeric, 0D)
            Else
                SetNumericValue(FadeInNumeric, fadeIn)
            End If

            Dim fadeOut As Decimal = CDec(SplitSongCue(cueString, [Module].dk(Of String)(3831576642UI)))
            If fadeOut > GetMaximum(FadeOutNumeric) Then
                ' An out-of-range fade-out falls back to 1, unlike the fade-in's 0.
                SetNumericValue(FadeOutNumeric, 1D)
            Else
                SetNumericValue(FadeOutNumeric, fadeOut)
            End If

            Dim cueStart As Double = SplitSongCue(cueString, [Module].dk(Of String)(330305400UI))
            ' The start marker is placed even when its time is 0. Each later cue is placed only
            ' when its time is positive, so 0 means the cue is absent.
            AddMarker(_waveForm, [Module].dp(Of String)(3794754639UI), SecondsToBytes(GetPlayerId(CurrentSong.TrackData), cueStart))

            Dim cueIntro As Double = SplitSongCue(cueString, [Module].dl(Of String)(633185361UI))
            If cueIntro > 0 Then
                AddMarker(_waveForm, [Module].dp(Of String)(1225911029UI), SecondsToBytes(GetPlayerId(CurrentSong.TrackData), cueIntro))
            End If

            Dim loopIn As Double = SplitSongCue(cueString, [Module].dl(Of String)(1797107781UI))
            If loopIn > 0 Then
                AddMarker(_waveForm, [Module].dl(Of String)(3918446616UI), SecondsToBytes(GetPlayerId(CurrentSong.TrackData), loopIn))
            End If

            Dim loopOut As Double = SplitSongCue(cueString, [Module].dl(Of String)(4195671851UI))
            If loopOut > 0 Then
                AddMarker(_waveForm, [Module].dm(Of String)(374883060UI), SecondsToBytes(GetPlayerId(CurrentSong.TrackData), loopOut))
            End If

            Dim hookIn As Double = SplitSongCue(cueString, [Module].dl(Of String)(380417369UI))
            If hookIn > 0 Then
                AddMarker(_waveForm, [Module].dn(Of String)(179061648UI), SecondsToBytes(GetPlayerId(CurrentSong.TrackData), hookIn))
            End If

            Dim hookOut As Double = SplitSongCue(cueString, [Module].dp(Of String)(3501099501UI))
            If hookOut > 0 Then
                AddMarker(_waveForm, [Module].dm(Of String)(2719955112UI), SecondsToBytes(GetPlayerId(CurrentSong.TrackData), hookOut))
            End If

            Dim cueOutro As Double = SplitSongCue(cueString, [Module].dp(Of String)(4270100847UI))
            If cueOutro > 0 Then
                AddMarker(_waveForm, [Module].dp(Of String)(828107948UI), SecondsToBytes(GetPlayerId(CurrentSong.TrackData), cueOutro))
            End If

            Dim cueNext As Double = SplitSongCue(cueString, [Module].dp(Of String)(497593521UI))
            If cueNext > 0 Then
                AddMarker(_waveForm, [Module].dl(Of String)(192984254UI), SecondsToBytes(GetPlayerId(CurrentSong.TrackData), cueNext))
            End If

            Dim cueEnd As Double = SplitSongCue(cueString, [Module].dp(Of String)(163254545UI))
            If cueEnd > 0 Then
                AddMarker(_waveForm, [Module].dl(Of String)(3744246729UI), SecondsToBytes(GetPlayerId(CurrentSong.TrackData), cueEnd))
            End If

            ' Redraws only after every marker is placed, then refreshes the labels so they show
            ' the new cues.
            RefreshWaveform(False)
            RefreshWaveform(False)
            UpdateInfoLabels()
        End If
        Return True
    End Function

    ''' <summary>
    ''' Rebuilds the cue text from the markers on _waveForm and returns it. For each cue that is
    ''' set, it appends a key and its time in seconds, in a fixed order: start, intro, loop in, loop
    ''' out, hook in, hook out, outro, next, end, fade in, fade out. It also stores the seconds
    ''' value and the raw byte position in the track data. A missing marker stores 0 in both fields
    ''' and adds nothing to the text.
    ''' </summary>
    Private Function SerializeTrackData() As String
        ' Clears the stored text first so each call builds it anew instead of extending the
        ' previous result.
        SetCueTimes(CurrentSong.TrackData, Nothing)

        Dim cueStart As Long = GetMarker(_waveForm, [Module].dn(Of String)(3788678645UI))
        Dim cueIntro As Long = GetMarker(_waveForm, [Module].dk(Of String)(4077911474UI))
        Dim loopIn As Long = GetMarker(_waveForm, [Module].dp(Of String)(2627950212UI))
        Dim loopOut As Long = GetMarker(_waveForm, [Module].dk(Of String)(480818595UI))
        Dim cueOutro As Long = GetMarker(_waveForm, [Module].dk(Of String)(599810165UI))
        Dim cueNext As Long = GetMarker(_waveForm, [Module].dk(Of String)(2261516299UI))
        Dim cueEnd As Long = GetMarker(_waveForm, [Module].dn(Of String)(618416601UI))

        ' Only positive byte positions count as set. The same byte position is converted to
        ' seconds through the track's player channel for the text and for the seconds field, and
        ' is also kept unconverted in the B-prefixed field.
        If cueStart > 0 Then
            SetCueTimes(CurrentSong.TrackData, ConcatThreeStrings(GetCueTimes(CurrentSong.TrackData), [Module].dm(Of String)(1133540503UI), DoubleToString(ConvertBytesToSeconds(GetPlayerId(CurrentSong.TrackData), cueStart))))
            SetCueStart(CurrentSong.TrackData, ConvertBytesToSeconds(GetPlayerId(CurrentSong.TrackData), cueStart))
            SetBCueStart(CurrentSong.TrackData, cueStart)
        Else
            SetCueStart(CurrentSong.TrackData, 0)
            SetBCueStart(CurrentSong.TrackData, 0)
        End If

        If cueIntro > 0 Then
            SetCueTimes(CurrentSong.TrackData, ConcatThreeStrings(GetCueTimes(CurrentSong.TrackData), [Module].dk(Of String)(2586341003UI), DoubleToString(ConvertBytesToSeconds(GetPlayerId(CurrentSong.TrackData), cueIntro))))
            SetCueIntro(CurrentSong.TrackData, ConvertBytesToSeconds(GetPlayerId(CurrentSong.TrackData), cueIntro))
            SetBCueIntro(CurrentSong.TrackData, cueIntro)
        Else
            SetCueIntro(CurrentSong.TrackData, 0)
            SetBCueIntro(CurrentSong.TrackData, 0)
        End If

        If loopIn > 0 Then
            SetCueTimes(CurrentSong.TrackData, ConcatThreeStrings(GetCueTimes(CurrentSong.TrackData), [Module].dn(Of String)(857392275UI), DoubleToString(ConvertBytesToSeconds(GetPlayerId(CurrentSong.TrackData), loopIn))))
            SetCueLoopIn(CurrentSong.TrackData, ConvertBytesToSeconds(GetPlayerId(CurrentSong.TrackData), loopIn))
            SetBCueLoopIn(CurrentSong.TrackData, loopIn)
        Else
            SetCueLoopIn(CurrentSong.TrackData, 0)
            SetBCueLoopIn(CurrentSong.TrackData, 0)
        End If

        If loopOut > 0 Then
            SetCueTimes(CurrentSong.TrackData, ConcatThreeStrings(GetCueTimes(CurrentSong.TrackData), [Module].dk(Of String)(1115021381UI), DoubleToString(ConvertBytesToSeconds(GetPlayerId(CurrentSong.TrackData), loopOut))))
            SetCueLoopOut(CurrentSong.TrackData, ConvertBytesToSeconds(GetPlayerId(CurrentSong.TrackData), loopOut))
            SetBCueLoopOut(CurrentSong.TrackData, loopOut)
        Else
            SetCueLoopOut(CurrentSong.TrackData, 0)
            SetBCueLoopOut(CurrentSong.TrackData, 0)
        End If

        ' Reads the hook markers by the same keys that TryApplyTrackSettings uses to place them,
        ' so hook cues round-trip between text and markers.
        Dim hookIn As Long = GetMarker(_waveForm, [Module].dn(Of String)(179061648UI))
        If hookIn > 0 Then
            SetCueTimes(CurrentSong.TrackData, ConcatThreeStrings(GetCueTimes(CurrentSong.TrackData), [Module].dk(Of String)(3998164840UI), DoubleToString(ConvertBytesToSeconds(GetPlayerId(CurrentSong.TrackData), hookIn))))
            SetCueHookIn(CurrentSong.TrackData, ConvertBytesToSeconds(GetPlayerId(CurrentSong.TrackData), hookIn))
            SetBCueHookIn(CurrentSong.TrackData, hookIn)
        Else
            SetCueHookIn(CurrentSong.TrackData, 0)
            SetBCueHookIn(CurrentSong.TrackData, 0)
        End If

        Dim hookOut As Long = GetMarker(_waveForm, [Module].dm(Of String)(2719955112UI))
        If hookOut > 0 Then
            SetCueTimes(CurrentSong.TrackData, ConcatThreeStrings(GetCueTimes(CurrentSong.TrackData), [Module].dk(Of String)(3938669055UI), DoubleToString(ConvertBytesToSeconds(GetPlayerId(CurrentSong.TrackData), hookOut))))
            SetCueHookOut(CurrentSong.TrackData, ConvertBytesToSeconds(GetPlayerId(CurrentSong.TrackData), hookOut))
            SetBCueHookOut(CurrentSong.TrackData, hookOut)
        Else
            SetCueHookOut(CurrentSong.TrackData, 0)
            SetBCueHookOut(CurrentSong.TrackData, 0)
        End If

        If cueOutro > 0 Then
            SetCueTimes(CurrentSong.TrackData, ConcatThreeStrings(GetCueTimes(CurrentSong.TrackData), [Module].dn(Of String)(618392999UI), DoubleToString(ConvertBytesToSeconds(GetPlayerId(CurrentSong.TrackData), cueOutro))))
            SetCueOutro(CurrentSong.TrackData, ConvertBytesToSeconds(GetPlayerId(CurrentSong.TrackData), cueOutro))
            SetBCueOutro(CurrentSong.TrackData, cueOutro)
        Else
            SetCueOutro(CurrentSong.TrackData, 0)
            SetBCueOutro(CurrentSong.TrackData, 0)
        End If

        If cueNext > 0 Then
            SetCueTimes(CurrentSong.TrackData, ConcatThreeStrings(GetCueTimes(CurrentSong.TrackData), [Module].dm(Of String)(3602849158UI), DoubleToString(ConvertBytesToSeconds(GetPlayerId(CurrentSong.TrackData), cueNext))))
            SetCueNext(CurrentSong.TrackData, ConvertBytesToSeconds(GetPlayerId(CurrentSong.TrackData), cueNext))
            SetBCueNext(CurrentSong.TrackData, cueNext)
        Else
            SetCueNext(CurrentSong.TrackData, 0)
            SetBCueNext(CurrentSong.TrackData, 0)
        End If

        If cueEnd > 0 Then
            SetCueTimes(CurrentSong.TrackData, ConcatThreeStrings(GetCueTimes(CurrentSong.TrackData), [Module].dl(Of String)(1931795961UI), DoubleToString(ConvertBytesToSeconds(GetPlayerId(CurrentSong.TrackData), cueEnd))))
            SetCueEnd(CurrentSong.TrackData, ConvertBytesToSeconds(GetPlayerId(CurrentSong.TrackData), cueEnd))
            SetBCueEnd(CurrentSong.TrackData, cueEnd)
        Else
            SetCueEnd(CurrentSong.TrackData, 0)
            SetBCueEnd(CurrentSong.TrackData, 0)
        End If

        ' The fade values always close the text, even when no marker is set.
        SetCueTimes(CurrentSong.TrackData, ConcatThreeStrings(GetCueTimes(CurrentSong.TrackData), [Module].dn(Of String)(678142818UI), DecimalToString(GetNumericValue(FadeInNumeric))))
        SetCueTimes(CurrentSong.TrackData, ConcatThreeStrings(GetCueTimes(CurrentSong.TrackData), [Module].dm(Of String)(4287911373UI), DecimalToString(GetNumericValue(FadeOutNumeric))))
        ' Duration is the next cue minus the start cue, in seconds, taken from the fields just
        ' written; with start 2.5 and next 182.5 it is 180.
        SetDuration(CurrentSong.TrackData, GetCueNext(CurrentSong.TrackData) - GetCueStart(CurrentSong.TrackData))
        SetFadeIn(CurrentSong.TrackData, DecimalToDouble(GetNumericValue(FadeInNumeric)))
        SetSongFadeOut(CurrentSong.TrackData, DecimalToDouble(GetNumericValue(FadeOutNumeric)))
        Return GetCueTimes(CurrentSong.TrackData)
    End Function

    ''' <summary>
    ''' Stops the player and plays again from byte position 0.
    ''' </summary>
    Private Sub OnResetClick(sender As Object, e As EventArgs)
        StopTrackPlayer(CurrentSong)
        PlayTrack(CurrentSong, False, 0)
    End Sub

    ''' <summary>
    ''' Only stops the player.
    ''' </summary>
    Private Sub OnRefreshClick(sender As Object, e As EventArgs)
        StopTrackPlayer(CurrentSong)
    End Sub

    ''' <summary>
    ''' Toggles IsAnalyzing and sets up a frame window on the waveform. When the flag is already
    ''' set, the window is cleared to -1. Otherwise the window starts at the current play position
    ''' and spans TargetLoudness seconds of frames.
    ''' </summary>
    Private Sub ResetWaveformWindow()
        If _waveForm IsNot Nothing Then
            If IsAnalyzing Then
                StartPosition = -1
                _startPosition = -1
                MarkerIndex = -1
            Else
                Dim position As Long = GetChannelPosition(GetPlayerId(CurrentSong.TrackData))
                StartPosition = PositionToFrames(_waveForm, position)
                ' MarkerIndex is the last frame of the window, so one is subtracted: from frame
                ' 100 with a 50-frame span it is 149.
                MarkerIndex = StartPosition + SecondsToFrames(_waveForm, TargetLoudness) - 1
                If MarkerIndex < GetWaveBuffer(_waveForm).data.Length Then
                    _startPosition = FrameToBytes(_waveForm, StartPosition)
                Else
                    MarkerIndex = GetWaveBuffer(_waveForm).data.Length - 1
                    StartPosition = MarkerIndex - SecondsToFrames(_waveForm, TargetLoudness) + 1
                    _startPosition = FrameToBytes(_waveForm, StartPosition)
                End If
            End If
            ' The flag flips only after the window is computed, so the branch above tests the
            ' state from before this call.
            IsAnalyzing = Not IsAnalyzing
            RefreshWaveform(False)
        End If
    End Sub

    ''' <summary>
    ''' Toggles cue mode, restyles LoopButton2 to match, then passes the new flag to the player's
    ''' loop setting.
    ''' </summary>
    Private Sub OnHighlightToggle(sender As Object, e As EventArgs)
        If IsCueMode Then
            IsCueMode = False
            SetButtonVisualStyle(LoopButton2, True)
        Else
            IsCueMode = True
            SetButtonBackColor(LoopButton2, Color.DarkGreen)
        End If
        SetPlayerLoop(CurrentSong, IsCueMode)
    End Sub

    ''' <summary>
    ''' On each tick, and only while looping is enabled, copies the loudness input into the track
    ''' data and rebuilds the volume envelope.
    ''' </summary>
    Private Sub OnPendingUpdateTick(sender As Object, e As EventArgs)
        If IsLoopEnabled Then
            SetSongLoudness(CurrentSong.TrackData, DecimalToDouble(GetNumericValue(LoudnessInput)))
            BuildVolumeEnvelope(1.0F)
        End If
    End Sub

    ''' <summary>
    ''' Moves the marker named by StatusText back 10000 bytes and seeks the player there. Nothing
    ''' moves if the result would be negative. Two specific marker names may move freely; any other
    ''' moves only when it stays strictly between two bounding markers. The upper bound is the
    ''' marker that OnLoadCuePoints sets from cueEnd.
    ''' </summary>
    Private Sub OnNudgeBackward(sender As Object, e As EventArgs)
        If StatusText IsNot Nothing Then
            Dim newPosition As Long = GetMarker(_waveForm, StatusText) - 10000
            If newPosition >= 0 Then
                SeekPlayer(CurrentSong, newPosition)
                ' Or, not OrElse, so both comparisons always run. A marker at 50000 goes to 40000,
                ' and the seek happens even when the marker itself is refused.
                If CompareStrings(StatusText, [Module].dl(Of String)(2327556317UI), False) = 0 Or CompareStrings(StatusText, [Module].dm(Of String)(4219174159UI), False) = 0 Then
                    AddMarker(_waveForm, StatusText, newPosition)
                ElseIf newPosition > GetMarker(_waveForm, [Module].dk(Of String)(3863726648UI)) And newPosition < GetMarker(_waveForm, [Module].dp(Of String)(3532915067UI)) Then
                    AddMarker(_waveForm, StatusText, newPosition)
                End If
                RefreshWaveform(False)
                BuildVolumeEnvelope(1.0F)
            End If
            ' Labels refresh even when the move was rejected.
            UpdateInfoLabels()
        End If
    End Sub

    ''' <summary>
    ''' Mirror of OnNudgeBackward: moves forward 10000 bytes, but only while the new position does
    ''' not pass the channel length.
    ''' </summary>
    Private Sub OnNudgeForward(sender As Object, e As EventArgs)
        If StatusText IsNot Nothing Then
            Dim newPosition As Long = GetMarker(_waveForm, StatusText) + 10000
            If newPosition <= GetChannelLength(GetPlayerId(CurrentSong.TrackData)) Then
                SeekPlayer(CurrentSong, newPosition)
                ' The first freely movable name here uses a different key from the one in
                ' OnNudgeBackward; the bound check is the same.
                If CompareStrings(StatusText, [Module].dm(Of String)(2821724716UI), False) = 0 Or CompareStrings(StatusText, [Module].dm(Of String)(4219174159UI), False) = 0 Then
                    AddMarker(_waveForm, StatusText, newPosition)
                ElseIf newPosition > GetMarker(_waveForm, [Module].dk(Of String)(3863726648UI)) And newPosition < GetMarker(_waveForm, [Module].dp(Of String)(3532915067UI)) Then
                    AddMarker(_waveForm, StatusText, newPosition)
                End If
                RefreshWaveform(False)
                BuildVolumeEnvelope(1.0F)
            End If
            UpdateInfoLabels()
        End If
    End Sub

    ''' <summary>
    ''' Switches BASS output to the preview sound card, then restarts playback at the selected
    ''' marker.
    ''' </summary>
    Private Sub OnSoundCardChanged(sender As Object, e As EventArgs)
        SetBassDevice(GetSoundCard(Vars.sound_cards, SoundCard.CardTypes.Preview).itemno)
        Dim position As Long = GetMarker(_waveForm, StatusText)
        ' A negative marker position is treated as the start of the track.
        If position < 0 Then
            position = 0
        End If
        PlayTrack(CurrentSong, False, position)
        ' Redraws only when a waveform has already been rendered.
        If IsWaveRendered(_waveForm) Then
            RefreshWaveform(False)
        End If
    End Sub

    Private Sub OnReloadClick(sender As Object, e As EventArgs)
        StopTrackPlayer(CurrentSong)
    End Sub

    ''' <summary>
    ''' Resets the three threshold numerics to the saved defaults in Vars. It then lets
    ''' Tracks.SetCuePoints fill cueStart, cueNext and cueEnd in seconds from those same thresholds.
    ''' </summary>
    Private Sub OnLoadCuePoints(sender As Object, e As EventArgs)
        DbInNumeric.Value = CDec(Vars.ThresholdStart)
        FadeSpeed.Value = CDec(Vars.ThresholdNext)
        DbOutNumeric.Value = CDec(Vars.ThresholdEnd)
        Dim cueStart As Double, cueNext As Double, cueEnd As Double
        Tracks.SetCuePoints(CurrentSong.TrackData.Path, cueStart, cueNext, cueEnd, CDbl(Vars.ThresholdStart), CDbl(Vars.ThresholdNext), CDbl(Vars.ThresholdEnd))
        ' BASS_ChannelSeconds2Bytes converts seconds to a byte position for the channel's format;
        ' at 44100 Hz, 16-bit stereo, one second is 176400 bytes.
        _waveForm.AddMarker([Module].dp(Of String)(3794754639UI), Bass.BASS_ChannelSeconds2Bytes(CurrentSong.TrackData.PlayerID, cueStart))
        _waveForm.AddMarker([Module].dp(Of String)(4092234326UI), Bass.BASS_ChannelSeconds2Bytes(CurrentSong.TrackData.PlayerID, cueNext))
        _waveForm.AddMarker([Module].dp(Of String)(3532915067UI), Bass.BASS_ChannelSeconds2Bytes(CurrentSong.TrackData.PlayerID, cueEnd))
        ' The fade-out is the gap between next and end; with next 180 and end 186 it is 6. If the
        ' assignment throws, for example because the value is outside the control's range, the
        ' exception is discarded and the old value stays.
        Try
            FadeOutNumeric.Value = CDec(cueEnd - cueNext)
        Catch ex As Exception
        End Try
        RefreshWaveform(False)
        BuildVolumeEnvelope(1.0F)
    End Sub

    ''' <summary>
    ''' Same as OnLoadCuePoints, but the thresholds come from the numerics as the user left them,
    ''' not from the defaults in Vars. The start and end markers use the keys that
    ''' SerializeTrackData reads.
    ''' </summary>
    Private Sub OnRecalculateCuePoints(sender As Object, e As EventArgs)
        Dim cueStart As Double, cueNext As Double, cueEnd As Double
        SetCuePoints(GetSongPath(CurrentSong.TrackData), cueStart, cueNext, cueEnd, DecimalToDouble(GetNumericValue(DbInNumeric)), DecimalToDouble(GetNumericValue(FadeSpeed)), DecimalToDouble(GetNumericValue(DbOutNumeric)))
        AddMarker(_waveForm, [Module].dn(Of String)(3788678645UI), SecondsToBytes(GetPlayerId(CurrentSong.TrackData), cueStart))
        AddMarker(_waveForm, [Module].dp(Of String)(4092234326UI), SecondsToBytes(GetPlayerId(CurrentSong.TrackData), cueNext))
        AddMarker(_waveForm, [Module].dl(Of String)(3744246729UI), SecondsToBytes(GetPlayerId(CurrentSong.TrackData), cueEnd))
        Try
            FadeOutNumeric.Value = CDec(cueEnd - cueNext)
        Catch ex As Exception
        End Try
        RefreshWaveform(False)
        BuildVolumeEnvelope(1.0F)
    End Sub

End Class
