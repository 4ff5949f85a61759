' Drives a track-preview waveform panel built on the BASS library's Misc waveform helpers. It
' renders the waveform bitmap, lays a playback-position line over it, shows marker times in labels
' and lets the user drag markers with the mouse. Mouse-down picks a marker into StatusText and
' sets IsSaving, mouse-move moves that marker while IsSaving is set, and mouse-up clears it.
' StartPosition and MarkerIndex hold the visible frame window and _startPosition its start in
' bytes. DrawWaveform scrolls that window while IsAnalyzing is set. Closing selects the preview
' sound card before stopping rendering and releasing the player.
Imports Un4seen.Bass
Imports Un4seen.Bass.Misc

Partial Public Class MainForm
    Inherits Form


    Private Sub RefreshWaveform(Optional forceRedraw As Boolean = False)
        Dim loopIn As Long
        Dim loopOut As Long

        ' An unforced call toggles IsWaveLoaded and draws only when the flag ends up False, so
        ' unforced calls draw on every second call.
        If forceRedraw = False Then
            IsWaveLoaded = Not IsWaveLoaded
            If IsWaveLoaded = True Then Exit Sub
        End If

        ' The bitmap covers only the frames from StartPosition to MarkerIndex, at the box's
        ' current size.
        If _waveForm IsNot Nothing Then
            SetControlBackgroundImage(WaveFormBox2, CreateBitmap(_waveForm, GetControlWidth(WaveFormBox2), GetControlHeight(WaveFormBox2), StartPosition, MarkerIndex, forceRedraw))
            ' While rendering is still running, the method returns here, so loop markers are not
            ' copied to the track yet.
            If IsWaveRendering(_waveForm) = True Then Exit Sub
        Else
            SetControlBackgroundImage(WaveFormBox2, Nothing)
            Exit Sub
        End If

        ' Only positive loop-in and loop-out positions are written to the track's cue data;
        ' otherwise the track keeps its existing values.
        loopIn = GetMarker(_waveForm, [Module].dl(Of String)(3918446616UI))
        loopOut = GetMarker(_waveForm, [Module].dk(Of String)(480818595UI))
        If loopIn > 0 Then SetBCueLoopIn(CurrentSong.TrackData, loopIn)
        If loopOut > 0 Then SetBCueLoopOut(CurrentSong.TrackData, loopOut)

        IsCueMode = False
        SetButtonVisualStyle(LoopButton2, True)
    End Sub

    ''' <summary>
    ''' Draws just a vertical position line on a bitmap whose white background is made transparent,
    ''' so it overlays the waveform image.
    ''' </summary>
    Private Sub DrawWaveform(position As Long, length As Long)
        Dim lineColor As Color = GetRightEnvelopeColor(_waveForm)

        ' A zero length or a negative position clears the overlay instead of drawing.
        If length = 0 OrElse position < 0 Then
            SetPictureImage(WaveFormBox2, Nothing)
            Exit Sub
        End If

        Dim waveBitmap As Bitmap = Nothing
        Dim canvas As Graphics = Nothing
        Dim linePen As Pen = Nothing

        Try
            Dim bytesPerPixel As Double
            Dim lineX As Integer
            Dim marginFrames As Integer

            If IsAnalyzing = True Then
                ' While analyzing, length is replaced by the byte width of the visible window,
                ' from _startPosition to the frame MarkerIndex.
                length = FrameToBytes(_waveForm, MarkerIndex) - _startPosition
                marginFrames = 10

                ' When the position comes within 10 frames of the window's end, the window scrolls
                ' so the position sits 10 frames after its start. The window stays
                ' SecondsToFrames(TargetLoudness) frames wide.
                If position > _startPosition + length - marginFrames * GetWaveBuffer(_waveForm).bpf Then
                    StartPosition = PositionToFrames(_waveForm, position - marginFrames * GetWaveBuffer(_waveForm).bpf)
                    _startPosition = FrameToBytes(_waveForm, StartPosition)
                    MarkerIndex = StartPosition + SecondsToFrames(_waveForm, TargetLoudness) - 1

                    ' Clamps the window to the end of the data while keeping its width, but never
                    ' before frame 0. Example: 1000 frames of data, a 200-frame window and
                    ' position frame 950 give StartPosition 940 and MarkerIndex 1139. That is
                    ' clamped to 999, so StartPosition becomes 800.
                    If MarkerIndex >= GetWaveBuffer(_waveForm).data.Length Then
                        MarkerIndex = GetWaveBuffer(_waveForm).data.Length - 1
                        StartPosition = MarkerIndex - SecondsToFrames(_waveForm, TargetLoudness) + 1
                        If StartPosition < 0 Then StartPosition = 0 'set the minimum limit
                        _startPosition = FrameToBytes(_waveForm, StartPosition)
                        length = FrameToBytes(_waveForm, MarkerIndex) - _startPosition
                    End If

                    ' The window changed, so the waveform image is forced to redraw to match it.
                    RefreshWaveform(True)
                End If

                ' Makes the position relative to the window start, so it maps to pixels from the
                ' box's left edge.
                position -= _startPosition
                bytesPerPixel = length / GetControlWidth(WaveFormBox2)
            Else
                bytesPerPixel = length / GetControlWidth(WaveFormBox2)
            End If

            linePen = CreatePen(lineColor)
            waveBitmap = NewBitmap(GetControlWidth(WaveFormBox2), GetControlHeight(WaveFormBox2))
            canvas = GetGraphicsFromImage(waveBitmap)
            ClearGraphics(canvas, Color.White)

            ' Example: a length of 441000 bytes over 441 pixels gives 1000 bytes per pixel, so
            ' position 220500 draws at x 220.
            lineX = CInt(position / bytesPerPixel)

            DrawLine(canvas, linePen, lineX, 0, lineX, GetControlHeight(WaveFormBox2) - 1)
            MakeBitmapTransparent(waveBitmap, Color.White)

        Catch ex As Exception
            ' Any failure while drawing leaves the overlay cleared rather than showing a partial
            ' bitmap.
            waveBitmap = Nothing
        Finally
            ' Pen and graphics are released here. The bitmap is not released because it is handed
            ' to the picture box below.
            If linePen IsNot Nothing Then DisposePen(linePen)
            If canvas IsNot Nothing Then DisposeGraphics(canvas)
        End Try

        SetPictureImage(WaveFormBox2, waveBitmap)
    End Sub

    Private Sub SaveSettings(sender As Object, e As EventArgs)
        ' The checkbox state is stored as text in the settings only while IsLoopEnabled is set.
        If IsLoopEnabled = True Then
            garraVan.Settings.Item([Module].dn(Of String)(1296700024UI), [Module].dn(Of String)(3208741436UI), [Module].dn(Of String)(3061068702UI)) = IsChecked(SaveWaveformCheckBox).ToString
        End If
    End Sub

    Private Sub LoadTrack()
        ' When the checkbox is checked, writes the waveform data to a file named from the song
        ' path plus a suffix. A failure is shown in a message box and not passed on.
        If IsChecked(SaveWaveformCheckBox) = True Then
            Try
                SaveWaveFile(_waveForm, GetSongPath(CurrentSong.TrackData) & [Module].dk(Of String)(1531491876UI), True)
            Catch ex As Exception
                ShowMessage(GetErrorMessage(ex), MsgBoxStyle.OkOnly, Nothing)
            End Try
        End If
    End Sub

    Private Sub UpdateInfoLabels()
        ' Each label shows its marker's byte position converted to seconds on the track's channel
        ' and formatted, or placeholder text when the position is not positive.
        If GetMarker(_waveForm, [Module].dm(Of String)(89855667UI)) > 0 Then
            SetLabelText(StartLabel2, FormatTimespan(ConvertBytesToSeconds(GetPlayerId(CurrentSong.TrackData), GetMarker(_waveForm, [Module].dm(Of String)(89855667UI))), [Module].dn(Of String)(2902972669UI)))
        Else
            SetLabelText(StartLabel2, [Module].dl(Of String)(3884319262UI))
        End If

        If GetMarker(_waveForm, [Module].dn(Of String)(2987326743UI)) > 0 Then
            SetLabelText(IntroLabel2, FormatTimespan(ConvertBytesToSeconds(GetPlayerId(CurrentSong.TrackData), GetMarker(_waveForm, [Module].dl(Of String)(386257031UI))), [Module].dm(Of String)(1211506891UI)))
        Else
            SetLabelText(IntroLabel2, [Module].dl(Of String)(3884319262UI))
        End If

        If GetMarker(_waveForm, [Module].dk(Of String)(504616909UI)) > 0 Then
            SetLabelText(LoopInLabel2, FormatTimespan(ConvertBytesToSeconds(GetPlayerId(CurrentSong.TrackData), GetMarker(_waveForm, [Module].dl(Of String)(3918446616UI))), [Module].dl(Of String)(3968727029UI)))
        Else
            SetLabelText(LoopInLabel2, [Module].dm(Of String)(1863536716UI))
        End If

        If GetMarker(_waveForm, [Module].dp(Of String)(2177989646UI)) > 0 Then
            SetLabelText(LoopOutLabel2, FormatTimespan(ConvertBytesToSeconds(GetPlayerId(CurrentSong.TrackData), GetMarker(_waveForm, [Module].dl(Of String)(103192134UI))), [Module].dm(Of String)(1211506891UI)))
        Else
            SetLabelText(LoopOutLabel2, [Module].dp(Of String)(2490600502UI))
        End If

        If GetMarker(_waveForm, [Module].dk(Of String)(2142524729UI)) > 0 Then
            SetLabelText(HookInLabel2, FormatTimespan(ConvertBytesToSeconds(GetPlayerId(CurrentSong.TrackData), GetMarker(_waveForm, [Module].dp(Of String)(1147148728UI))), [Module].dl(Of String)(3968727029UI)))
        Else
            SetLabelText(HookInLabel2, [Module].dn(Of String)(2112138474UI))
        End If

        If GetMarker(_waveForm, [Module].dn(Of String)(2547971790UI)) > 0 Then
            SetLabelText(HookOutLabel2, FormatTimespan(ConvertBytesToSeconds(GetPlayerId(CurrentSong.TrackData), GetMarker(_waveForm, [Module].dp(Of String)(1278068514UI))), [Module].dk(Of String)(3415734528UI)))
        Else
            SetLabelText(HookOutLabel2, [Module].dl(Of String)(3884319262UI))
        End If

        If GetMarker(_waveForm, [Module].dn(Of String)(1985619164UI)) > 0 Then
            SetLabelText(OutroLabel2, FormatTimespan(ConvertBytesToSeconds(GetPlayerId(CurrentSong.TrackData), GetMarker(_waveForm, [Module].dk(Of String)(599810165UI))), [Module].dn(Of String)(2902972669UI)))
        Else
            SetLabelText(OutroLabel2, [Module].dn(Of String)(2112138474UI))
        End If

        If GetMarker(_waveForm, [Module].dn(Of String)(2990824778UI)) > 0 Then
            SetLabelText(NextLabel2, FormatTimespan(ConvertBytesToSeconds(GetPlayerId(CurrentSong.TrackData), GetMarker(_waveForm, [Module].dp(Of String)(4092234326UI))), [Module].dm(Of String)(1211506891UI)))
        Else
            SetLabelText(NextLabel2, [Module].dl(Of String)(3884319262UI))
        End If

        If GetMarker(_waveForm, [Module].dl(Of String)(3744246729UI)) > 0 Then
            SetLabelText(EndLabel2, FormatTimespan(ConvertBytesToSeconds(GetPlayerId(CurrentSong.TrackData), GetMarker(_waveForm, [Module].dp(Of String)(3532915067UI))), [Module].dk(Of String)(3415734528UI)))
        Else
            SetLabelText(EndLabel2, [Module].dp(Of String)(2490600502UI))
        End If
    End Sub

    Private Function HitTestMarkers(position As Long, updateMenu As Boolean) As Boolean
        Dim found As Boolean
        Dim index As Integer
        Dim markerName As String
        Dim hitName As String = Nothing
        Dim markerNames() As String = GetWaveMarkers(_waveForm)

        For index = 0 To markerNames.Length - 1
            markerName = markerNames(index)

            Dim markerPosition As Long = GetMarker(_waveForm, markerName)
            ' The hit window is plus or minus one tenth of duration/90, about duration/900.
            ' Example: a duration of 900000 gives tolerance 10000 and a window of plus or minus
            ' 1000 bytes.
            Dim tolerance As Long = GetBCueDuration(CurrentSong.TrackData) / 90
            Dim lowerBound As Long = markerPosition - (tolerance / 10)
            Dim upperBound As Long = markerPosition + (tolerance / 10)

            ' The first marker in array order that falls inside its window wins.
            If position >= lowerBound And position <= upperBound Then
                hitName = markerName
                Exit For
            End If
        Next

        If hitName IsNot Nothing Then
            ' Only with updateMenu does a hit change state: StatusText gets the marker name, which
            ' mouse-move then uses as the marker to drag.
            If updateMenu = True Then
                SetMenuEnabled(RemoveMarkerMenuItem, True)
                StatusText = hitName
                SetItemText(RemoveMarkerMenuItem, [Module].dn(Of String)(720331656UI) & StatusText & [Module].dp(Of String)(562443827UI))
            End If
            found = True
        Else
            ' A miss clears StatusText and disables the remove item, so no marker is selected for
            ' dragging.
            If updateMenu = True Then
                StatusText = Nothing
                SetMenuEnabled(RemoveMarkerMenuItem, False)
                SetItemText(RemoveMarkerMenuItem, [Module].dn(Of String)(1609535667UI))
                StatusText = Nothing
            End If
            found = False
        End If

        Return found
    End Function

    Private Sub HandleWaveMouseDown(sender As Object, e As MouseEventArgs)
        Dim position As Long

        If _waveForm Is Nothing Then Exit Sub

        ' Clicks within 30 pixels of the top or bottom edge are ignored.
        If GetMouseY(e) >= 30 And GetMouseY(e) <= GetControlHeight(WaveFormBox2) - 30 Then

            position = GetBytePositionFromX(_waveForm, GetMouseX(e), GetControlWidth(WaveFormBox2), StartPosition, MarkerIndex)
            ElapsedBytes = position

            ' A double-click seeks playback to the clicked byte position. A single click picks a
            ' marker only while the auto-cue button is selected.
            If GetMouseClicks(e) = 2 Then
                SetChannelPosition(GetPlayerId(CurrentSong.TrackData), position)
            Else
                If IsGradientButtonSelected(AutoCueButton2) = True Then
                    HitTestMarkers(position, True)
                End If
            End If

            ' Setting IsSaving starts a drag that lasts until mouse-up.
            IsSaving = True
        End If
    End Sub

    Private Sub HandleWaveMouseUp(sender As Object, e As MouseEventArgs)
        ' Ends the drag and restores the arrow cursor.
        IsSaving = False
        SetControlCursor(Me, GetArrowCursor())
    End Sub

    Private Sub HandleWaveMouseMove(sender As Object, e As MouseEventArgs)
        Dim position As Long

        If _waveForm Is Nothing Then Exit Sub

        If GetMouseX(e) >= 0 And GetMouseX(e) <= GetControlWidth(WaveFormBox2) Then

            position = GetBytePositionFromX(_waveForm, GetMouseX(e), GetControlWidth(WaveFormBox2), StartPosition, MarkerIndex)

            ' With no drag running, hovering over a marker in the middle band shows the split
            ' cursor as a hint that it can be dragged.
            If IsSaving = False Then
                If GetMouseY(e) >= 30 And GetMouseY(e) <= GetControlHeight(WaveFormBox2) - 30 Then
                    If HitTestMarkers(position, False) = True Then
                        SetControlCursor(Me, GetVSplitCursor())
                    Else
                        SetControlCursor(Me, GetArrowCursor())
                    End If
                Else
                    SetControlCursor(Me, GetArrowCursor())
                End If
            Else
                If StatusText IsNot Nothing Then SetControlCursor(Me, GetVSplitCursor())

                ' Negative byte positions are ignored during a drag.
                If position < 0 Then Exit Sub

                If GetMouseButton(e) = MouseButtons.Left Then
                    ' Ordering rules limit each move: one named marker may only move to before a
                    ' given marker, another only after one, and any other only between two
                    ' markers.
                    Select Case StatusText
                        Case [Module].dn(Of String)(3788678645UI)
                            If position < GetMarker(_waveForm, [Module].dm(Of String)(4219174159UI)) Then AddMarker(_waveForm, StatusText, position)
                        Case [Module].dl(Of String)(3744246729UI)
                            If position > GetMarker(_waveForm, [Module].dp(Of String)(3794754639UI)) Then AddMarker(_waveForm, StatusText, position)
                        Case Else
                            If position > GetMarker(_waveForm, [Module].dk(Of String)(3863726648UI)) And position < GetMarker(_waveForm, [Module].dl(Of String)(3744246729UI)) Then AddMarker(_waveForm, StatusText, position)
                    End Select

                    ' After each move the volume envelope, the waveform and the time labels are
                    ' refreshed. The waveform refresh is unforced, so it redraws on every second
                    ' move.
                    BuildVolumeEnvelope(1)
                    RefreshWaveform(False)
                    UpdateInfoLabels()
                End If
            End If
        End If
    End Sub

    Private Sub HandleResize(sender As Object, e As EventArgs)
        ' The waveform box takes its width from the track bar, then the waveform is redrawn at the
        ' new size.
        SetControlWidth(WaveFormBox2, GetTrackBarValue(TrackBar))
        RefreshWaveform(True)
    End Sub

    Private Sub HandleFormClosing(sender As Object, e As FormClosingEventArgs)
        ' Teardown happens only when the preview sound card can be selected, since the waveform
        ' and player belong to that device.
        If SetBassDevice(GetSoundCard(garraVan.Vars.sound_cards, garraVan.SoundCard.CardTypes.Preview).itemno) = True Then
            If _waveForm IsNot Nothing Then
                If IsWaveRendering(_waveForm) = True Then StopRender(_waveForm)
            End If
            _waveForm = Nothing

            DisposeTimer(_playbackTimer)
            StopTrackPlayer(CurrentSong)
            FreePlayer(CurrentSong)
        End If
    End Sub

    Private Sub HandleFormClosed(sender As Object, e As EventArgs)
        ' The same teardown runs here whatever SetBassDevice returns. The player is disposed only
        ' when SongPath is set, and then the form is closed.
        SetBassDevice(GetSoundCard(garraVan.Vars.sound_cards, garraVan.SoundCard.CardTypes.Preview).itemno)

        If _waveForm IsNot Nothing Then
            If IsWaveRendering(_waveForm) = True Then StopRender(_waveForm)
        End If
        _waveForm = Nothing

        DisposeTimer(_playbackTimer)
        StopTrackPlayer(CurrentSong)

        If SongPath IsNot Nothing Then
            DisposePlayer(CurrentSong)
        End If

        CloseForm(Me)
    End Sub

End Class
