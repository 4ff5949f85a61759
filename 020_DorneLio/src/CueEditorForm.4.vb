Imports Un4seen.Bass
Imports Un4seen.Bass.AddOn.Fx
Imports Un4seen.Bass.Misc
Imports garraVan
Imports garraVan.Evritec.Forms.Controls

Partial Public Class CueEditorForm
    Inherits Form

    ''' <summary>
    ''' The setter stores the value, re-enables the remove-marker menu item and selects one cue
    ''' button chosen by the value; any unmatched value selects the start-cue button.
    ''' </summary>
    Private Property StatusText() As String
        Get
            Return _statusText
        End Get
        Set(value As String)
            _statusText = value
            RemoveMarkerMenuItem2.Enabled = True
            RemoveMarkerMenuItem2.Text = "" & StatusText & ""

            Select Case value
                Case ""
                    SetSelected(CueStartButton2, True)
                Case ""
                    SetSelected(CueEndButton2, True)
                Case ""
                    SetSelected(CueNextButton2, True)
                Case ""
                    SetSelected(CueOutroButton2, True)
                Case ""
                    SetSelected(CueHoutButton, True)
                Case ""
                    SetSelected(CueHinButton, True)
                Case ""
                    SetSelected(CueLoutButton, True)
                Case ""
                    SetSelected(CueLinButton, True)
                Case ""
                    SetSelected(CueIntroButton2, True)
                Case Else
                    SetSelected(CueStartButton2, True)
            End Select
        End Set
    End Property

    ''' <summary>
    ''' The order below matters: the waveform must exist before ApplyTrackSettings adds markers to
    ''' it, and the envelope must be built before its points are copied into the FX.
    ''' </summary>
    Private Sub OnTrackLoaded(sender As Object, e As EventArgs)
        _playbackTimer = New BASSTimer(_defaultLoudness)
        AddHandler _playbackTimer.Tick, AddressOf OnPlaybackTick

        ' Stops the timer that was just created and closes the window before any other setup, so
        ' nothing below runs for such a track.
        If GetSongId(CurrentTrackPlayer.TrackData) = -1 Then
            MsgBox("" & Environment.NewLine & "", MsgBoxStyle.Exclamation, "")
            DisposeTimer(_playbackTimer)
            Me.Close()
            Return
        End If

        Me.TopMost = Vars.AlwaysOnTop
        SetSelected(AutoCueButton2, CBool(GetSettingValue("", "", "")))
        ApplyTheme()
        ' The channel length comes back in bytes and is converted to seconds. The result also
        ' becomes Duration, which the cue clamping below relies on.
        SetOriginalDuration(CurrentTrackPlayer.TrackData, Bass.BASS_ChannelBytes2Seconds(CurrentTrackPlayer.TrackData.PlayerID, Bass.BASS_ChannelGetLength(CurrentTrackPlayer.TrackData.PlayerID)))
        CurrentTrackPlayer.TrackData.Duration = GetOriginalDuration(CurrentTrackPlayer.TrackData)
        ' NumericUpDown.Value throws ArgumentOutOfRangeException if the value lies outside the
        ' box's Minimum and Maximum.
        FileLoudnessNumeric.Value = CDec(GetBS1770(CurrentTrackPlayer.TrackData))
        LoudnessNumeric.Value = CDec(CurrentTrackPlayer.TrackData.Loudness)

        ' check the BASS_FX plug-in
        _isLoaded = True
        ' A version mismatch only shows a message; loading carries on, and _isLoaded has already
        ' been set.
        If Un4seen.Bass.Utils.HighWord(BassFx.BASS_FX_GetVersion()) <> BassFx.BASSFXVERSION Then
            MessageBox.Show(Me, "Fx Plugin Not Loaded")
        End If

        InitializeWaveform()
        _playbackTimer.Start()
        _durationLabel.Text = CurrentTrackPlayer.DurationString

        ' detect cue points
        If CurrentTrackPlayer.TrackData.CueStart = 0 AndAlso CurrentTrackPlayer.TrackData.CueEnd = 0 Then
            ' Cue detection runs only when both stored cues are zero, so existing cues are never
            ' overwritten.
            If Vars.remove_silence Then
                ' DetectCuePoints scans the file in 0.1 blocks against the start and end
                ' thresholds and writes its results straight into CueStart and CueEnd.
                Un4seen.Bass.Utils.DetectCuePoints(CurrentTrackPlayer.TrackData.Path, 0.1F, CurrentTrackPlayer.TrackData.CueStart, CurrentTrackPlayer.TrackData.CueEnd, CDbl(Vars.ThresholdStart), CDbl(Vars.ThresholdEnd), 0)
                ' Keeps the cues inside the track: a detected start of 0 becomes 0.01, and for a
                ' 180-second track an end of 180 or more becomes 179.
                If CurrentTrackPlayer.TrackData.CueStart <= 0 Then CurrentTrackPlayer.TrackData.CueStart = 0.01
                If CurrentTrackPlayer.TrackData.CueEnd >= CurrentTrackPlayer.TrackData.Duration Then CurrentTrackPlayer.TrackData.CueEnd = CurrentTrackPlayer.TrackData.Duration - 1
            Else
                ' Without silence removal, the cues span from 0.01 seconds to one second before
                ' the end.
                CurrentTrackPlayer.TrackData.CueStart = 0.01
                CurrentTrackPlayer.TrackData.CueEnd = CurrentTrackPlayer.TrackData.Duration - 1
            End If
        End If

        ApplyTrackSettings(CurrentTrackPlayer.TrackData.CueTimes)
        ' Runs before the node loop, which reads the waveform's volume points.
        BuildVolumeEnvelope(1.0F)

        ' set Fx
        _envelopeChannel = Bass.BASS_ChannelSetFX(CurrentTrackPlayer.TrackData.PlayerID, BASSFXType.BASS_FX_BFX_VOLUME_ENV, 1)

        ''' edit BASS_FX_VOLUME_ENV_NODE structure - BEGIN '''
        Dim envNodes(_waveForm.GetVolumePointCount() - 1) As BASS_BFX_ENV_NODE
        ' Each volume point's byte position is converted to seconds for the envelope node and its
        ' level is copied unchanged. With no points the array is empty and the loop does not run.
        For count As Integer = 0 To _waveForm.GetVolumePointCount() - 1
            envNodes(count).pos = Bass.BASS_ChannelBytes2Seconds(CurrentTrackPlayer.TrackData.PlayerID, _waveForm.GetVolumePoint(count).Position)
            envNodes(count).val = _waveForm.GetVolumePoint(count).Level
        Next

        ' put the envelope into the FX
        Dim lzVolEnv As New BASS_BFX_VOLUME_ENV(envNodes)
        Bass.BASS_FXSetParameters(_envelopeChannel, lzVolEnv)
        ''' edit BASS_FX_VOLUME_ENV_NODE structure - END '''

        DbInSelector.Value = CDec(Vars.ThresholdStart)
        NextThresholdBox.Value = CDec(Vars.ThresholdNext)
        DbOutSelector.Value = CDec(Vars.ThresholdEnd)

        ' Assigning through the property runs its setter, which updates the menu item and button
        ' selection.
        StatusText = "unknown"
    End Sub

    ''' <summary>
    ''' Starts a program in the application folder with the file path as its argument (double quotes
    ''' stripped) and reads its standard output to the end. On each matching line it strips two
    ''' markers, splits on '/' and keeps the first part if it is numeric, so "12.5 / 30" yields
    ''' 12.5. The last matching line wins. The result is 1 when no line matches, and also after an
    ''' exception, whose message is shown.
    ''' </summary>
    Private Function ReadDurationFromProcess(filePath As String) As Decimal
        Dim line As String
        Dim parts As String()
        Dim result As Decimal = Decimal.One
        Try
            Using proc As New Process()
            Dim info As New ProcessStartInfo()
            info.FileName = Application.StartupPath & ""
            info.Arguments = "" & Replace(filePath, """", "") & ""
            info.UseShellExecute = False
            info.RedirectStandardOutput = True
            info.CreateNoWindow = True
            proc.StartInfo = info
            proc.Start()
            Do While Not proc.StandardOutput.EndOfStream
                line = proc.StandardOutput.ReadLine()
                If line.StartsWith("") Then
                    line = Trim(Replace(line, "", ""))
                    line = Trim(Replace(line, "", ""))
                    parts = line.Split("/"c)
                    If IsNumeric(Trim(parts(0))) Then
                        result = CDec(Trim(parts(0)))
                    End If
                End If
            Loop
            End Using
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        Return result
    End Function

    ''' <summary>
    ''' Walks every control in tab order, descending into containers, starting from the form itself.
    ''' A control's Text is replaced only when GetLangString returns a non-empty string, so controls
    ''' without a translation keep their designer text.
    ''' </summary>
    Private Sub ApplyTheme()
        Dim ctl As Control
        Me.Text = GetLangString(_settingsPrefix, "", "")
        TopLabel2.Text = CurrentTrackPlayer.TrackData.ToString()
        ctl = Me.GetNextControl(Me, True)
        Do While ctl IsNot Nothing
            If TypeOf ctl Is Button Or TypeOf ctl Is Label Or TypeOf ctl Is TextBox Or TypeOf ctl Is GroupBox Or TypeOf ctl Is CheckBox Or TypeOf ctl Is HoverGradientButton Or TypeOf ctl Is GradientLabel Or TypeOf ctl Is GradientLabel Then
                If Len(GetLangString(_settingsPrefix, ctl.Name, "")) > 0 Then
                    ctl.Text = GetLangString(_settingsPrefix, ctl.Name, "")
                End If
            End If
            ctl = Me.GetNextControl(ctl, True)
        Loop
    End Sub

    ''' <summary>
    ''' Does nothing when cueTimes is null or empty. It always returns True.
    ''' </summary>
    Private Function ApplyTrackSettings(cueTimes As String) As Boolean
        Dim fadeIn As Decimal
        Dim fadeOut As Decimal
        Dim cue1 As Double
        Dim cue2 As Double
        Dim cue3 As Double
        Dim cue4 As Double
        Dim cue5 As Double
        Dim cue6 As Double
        Dim cue7 As Double
        Dim cue8 As Double
        Dim cue9 As Double

        If Not String.IsNullOrEmpty(cueTimes) Then
            fadeIn = CDec(SplitSongCue(cueTimes, ""))
            ' A fade-in above the box maximum is shown as 0 instead; with a maximum of 10, a
            ' stored 12 gives 0.
            If fadeIn > FadeInBox.Maximum Then
                FadeInBox.Value = Decimal.Zero
            Else
                FadeInBox.Value = fadeIn
            End If

            fadeOut = CDec(SplitSongCue(cueTimes, ""))
            ' A fade-out above the box maximum is shown as 1 instead.
            If fadeOut > FadeOutBox.Maximum Then
                FadeOutBox.Value = Decimal.One
            Else
                FadeOutBox.Value = fadeOut
            End If

            cue1 = SplitSongCue(cueTimes, "")
            ' The first cue gets a marker even when it is zero, while the later cues get one only
            ' when they are positive. All positions are converted from seconds to bytes on the
            ' player's channel, because markers are placed by byte offset.
            _waveForm.AddMarker("", Bass.BASS_ChannelSeconds2Bytes(CurrentTrackPlayer.TrackData.PlayerID, cue1))

            cue2 = SplitSongCue(cueTimes, "")
            If cue2 > 0 Then
                _waveForm.AddMarker("", Bass.BASS_ChannelSeconds2Bytes(CurrentTrackPlayer.TrackData.PlayerID, cue2))
            End If

            cue3 = SplitSongCue(cueTimes, "")
            If cue3 > 0 Then
                _waveForm.AddMarker("", Bass.BASS_ChannelSeconds2Bytes(CurrentTrackPlayer.TrackData.PlayerID, cue3))
            End If

            cue4 = SplitSongCue(cueTimes, "")
            If cue4 > 0 Then
                _waveForm.AddMarker("", Bass.BASS_ChannelSeconds2Bytes(CurrentTrackPlayer.TrackData.PlayerID, cue4))
            End If

            cue5 = SplitSongCue(cueTimes, "")
            If cue5 > 0 Then
                _waveForm.AddMarker("", Bass.BASS_ChannelSeconds2Bytes(CurrentTrackPlayer.TrackData.PlayerID, cue5))
            End If

            cue6 = SplitSongCue(cueTimes, "")
            If cue6 > 0 Then
                _waveForm.AddMarker("", Bass.BASS_ChannelSeconds2Bytes(CurrentTrackPlayer.TrackData.PlayerID, cue6))
            End If

            cue7 = SplitSongCue(cueTimes, "")
            If cue7 > 0 Then
                _waveForm.AddMarker("", Bass.BASS_ChannelSeconds2Bytes(CurrentTrackPlayer.TrackData.PlayerID, cue7))
            End If

            cue8 = SplitSongCue(cueTimes, "")
            If cue8 > 0 Then
                _waveForm.AddMarker("", Bass.BASS_ChannelSeconds2Bytes(CurrentTrackPlayer.TrackData.PlayerID, cue8))
            End If

            cue9 = SplitSongCue(cueTimes, "")
            If cue9 > 0 Then
                _waveForm.AddMarker("", Bass.BASS_ChannelSeconds2Bytes(CurrentTrackPlayer.TrackData.PlayerID, cue9))
            End If

            UpdateWaveformState(False)
            UpdateWaveformState(False)
            UpdateTrackInfo()
        End If
        Return True
    End Function
End Class
