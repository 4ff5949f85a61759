Imports Un4seen.Bass
Imports Un4seen.Bass.Misc
Imports Un4seen.Bass.AddOn.Fx


''' <summary>
''' Renders one track's waveform into the given PictureBox, lets cue markers be picked and moved by
''' pixel X, and overlays the live play position.
''' </summary>
Friend Class trackWaveForm

    Private wf As WaveForm 'for the WF at the file list
    Private IsDrawing As Boolean 'for recreating the WF 
    Private _zoomStart As Integer = -1
    Private _zoomStartBytes As Long = -1
    Private _zoomEnd As Integer = -1
    Private _zoomDistance As Single = 10.0F
    Private _zoomed As Boolean = False
    Private _updateTimer As BassTimer = Nothing
    Private _updateInterval As Integer = 50
    Private _tickCounter As Integer
    Private _pb As PictureBox
    Private fx As Integer = 0
    Private track As SongData
    Private selectedCuePoint As String = Nothing

    'If User changes Track Data Values this sub will refresh the WaveForm by creating new volume points and line
    ''' <summary>
    ''' Forces the WaveForm to get refreshed with da new cue points.
    ''' </summary>
    ''' <remarks>Needed for recreating the whole waveform data after the actual cuepoints are changed.</remarks>
    Friend Sub RefreshWaveForm(ByVal trackData As SongData)

        track = trackData

        'clear old markers
        If wf.ClearAllMarker() Then
            'assign new ones
            wf.AddMarker("START", track.bCueStart)
            ' A cue of 0 means unset and gets no marker. START is always added, even at 0.
            If track.bCueIntro > 0 Then wf.AddMarker("INTRO", track.bCueIntro)
            If track.bCueLoopIn > 0 Then wf.AddMarker("LOOP IN", track.bCueLoopIn)
            If track.bCueLoopOut > 0 Then wf.AddMarker("LOOP OUT", track.bCueLoopOut)
            If track.bCueOutro > 0 Then wf.AddMarker("OUTRO", track.bCueOutro)
            If track.bCueNext > 0 Then wf.AddMarker("NEXT START", track.bCueNext)
            If track.bCueEnd > 0 Then wf.AddMarker("END", track.bCueEnd)

        End If

        wf.ClearAllVolumePoints() 'clear old values
        wf.AddVolumePoint(0, 0) 'add default value(s) 
        ' Fade curve: silent until 1 ms before START, full level FadeIn seconds after START, held
        ' until FadeOut seconds before END, silent 1 ms after END. For example, START 2 s with
        ' FadeIn 3 gives 0 at 1.999 s and 1 at 5 s.
        wf.AddVolumePoint(Bass.BASS_ChannelBytes2Seconds(track.PlayerID, wf.GetMarker("START")) - 0.001, 0)
        wf.AddVolumePoint(Bass.BASS_ChannelBytes2Seconds(track.PlayerID, wf.GetMarker("START")) + track.FadeIn, 1)
        ' The fade-out points use the END marker, which exists only when track.bCueEnd > 0;
        ' without it the track keeps full level to its end.
        If track.bCueEnd > 0 Then
            wf.AddVolumePoint(Bass.BASS_ChannelBytes2Seconds(track.PlayerID, wf.GetMarker("END")) - track.FadeOut, 1)
            wf.AddVolumePoint(Bass.BASS_ChannelBytes2Seconds(track.PlayerID, wf.GetMarker("END")) + 0.001, 0)
        End If
        Bass.BASS_ChannelRemoveFX(track.PlayerID, fx) 'remove old fade
        fx = Bass.BASS_ChannelSetFX(track.PlayerID, BASSFXType.BASS_FX_BFX_VOLUME_ENV, 0)
        ' There is one envelope node per volume point, five with the points above (three
        ' without END). Stored positions are bytes, so they are converted to seconds for the
        ' envelope.
        Dim env_nodes(0 To wf.GetVolumePointCount() - 1) As BASS_BFX_ENV_NODE
        For i As Integer = 0 To wf.GetVolumePointCount() - 1
            env_nodes(i).pos = Bass.BASS_ChannelBytes2Seconds(track.PlayerID, wf.GetVolumePoint(i).Position)
            env_nodes(i).val = wf.GetVolumePoint(i).Level
        Next i
        'create Fade FX - Volume Curve
        Dim env As New BASS_BFX_VOLUME_ENV(env_nodes)
        Bass.BASS_FXSetParameters(fx, env) 'apply new values

        DrawWave(True)

    End Sub

    'constructor for a waveform instance, drawn to a record table cell
    Friend Sub New(ByVal trackData As SongData, ByRef pb As PictureBox)

        track = trackData
        _pb = pb

        ' create the timer for the update (and set it to call the specified timer function)
        _updateTimer = New BassTimer(_updateInterval)
        AddHandler _updateTimer.Tick, AddressOf timerUpdate_Tick
        _updateTimer.Start()

        ' wf must exist before DrawWave runs; without it DrawWave only clears the background
        ' image.
        SetupWaveForm()
        DrawWave(True)

    End Sub

    'Setup a new wave form Data - also to a record table cell
    Private Sub SetupWaveForm()

        ' Rendering runs in the background. MyWaveFormCallback fires during it and redraws the
        ' partial waveform.
        wf = New WaveForm(track.Path, New WAVEFORMPROC(AddressOf MyWaveFormCallback), _pb)

        ' Frames are 10 ms, so the 10-second _zoomDistance spans 1000 frames.
        wf.FrameResolution = 0.01
        wf.CallbackFrequency = 250
        wf.VolumeCurveZeroLevel = True

        wf.DrawVolume = WaveForm.VOLUMEDRAWTYPE.Solid
        wf.ColorBackground = System.Drawing.Color.White
        wf.ColorLeft = System.Drawing.Color.MidnightBlue
        wf.ColorRight = Drawing.Color.MidnightBlue
        wf.ColorLeftEnvelope = System.Drawing.Color.GreenYellow
        wf.ColorRightEnvelope = System.Drawing.Color.Green
        wf.DrawEnvelope = False
        wf.ColorMarker = System.Drawing.Color.Red
        wf.DrawMarker = WaveForm.MARKERDRAWTYPE.Line Or WaveForm.MARKERDRAWTYPE.Name Or WaveForm.MARKERDRAWTYPE.NameBoxFillInverted
        wf.MarkerLength = 0.7F
        wf.RenderStart(True, BASSFlag.BASS_SAMPLE_FLOAT)
        wf.SyncPlayback(track.PlayerID)

    End Sub

    'returns the attached byte position depending from the given pixel X value
    Friend Function GetPositionFromWaveform(ByVal position As Integer) As Long
        ' _zoomStart and _zoomEnd stay -1 unless the zoomed view has moved them.
        Return wf.GetBytePositionFromX(position, _pb.Width, _zoomStart, _zoomEnd)
    End Function

    'checks for any cuepoint
    ''' <summary>
    ''' Selects the cuepoint near the given pixel x-value to move it around
    ''' </summary>
    Friend Function GetNearestCuePoint(ByVal position As Integer) As Boolean

        ' Cleared first so that a miss leaves no marker selected and SetCuePosition then does
        ' nothing.
        selectedCuePoint = Nothing

        Dim bytePosition As Long = wf.GetBytePositionFromX(position, _pb.Width, _zoomStart, _zoomEnd)
        Dim clk As String
        Dim ClkMinimum, ClkMaximum As Long
        ' The first marker in GetMarkers order that is within tolerance wins, so overlapping
        ' markers resolve to whichever comes first.
        For Each clk In wf.GetMarkers
            Dim clkPosition As Long = wf.GetMarker(clk)
            ' Hit tolerance is 1/90 of the cue duration on either side of a marker, regardless of
            ' zoom or picture width. For example, 9,000,000 bytes gives ±100,000.
            Dim BytesPerXPixel As Long = CLng(track.bCueDuration / 90)
            ClkMinimum = clkPosition - BytesPerXPixel
            ClkMaximum = clkPosition + BytesPerXPixel

            If bytePosition >= ClkMinimum And bytePosition <= ClkMaximum Then
                selectedCuePoint = clk
                Exit For
            End If
        Next

        If selectedCuePoint IsNot Nothing Then Return True

        Return False

    End Function

    ''' <summary>
    ''' "Moves" the selected cuepoint to the given X position and it refreshes the waveform. 
    ''' </summary>
    ''' <param name="position">Integer</param>
    Friend Sub SetCuePosition(ByVal position As Integer)

        Dim bytePosition As Long = wf.GetBytePositionFromX(position, _pb.Width, _zoomStart, _zoomEnd)

        If selectedCuePoint IsNot Nothing Then
            ' Re-adding a marker under an existing name moves it. DrawWave then re-applies the
            ' ordering rules, which may shift it again.
            wf.AddMarker(selectedCuePoint, bytePosition)
            DrawWave(True)
        End If
    End Sub

    ''' <summary>
    ''' needed for drawing live waveform (realtime analysis)
    ''' </summary>
    ''' <param name="framesDone">framesDone</param>
    ''' <param name="framesTotal">framesTotal</param>
    ''' <param name="elapsedTime">elapsedTime</param>
    ''' <param name="finished">finished</param>
    Private Sub MyWaveFormCallback(ByVal framesDone As Integer, ByVal framesTotal As Integer, ByVal elapsedTime As TimeSpan, ByVal finished As Boolean)

        DrawWave()

        ' The final callback redraws in high quality, which bypasses the toggle in DrawWave and
        ' applies the marker ordering rules.
        If finished Then
            DrawWave(True)
        End If

    End Sub

    ''' <summary>
    ''' renders the existing waveform data object on the given picturebox
    ''' </summary>
    ''' <param name="highQuality">if set to true, a optimized, high quality picture is drawn, which means it gets only triggered if needed (for example at a chnaged cuepoint and when zoomed)</param>
    Private Sub DrawWave(Optional ByVal highQuality As Boolean = False)

        If Not highQuality Then
            ' reduce the callback frequency by dropping all calls while we are already drawing
            IsDrawing = Not IsDrawing
            If IsDrawing Then Exit Sub
        End If

        If wf IsNot Nothing Then

            ' draw waveform and cue points - zoom display

            ' render the waveform image and assign it directly to the picturebox; the image has to be recreated, if it changed
            Dim oldBackground As Image = _pb.BackgroundImage
            _pb.BackgroundImage = wf.CreateBitmap(_pb.Width, _pb.Height, _zoomStart, _zoomEnd, highQuality)
            If oldBackground IsNot Nothing Then oldBackground.Dispose()

            ' correct the markers only if rendering is complete
            If wf.IsRenderingInProgress Then Exit Sub

            ' Marker order is enforced only after rendering finishes. Order matters: NEXT START is
            ' pulled below END first, because OUTRO and LOOP OUT are then clamped against it. A
            ' marker at 0 counts as unset, except for NEXT START.
            If wf.GetMarker("INTRO") > 0 AndAlso wf.GetMarker("START") >= wf.GetMarker("INTRO") Then
                wf.AddMarker("INTRO", wf.GetMarker("START") + Bass.BASS_ChannelSeconds2Bytes(track.PlayerID, 1)) 'set the intro marker 1 second after the start marker
            End If
            If wf.GetMarker("LOOP IN") > 0 AndAlso wf.GetMarker("LOOP IN") < wf.GetMarker("START") Then
                wf.AddMarker("LOOP IN", wf.GetMarker("START"))
            End If
            If wf.GetMarker("LOOP OUT") > 0 AndAlso wf.GetMarker("LOOP OUT") < wf.GetMarker("LOOP IN") Then
                wf.AddMarker("LOOP OUT", wf.GetMarker("LOOP IN") + Bass.BASS_ChannelSeconds2Bytes(track.PlayerID, 1))
            End If
            ' Keeps NEXT START 3 seconds before END. On a 44.1 kHz stereo 16-bit channel that is
            ' 529200 bytes.
            If wf.GetMarker("END") > 0 AndAlso wf.GetMarker("NEXT START") >= wf.GetMarker("END") Then
                wf.AddMarker("NEXT START", wf.GetMarker("END") - Bass.BASS_ChannelSeconds2Bytes(track.PlayerID, 3))
            End If
            If wf.GetMarker("OUTRO") > 0 AndAlso wf.GetMarker("NEXT START") >= 0 AndAlso wf.GetMarker("OUTRO") >= wf.GetMarker("NEXT START") Then
                wf.AddMarker("OUTRO", wf.GetMarker("NEXT START") - Bass.BASS_ChannelSeconds2Bytes(track.PlayerID, 3))
            End If
            If wf.GetMarker("LOOP OUT") > 0 AndAlso wf.GetMarker("NEXT START") >= 0 Then
                If wf.GetMarker("LOOP OUT") >= wf.GetMarker("NEXT START") Then wf.AddMarker("LOOP OUT", wf.GetMarker("NEXT START") - Bass.BASS_ChannelSeconds2Bytes(track.PlayerID, 1))
            End If

        Else
            _pb.BackgroundImage = Nothing
            Exit Sub
        End If

        ' Only the loop cues are written back to track; other marker moves stay in wf. A value of
        ' 0 leaves the stored cue unchanged.
        Dim tempLoopIn As Long = wf.GetMarker("LOOP IN")
        Dim tempLoopOut As Long = wf.GetMarker("LOOP OUT")

        If tempLoopIn > 0 Then track.bCueLoopIn = tempLoopIn
        If tempLoopOut > 0 Then track.bCueLoopOut = tempLoopOut

    End Sub

    ''' <summary>
    ''' Triggers the DrawWavePosition to draw a line over the wave in realtime
    ''' correlating the selected players current byteposition of the playing song
    ''' </summary>
    ''' <remarks>timerInterval is set to 50 mseconds</remarks>
    Private Sub timerUpdate_Tick(ByVal sender As Object, ByVal e As EventArgs)

        ' Only a playing channel moves the line. When paused or stopped, the last overlay stays.
        If Bass.BASS_ChannelIsActive(track.PlayerID) = BASSActive.BASS_ACTIVE_PLAYING Then

            Dim pos As Long = Bass.BASS_ChannelGetPosition(track.PlayerID) ' position in bytes
            Dim len As Long = Bass.BASS_ChannelGetLength(track.PlayerID) ' length in bytes

            ' The counter is incremented before the test, so it runs 1 to 5. The line is drawn on
            ' ticks 2, 3 and 4 of every five, which at 50 ms ticks is three redraws per 250 ms.
            _tickCounter += 1
            'skip some refreshes, otherwise it's flickering
            If _tickCounter = 0 Or _tickCounter = 2 Or _tickCounter = 3 Or _tickCounter = 4 Then
                DrawWavePosition(pos, len)
            End If
            If _tickCounter = 5 Then _tickCounter = 0

            pos = 0
            len = 0
        End If
    End Sub


    ''' <summary>
    ''' draws a line at the correlating byteposition (pixel = byteposition / rounded (length / picture.width))
    ''' </summary>
    ''' <param name="pos">position in bytes (byteposition)</param>
    ''' <param name="len">song length in bytes</param>
    Private Sub DrawWavePosition(ByVal pos As Long, ByVal len As Long)
        Dim b As Bitmap
        Dim m_BytesPerPixel As Double
        Dim g As Graphics
        Dim p As Pen
        Dim c As Color = wf.ColorRightEnvelope

        ' A zero length would divide by zero below, and BASS returns -1 for a failed position
        ' query. Either case removes the overlay.
        If len = 0 OrElse pos < 0 Then
            _pb.Image = Nothing
            Exit Sub
        End If

        b = Nothing
        g = Nothing
        p = Nothing

        m_BytesPerPixel = 0.0

        Try
            If _zoomed Then
                len = wf.Frame2Bytes(_zoomEnd) - _zoomStartBytes
                Dim scrollDist As Integer = 10 ' seconds
                If pos > _zoomStartBytes + len - (scrollDist * wf.Wave.bpf) Then
                    _zoomStart = wf.Position2Frames(pos - (scrollDist * wf.Wave.bpf))
                    _zoomStartBytes = wf.Frame2Bytes(_zoomStart)
                    _zoomEnd = _zoomStart + wf.Position2Frames(_zoomDistance) - 1

                    ' Clamps the window to the end of the wave data while keeping its width, and
                    ' never lets the start go below frame 0.
                    If (_zoomEnd >= wf.Wave.data.Length) Then
                        _zoomEnd = wf.Wave.data.Length - 1
                        _zoomStart = _zoomEnd - wf.Position2Frames(_zoomDistance) + 1
                        If _zoomStart < 0 Then _zoomStart = 0
                        _zoomStartBytes = wf.Frame2Bytes(_zoomStart)
                        len = wf.Frame2Bytes(_zoomEnd) - _zoomStartBytes
                    End If

                    DrawWave(True)
                End If

                ' Position becomes relative to the window start, so x is measured from the zoomed
                ' view's left edge.
                pos = pos - _zoomStartBytes
                m_BytesPerPixel = CDbl(len) / CDbl(_pb.Width)
            Else
                m_BytesPerPixel = CDbl(len) / CDbl(_pb.Width)
            End If

            p = New Pen(c)
            b = New Bitmap(_pb.Width, _pb.Height) 'get the Panel Data
            g = Graphics.FromImage(b) 'create Graphics Object for new Canvas

            g.Clear(Color.White) 'clear image
            ' For example, len 10,584,000 bytes on a 600-pixel box gives 17,640 bytes per pixel,
            ' and pos 5,292,000 maps to x = 300.
            Dim x As Integer = CInt(Math.Round(pos / m_BytesPerPixel)) 'calculate X Value of Waveform based on current playerposition, playlength in bytes and x value of panel

            'Draw Line
            g.DrawLine(p, x, 0, x, _pb.Height - 1)

            ' White becomes transparent so the waveform in BackgroundImage shows under the line.
            ' The line colour must not be white.
            b.MakeTransparent(Color.White) 'make transparent
        Catch
            ' Any failure leaves no overlay rather than throwing out of the timer tick.
            b = Nothing
        Finally
            If p IsNot Nothing Then
                p.Dispose()
            End If
            If g IsNot Nothing Then
                g.Dispose()
            End If
        End Try

        Dim oldImage As Image = _pb.Image
        _pb.Image = b
        If oldImage IsNot Nothing Then oldImage.Dispose()
    End Sub

    ''' <summary>
    ''' Must be called before an instance of trackWaveForm is killed (to remove all references to it).
    ''' </summary>
    Friend Sub Dispose()

        If wf IsNot Nothing Then wf.RenderStop()
        wf = Nothing
        RemoveHandler _updateTimer.Tick, AddressOf timerUpdate_Tick
        _updateTimer.Dispose()
        ' The PictureBox passed to the constructor is disposed here, so the caller must not use it
        ' afterwards.
        _pb.Dispose()

    End Sub

End Class
