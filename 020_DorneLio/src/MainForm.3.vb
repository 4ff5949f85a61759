' Edits the cue points of the track loaded in CurrentPlayer2 against the waveform in _waveForm.
' Cues are exchanged as a string of "&key=seconds" pairs. ParseCuePoints turns that string into
' named waveform markers, and SerializeCuePoints turns the markers back into the string and into
' matching TrackData fields. Markers are stored as byte positions on the BASS channel
' TrackData.PlayerID, so every conversion needs that channel to be open. CurrentFile holds the
' name of the selected marker: the seek buttons nudge it, and the play handler starts playback
' from it. On load, markers are seeded from the cue points SetCuePoints derives from the three
' threshold settings.
Imports Un4seen.Bass
Imports Un4seen.Bass.Misc

Partial Public Class MainForm
    Inherits Form

    '-----------------------------------------------------------------------------------------------------
    'Import cue points
    Private Function ParseCuePoints(ByVal cueData As String) As Boolean

        ' A null or empty string changes nothing, and the function still returns True.
        If Not String.IsNullOrEmpty(cueData) Then
            ' Values above the control's Maximum are replaced with 0 rather than clamped. For
            ' example, with Maximum 10 a stored 12 gives a fade-in of 0. Values below the minimum
            ' are not checked here.
            Dim fadeInValue As Decimal = CDec(GetCueValue(cueData, "ndctt"))
            If fadeInValue > FadeIn.Maximum Then
                FadeIn.Value = 0
            Else
                FadeIn.Value = fadeInValue
            End If
            ' Fade-out follows the same rule, but an over-range value falls back to 1.
            Dim fadeOutValue As Decimal = CDec(GetCueValue(cueData, "sctt"))
            If fadeOutValue > FadeOut.Maximum Then
                FadeOut.Value = 1
            Else
                FadeOut.Value = fadeOutValue
            End If

            ' Stored keys differ from marker names: incctt becomes voicer, sctr becomes strt and
            ' incr becomes incctr. SerializeCuePoints writes the same mapping back. The voice
            ' marker is added whatever its value; each later marker is added only when its value
            ' is positive.
            Dim voiceCue As Double = GetCueValue(cueData, "incctt")
            ' Seconds become a byte offset in the channel's own format. For a 44.1 kHz 16-bit
            ' stereo channel (176400 bytes per second), 2.5 s becomes 441000.
            _waveForm.AddMarker("voicer", Bass.BASS_ChannelSeconds2Bytes(CurrentPlayer2.TrackData.PlayerID, voiceCue))
            Dim startCue As Double = GetCueValue(cueData, "sctr")
            If startCue > 0 Then _waveForm.AddMarker("strt", Bass.BASS_ChannelSeconds2Bytes(CurrentPlayer2.TrackData.PlayerID, startCue))
            Dim introCue As Double = GetCueValue(cueData, "incr")
            If introCue > 0 Then _waveForm.AddMarker("incctr", Bass.BASS_ChannelSeconds2Bytes(CurrentPlayer2.TrackData.PlayerID, introCue))
            Dim mixCue As Double = GetCueValue(cueData, "ndctr")
            If mixCue > 0 Then _waveForm.AddMarker("ndctr", Bass.BASS_ChannelSeconds2Bytes(CurrentPlayer2.TrackData.PlayerID, mixCue))
            Dim endCue As Double = GetCueValue(cueData, "endr")
            If endCue > 0 Then _waveForm.AddMarker("endr", Bass.BASS_ChannelSeconds2Bytes(CurrentPlayer2.TrackData.PlayerID, endCue))
            Dim vocalCue As Double = GetCueValue(cueData, "vocalr")
            If vocalCue > 0 Then _waveForm.AddMarker("vocalr", Bass.BASS_ChannelSeconds2Bytes(CurrentPlayer2.TrackData.PlayerID, vocalCue))
            Dim outroCue As Double = GetCueValue(cueData, "outror")
            If outroCue > 0 Then _waveForm.AddMarker("outror", Bass.BASS_ChannelSeconds2Bytes(CurrentPlayer2.TrackData.PlayerID, outroCue))
            Dim talkCue As Double = GetCueValue(cueData, "talkr")
            If talkCue > 0 Then _waveForm.AddMarker("talkr", Bass.BASS_ChannelSeconds2Bytes(CurrentPlayer2.TrackData.PlayerID, talkCue))
            Dim extraCue As Double = GetCueValue(cueData, "enr")
            If extraCue > 0 Then _waveForm.AddMarker("enr", Bass.BASS_ChannelSeconds2Bytes(CurrentPlayer2.TrackData.PlayerID, extraCue))
            ' The display is redrawn and the labels refreshed only after all markers are placed.
            UpdateDisplay(False)
            UpdateDisplay(False)
            UpdateInfoLabels()
        End If

        ' The result is always True, so callers cannot tell whether any cue was found.
        Return True
    End Function
    '-----------------------------------------------------------------------------------------------------

    '-----------------------------------------------------------------------------------------------------
    'Export cue points
    Private Function SerializeCuePoints() As String

        ' Clearing first makes the string hold only markers set now. VB treats Nothing as an empty
        ' string in &, so the result starts with "&". Example: strt at 3 s with fades of 2 and 4
        ' gives "&sctr=3&ndctt=2&sctt=4".
        CurrentPlayer2.TrackData.CueTimes = Nothing

        ' Each positive marker is written to the string in seconds and mirrored into its Time
        ' (seconds) and Pos (bytes) fields. A marker at 0 or below zeroes both fields and is left
        ' out of the string, so ParseCuePoints will not recreate it.
        Dim startPos As Long = _waveForm.GetMarker("strt")
        Dim introPos As Long = _waveForm.GetMarker("incctr")
        Dim vocalPos As Long = _waveForm.GetMarker("vocalr")
        Dim outroPos As Long = _waveForm.GetMarker("outror")
        Dim talkPos As Long = _waveForm.GetMarker("talkr")
        Dim mixPos As Long = _waveForm.GetMarker("ndctr")
        Dim voicePos As Long = _waveForm.GetMarker("voicer")

        If startPos > 0 Then
            CurrentPlayer2.TrackData.CueTimes &= "&sctr=" & Bass.BASS_ChannelBytes2Seconds(CurrentPlayer2.TrackData.PlayerID, startPos)
            CurrentPlayer2.TrackData.StartTime = Bass.BASS_ChannelBytes2Seconds(CurrentPlayer2.TrackData.PlayerID, startPos)
            CurrentPlayer2.TrackData.StartPos = startPos
        Else
            CurrentPlayer2.TrackData.StartTime = 0
            CurrentPlayer2.TrackData.StartPos = 0
        End If

        If introPos > 0 Then
            CurrentPlayer2.TrackData.CueTimes &= "&incr=" & Bass.BASS_ChannelBytes2Seconds(CurrentPlayer2.TrackData.PlayerID, introPos)
            CurrentPlayer2.TrackData.IntroTime = Bass.BASS_ChannelBytes2Seconds(CurrentPlayer2.TrackData.PlayerID, introPos)
            CurrentPlayer2.TrackData.IntroPos = introPos
        Else
            CurrentPlayer2.TrackData.IntroTime = 0
            CurrentPlayer2.TrackData.IntroPos = 0
        End If

        If vocalPos > 0 Then
            CurrentPlayer2.TrackData.CueTimes &= "&vocalr=" & Bass.BASS_ChannelBytes2Seconds(CurrentPlayer2.TrackData.PlayerID, vocalPos)
            CurrentPlayer2.TrackData.VocalTime = Bass.BASS_ChannelBytes2Seconds(CurrentPlayer2.TrackData.PlayerID, vocalPos)
            CurrentPlayer2.TrackData.VocalPos = vocalPos
        Else
            CurrentPlayer2.TrackData.VocalTime = 0
            CurrentPlayer2.TrackData.VocalPos = 0
        End If

        If voicePos > 0 Then
            CurrentPlayer2.TrackData.CueTimes &= "&incctt=" & Bass.BASS_ChannelBytes2Seconds(CurrentPlayer2.TrackData.PlayerID, voicePos)
            CurrentPlayer2.TrackData.VoiceTime = Bass.BASS_ChannelBytes2Seconds(CurrentPlayer2.TrackData.PlayerID, voicePos)
            CurrentPlayer2.TrackData.VoicePos = voicePos
        Else
            CurrentPlayer2.TrackData.VoiceTime = 0
            CurrentPlayer2.TrackData.VoicePos = 0
        End If

        If outroPos > 0 Then
            CurrentPlayer2.TrackData.CueTimes &= "&outror=" & Bass.BASS_ChannelBytes2Seconds(CurrentPlayer2.TrackData.PlayerID, outroPos)
            CurrentPlayer2.TrackData.OutroTime = Bass.BASS_ChannelBytes2Seconds(CurrentPlayer2.TrackData.PlayerID, outroPos)
            CurrentPlayer2.TrackData.OutroPos = outroPos
        Else
            CurrentPlayer2.TrackData.OutroTime = 0
            CurrentPlayer2.TrackData.OutroPos = 0
        End If

        If talkPos > 0 Then
            CurrentPlayer2.TrackData.CueTimes &= "&talkr=" & Bass.BASS_ChannelBytes2Seconds(CurrentPlayer2.TrackData.PlayerID, talkPos)
            CurrentPlayer2.TrackData.TalkTime = Bass.BASS_ChannelBytes2Seconds(CurrentPlayer2.TrackData.PlayerID, talkPos)
            CurrentPlayer2.TrackData.TalkPos = talkPos
        Else
            CurrentPlayer2.TrackData.TalkTime = 0
            CurrentPlayer2.TrackData.TalkPos = 0
        End If

        ' The end and extra markers are read here, but they follow the same positive-only rule as
        ' those above.
        Dim endPos As Long = _waveForm.GetMarker("endr")
        If endPos > 0 Then
            CurrentPlayer2.TrackData.CueTimes &= "&endr=" & Bass.BASS_ChannelBytes2Seconds(CurrentPlayer2.TrackData.PlayerID, endPos)
            CurrentPlayer2.TrackData.EndTime = Bass.BASS_ChannelBytes2Seconds(CurrentPlayer2.TrackData.PlayerID, endPos)
            CurrentPlayer2.TrackData.EndPos = endPos
        Else
            CurrentPlayer2.TrackData.EndTime = 0
            CurrentPlayer2.TrackData.EndPos = 0
        End If

        Dim extraPos As Long = _waveForm.GetMarker("enr")
        If extraPos > 0 Then
            CurrentPlayer2.TrackData.CueTimes &= "&enr=" & Bass.BASS_ChannelBytes2Seconds(CurrentPlayer2.TrackData.PlayerID, extraPos)
            CurrentPlayer2.TrackData.ExtraTime = Bass.BASS_ChannelBytes2Seconds(CurrentPlayer2.TrackData.PlayerID, extraPos)
            CurrentPlayer2.TrackData.ExtraPos = extraPos
        Else
            CurrentPlayer2.TrackData.ExtraTime = 0
            CurrentPlayer2.TrackData.ExtraPos = 0
        End If

        ' The mix cue is appended after the others. Key order in the string comes from this
        ' sequence of blocks, not from where the cues lie in the track.
        If mixPos > 0 Then
            CurrentPlayer2.TrackData.CueTimes &= "&ndctr=" & Bass.BASS_ChannelBytes2Seconds(CurrentPlayer2.TrackData.PlayerID, mixPos)
            CurrentPlayer2.TrackData.MixTime = Bass.BASS_ChannelBytes2Seconds(CurrentPlayer2.TrackData.PlayerID, mixPos)
            CurrentPlayer2.TrackData.MixPos = mixPos
        Else
            CurrentPlayer2.TrackData.MixTime = 0
            CurrentPlayer2.TrackData.MixPos = 0
        End If

        ' Both fade values are always appended, even at zero, so the returned string is never
        ' empty.
        CurrentPlayer2.TrackData.CueTimes &= "&ndctt=" & FadeIn.Value
        CurrentPlayer2.TrackData.CueTimes &= "&sctt=" & FadeOut.Value
        ' Duration depends only on Length and Offset, not on any marker. For example, 240 minus
        ' 1.5 gives 238.5.
        CurrentPlayer2.TrackData.Duration = CurrentPlayer2.TrackData.Length - CurrentPlayer2.TrackData.Offset
        CurrentPlayer2.TrackData.FadeInTime = CDbl(FadeIn.Value)
        CurrentPlayer2.TrackData.FadeOutTime = CDbl(FadeOut.Value)

        Return CurrentPlayer2.TrackData.CueTimes
    End Function
    '-----------------------------------------------------------------------------------------------------

    Private Sub OnResetClicked(ByVal sender As Object, ByVal e As EventArgs)
        ' Reset stops the player, then restarts it from byte 0.
        CurrentPlayer2.StopPlayback()
        CurrentPlayer2.Play(False, 0)
    End Sub

    Private Sub OnSaveClicked(ByVal sender As Object, ByVal e As EventArgs)
        ' This handler only stops playback.
        CurrentPlayer2.StopPlayback()
    End Sub
    '-----------------------------------------------------------------------------------------------------

    '-----------------------------------------------------------------------------------------------------
    'Toggle the preview selection on the waveform
    Private Sub InitializeSelection()

        ' _analysisDone serves as the selection-on flag. While it is False, this branch creates a
        ' selection starting at the playhead.
        If _waveForm IsNot Nothing Then
            If Not _analysisDone Then
                ' The byte position is turned into a frame index and back into bytes, which snaps
                ' _lastPositionMs to the start of that frame.
                Dim position As Long = Bass.BASS_ChannelGetPosition(CurrentPlayer2.TrackData.PlayerID)
                _lastCueMs = _waveForm.Position2Frames(position)
                _lastPositionMs = _waveForm.Frame2Bytes(_lastCueMs)
                ' _channelCount is the last frame of the selection, counted inclusively from
                ' _lastCueMs.
                _channelCount = _lastCueMs + _waveForm.Position2Frames(_sampleRate) - 1
                ' When the selection would run past the waveform data, it is pushed back so its
                ' width is kept. For example, with 1000 frames, a width of 50 and a start at 980,
                ' the end becomes 999 and the start 950.
                If _channelCount >= _waveForm.Wave.data.Length Then
                    _channelCount = _waveForm.Wave.data.Length - 1
                    _lastCueMs = _channelCount - _waveForm.Position2Frames(_sampleRate) + 1
                    _lastPositionMs = _waveForm.Frame2Bytes(_lastCueMs)
                End If
            Else
                ' -1 in all three fields means no selection.
                _lastCueMs = -1
                _lastPositionMs = -1
                _channelCount = -1
            End If
            ' The flag is flipped after either branch, so the next call does the opposite.
            _analysisDone = Not _analysisDone
            UpdateDisplay(False)
        End If
    End Sub
    '-----------------------------------------------------------------------------------------------------

    '-----------------------------------------------------------------------------------------------------
    'Toggle looping of the preview
    Private Sub OnHighlightToggled(ByVal sender As Object, ByVal e As EventArgs)
        ' _isDirty holds the loop state here. The button turns dark green while looping is on and
        ' returns to its default look when it is off.
        If _isDirty Then
            _isDirty = False
            LoopButton.UseVisualStyleBackColor = True
        Else
            _isDirty = True
            LoopButton.BackColor = Color.DarkGreen
        End If
        CurrentPlayer2.SetLoop(_isDirty)
    End Sub
    '-----------------------------------------------------------------------------------------------------

    Private Sub OnPlaybackTick(ByVal sender As Object, ByVal e As EventArgs)
        ' While playing, the gain follows the loudness box on every tick. The envelope is rebuilt
        ' so the change is heard at once.
        If _isPlaying Then
            CurrentPlayer2.TrackData.Gain = CDbl(LoudnessNumeric2.Value)
            BuildVolumeEnvelope(1.0F)
        End If
    End Sub

    '-----------------------------------------------------------------------------------------------------
    'Move the selected cue position backward
    Private Sub OnSeekBackward(ByVal sender As Object, ByVal e As EventArgs)

        ' With no marker selected, the handler does nothing.
        If CurrentFile IsNot Nothing Then
            ' The step is 10000 bytes, about 0.057 s on a 44.1 kHz 16-bit stereo channel.
            Dim position As Long = _waveForm.GetMarker(CurrentFile) - 10000
            ' A result below 0 is rejected, so a marker within 10000 bytes of the start stays put.
            If position >= 0 Then
                CurrentPlayer2.SetPosition(position)
                ' strt and enr move freely. Any other marker moves only if the new position lies
                ' strictly between strt and outror; otherwise only the playhead moves. And
                ' evaluates both GetMarker calls.
                If CurrentFile <> "strt" And CurrentFile <> "enr" Then
                    If position > _waveForm.GetMarker("strt") And position < _waveForm.GetMarker("outror") Then
                        _waveForm.AddMarker(CurrentFile, position)
                    End If
                Else
                    _waveForm.AddMarker(CurrentFile, position)
                End If
                ' The redraw and envelope rebuild happen whenever the position was valid, even if
                ' the marker did not move.
                UpdateDisplay(False)
                BuildVolumeEnvelope(1.0F)
            End If
            UpdateInfoLabels()
        End If
    End Sub

    '-----------------------------------------------------------------------------------------------------
    'Move the selected cue position forward
    Private Sub OnSeekForward(ByVal sender As Object, ByVal e As EventArgs)

        If CurrentFile IsNot Nothing Then
            ' A forward step may not pass the channel length in bytes.
            Dim position As Long = _waveForm.GetMarker(CurrentFile) + 10000
            If position <= Bass.BASS_ChannelGetLength(CurrentPlayer2.TrackData.PlayerID) Then
                CurrentPlayer2.SetPosition(position)
                ' Here ndctr and enr are exempt. Other markers must stay strictly between strt and
                ' enr.
                If CurrentFile <> "ndctr" And CurrentFile <> "enr" Then
                    If position > _waveForm.GetMarker("strt") And position < _waveForm.GetMarker("enr") Then
                        _waveForm.AddMarker(CurrentFile, position)
                    End If
                Else
                    _waveForm.AddMarker(CurrentFile, position)
                End If
                UpdateDisplay(False)
                BuildVolumeEnvelope(1.0F)
            End If
            UpdateInfoLabels()
        End If
    End Sub
    '-----------------------------------------------------------------------------------------------------

    '-----------------------------------------------------------------------------------------------------
    'Play from the selected cue position
    Private Sub OnSoundCardChanged(ByVal sender As Object, ByVal e As EventArgs)

        ' Playback is routed to the device whose card type is RDPro, using that entry's itemno as
        ' the BASS device number.
        Bass.BASS_SetDevice(garraVan.Vars.sound_cards.Find(garraVan.SoundCard.CardTypes.RDPro).itemno)

        ' A negative marker position is raised to 0, so playback starts at the beginning.
        Dim position As Long = _waveForm.GetMarker(CurrentFile)
        If position < 0 Then position = 0
        CurrentPlayer2.Play(False, position)

        ' The display is redrawn only once the waveform has been rendered.
        If _waveForm.IsRendered Then
            UpdateDisplay(False)
        End If
    End Sub
    '-----------------------------------------------------------------------------------------------------

    Private Sub OnCancelClicked(ByVal sender As Object, ByVal e As EventArgs)
        ' Cancel only stops playback.
        CurrentPlayer2.StopPlayback()
    End Sub
    '-----------------------------------------------------------------------------------------------------

    '-----------------------------------------------------------------------------------------------------
    'Load default cue points
    Private Sub OnFormLoad(ByVal sender As Object, ByVal e As EventArgs)

        ' The stored thresholds are shown in the three boxes, and the same values are passed to
        ' SetCuePoints below.
        InputDb.Value = CDec(garraVan.Vars.ThresholdStart)
        ThresholdNextBox.Value = CDec(garraVan.Vars.ThresholdNext)
        OutputDb.Value = CDec(garraVan.Vars.ThresholdEnd)

        ' These three locals start at 0 and are passed to SetCuePoints. Their values afterwards
        ' become the incctr, ndctr and enr markers, in seconds.
        Dim incctr As Double, inc As Double, outr As Double
        garraVan.Tracks.SetCuePoints(CurrentPlayer2.TrackData.Path, incctr, inc, outr, CDbl(garraVan.Vars.ThresholdStart), CDbl(garraVan.Vars.ThresholdNext), CDbl(garraVan.Vars.ThresholdEnd))

        '//Cue Points
        _waveForm.AddMarker("incctr", Bass.BASS_ChannelSeconds2Bytes(CurrentPlayer2.TrackData.PlayerID, incctr))
        ' inc sets the mix marker and outr sets the extra marker.
        _waveForm.AddMarker("ndctr", Bass.BASS_ChannelSeconds2Bytes(CurrentPlayer2.TrackData.PlayerID, inc))
        _waveForm.AddMarker("enr", Bass.BASS_ChannelSeconds2Bytes(CurrentPlayer2.TrackData.PlayerID, outr))
        ' Fade-out is set to the gap between the two cues, for example 185.5 minus 180 gives 5.5.
        ' Any exception from the assignment is swallowed, which leaves FadeOut unchanged.
        Try
            FadeOut.Value = CDec(outr - inc)
        Catch ex As Exception
        End Try
        ' Redraw and envelope rebuild run after the markers and fade are in place.
        UpdateDisplay(False)
        BuildVolumeEnvelope(1.0F)

        incctr = 0 : inc = 0 : outr = 0

    End Sub
    '-----------------------------------------------------------------------------------------------------

End Class
