' Draws a track's waveform in an editor form and lets the user seek and drag markers on it, using
' the Un4seen.Bass.Misc WaveForm renderer. The rendered waveform goes into WaveFormBox's
' background image, and DrawWaveform lays a transparent bitmap with one position line over it as
' the box's Image. `_lastCueMs` and `_channelCount` hold the first and last frame of the visible
' window, and `_lastPositionMs` holds that first frame's byte offset. Rendering, hit-testing and
' mouse-to-byte conversion all share these three fields. A drag runs through three handlers:
' HandleMouseDown sets `_isAnalyzed` and picks a marker into CurrentFile, HandleMouseMove moves
' that marker, and HandleMouseUp clears the flag.
Imports Un4seen.Bass
Imports Un4seen.Bass.Misc

Partial Public Class MainForm
    Inherits Form

    ''' <summary>
    ''' Flips on every non-forced UpdateDisplay call, so only every second such call actually
    ''' redraws.
    ''' </summary>
    Private _isAlternateView As Boolean

    ''' <summary>
    ''' Progress callback for waveform rendering. The unforced call redraws on alternate progress
    ''' reports, and the final report always forces a full redraw.
    ''' </summary>
    Private Sub RefreshWaveform(framesDone As Integer, framesTotal As Integer, elapsedTime As TimeSpan, finished As Boolean)
        UpdateDisplay(False)
        If finished Then
            UpdateDisplay(True)
        End If
    End Sub

    ''' <summary>
    ''' Renders the visible frame window into the background image. Marker sync and the LoopButton
    ''' enable are skipped while rendering is still running, so they happen only once the waveform
    ''' is complete.
    ''' </summary>
    Private Sub UpdateDisplay(Optional redraw As Boolean = False)
        If Not redraw Then
            _isAlternateView = Not _isAlternateView
            If _isAlternateView Then Return
        End If

        If _waveForm IsNot Nothing Then
            WaveFormBox.BackgroundImage = _waveForm.CreateBitmap(WaveFormBox.Width, WaveFormBox.Height, _lastCueMs, _channelCount, redraw)
            If _waveForm.IsRenderingInProgress Then Return
        Else
            WaveFormBox.BackgroundImage = Nothing
            Return
        End If

        ' Only positive marker positions are copied into the track data, so a marker that is unset
        ' or at zero leaves the stored loop point unchanged.
        Dim loopIn As Long = _waveForm.GetMarker("")
        Dim loopOut As Long = _waveForm.GetMarker("")
        If loopIn > 0 Then
            CurrentPlayer2.TrackData.LoopIn = loopIn
        End If
        If loopOut > 0 Then
            CurrentPlayer2.TrackData.LoopOut = loopOut
        End If

        _isDirty = False
        LoopButton.Enabled = True
    End Sub

    ''' <summary>
    ''' Takes `position` and `length` in bytes. `_waveForm` must already be set, because its marker
    ''' colour is read before any check.
    ''' </summary>
    Private Sub DrawWaveform(position As Long, length As Long)
        Dim overlay As Bitmap
        Dim canvas As Graphics
        Dim bytesPerPixel As Double
        Dim x As Integer
        Dim scrollOffset As Integer
        Dim markerColor As Color = _waveForm.ColorMarker

        If length = 0 OrElse position < 0 Then
            WaveFormBox.Image = Nothing
            Return
        End If

        overlay = Nothing
        canvas = Nothing
        Dim linePen As Pen = Nothing
        Try
            ' In windowed mode the window scrolls forward once the play position comes within 10
            ' frames (scrollOffset × bpf bytes) of its end. The new window then starts 10 frames
            ' before the position, and its end frame is Position2Frames(_sampleRate) − 1 frames
            ' later.
            If _analysisDone Then
                length = _waveForm.Frame2Bytes(_channelCount) - _lastPositionMs
                scrollOffset = 10
                If position > _lastPositionMs + length - scrollOffset * _waveForm.Wave.bpf Then
                    _lastCueMs = _waveForm.Position2Frames(position - scrollOffset * _waveForm.Wave.bpf)
                    _lastPositionMs = _waveForm.Frame2Bytes(_lastCueMs)
                    _channelCount = _lastCueMs + _waveForm.Position2Frames(_sampleRate) - 1
                    ' Clamps the window to the last waveform frame and pulls its start back by the
                    ' same span, never below frame 0, so a window near the track end keeps its
                    ' full width.
                    If _channelCount >= _waveForm.Wave.data.Length Then
                        _channelCount = _waveForm.Wave.data.Length - 1
                        _lastCueMs = _channelCount - _waveForm.Position2Frames(_sampleRate) + 1
                        If _lastCueMs < 0 Then
                            _lastCueMs = 0
                        End If
                        _lastPositionMs = _waveForm.Frame2Bytes(_lastCueMs)
                        length = _waveForm.Frame2Bytes(_channelCount) - _lastPositionMs
                    End If
                    UpdateDisplay(True)
                End If
                ' Makes the position relative to the window start. For example, a window 10000
                ' bytes long in a 500 px box gives 20 bytes per pixel, so a relative position of
                ' 3000 draws the line at x = 150.
                position -= _lastPositionMs
                bytesPerPixel = length / CDbl(WaveFormBox.Width)
            Else
                bytesPerPixel = length / CDbl(WaveFormBox.Width)
            End If

            linePen = New Pen(markerColor)
            overlay = New Bitmap(WaveFormBox.Width, WaveFormBox.Height)
            canvas = Graphics.FromImage(overlay)
            ' The white fill is made transparent afterwards, so only the marker-coloured line
            ' covers the background waveform.
            canvas.Clear(Color.White)
            x = CInt(position / bytesPerPixel)
            canvas.DrawLine(linePen, x, 0, x, WaveFormBox.Height - 1)
            overlay.MakeTransparent(Color.White)
        Catch ex As Exception
            overlay = Nothing
        Finally
            If linePen IsNot Nothing Then
                linePen.Dispose()
            End If
            If canvas IsNot Nothing Then
                canvas.Dispose()
            End If
        End Try

        ' The old overlay is disposed only after the new one is assigned, so the box never holds a
        ' disposed image.
        Dim previousOverlay As Image = WaveFormBox.Image
        WaveFormBox.Image = overlay
        If previousOverlay IsNot Nothing Then
            previousOverlay.Dispose()
        End If
    End Sub

    Private Sub SaveSettings2(sender As Object, e As EventArgs)
        ' The checkbox state is written to the settings only while `_isPlaying` is true.
        If _isPlaying Then
            garraVan.Settings.Item("", "", "") = SaveWaformCheckBox.Checked.ToString()
        End If
    End Sub

    Private Sub LoadTrack()
        If SaveWaformCheckBox.Checked Then
            Try
                ' Writes the rendered waveform to a file derived from the track path. A failure is
                ' reported in a message box instead of propagating.
                _waveForm.WaveFormSaveToFile(CurrentPlayer2.TrackData.Path & "", True)
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Each label shows a marker's byte position converted to seconds on the track's stream. It is
    ''' blanked when that marker's position is zero or less.
    ''' </summary>
    Private Sub UpdateInfoLabels()
        If _waveForm.GetMarker("") > 0 Then
            StartLabel2.Text = Bass.BASS_ChannelBytes2Seconds(CurrentPlayer2.TrackData.Stream, _waveForm.GetMarker("")).ToString("")
        Else
            StartLabel2.Text = ""
        End If

        If _waveForm.GetMarker("") > 0 Then
            IntroLabel2.Text = Bass.BASS_ChannelBytes2Seconds(CurrentPlayer2.TrackData.Stream, _waveForm.GetMarker("")).ToString("")
        Else
            IntroLabel2.Text = ""
        End If

        If _waveForm.GetMarker("") > 0 Then
            OutroLabel2.Text = Bass.BASS_ChannelBytes2Seconds(CurrentPlayer2.TrackData.Stream, _waveForm.GetMarker("")).ToString("")
        Else
            OutroLabel2.Text = ""
        End If

        If _waveForm.GetMarker("") > 0 Then
            HookInLabel2.Text = Bass.BASS_ChannelBytes2Seconds(CurrentPlayer2.TrackData.Stream, _waveForm.GetMarker("")).ToString("")
        Else
            HookInLabel2.Text = ""
        End If

        If _waveForm.GetMarker("") > 0 Then
            HookOutLabel2.Text = Bass.BASS_ChannelBytes2Seconds(CurrentPlayer2.TrackData.Stream, _waveForm.GetMarker("")).ToString("")
        Else
            HookOutLabel2.Text = ""
        End If

        If _waveForm.GetMarker("") > 0 Then
            LoopInLabel2.Text = Bass.BASS_ChannelBytes2Seconds(CurrentPlayer2.TrackData.Stream, _waveForm.GetMarker("")).ToString("")
        Else
            LoopInLabel2.Text = ""
        End If

        If _waveForm.GetMarker("") > 0 Then
            LoopOutLabel2.Text = Bass.BASS_ChannelBytes2Seconds(CurrentPlayer2.TrackData.Stream, _waveForm.GetMarker("")).ToString("")
        Else
            LoopOutLabel2.Text = ""
        End If

        If _waveForm.GetMarker("") > 0 Then
            EndLabel2.Text = Bass.BASS_ChannelBytes2Seconds(CurrentPlayer2.TrackData.Stream, _waveForm.GetMarker("")).ToString("")
        Else
            EndLabel2.Text = ""
        End If

        If _waveForm.GetMarker("") > 0 Then
            NextLabel2.Text = Bass.BASS_ChannelBytes2Seconds(CurrentPlayer2.TrackData.Stream, _waveForm.GetMarker("")).ToString("")
        Else
            NextLabel2.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' Finds the first marker, in GetMarkers order, within ±Length/900 bytes of `position`. For
    ''' example, a length of 9,000,000 gives a tolerance of 100,000 and a window of ±10,000 bytes.
    ''' With `selectMarker`, a hit stores the name in CurrentFile and enables the remove item, and a
    ''' miss clears both.
    ''' </summary>
    Private Function HitTestMarker(position As Long, selectMarker As Boolean) As Boolean
        Dim result As Boolean
        Dim found As String = Nothing
        Dim markers As String() = _waveForm.GetMarkers()

        For Each markerName As String In markers
            Dim markerPosition As Long = _waveForm.GetMarker(markerName)
            Dim tolerance As Long = CLng(CurrentPlayer2.TrackData.Length / 90.0)
            Dim lowerBound As Long = CLng(markerPosition - tolerance / 10.0)
            Dim upperBound As Long = CLng(markerPosition + tolerance / 10.0)
            If position >= lowerBound And position <= upperBound Then
                found = markerName
                Exit For
            End If
        Next

        If found IsNot Nothing Then
            If selectMarker Then
                RemoveMarkerMenuItem.Enabled = True
                CurrentFile = found
                RemoveMarkerMenuItem.Text = "" & CurrentFile & ""
            End If
            result = True
        Else
            If selectMarker Then
                CurrentFile = Nothing
                RemoveMarkerMenuItem.Enabled = False
                RemoveMarkerMenuItem.Text = ""
            End If
            result = False
        End If

        Return result
    End Function

    Private Sub HandleMouseDown(sender As Object, e As MouseEventArgs)
        If _waveForm IsNot Nothing Then
            ' Clicks within 30 px of the top or bottom edge are ignored. A double click seeks the
            ' stream, and a single click with AutoCueButton2 checked selects a marker under the
            ' cursor.
            If e.Y >= 30 And e.Y <= WaveFormBox.Height - 30 Then
                Dim position As Long = _waveForm.GetBytePositionFromX(e.X, WaveFormBox.Width, _lastCueMs, _channelCount)
                _elapsedBytes = position
                If e.Clicks = 2 Then
                    Bass.BASS_ChannelSetPosition(CurrentPlayer2.TrackData.Stream, position)
                ElseIf AutoCueButton2.Checked Then
                    HitTestMarker(position, True)
                End If
                ' Set for every click in the band; HandleMouseMove treats this flag as "dragging".
                _isAnalyzed = True
            End If
        End If
    End Sub

    Private Sub HandleMouseUp(sender As Object, e As MouseEventArgs)
        _isAnalyzed = False
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' While dragging with the left button, the selected marker moves to the cursor byte position.
    ''' A move is applied only when the new position stays inside the bounds given by the
    ''' neighbouring markers' positions.
    ''' </summary>
    Private Sub HandleMouseMove(sender As Object, e As MouseEventArgs)
        If _waveForm Is Nothing Then Return

        If e.X >= 0 And e.X <= WaveFormBox.Width Then
            Dim position As Long = _waveForm.GetBytePositionFromX(e.X, WaveFormBox.Width, _lastCueMs, _channelCount)
            If _isAnalyzed Then
                If CurrentFile IsNot Nothing Then
                    Me.Cursor = Cursors.Hand
                End If
                If position >= 0 Then
                    If e.Button = MouseButtons.Left Then
                        Dim markerName As String = CurrentFile
                        If markerName <> "" Then
                            If markerName <> "" Then
                                If position > _waveForm.GetMarker("") And position < _waveForm.GetMarker("") Then
                                    _waveForm.AddMarker(CurrentFile, position)
                                End If
                            Else
                                If position > _waveForm.GetMarker("") Then
                                    _waveForm.AddMarker(CurrentFile, position)
                                End If
                            End If
                        Else
                            If position < _waveForm.GetMarker("") Then
                                _waveForm.AddMarker(CurrentFile, position)
                            End If
                        End If
                        ' After a move, the envelope, the waveform (through the alternating
                        ' UpdateDisplay path) and the time labels are all refreshed.
                        BuildVolumeEnvelope(1)
                        UpdateDisplay(False)
                        UpdateInfoLabels()
                    End If
                End If
            Else
                ' When not dragging, the cursor becomes a hand over any marker inside the same 30
                ' px band that clicks use.
                If e.Y >= 30 And e.Y <= WaveFormBox.Height - 30 Then
                    If HitTestMarker(position, False) Then
                        Me.Cursor = Cursors.Hand
                    Else
                        Me.Cursor = Cursors.Default
                    End If
                Else
                    Me.Cursor = Cursors.Default
                End If
            End If
        End If
    End Sub

    Private Sub HandleResize(sender As Object, e As EventArgs)
        ' WaveFormBox follows the track bar's width, so pixel positions line up with it, and the
        ' new size needs a forced full redraw.
        WaveFormBox.Width = PositionTrackBar.Width
        UpdateDisplay(True)
    End Sub

    Private Sub HandleFormClosing(sender As Object, e As FormClosingEventArgs)
        ' The editor sound device is selected before cleanup.
        Bass.BASS_SetDevice(garraVan.Vars.sound_cards(garraVan.SoundCard.CardTypes.Editor).itemno)
        ' Rendering is stopped before the reference is dropped, and the timer is stopped before
        ' the player is disposed.
        If _waveForm IsNot Nothing Then
            If _waveForm.IsRenderingInProgress Then
                _waveForm.RenderStop()
            End If
        End If
        _waveForm = Nothing
        _playbackTimer.Stop()
        CurrentPlayer2.Stop()
        CurrentPlayer2.Dispose()
    End Sub

    Private Sub HandleFormLoad(sender As Object, e As EventArgs)
        ' Performs the same reset as closing, with the editor device selected first. The player is
        ' then initialised only when a file path is set; otherwise the form closes itself.
        Bass.BASS_SetDevice(garraVan.Vars.sound_cards(garraVan.SoundCard.CardTypes.Editor).itemno)
        If _waveForm IsNot Nothing Then
            If _waveForm.IsRenderingInProgress Then
                _waveForm.RenderStop()
            End If
        End If
        _waveForm = Nothing
        _playbackTimer.Stop()
        CurrentPlayer2.Stop()
        If _filePath IsNot Nothing Then
            CurrentPlayer2.Init()
        Else
            Me.Close()
        End If
    End Sub

End Class
