Imports Un4seen.Bass
Imports Un4seen.Bass.Misc

Partial Public Class CueEditorForm
    Inherits Form

#Region "WaveFormSlave"

    ''' <summary>
    ''' Draws only the vertical position line onto a bitmap the size of WaveFormBox2, turns its
    ''' white background transparent and sets it as the box image. Scale is bytes per pixel: with
    ''' length 1,000,000 and width 500 the scale is 2,000, so position 250,000 is drawn at x = 125.
    ''' </summary>
    Private Sub RenderWaveform(ByVal position As Long, ByVal length As Long)
        Dim scale As Double, margin As Integer, lineColor As Color = GetRightEnvelopeColor(_waveForm)
        Dim x As Integer
        ' A zero length or a negative position clears the image and returns before any scale is
        ' computed.
        If length = 0 OrElse position < 0 Then
            SetImage(WaveFormBox2, Nothing)
            Exit Sub
        End If
        Dim bmp As Bitmap = Nothing
        Dim gfx As Graphics = Nothing
        Dim linePen As Pen = Nothing
        Try
            ' In this mode the length argument is replaced by the byte span of the current window.
            If IsAlternate = True Then
                length = FramesToBytes(_waveForm, SelectionEndIndex) - _startPosition
                margin = 10
                ' Once the position comes within 10 frames (margin × bpf bytes) of the window's
                ' end, the window is moved so the position sits 10 frames after its new start;
                ' with bpf 512 that margin is 5,120 bytes.
                If position > _startPosition + length - margin * GetWaveBuffer(_waveForm).bpf Then
                    SelectionStartIndex = PositionToFrames(_waveForm, position - margin * GetWaveBuffer(_waveForm).bpf)
                    _startPosition = FramesToBytes(_waveForm, SelectionStartIndex)
                    SelectionEndIndex = SelectionStartIndex + SecondsToFrames(_waveForm, _scaleFactor) - 1

                    ' If the moved window runs past the last frame of data, its end is clamped
                    ' there and its start pulled back by the same span, but not below frame 0, and
                    ' the start byte and length are recomputed.
                    If SelectionEndIndex >= GetWaveBuffer(_waveForm).data.Length Then
                        SelectionEndIndex = GetWaveBuffer(_waveForm).data.Length - 1
                        SelectionStartIndex = SelectionEndIndex - SecondsToFrames(_waveForm, _scaleFactor) + 1
                        If SelectionStartIndex < 0 Then SelectionStartIndex = 0
                        _startPosition = FramesToBytes(_waveForm, SelectionStartIndex) : length = FramesToBytes(_waveForm, SelectionEndIndex) - _startPosition
                    End If

                    ' Called with True only after the window has moved.
                    UpdateWaveformState(True)
                End If
                ' From here the position is an offset inside the window.
                position -= _startPosition
            End If

            scale = length / GetWidth(WaveFormBox2)

            linePen = CreatePen(lineColor)
            bmp = CreateBitmap(GetWidth(WaveFormBox2), GetHeight(WaveFormBox2))
            gfx = GetGraphicsFromImage(bmp)
            ClearGraphics(gfx, Color.White)

            x = CInt(RoundValue(position / scale))
            DrawLine(gfx, linePen, x, 0, x, GetHeight(WaveFormBox2) - 1)
            MakeBitmapTransparent(bmp, Color.White)

        Catch ex As Exception
            bmp = Nothing
        Finally
            ' Pen and graphics are disposed on every path; the bitmap is not, because it is handed
            ' to WaveFormBox2.
            If linePen IsNot Nothing Then linePen.Dispose()
            If gfx IsNot Nothing Then gfx.Dispose()
        End Try
        SetImage(WaveFormBox2, bmp)
    End Sub

    Private Sub SaveSettings(ByVal sender As Object, ByVal e As EventArgs)
        If _isLoaded = False Then Exit Sub
        ' Stored as the Boolean's text, "True" or "False".
        garraVan.Settings.Item("", "", "") = IsChecked(SaveWaformCheckBox).ToString()
    End Sub

    ''' <summary>
    ''' Saves the current waveform beside the track's song path, but only while SaveWaformCheckBox
    ''' is checked; a failed save is reported in a message box and not rethrown.
    ''' </summary>
    Private Sub LoadTrackWaveform()
        If IsChecked(SaveWaformCheckBox) = True Then
            Try
                SaveWaveForm(_waveForm, ConcatenateStrings(GetSongPath(CurrentTrackPlayer.TrackData), ""), True)
            Catch ex As Exception
                ShowMsgBox(GetErrorMessage(ex), MsgBoxStyle.OkOnly, Nothing)
            End Try
        End If

    End Sub

    ''' <summary>
    ''' Each label shows a marker's byte position converted to seconds on the player's channel and
    ''' formatted as a time span; a position of zero or less leaves the label blank.
    ''' </summary>
    Private Sub UpdateTrackInfo()
        If GetWaveMarker(_waveForm, "") > 0 Then
            SetLabelText(StartLabel, FormatTimespan(BytesToSeconds(GetPlayerId(CurrentTrackPlayer.TrackData), GetWaveMarker(_waveForm, "")), ""))
        Else
            SetLabelText(StartLabel, "")
        End If

        If GetWaveMarker(_waveForm, "") > 0 Then
            SetLabelText(IntroLabel, FormatTimespan(BytesToSeconds(GetPlayerId(CurrentTrackPlayer.TrackData), GetWaveMarker(_waveForm, "")), ""))
        Else
            SetLabelText(IntroLabel, "")
        End If

        If GetWaveMarker(_waveForm, "") > 0 Then
            SetLabelText(LoopInLabel, FormatTimespan(BytesToSeconds(GetPlayerId(CurrentTrackPlayer.TrackData), GetWaveMarker(_waveForm, "")), ""))
        Else
            SetLabelText(LoopInLabel, "")
        End If

        If GetWaveMarker(_waveForm, "") > 0 Then
            SetLabelText(LoopOutLabel, FormatTimespan(BytesToSeconds(GetPlayerId(CurrentTrackPlayer.TrackData), GetWaveMarker(_waveForm, "")), ""))
        Else
            SetLabelText(LoopOutLabel, "")
        End If

        If GetWaveMarker(_waveForm, "") > 0 Then
            SetLabelText(HookInLabel, FormatTimespan(BytesToSeconds(GetPlayerId(CurrentTrackPlayer.TrackData), GetWaveMarker(_waveForm, "")), ""))
        Else
            SetLabelText(HookInLabel, "")
        End If

        If GetWaveMarker(_waveForm, "") > 0 Then
            SetLabelText(HookOutLabel, FormatTimespan(BytesToSeconds(GetPlayerId(CurrentTrackPlayer.TrackData), GetWaveMarker(_waveForm, "")), ""))
        Else
            SetLabelText(HookOutLabel, "")
        End If

        If GetWaveMarker(_waveForm, "") > 0 Then
            SetLabelText(OutroLabel, FormatTimespan(BytesToSeconds(GetPlayerId(CurrentTrackPlayer.TrackData), GetWaveMarker(_waveForm, "")), ""))
        Else
            SetLabelText(OutroLabel, "")
        End If

        If GetWaveMarker(_waveForm, "") > 0 Then
            SetLabelText(NextLabel, FormatTimespan(BytesToSeconds(GetPlayerId(CurrentTrackPlayer.TrackData), GetWaveMarker(_waveForm, "")), ""))
        Else
            SetLabelText(NextLabel, "")
        End If

        If GetWaveMarker(_waveForm, "") > 0 Then
            SetLabelText(EndLabel, FormatTimespan(BytesToSeconds(GetPlayerId(CurrentTrackPlayer.TrackData), GetWaveMarker(_waveForm, "")), ""))
        Else
            SetLabelText(EndLabel, "")
        End If
    End Sub

    ''' <summary>
    ''' Returns True when the position lies within a tolerance of any marker; the first match in
    ''' GetWaveMarkers order wins. The tolerance is duration / 900 either side: a duration of
    ''' 9,000,000 gives range 100,000 and a window of ±10,000 around the marker.
    ''' </summary>
    Private Function IsNearMarker(ByVal position As Long, ByVal showMenu As Boolean) As Boolean
        Dim range, low, high As Long, found As String = Nothing, markers() As String = GetWaveMarkers(_waveForm)

        For Each markerName As String In markers
            Dim markerPos As Long = GetWaveMarker(_waveForm, markerName)
            range = CLng(RoundValue(GetBCueDuration(CurrentTrackPlayer.TrackData) / 90))
            low = CLng(RoundValue(markerPos - range / 10))
            high = CLng(RoundValue(markerPos + range / 10))
            If position >= low And position <= high Then
                found = markerName
                Exit For
            End If
        Next

        ' StatusText is changed only when showMenu is True, so hover checks never change which
        ' marker a drag moves.
        If found Is Nothing Then
            If showMenu = True Then
                StatusText = Nothing
                SetMenuEnabled(RemoveMarkerMenuItem2, False)
                SetItemText(RemoveMarkerMenuItem2, "")
                StatusText = Nothing
            End If
            Return False
        End If

        If showMenu = True Then
            SetMenuEnabled(RemoveMarkerMenuItem2, True)
            SetItemText(RemoveMarkerMenuItem2, ConcatenateThree("", found, ""))
            StatusText = found
        End If
        Return True
    End Function

    ''' <summary>
    ''' Only clicks at least 30 pixels from the top and bottom edges count; with a height of 200
    ''' that is Y 30 to 170. A double click seeks the player's channel to the clicked byte position,
    ''' while a single click with AutoCueButton2 selected picks the marker under the pointer into
    ''' StatusText. Either way, later mouse moves are treated as a drag until mouse-up.
    ''' </summary>
    Private Sub HandleMouseDown(ByVal sender As Object, ByVal e As MouseEventArgs)
        If _waveForm Is Nothing Then Exit Sub
        Dim pos As Long

        If GetMouseY(e) >= 30 And GetMouseY(e) <= GetHeight(WaveFormBox2) - 30 Then

            pos = GetBytePositionFromX(_waveForm, GetMouseX(e), GetWidth(WaveFormBox2), SelectionStartIndex, SelectionEndIndex)
            _lastPosition = pos

            If GetMouseClicks(e) <> 2 Then
                If IsButtonSelected(AutoCueButton2) = True Then IsNearMarker(pos, True)
            Else
                SetChannelPosition(GetPlayerId(CurrentTrackPlayer.TrackData), pos)
            End If

            _isAnalyzing = True
        End If

    End Sub

    Private Sub HandleMouseUp(ByVal sender As Object, ByVal e As MouseEventArgs)
        _isAnalyzing = False
        SetCursor(Me, GetArrowCursor())

    End Sub

    Private Sub HandleMouseMove(ByVal sender As Object, ByVal e As MouseEventArgs)
        ' Moves outside the box's width are ignored.
        If GetMouseX(e) < 0 Or GetMouseX(e) > GetWidth(WaveFormBox2) Then Return

        Dim pos As Long = GetBytePositionFromX(_waveForm, GetMouseX(e), GetWidth(WaveFormBox2), SelectionStartIndex, SelectionEndIndex)

        ' Without a drag this only sets the cursor: split over a marker inside the band, arrow
        ' everywhere else.
        If _isAnalyzing = False Then
            If GetMouseY(e) >= 30 And GetMouseY(e) <= GetHeight(WaveFormBox2) - 30 Then
                If IsNearMarker(pos, False) Then
                    SetCursor(Me, GetVSplitCursor())
                Else
                    SetCursor(Me, GetArrowCursor())
                End If
            Else
                SetCursor(Me, GetArrowCursor())
            End If
            Return
        End If

        If StatusText IsNot Nothing Then SetCursor(Me, GetVSplitCursor())

        ' Negative positions from GetBytePositionFromX are dropped.
        If pos < 0 Then Return

        If GetMouseButton(e) = System.Windows.Forms.MouseButtons.Left Then
            Dim marker As String
            marker = StatusText
            ' Each case moves the marker named by StatusText only while the new position stays on
            ' its allowed side of another marker's position; otherwise the marker keeps its place,
            ' though the envelope, state and labels below are still refreshed.
            Select Case marker
                Case ""
                    If pos < GetWaveMarker(_waveForm, "") Then AddWaveMarker(_waveForm, StatusText, pos)
                Case ""
                    If pos > GetWaveMarker(_waveForm, "") Then AddWaveMarker(_waveForm, StatusText, pos)
                Case Else
                    If pos > GetWaveMarker(_waveForm, "") And pos < GetWaveMarker(_waveForm, "") Then AddWaveMarker(_waveForm, StatusText, pos)
            End Select

            BuildVolumeEnvelope(1)
            UpdateWaveformState(False)
            UpdateTrackInfo()
        End If
    End Sub

    ''' <summary>
    ''' Sizes WaveFormBox2 from SeekTrackBar's value before the first full update.
    ''' </summary>
    Private Sub HandleShown(ByVal sender As Object, ByVal e As EventArgs)
        SetControlWidth(WaveFormBox2, GetTrackBarValue(SeekTrackBar))
        UpdateWaveformState(True)
    End Sub

    ''' <summary>
    ''' Cleans up only if SetBassDevice succeeds in selecting the wfslave card; otherwise nothing is
    ''' released here. A running render is stopped before the waveform reference is dropped, and the
    ''' timer is disposed before the player is stopped and released.
    ''' </summary>
    Private Sub HandleFormClosing(ByVal sender As Object, ByVal e As FormClosingEventArgs)
        If SetBassDevice(GetSoundCardItem(garraVan.Vars.sound_cards, garraVan.SoundCard.CardTypes.wfslave).itemno) = True Then
            If _waveForm IsNot Nothing Then
                If IsRenderingInProgress(_waveForm) Then StopWaveFormRender(_waveForm)
            End If
            _waveForm = Nothing
            DisposeTimer(_playbackTimer)
            StopTrackPlayer(CurrentTrackPlayer)
            ReleasePlayer(CurrentTrackPlayer)
        End If

    End Sub

    ''' <summary>
    ''' Runs the same cleanup as HandleFormClosing whatever SetBassDevice returns, disposes the
    ''' player only when _sourcePath is set, then closes the form.
    ''' </summary>
    Private Sub ReleaseResources(ByVal sender As Object, ByVal e As EventArgs)

        SetBassDevice(GetSoundCardItem(garraVan.Vars.sound_cards, garraVan.SoundCard.CardTypes.wfslave).itemno)

        If _waveForm IsNot Nothing Then
            If IsRenderingInProgress(_waveForm) Then StopWaveFormRender(_waveForm)
        End If
        _waveForm = Nothing

        DisposeTimer(_playbackTimer)
        StopTrackPlayer(CurrentTrackPlayer)
        If _sourcePath IsNot Nothing Then DisposePlayer(CurrentTrackPlayer)
        CloseForm(Me)

    End Sub

#End Region

End Class
