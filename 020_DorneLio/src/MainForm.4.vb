' Handles cue editing for the current track's waveform: placing named markers, deriving three
' threshold markers and a fade-out length from three level boxes, and turning marker positions
' into a BASS_FX volume envelope applied to _fxHandle. Marker handlers write a key into _waveForm
' and store a key in CurrentFile. ApplyMarkerSelection and PromptAndSaveMarkers later act on
' whatever name CurrentFile holds. In this code _waveForm is assigned only by CreateWaveform, and
' every marker handler reads it. Keys, not handler names, tie the pieces together: the key
' SetTransitionMarker writes is the one that drives EndMenuItem2 in the context menu.
Imports Un4seen.Bass
Imports Un4seen.Bass.Misc
Imports Un4seen.Bass.AddOn.Fx

Partial Public Class MainForm
    Inherits Form

    ''' <summary>
    ''' Counter for UpdatePlaybackState. It advances once per tick while the track is playing and
    ''' wraps from 5 back to 0, so three of every five ticks redraw.
    ''' </summary>
    Private _cueIndex As Integer

    Private Sub CalculateThresholds(sender As Object, e As EventArgs)
        Dim startPos As Double
        Dim nextPos As Double
        Dim endPos As Double
        ' dtf gets the track file, the three position locals and the three box values (InputDb,
        ' ThresholdNextBox, OutputDb). The lines below use whatever values the locals hold after
        ' the call; if they are still 0.0, all three markers land at the start.
        dtf(dte(CurrentPlayer2.TrackData), startPos, nextPos, endPos, dsm(dsi(InputDb)), dsm(dsi(ThresholdNextBox)), dsm(dsi(OutputDb)))
        ' Each position is converted with drk against the stream handle before it is stored under
        ' its key. PromptAndSaveMarkers refuses to act on these same three keys.
        drl(_waveForm, [Module].dn(Of String)(3405149303), drk(dpj(CurrentPlayer2.TrackData), startPos))
        drl(_waveForm, [Module].dm(Of String)(3047449149), drk(dpj(CurrentPlayer2.TrackData), nextPos))
        drl(_waveForm, [Module].dr(Of String)(2255082513), drk(dpj(CurrentPlayer2.TrackData), endPos))
        Try
            ' The fade-out length is the gap between the second and third positions. For example,
            ' nextPos 180.5 and endPos 185.0 give 4.5. Any exception from the assignment is
            ' swallowed, so the redraw and the envelope rebuild still run.
            FadeOut.Value = CDec(endPos - nextPos)
        Catch
        End Try
        UpdateDisplay(False)
        ' Must come after the FadeOut update, because BuildVolumeEnvelope reads FadeOut to place
        ' its fourth point.
        BuildVolumeEnvelope()
        startPos = 0.0
        nextPos = 0.0
        endPos = 0.0
    End Sub

    Private Sub SaveThresholds(sender As Object, e As EventArgs)
        ' Nothing is stored unless the user answers Ok in the dialog.
        If dpt([Module].dp(Of String)(2373604298), MsgBoxStyle.OkCancel, [Module].dp(Of String)(2941854813)) = MsgBoxResult.Ok Then
            garraVan.Vars.ThresholdStart = dtg(dsi(InputDb))
            garraVan.Vars.ThresholdNext = dtg(dsi(ThresholdNextBox))
            garraVan.Vars.ThresholdEnd = dtg(dsi(OutputDb))
            ' Values go into garraVan.Vars first and are then written to settings as strings from
            ' those same fields, so the in-memory and stored thresholds match. SaveSettings writes
            ' under the same first key.
            garraVan.Settings([Module].dn(Of String)(2211717780), [Module].dn(Of String)(1999417262), "") = garraVan.Vars.ThresholdStart.ToString
            garraVan.Settings([Module].dq(Of String)(4293837390), [Module].dm(Of String)(84044538), "") = garraVan.Vars.ThresholdNext.ToString
            garraVan.Settings([Module].dr(Of String)(2173306980), [Module].dq(Of String)(840737634), "") = garraVan.Vars.ThresholdEnd.ToString
        End If
    End Sub

    Private Sub RefreshTrackInfo()
        drb(SubtitleLabel, dth(CurrentPlayer2))
    End Sub

    Private Sub UpdatePlaybackState(sender As Object, e As EventArgs)
        Dim position As Long
        Dim length As Long
        ' Only a playing stream advances the counter or redraws. When the stream is paused or
        ' stopped, _cueIndex keeps its value.
        If dti(dpj(CurrentPlayer2.TrackData)) = BASSActive.BASS_ACTIVE_PLAYING Then
            position = dsr(dpj(CurrentPlayer2.TrackData))
            length = dpv(dpj(CurrentPlayer2.TrackData))
            ' The counter runs 1, 2, 3, 4, 5. Ticks 2, 3 and 4 redraw; at 5 it resets without
            ' drawing, and the next tick becomes 1, which also skips.
            _cueIndex += 1
            If _cueIndex = 0 Or _cueIndex = 2 Or _cueIndex = 3 Or _cueIndex = 4 Then
                DrawWaveform(position, length)
            End If
            If _cueIndex = 5 Then
                _cueIndex = 0
            End If
        End If
    End Sub

    Private Sub OnEnvelopeResetClick(sender As Object, e As EventArgs)
        BuildVolumeEnvelope()
    End Sub

    Private Sub OnEnvelopeRedrawClick(sender As Object, e As EventArgs)
        BuildVolumeEnvelope()
    End Sub

    ''' <summary>
    ''' Rebuilds the envelope from markers. The level is 0 from position 0 to just before the marker
    ''' SetSilenceMarker writes, then rises to dqa's level by that marker plus FadeIn. It holds
    ''' until the marker SetTransitionMarker puts in CurrentFile minus FadeOut, then falls to 0 just
    ''' after a third marker. For example, a marker converting to 10.0 with FadeIn 2 gives points at
    ''' 9.999 (level 0) and 12.0 (full level).
    ''' </summary>
    Private Sub BuildVolumeEnvelope(Optional volume As Single = 1.0F)
        dtj(_waveForm)
        dtk(_waveForm, 0.0, 0.0F)
        ' Holding 0 until 0.001 before the marker keeps the curve flat from the start, so the
        ' fade-in begins right at the marker.
        dtk(_waveForm, dpw(dpj(CurrentPlayer2.TrackData), drn(_waveForm, [Module].dp(Of String)(887431777))) - 0.001, 0.0F)
        dtk(_waveForm, dpw(dpj(CurrentPlayer2.TrackData), drn(_waveForm, [Module].dp(Of String)(887431777))) + dsm(dsi(FadeIn)), CSng(dqa(CurrentPlayer2.TrackData)))
        dtk(_waveForm, dpw(dpj(CurrentPlayer2.TrackData), drn(_waveForm, [Module].dn(Of String)(741495699))) - dsm(dsi(FadeOut)), CSng(dqa(CurrentPlayer2.TrackData)))
        dtk(_waveForm, dpw(dpj(CurrentPlayer2.TrackData), drn(_waveForm, [Module].dq(Of String)(3602467321))) + 0.001, 0.0F)
        UpdateDisplay(False)
        Dim envelope As BASS_BFX_VOLUME_ENV
        ' The node array is sized from dtl, the count read back after the points above. A count of
        ' 0 gives a bound of -1, which makes an empty array and skips the loop.
        Dim nodes As BASS_BFX_ENV_NODE() = New BASS_BFX_ENV_NODE(dtl(_waveForm) - 1) {}
        Dim lastIndex As Integer = dtl(_waveForm) - 1
        Dim index As Integer = 0
        Do While index <= lastIndex
            nodes(index).pos = dpw(dpj(CurrentPlayer2.TrackData), dtm(_waveForm, index).Position)
            nodes(index).val = dtm(_waveForm, index).Level
            index += 1
        Loop
        ' dtn builds the BASS_BFX_VOLUME_ENV from the nodes, and dto hands it to _fxHandle. Only
        ' this final step touches the effect handle.
        envelope = dtn(nodes)
        dto(_fxHandle, envelope)
    End Sub

    Private Sub OnContextMenuOpening(sender As Object, e As System.ComponentModel.CancelEventArgs)
        ' For each of the nine menu items, dpl receives True when drn returns -1 for that item's
        ' key and False otherwise. The keys match those used by the Set and Select handlers, not
        ' the menu item names.
        If drn(_waveForm, [Module].dr(Of String)(1568312109)) = -1 Then
            dpl(StartMenuItem2, True)
        Else
            dpl(StartMenuItem2, False)
        End If
        If drn(_waveForm, [Module].dr(Of String)(1453114574)) = -1 Then
            dpl(NextMenuItem2, True)
        Else
            dpl(NextMenuItem2, False)
        End If
        If drn(_waveForm, [Module].dm(Of String)(2713056062)) = -1 Then
            dpl(EndMenuItem2, True)
        Else
            dpl(EndMenuItem2, False)
        End If
        If drn(_waveForm, [Module].dn(Of String)(2073322501)) = -1 Then
            dpl(IntroMenuItem, True)
        Else
            dpl(IntroMenuItem, False)
        End If
        If drn(_waveForm, [Module].dm(Of String)(3150880931)) = -1 Then
            dpl(LoopInMenuItem, True)
        Else
            dpl(LoopInMenuItem, False)
        End If
        If drn(_waveForm, [Module].dm(Of String)(3505365317)) = -1 Then
            dpl(LoopOutMenuItem, True)
        Else
            dpl(LoopOutMenuItem, False)
        End If
        If drn(_waveForm, [Module].dq(Of String)(2266818678)) = -1 Then
            dpl(HookInMenuItem, True)
        Else
            dpl(HookInMenuItem, False)
        End If
        If drn(_waveForm, [Module].dp(Of String)(1853265652)) = -1 Then
            dpl(HookOutMenuItem, True)
        Else
            dpl(HookOutMenuItem, False)
        End If
        If drn(_waveForm, [Module].dp(Of String)(1667939746)) = -1 Then
            dpl(OutroMenuItem, True)
        Else
            dpl(OutroMenuItem, False)
        End If
    End Sub

    Private Sub SetIntroMarker(sender As Object, e As EventArgs)
        ' A negative _elapsedBytes leaves the waveform and CurrentFile untouched. Each
        ' marker-setting handler below follows this pattern: it writes a marker at _elapsedBytes,
        ' then sets CurrentFile to a key that is not always the one just written.
        If _elapsedBytes >= 0 Then
            drl(_waveForm, [Module].dp(Of String)(578555267), _elapsedBytes)
            CurrentFile = [Module].dq(Of String)(1601013135)
            UpdateDisplay(False)
            UpdateDisplay(False)
        End If
    End Sub

    Private Sub SetOutroMarker(sender As Object, e As EventArgs)
        If _elapsedBytes >= 0 Then
            drl(_waveForm, [Module].dn(Of String)(617031656), _elapsedBytes)
            CurrentFile = [Module].dq(Of String)(3280423690)
            UpdateDisplay(False)
            UpdateDisplay(False)
        End If
    End Sub

    Private Sub SetFadeInMarker(sender As Object, e As EventArgs)
        If _elapsedBytes >= 0 Then
            drl(_waveForm, [Module].dm(Of String)(3505365317), _elapsedBytes)
            CurrentFile = [Module].dr(Of String)(3175345126)
            UpdateDisplay(False)
            UpdateDisplay(False)
        End If
    End Sub

    Private Sub SetFadeOutMarker(sender As Object, e As EventArgs)
        If _elapsedBytes >= 0 Then
            drl(_waveForm, [Module].dp(Of String)(1050186726), _elapsedBytes)
            CurrentFile = [Module].dq(Of String)(2266818678)
            UpdateDisplay(False)
            UpdateDisplay(False)
        End If
    End Sub

    Private Sub SetLoopInMarker(sender As Object, e As EventArgs)
        If _elapsedBytes >= 0 Then
            drl(_waveForm, [Module].dp(Of String)(1853265652), _elapsedBytes)
            CurrentFile = [Module].dq(Of String)(2086432156)
            UpdateDisplay(False)
            UpdateDisplay(False)
        End If
    End Sub

    Private Sub SetLoopOutMarker(sender As Object, e As EventArgs)
        If _elapsedBytes >= 0 Then
            drl(_waveForm, [Module].dr(Of String)(2919132360), _elapsedBytes)
            CurrentFile = [Module].dp(Of String)(1667939746)
            UpdateDisplay(False)
            UpdateDisplay(False)
        End If
    End Sub

    Private Sub SetSilenceMarker(sender As Object, e As EventArgs)
        If _elapsedBytes >= 0 Then
            ' BuildVolumeEnvelope uses this key for its fade-in points, so moving this marker
            ' changes the envelope on its next rebuild. The CurrentFile value set here is one of
            ' the three threshold keys.
            drl(_waveForm, [Module].dp(Of String)(887431777), _elapsedBytes)
            CurrentFile = [Module].dn(Of String)(3405149303)
            UpdateDisplay(False)
            UpdateDisplay(False)
        End If
    End Sub

    Private Sub SetCueMarker(sender As Object, e As EventArgs)
        If _elapsedBytes >= 0 Then
            drl(_waveForm, [Module].dm(Of String)(3014307369), _elapsedBytes)
            CurrentFile = [Module].dp(Of String)(2535961588)
            UpdateDisplay(False)
            UpdateDisplay(False)
        End If
    End Sub

    Private Sub SetTransitionMarker(sender As Object, e As EventArgs)
        If _elapsedBytes >= 0 Then
            ' This key is also checked for EndMenuItem2 and chosen by SelectTransitionType. The
            ' CurrentFile value set next is the key BuildVolumeEnvelope uses for the fade-out
            ' start.
            drl(_waveForm, [Module].dm(Of String)(2713056062), _elapsedBytes)
            CurrentFile = [Module].dn(Of String)(741495699)
            UpdateDisplay(False)
            UpdateDisplay(False)
        End If
    End Sub

    Private Sub OnSaveMarkersClick(sender As Object, e As EventArgs)
        PromptAndSaveMarkers()
    End Sub

    Private Sub SelectIntroType(sender As Object, e As EventArgs)
        ' Each Select handler changes CurrentFile only when dtp returns True for its button. A
        ' False result leaves the previous selection in place.
        If dtp(CueStartButton) Then
            CurrentFile = [Module].dq(Of String)(3894526245)
        End If
    End Sub

    Private Sub SelectOutroType(sender As Object, e As EventArgs)
        If dtp(CueIntroButton) Then
            CurrentFile = [Module].dn(Of String)(2073322501)
        End If
    End Sub

    Private Sub SelectFadeInType(sender As Object, e As EventArgs)
        If dtp(CueLinButton) Then
            CurrentFile = [Module].dn(Of String)(617031656)
        End If
    End Sub

    Private Sub SelectFadeOutType(sender As Object, e As EventArgs)
        If dtp(CueLoutButton) Then
            CurrentFile = [Module].dm(Of String)(3505365317)
        End If
    End Sub

    Private Sub SelectLoopInType(sender As Object, e As EventArgs)
        If dtp(CueHinButton) Then
            CurrentFile = [Module].dn(Of String)(2069839692)
        End If
    End Sub

    Private Sub SelectLoopOutType(sender As Object, e As EventArgs)
        If dtp(CueHoutButton) Then
            CurrentFile = [Module].dn(Of String)(4089893102)
        End If
    End Sub

    Private Sub SelectSilenceType(sender As Object, e As EventArgs)
        If dtp(CueOutroButton) Then
            CurrentFile = [Module].dp(Of String)(1667939746)
        End If
    End Sub

    Private Sub SelectCueType(sender As Object, e As EventArgs)
        If dtp(CueNextButton) Then
            CurrentFile = [Module].dr(Of String)(1453114574)
        End If
    End Sub

    Private Sub SelectTransitionType(sender As Object, e As EventArgs)
        If dtp(CueEndButton) Then
            CurrentFile = [Module].dm(Of String)(2713056062)
        End If
    End Sub

    Private Sub SaveSettings(sender As Object, e As EventArgs)
        If _isPlaying Then
            ' Settings change only while _isPlaying is set. The Boolean is stored as "True" or
            ' "False".
            garraVan.Settings([Module].dn(Of String)(2211717780), [Module].dq(Of String)(810657271), [Module].dp(Of String)(1160271556)) = dtp(AutoCueButton2).ToString
        End If
    End Sub

    Private Sub ApplyMarkerSelection(sender As Object, e As EventArgs)
        ' Writes the marker named by CurrentFile at the position dtq gives for the track, so a
        ' Select handler or marker handler must have chosen a name first.
        drl(_waveForm, CurrentFile, dtq(CurrentPlayer2.TrackData))
        UpdateDisplay(False)
        UpdateDisplay(False)
    End Sub

    Private Sub OnApplyMarkersClick(sender As Object, e As EventArgs)
        PromptAndSaveMarkers()
    End Sub

    Private Sub PromptAndSaveMarkers()
        ' With no name selected, nothing happens. The three keys checked are the ones
        ' CalculateThresholds writes; a 0 from dpo for any of them shows a warning and stops.
        If CurrentFile IsNot Nothing Then
            Dim markerName As String = CurrentFile
            If dpo(markerName, [Module].dn(Of String)(3405149303), False) = 0 OrElse dpo(markerName, [Module].dm(Of String)(3047449149), False) = 0 OrElse dpo(markerName, [Module].dr(Of String)(2255082513), False) = 0 Then
                dpt([Module].dp(Of String)(1261648862), MsgBoxStyle.Exclamation, [Module].dr(Of String)(2818958715))
            ElseIf dtr(dpm([Module].dr(Of String)(149330187), CurrentFile, [Module].dm(Of String)(3188029153)), [Module].dn(Of String)(2531451421), MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                dts(_waveForm, CurrentFile)
                UpdateDisplay(False)
                UpdateDisplay(False)
            End If
        End If
    End Sub

    Private Sub CreateWaveform()
        ' RefreshWaveform is passed as the callback and Me as the third argument. The waveform is
        ' built from the track's file returned by dte.
        Dim newWaveForm As WaveForm = dtt(dte(CurrentPlayer2.TrackData), New WAVEFORMPROC(AddressOf RefreshWaveform), Me)
        dtu(newWaveForm, 0.01)
        dtv(newWaveForm, 250)
        dtw(newWaveForm, True)
        dtx(newWaveForm, WaveForm.VOLUMEDRAWTYPE.Solid)
        dty(newWaveForm, Color.FromArgb(garraVan.Vars.ColorScheme.Tracks.waveBackground))
        dtz(newWaveForm, Color.FromArgb(garraVan.Vars.ColorScheme.Tracks.waveForm))
        dua(newWaveForm, Color.FromArgb(garraVan.Vars.ColorScheme.Tracks.waveForm))
        dub(newWaveForm, Color.GreenYellow)
        duc(newWaveForm, Color.Green)
        dud(newWaveForm, False)
        due(newWaveForm, Color.FromArgb(garraVan.Vars.ColorScheme.Tracks.MarkerColor))
        ' The marker flags are combined with Or, so markers draw as a line with a name in an
        ' inverted filled box.
        duf(newWaveForm, WaveForm.MARKERDRAWTYPE.Line Or WaveForm.MARKERDRAWTYPE.Name Or WaveForm.MARKERDRAWTYPE.NameBoxFillInverted)
        dug(newWaveForm, 0.7F)
        ' _waveForm is assigned before duj or duk run, since both are then called through the
        ' field.
        _waveForm = newWaveForm
        ' Because of AndAlso, dui on SaveWaformCheckBox is checked only after duh returns True for
        ' the dqe-derived path. Otherwise duk renders with BASS_SAMPLE_FLOAT.
        If duh(dqe(dte(CurrentPlayer2.TrackData), [Module].dq(Of String)(2537254977))) AndAlso dui(SaveWaformCheckBox) Then
            duj(_waveForm, dqe(dte(CurrentPlayer2.TrackData), [Module].dq(Of String)(2537254977)), True)
        Else
            duk(_waveForm, True, BASSFlag.BASS_SAMPLE_FLOAT)
        End If
        ' As the last step, dul receives the stream handle from dpj.
        dul(_waveForm, dpj(CurrentPlayer2.TrackData))
    End Sub
End Class
