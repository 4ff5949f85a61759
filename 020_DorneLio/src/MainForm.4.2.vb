' Edits the current song's cue markers on a waveform display and turns them into a BASS FX volume
' envelope. InitializeWaveForm creates _waveForm, and every other method here reads or changes it,
' so it must run first for the current song. The SetCue handlers place a named marker at
' ElapsedBytes and record a name in StatusText, and the Select handlers set StatusText from the
' highlighted cue button. ApplyCurrentCue and ApplyTrackPosition then act on whichever marker
' StatusText names. BuildVolumeEnvelope reads marker positions and the fade fields to shape
' playback volume, and SaveThresholds persists three spin-box values.
#Region "Imports"

Imports Un4seen.Bass
Imports Un4seen.Bass.AddOn.Fx
Imports Un4seen.Bass.Misc

#End Region

Partial Public Class MainForm
    Inherits Form

#Region "Private Methods"

    ''' <summary>
    ''' Asks for confirmation first, and on Cancel nothing changes. Each numeric value is narrowed
    ''' to an integer and stored in Vars, then written to settings in its string form, so the
    ''' in-memory and saved copies hold the same number.
    ''' </summary>
    Private Sub SaveThresholds(ByVal sender As Object, ByVal e As EventArgs)
        If ShowMessage("CUEEDITOR2", MsgBoxStyle.OkCancel, "CUEEDITOR3") = MsgBoxResult.Ok Then
            garraVan.Vars.ThresholdStart = DecimalToInt(GetNumericValue(DbInNumeric))
            ' The FadeSpeed control, not a threshold box, supplies ThresholdNext.
            garraVan.Vars.ThresholdNext = DecimalToInt(GetNumericValue(FadeSpeed))
            garraVan.Vars.ThresholdEnd = DecimalToInt(GetNumericValue(DbOutNumeric))
            garraVan.Settings("SETTINGSYMBOLSTART", "SETTINGSYMBOLNEXTTHRESHOLD", "") =
                garraVan.Vars.ThresholdNext.ToString
            garraVan.Settings("SETTINGSYMBOLSTART", "SETTINGSYMBOLSTARTTHRESHOLD", "") =
                garraVan.Vars.ThresholdStart.ToString
            garraVan.Settings("SETTINGSYMBOLSTART", "SETTINGSYMBOLENDTHRESHOLD", "") =
                garraVan.Vars.ThresholdEnd.ToString
        End If
    End Sub

    ''' <summary>
    ''' Shows CurrentSong's remaining-time text in CueLabel.
    ''' </summary>
    Private Sub RefreshTrackLabel()
        SetLabelText(CueLabel, GetRemainingText(CurrentSong))
    End Sub

    ''' <summary>
    ''' Runs only while the current song's channel is playing, so paused or stopped playback leaves
    ''' both the counter and the waveform untouched.
    ''' </summary>
    Private Sub UpdateTrackRange(ByVal sender As Object, ByVal e As EventArgs)
        If GetChannelActive(GetPlayerId(CurrentSong.TrackData)) = BASSActive.BASS_ACTIVE_PLAYING Then
            Dim position As Long = GetChannelPosition(GetPlayerId(CurrentSong.TrackData))
            Dim length As Long = GetChannelLength(GetPlayerId(CurrentSong.TrackData))
            ' HookInPosition counts ticks and is incremented before it is tested. Starting from 0,
            ' the ticks give 1 (no draw), then 2, 3 and 4 (draw), then 5 (no draw, reset to 0), so
            ' the waveform is redrawn on three of every five playing ticks.
            HookInPosition += 1
            If HookInPosition = 0 Or HookInPosition = 2 Or HookInPosition = 3 Or HookInPosition = 4 Then
                DrawWaveform(position, length)
            End If
            If HookInPosition = 5 Then
                HookInPosition = 0
            End If
        End If
    End Sub

    Private Sub FlattenEnvelopeOnClick(ByVal sender As Object, ByVal e As EventArgs)
        BuildVolumeEnvelope()
    End Sub

    Private Sub FlattenEnvelopeOnChange(ByVal sender As Object, ByVal e As EventArgs)
        BuildVolumeEnvelope()
    End Sub

    ''' <summary>
    ''' Rebuilds the volume curve from scratch on every call, so the click and value-change handlers
    ''' above can call it any number of times without stacking points.
    ''' </summary>
    Private Sub BuildVolumeEnvelope(Optional ByVal level As Single = 1)
        ClearVolumePoints(_waveForm)
        ' The curve starts silent at 0 and stays silent until just before the start marker. The
        ' 0.001 offsets put the zero points one millisecond outside the start and end markers, so
        ' they never share a position with them.
        AddVolumePoint(_waveForm, 0, 0)
        AddVolumePoint(_waveForm, ConvertBytesToSeconds(GetPlayerId(CurrentSong.TrackData), GetMarker(_waveForm, "CUEFIELDSTART")) - 0.001, 0)
        ' The two inner points carry the track's loudness. One sits at the CUEFIELDFADEOUT marker
        ' shifted later by the fade-in field, and the other at the SETTINGSYMBOLLOOP marker
        ' shifted earlier by the fade-out field. For example, markers at 10 s and 180 s with
        ' fields of 2 and 3 give loudness points at 12 s and 177 s.
        AddVolumePoint(_waveForm, ConvertBytesToSeconds(GetPlayerId(CurrentSong.TrackData), GetMarker(_waveForm, "CUEFIELDFADEOUT")) + DecimalToDouble(GetNumericValue(FadeInNumeric)), CSng(GetLoudness(CurrentSong.TrackData)))
        AddVolumePoint(_waveForm, ConvertBytesToSeconds(GetPlayerId(CurrentSong.TrackData), GetMarker(_waveForm, "SETTINGSYMBOLLOOP")) - DecimalToDouble(GetNumericValue(FadeOutNumeric)), CSng(GetLoudness(CurrentSong.TrackData)))
        AddVolumePoint(_waveForm, ConvertBytesToSeconds(GetPlayerId(CurrentSong.TrackData), GetMarker(_waveForm, "CUEFIELDEND")) + 0.001, 0)
        RefreshWaveform(False)
        ' The array's upper bound is count minus one, so it has exactly one node per volume point.
        ' Each node copies that point's level and its position passed through
        ' ConvertBytesToSeconds.
        Dim nodes = New BASS_BFX_ENV_NODE(GetVolumePointCount(_waveForm) - 1) {}
        Dim num = GetVolumePointCount(_waveForm) - 1
        Dim i = 0
        While i <= num
            nodes(i).pos = ConvertBytesToSeconds(GetPlayerId(CurrentSong.TrackData), GetVolumePoint(_waveForm, i).Position)
            nodes(i).val = GetVolumePoint(_waveForm, i).Level
            i += 1
        End While
        ' The finished node array is applied as the parameters of the FX handle FadeOutPosition.
        Dim envelope As BASS_BFX_VOLUME_ENV = CreateVolumeEnvelope(nodes)
        SetFxParameters(FadeOutPosition, envelope)
    End Sub

    ''' <summary>
    ''' Each menu item is disabled when its marker already exists and enabled when the marker is
    ''' missing, with GetMarker returning -1 for an absent marker. The check on the name
    ''' SETTINGSYMBOLINTRO drives both StartMenuItem and LoopOutMenuItem.
    ''' </summary>
    Private Sub HandleFormClosing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs)
        If GetMarker(_waveForm, "SETTINGSYMBOLINTRO") <> -1 Then
            SetMenuEnabled(StartMenuItem, False)
        Else
            SetMenuEnabled(StartMenuItem, True)
        End If

        If GetMarker(_waveForm, "CUEFIELDBACKTIME") <> -1 Then
            SetMenuEnabled(NextMenuItem, False)
        Else
            SetMenuEnabled(NextMenuItem, True)
        End If

        If GetMarker(_waveForm, "CUEFIELDEND") <> -1 Then
            SetMenuEnabled(EndMenuItem, False)
        Else
            SetMenuEnabled(EndMenuItem, True)
        End If

        If GetMarker(_waveForm, "CUEFIELDINTRO") <> -1 Then
            SetMenuEnabled(IntroMenuItem, False)
        Else
            SetMenuEnabled(IntroMenuItem, True)
        End If

        If GetMarker(_waveForm, "CUEFIELDLOOPIN") <> -1 Then
            SetMenuEnabled(LoopInMenuItem, False)
        Else
            SetMenuEnabled(LoopInMenuItem, True)
        End If

        If GetMarker(_waveForm, "SETTINGSYMBOLINTRO") <> -1 Then
            SetMenuEnabled(LoopOutMenuItem, False)
        Else
            SetMenuEnabled(LoopOutMenuItem, True)
        End If

        If GetMarker(_waveForm, "CUEFIELDHOOKIN") <> -1 Then
            SetMenuEnabled(HookInMenuItem, False)
        Else
            SetMenuEnabled(HookInMenuItem, True)
        End If

        If GetMarker(_waveForm, "CUEFIELDHOOKOUT") <> -1 Then
            SetMenuEnabled(HookOutMenuItem, False)
        Else
            SetMenuEnabled(HookOutMenuItem, True)
        End If

        If GetMarker(_waveForm, "SETTINGSYMBOLBACKTIME") <> -1 Then
            SetMenuEnabled(OutroMenuItem, False)
        Else
            SetMenuEnabled(OutroMenuItem, True)
        End If
    End Sub

    ''' <summary>
    ''' A negative ElapsedBytes is rejected, so no marker is placed. Otherwise the marker goes at
    ''' the current byte position and StatusText receives a name, which makes that name the target
    ''' of a later delete or reposition. The SetCue handlers below follow the same pattern.
    ''' </summary>
    Private Sub SetCueStart(ByVal sender As Object, ByVal e As EventArgs)
        If ElapsedBytes >= 0 Then
            AddMarker(_waveForm, "CUEFIELDSTART", ElapsedBytes)
            StatusText = "CUEFIELDSTART"
            RefreshWaveform(False)
            RefreshWaveform(False)
        End If
    End Sub

    Private Sub SetCueEnd(ByVal sender As Object, ByVal e As EventArgs)
        If ElapsedBytes >= 0 Then
            AddMarker(_waveForm, "CUEFIELDFADEOUT", ElapsedBytes)
            StatusText = "CUEFIELDFADEOUT"
            RefreshWaveform(False)
            RefreshWaveform(False)
        End If
    End Sub

    Private Sub SetCueLoop(ByVal sender As Object, ByVal e As EventArgs)
        If ElapsedBytes >= 0 Then
            AddMarker(_waveForm, "SETTINGSYMBOLINTRO", ElapsedBytes)
            StatusText = "SETTINGSYMBOLINTRO"
            RefreshWaveform(False)
            RefreshWaveform(False)
        End If
    End Sub

    Private Sub SetCueFade(ByVal sender As Object, ByVal e As EventArgs)
        If ElapsedBytes >= 0 Then
            ' The marker is added as CUEFIELDBACKTIMED, while StatusText receives
            ' SETTINGSYMBOLBACKTIME, so later delete or reposition actions use the latter name.
            AddMarker(_waveForm, "CUEFIELDBACKTIMED", ElapsedBytes)
            StatusText = "SETTINGSYMBOLBACKTIME"
            RefreshWaveform(False)
            RefreshWaveform(False)
        End If
    End Sub

    Private Sub SetCueBreak(ByVal sender As Object, ByVal e As EventArgs)
        If ElapsedBytes >= 0 Then
            AddMarker(_waveForm, "SETTINGSYMBOLLOOP", ElapsedBytes)
            StatusText = "SETTINGSYMBOLLOOP"
            RefreshWaveform(False)
            RefreshWaveform(False)
        End If
    End Sub

    Private Sub SetCueMarker(ByVal sender As Object, ByVal e As EventArgs)
        If ElapsedBytes >= 0 Then
            AddMarker(_waveForm, "SETTINGSYMBOLBACKTIME", ElapsedBytes)
            ' StatusText is set to SETTINGSYMBOLEND, not to the name of the marker just added.
            StatusText = "SETTINGSYMBOLEND"
            RefreshWaveform(False)
            RefreshWaveform(False)
        End If
    End Sub

    Private Sub SetCueSkip(ByVal sender As Object, ByVal e As EventArgs)
        If ElapsedBytes >= 0 Then
            AddMarker(_waveForm, "CUEFIELDFADEOUT", ElapsedBytes)
            StatusText = "SETTINGSYMBOLINTRO"
            RefreshWaveform(False)
            RefreshWaveform(False)
        End If
    End Sub

    ''' <summary>
    ''' Here the marker name and the StatusText value are the same string.
    ''' </summary>
    Private Sub SetCueRepeat(ByVal sender As Object, ByVal e As EventArgs)
        If ElapsedBytes >= 0 Then
            AddMarker(_waveForm, "SETTINGSYMBOLBACKTIMEDB", ElapsedBytes)
            StatusText = "SETTINGSYMBOLBACKTIMEDB"
            RefreshWaveform(False)
            RefreshWaveform(False)
        End If
    End Sub

    Private Sub SetCueNote(ByVal sender As Object, ByVal e As EventArgs)
        If ElapsedBytes >= 0 Then
            AddMarker(_waveForm, "CUEFIELDENDTHRESHOLD", ElapsedBytes)
            StatusText = "SETTINGSYMBOLLOOP"
            RefreshWaveform(False)
            RefreshWaveform(False)
        End If
    End Sub

    ''' <summary>
    ''' Button-click entry to the delete flow; ApplyCueOnTick routes to the same method.
    ''' </summary>
    Private Sub ApplyCueOnClick(ByVal sender As Object, ByVal e As EventArgs)
        ApplyCurrentCue()
    End Sub

    ''' <summary>
    ''' Each Select handler changes StatusText only when its button is in the selected state, so
    ''' clicking to deselect keeps the previous target.
    ''' </summary>
    Private Sub SelectIntroCue(ByVal sender As Object, ByVal e As EventArgs)
        If IsGradientButtonSelected(StartCueButton) Then
            StatusText = "CUEFIELDSTART"
        End If
    End Sub

    Private Sub SelectOutroCue(ByVal sender As Object, ByVal e As EventArgs)
        If IsGradientButtonSelected(IntroCueButton) Then
            StatusText = "CUEFIELDFADEIN"
        End If
    End Sub

    Private Sub SelectChorusCue(ByVal sender As Object, ByVal e As EventArgs)
        If IsGradientButtonSelected(LoopInCueButton) Then
            StatusText = "CUEFIELDFADEOUT"
        End If
    End Sub

    Private Sub SelectVerseCue(ByVal sender As Object, ByVal e As EventArgs)
        If IsGradientButtonSelected(LoopOutCueButton) Then
            StatusText = "SETTINGSYMBOLINTRO"
        End If
    End Sub

    Private Sub SelectBridgeCue(ByVal sender As Object, ByVal e As EventArgs)
        If IsGradientButtonSelected(HookInCueButton) Then
            StatusText = "CUEFIELDENDTHRESHOLD"
        End If
    End Sub

    Private Sub SelectHookCue(ByVal sender As Object, ByVal e As EventArgs)
        If IsGradientButtonSelected(HookOutCueButton) Then
            StatusText = "CUEFIELDBACKTIMEDB"
        End If
    End Sub

    Private Sub SelectSoloCue(ByVal sender As Object, ByVal e As EventArgs)
        If IsGradientButtonSelected(OutroCueButton) Then
            StatusText = "SETTINGSYMBOLLOOP"
        End If
    End Sub

    Private Sub SelectFadeCue(ByVal sender As Object, ByVal e As EventArgs)
        If IsGradientButtonSelected(NextCueButton) Then
            StatusText = "CUEFIELDBACKTIME"
        End If
    End Sub

    Private Sub SelectDropCue(ByVal sender As Object, ByVal e As EventArgs)
        If IsGradientButtonSelected(EndCueButton) Then
            StatusText = "CUEFIELDEND"
        End If
    End Sub

    ''' <summary>
    ''' The setting is written only while looping is enabled, and it stores the button's selected
    ''' state as the text True or False.
    ''' </summary>
    Private Sub SaveFlags(ByVal sender As Object, ByVal e As EventArgs)
        If IsLoopEnabled Then
            garraVan.Settings("SETTINGSECTIONAPP", "SETTINGSYMBOLPAWS", "SETTINGSYMBOLBACKTRACK") =
                IsGradientButtonSelected(AutoCueButton2).ToString
        End If
    End Sub

    ''' <summary>
    ''' Adds or moves the marker named by StatusText to the B position of the current track data, so
    ''' a SetCue or Select handler must have set StatusText beforehand.
    ''' </summary>
    Private Sub ApplyTrackPosition(ByVal sender As Object, ByVal e As EventArgs)
        AddMarker(_waveForm, StatusText, GetBPosition(CurrentSong.TrackData))
        RefreshWaveform(False)
        RefreshWaveform(False)
    End Sub

    Private Sub ApplyCueOnTick(ByVal sender As Object, ByVal e As EventArgs)
        ApplyCurrentCue()
    End Sub

    ''' <summary>
    ''' Nothing happens until StatusText holds a name. Three names are refused with an error before
    ''' any prompt. Any other name is removed only after a Yes answer, and the waveform is then
    ''' redrawn.
    ''' </summary>
    Private Sub ApplyCurrentCue()
        If StatusText IsNot Nothing Then
            Dim str As String = StatusText
            ' CompareStrings returning 0 counts as a match.
            If CompareStrings(str, "CUEFIELDSTART", False) = 0 OrElse
               CompareStrings(str, "CUEFIELDBACKTIME", False) = 0 OrElse
               CompareStrings(str, "SETTINGSYMBOLLOOP", False) = 0 Then
                ShowMessage("MESSAGEERRORSELECTFIELD", MsgBoxStyle.Exclamation, "MESSAGECAPTIONERROR")
                Return
            End If
            If ShowMessage(ConcatThreeStrings("MESSAGEDELETEFIELD", StatusText, "MESSAGEDELETEFIELDEND"), "MESSAGECAPTIONDELETE", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = System.Windows.Forms.DialogResult.Yes Then
                RemoveWaveMarker(_waveForm, StatusText)
                RefreshWaveform(False)
                RefreshWaveform(False)
            End If
        End If
    End Sub

    ''' <summary>
    ''' The new WaveForm is fully configured before it is stored in _waveForm, so the field is
    ''' assigned only after every display setting is applied. A frame resolution of 0.01 seconds
    ''' gives 100 frames per second of audio.
    ''' </summary>
    Private Sub InitializeWaveForm()
        Dim wf As WaveForm = CreateWaveForm(GetSongPath(CurrentSong.TrackData), New WAVEFORMPROC(AddressOf OnWaveformProgress), Me)
        SetFrameResolution(wf, 0.01)
        SetCallbackFrequency(wf, 250)
        SetVolumeCurveZeroLevel(wf, True)
        SetDrawVolume(wf, WaveForm.VOLUMEDRAWTYPE.Solid)
        SetBackgroundColor(wf, Color.FromArgb(garraVan.Vars.ColorScheme.Tracks.waveBackground))
        SetLeftColor(wf, Color.FromArgb(garraVan.Vars.ColorScheme.Tracks.waveForm))
        SetRightColor(wf, Color.FromArgb(garraVan.Vars.ColorScheme.Tracks.waveForm))
        SetLeftEnvelopeColor(wf, Color.GreenYellow)
        SetRightEnvelopeColor(wf, Color.Green)
        SetDrawEnvelope(wf, False)
        SetMarkerColor(wf, Color.FromArgb(garraVan.Vars.ColorScheme.Tracks.MarkerColor))
        SetDrawMarker(wf, WaveForm.MARKERDRAWTYPE.Line Or WaveForm.MARKERDRAWTYPE.Name Or WaveForm.MARKERDRAWTYPE.NamePositionAlternate)
        SetMarkerLength(wf, 0.7F)
        _waveForm = wf
        ' A saved waveform is loaded only when the file exists and SaveWaveformCheckBox is ticked.
        ' Otherwise the audio is rendered afresh with float samples, and progress is reported
        ' through OnWaveformProgress.
        If FileExists(ConcatStrings(GetSongPath(CurrentSong.TrackData), "SETTINGSYMBOLINTRO")) AndAlso IsChecked(SaveWaveformCheckBox) Then
            LoadWaveFile(_waveForm, ConcatStrings(GetSongPath(CurrentSong.TrackData), "SETTINGSYMBOLEND"), True)
        Else
            StartRender(_waveForm, True, BASSFlag.BASS_SAMPLE_FLOAT)
        End If
        ' Ties the waveform to the song's player channel, so the display follows that channel's
        ' playback.
        SyncPlayback(_waveForm, GetPlayerId(CurrentSong.TrackData))
    End Sub

    ''' <summary>
    ''' Called during rendering. Every progress report redraws the partial waveform, and the final
    ''' call with finished set redraws once more with True.
    ''' </summary>
    Private Sub OnWaveformProgress(ByVal framesDone As Integer, ByVal framesTotal As Integer, ByVal elapsedTime As TimeSpan, ByVal finished As Boolean)
        RefreshWaveform(False)
        If finished Then
            RefreshWaveform(True)
        End If
    End Sub

#End Region

#Region "Fields"

#End Region
End Class
