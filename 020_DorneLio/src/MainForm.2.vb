' Sets up a track editor window: a player is handed in, its settings and cue points are loaded
' when the window starts, and its on-screen controls are filled in. The ActivePlayer setter runs
' first and leaves CurrentPlayer2 either holding the given player or marked with track id -1.
' RefreshTrackSettings reads that mark to choose between setting the track up and closing the
' form. When setup goes ahead, it starts a BASSTimer whose ticks go to UpdatePlaybackState and
' applies a volume envelope built from the waveform's volume points. It also sets the default cue
' marker through CurrentFile.
Imports System.IO
Imports Un4seen.Bass
Imports Un4seen.Bass.AddOn.Fx
Imports Un4seen.Bass.Misc

Partial Public Class MainForm
    Inherits Form

    ''' <summary>
    ''' Numeric box that RefreshTrackSettings fills from garraVan.Vars.ThresholdNext, next to
    ''' InputDb and OutputDb.
    ''' </summary>
    Private ThresholdNextBox As NumericUpDown
    ''' <summary>
    ''' Waveform whose volume points become the BASS volume-envelope nodes in RefreshTrackSettings.
    ''' </summary>
    Private _waveForm As WaveForm

    ''' <summary>
    ''' The old CurrentPlayer2 is disposed before anything else. A track id of -1 on the incoming
    ''' player leaves a newly created player carrying that same -1, and RefreshTrackSettings later
    ''' treats this as its signal to close. Any other id makes the given player current, records its
    ''' index, turns on fallback mode and attaches it as a TrackEditor card.
    ''' </summary>
    Friend WriteOnly Property ActivePlayer As garraVan.TrackPlayer
        Set(value As garraVan.TrackPlayer)
            If CurrentPlayer2 IsNot Nothing Then
                DisposePlayer(CurrentPlayer2)
                CurrentPlayer2 = Nothing
            End If
            CurrentPlayer2 = CreatePlayer()
            If GetTrackId(value.TrackData) = -1 Then
                SetTrackId(CurrentPlayer2.TrackData, -1)
                Return
            End If
            _activeIndex = GetTrackIndex(value.TrackData)
            CurrentPlayer2 = value
            _fallbackMode = True
            AttachPlayer(CurrentPlayer2, garraVan.SoundCard.CardTypes.TrackEditor, False, False)
        End Set
    End Property

    ''' <summary>
    ''' Holds the name of the selected cue marker in _currentStatus. Setting it enables the
    ''' remove-marker menu item, puts the name into that item's caption and checks the matching cue
    ''' button.
    ''' </summary>
    Private Property CurrentFile As String
        Get
            Return _currentStatus
        End Get
        Set(value As String)
            _currentStatus = value
            RemoveMarkerMenuItem.Enabled = True
            ' The getter is read after _currentStatus was assigned above, so the caption shows the
            ' new value. Moving this line above the assignment would show the old value instead.
            RemoveMarkerMenuItem.Text = [Module].StringD(Of String)(1923056766UI) & CurrentFile & [Module].StringE(Of String)(4003130761UI)

            Select Case value
                Case [Module].StringE(Of String)(1568312109UI)
                    CueStartButton.Checked = True
                Case [Module].StringB(Of String)(741495699UI)
                    CueEndButton.Checked = True
                Case [Module].StringE(Of String)(1453114574UI)
                    CueNextButton.Checked = True
                Case [Module].StringA(Of String)(1581316123UI)
                    CueOutroButton.Checked = True
                Case [Module].StringA(Of String)(791010089UI)
                    CueHoutButton.Checked = True
                Case [Module].StringA(Of String)(704055UI)
                    CueHinButton.Checked = True
                Case [Module].StringD(Of String)(1794373232UI)
                    CueLoutButton.Checked = True
                Case [Module].StringC(Of String)(3244793754UI)
                    CueLinButton.Checked = True
                Case [Module].StringE(Of String)(1137754471UI)
                    CueIntroButton.Checked = True
                ' Any unrecognised value checks the start-cue button.
                Case Else
                    CueStartButton.Checked = True
            End Select
        End Set
    End Property

    ''' <summary>
    ''' Builds the playback timer before the validity check, so the close path below has a timer to
    ''' release. The timer is started only on the success path.
    ''' </summary>
    Private Sub RefreshTrackSettings(sender As Object, e As EventArgs)
        _playbackTimer = New BASSTimer(_sampleLength)
        AddHandler _playbackTimer.Tick, AddressOf UpdatePlaybackState
        If GetTrackId(CurrentPlayer2.TrackData) <> -1 Then
            Me.TopMost = garraVan.Vars.AlwaysOnTop
            AutoCueButton2.Checked = CBool(ReadSetting([Module].StringD(Of String)(4293837390UI), [Module].StringB(Of String)(3576689341UI), [Module].StringB(Of String)(751944126UI)))
            LoadControlSettings()
            ApplyTrackValue(CurrentPlayer2.TrackData, CombineTrackValue(GetTrackIndex(CurrentPlayer2.TrackData), LookupTrackValue(GetTrackIndex(CurrentPlayer2.TrackData))))
            ' Applies the gain the track already has, so the player picks it up again.
            SetGain(CurrentPlayer2.TrackData, GetGain(CurrentPlayer2.TrackData))
            LoudnessNumeric2.Value = CDec(GetLoudness(CurrentPlayer2.TrackData))
            _isPlaying = True

            If Utils.HighWord(BassFx.BASS_FX_GetVersion()) <> 516 Then
                MessageBox.Show(Me, [Module].StringD(Of String)(1811384364UI))
            End If

            CreateWaveform()
            _playbackTimer.Start()
            TitleLabel.Text = CurrentPlayer2.DurationString

            ' Cue points are filled in only when both start and end are still zero, so cues that
            ' are already stored are never overwritten.
            If CurrentPlayer2.TrackData.CueStart = 0 Then
                If CurrentPlayer2.TrackData.CueEnd = 0 Then
                    If garraVan.Vars.remove_silence Then
                        Utils.DetectCuePoints(CurrentPlayer2.TrackData.Path, 0.1F, CurrentPlayer2.TrackData.CueStart, CurrentPlayer2.TrackData.CueEnd, garraVan.Vars.ThresholdStart, garraVan.Vars.ThresholdEnd, 0)
                        ' Clamps the detected cues: start must be above zero and end must be below
                        ' the duration. For example, a 180-second track with a detected end of 180
                        ' gets an end of 179.
                        If CurrentPlayer2.TrackData.CueStart <= 0 Then
                            CurrentPlayer2.TrackData.CueStart = 0.01
                        End If
                        If CurrentPlayer2.TrackData.CueEnd >= CurrentPlayer2.TrackData.Duration Then
                            CurrentPlayer2.TrackData.CueEnd = CurrentPlayer2.TrackData.Duration - 1
                        End If
                    Else
                        CurrentPlayer2.TrackData.CueStart = 0.01
                        CurrentPlayer2.TrackData.CueEnd = CurrentPlayer2.TrackData.Duration - 1
                    End If
                End If
            End If

            ParseCuePoints(CurrentPlayer2.TrackData.CueTimes)
            BuildVolumeEnvelope(1.0F)
            _fxHandle = Bass.BASS_ChannelSetFX(CurrentPlayer2.TrackData.PlayerID, BASSFXType.BASS_FX_BFX_VOLUME_ENV, 1)
            ' Each volume point's byte position is converted to seconds on the track's channel.
            ' When there are no points, the upper bound is -1, which gives an empty node array.
            Dim nodes(_waveForm.GetVolumePointCount() - 1) As BASS_BFX_ENV_NODE
            For i As Integer = 0 To _waveForm.GetVolumePointCount() - 1
                nodes(i).pos = Bass.BASS_ChannelBytes2Seconds(CurrentPlayer2.TrackData.PlayerID, _waveForm.GetVolumePoint(i).Position)
                nodes(i).val = _waveForm.GetVolumePoint(i).Level
            Next
            Dim envelope As New BASS_BFX_VOLUME_ENV(nodes)
            ' The envelope goes onto the FX added just above at priority 1, so this must come
            ' after BuildVolumeEnvelope and ParseCuePoints.
            Bass.BASS_FXSetParameters(_fxHandle, envelope)

            InputDb.Value = CDec(garraVan.Vars.ThresholdStart)
            ThresholdNextBox.Value = CDec(garraVan.Vars.ThresholdNext)
            OutputDb.Value = CDec(garraVan.Vars.ThresholdEnd)

            ' Selects the start marker by default, which also checks CueStartButton through the
            ' CurrentFile setter.
            CurrentFile = [Module].StringE(Of String)(1568312109UI)
            If File.Exists(Application.StartupPath & [Module].StringD(Of String)(518598347UI)) And garraVan.Vars.IsFeatureEnabled() Then
                ' A stored BS1770 value that is nonzero is shown directly. Otherwise analysis
                ' starts only for the track types listed, and other types leave the label
                ' unchanged.
                If CurrentPlayer2.TrackData.BS1770 <> 0 Then
                    FileLoudnessNumeric2.Value = CDec(CurrentPlayer2.TrackData.BS1770)
                    AnalyzingLabel2.Text = [Module].StringE(Of String)(2427924996UI)
                Else
                    Select Case CurrentPlayer2.TrackData.TrackType
                        Case garraVan.Tracks.TrackTypes.Music, garraVan.Tracks.TrackTypes.StationID, garraVan.Tracks.TrackTypes.Commercial, garraVan.Tracks.TrackTypes.News, garraVan.Tracks.TrackTypes.Teaser
                            AnalyzingLabel2.Text = [Module].StringC(Of String)(1414503310UI)
                            StartLoudnessAnalysis(CurrentPlayer2.TrackData.Path)
                    End Select
                End If
            End If
        Else
            ' Tracks marked -1 by ActivePlayer get a warning, then their timer is released and the
            ' form closes.
            MsgBox([Module].StringE(Of String)(866425454UI) & GetTrackDescription() & [Module].StringB(Of String)(3876176231UI), MsgBoxStyle.Exclamation, [Module].StringB(Of String)(3057170065UI))
            ReleaseTimer(_playbackTimer)
            Me.Close()
        End If
    End Sub

    ''' <summary>
    ''' Runs an external tool from the tools folder on the given file and reads its standard output
    ''' line by line. Matching lines are stripped of two markers and split on "/", and the first
    ''' part becomes the result when it is numeric. For example, a stripped line "-14.2 / 3" gives
    ''' -14.2. A later matching line overwrites an earlier one, and the default of 1 is returned
    ''' when nothing matches or an exception occurs, in which case the error is shown first.
    ''' </summary>
    Private Function ReadProcessValue(filePath As String) As Decimal
        Dim line As String
        Dim parts As String()
        Dim result As Decimal = 1D
        Try
            Using proc As Process = New Process()
            Dim info As ProcessStartInfo = New ProcessStartInfo()
            info.FileName = Path.Combine(GetToolsFolder(), [Module].StringA(Of String)(2248099076UI))
            info.Arguments = [Module].StringC(Of String)(1538053914UI) & filePath & [Module].StringB(Of String)(4242602742UI)
            info.UseShellExecute = False
            info.RedirectStandardOutput = True
            info.CreateNoWindow = True
            proc.StartInfo = info
            proc.Start()
            While Not proc.StandardOutput.EndOfStream
                line = proc.StandardOutput.ReadLine()
                If line.Contains([Module].StringD(Of String)(4104897474UI)) Then
                    line = line.Replace([Module].StringE(Of String)(1860951655UI), "").Trim()
                    line = line.Replace([Module].StringA(Of String)(4068716488UI), "").Trim()
                    parts = line.Split("/"c)
                    If IsNumeric(parts(0).Trim()) Then
                        result = CDec(parts(0).Trim())
                    End If
                End If
            End While
            End Using
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        Return result
    End Function

    ''' <summary>
    ''' Walks the form's controls in tab order and replaces the text of buttons, labels, text boxes,
    ''' group boxes, check boxes and the gradient controls with language text looked up by control
    ''' name.
    ''' </summary>
    Private Sub LoadControlSettings()
        Dim ctl As Control
        Me.Text = ReadLanguageText(_caption, [Module].StringC(Of String)(2263121809UI), "")
        TopLabel.Text = GetTrackTitle(CurrentPlayer2.TrackData)
        ctl = Me.GetNextControl(Me, True)
        While ctl IsNot Nothing
            If TypeOf ctl Is Button Or TypeOf ctl Is Label Or TypeOf ctl Is TextBox Or TypeOf ctl Is GroupBox Or TypeOf ctl Is CheckBox Or TypeOf ctl Is garraVan.Evritec.Forms.Controls.HoverGradientButton Or TypeOf ctl Is garraVan.Evritec.Forms.Controls.GradientLabel Or TypeOf ctl Is garraVan.Evritec.Forms.Controls.GradientLabel Then
                ' An empty lookup leaves the control's existing text unchanged, so controls
                ' without an entry keep their designer text.
                If Len(ReadLanguageText(_caption, ctl.Name, "")) > 0 Then
                    ctl.Text = ReadLanguageText(_caption, ctl.Name, "")
                End If
            End If
            ctl = Me.GetNextControl(ctl, True)
        End While
    End Sub

End Class
