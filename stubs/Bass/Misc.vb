' Stand-in for the BASS sound library (no sound device; plays nothing).
' Misc: the WaveForm (markers, volume points and frame maths; a blank picture, no audio analysis)
' and the encoders, which write the output file they are given: a WAV or MP3 file of silence as
' long as the channel ran while encoding.
Imports System.IO
Imports Un4seen.Bass
Imports Un4seen.Bass.AddOn.Enc

Namespace Un4seen.Bass.AddOn.Enc
    Public Delegate Sub ENCODEPROC(handle As Integer, channel As Integer, buffer As IntPtr, length As Integer, user As IntPtr)
End Namespace

Namespace Un4seen.Bass.Misc

    Public Delegate Sub WAVEFORMPROC(framesDone As Integer, framesTotal As Integer, elapsedTime As TimeSpan, finished As Boolean)

    Public Class WaveForm

        Public Enum VOLUMEDRAWTYPE
            None = 0
            Solid = 1
            Dotted = 2
        End Enum

        <Flags> Public Enum MARKERDRAWTYPE
            None = 0
            Line = 1
            Name = 2
            NamePositionAlternate = &H40
            NameBoxFillInverted = &H100
            NameBoxOutline = &H200
        End Enum

        Public Enum WAVEFORMDRAWTYPE
            Stereo = 0
            Mono = 1
        End Enum

        Public Class VolumePoint
            Public Position As Long
            Public Level As Single
            Public Sub New(position As Long, level As Single)
                Me.Position = position
                Me.Level = level
            End Sub
        End Class

        ''' <summary>The rendered data: bytes per frame and one entry per frame.</summary>
        Public Class WaveBuffer
            Public bpf As Integer
            Public data As Single()
            Public fileName As String
        End Class

        Private ReadOnly _fileName As String
        Private ReadOnly _proc As WAVEFORMPROC
        Private ReadOnly _win As Control
        Private ReadOnly _markers As New Dictionary(Of String, Long)
        Private ReadOnly _volumePoints As New List(Of VolumePoint)
        Private _seconds As Double
        Private _bytesPerSecond As Long = 44100 * 2 * 2
        Private _rendered As Boolean

        Public Property FrameResolution As Double = 0.02
        Public Property CallbackFrequency As Integer = 500
        Public Property VolumeCurveZeroLevel As Boolean
        Public Property DrawVolume As VOLUMEDRAWTYPE = VOLUMEDRAWTYPE.None
        Public Property DrawWaveForm As WAVEFORMDRAWTYPE = WAVEFORMDRAWTYPE.Stereo
        Public Property DrawEnvelope As Boolean
        Public Property DrawMarker As MARKERDRAWTYPE = MARKERDRAWTYPE.Line
        Public Property MarkerLength As Single = 1
        Public Property ColorBackground As Color = Color.Black
        Public Property ColorLeft As Color = Color.Green
        Public Property ColorRight As Color = Color.Green
        Public Property ColorLeftEnvelope As Color = Color.Yellow
        Public Property ColorRightEnvelope As Color = Color.Yellow
        Public Property ColorMarker As Color = Color.White
        Public ReadOnly Property Wave As WaveBuffer

        Public Sub New(fileName As String, proc As WAVEFORMPROC, win As Control)
            _fileName = fileName
            _proc = proc
            _win = win
        End Sub

        Public ReadOnly Property IsRendered As Boolean
            Get
                Return _rendered
            End Get
        End Property

        ''' <summary>Rendering is immediate, so it is never in progress.</summary>
        Public ReadOnly Property IsRenderingInProgress As Boolean
            Get
                Return False
            End Get
        End Property

        ''' <summary>
        ''' "Renders" the file: reads its length and sizes the frame data (no audio is analysed), then
        ''' reports completion through the callback, on the window's thread when one is given.
        ''' </summary>
        Public Function RenderStart(background As Boolean, flags As BASSFlag) As Boolean
            If String.IsNullOrEmpty(_fileName) OrElse Not File.Exists(_fileName) Then Return False
            If _Wave Is Nothing OrElse _Wave.fileName <> _fileName Then
                _bytesPerSecond = 44100L * 2 * If((flags And BASSFlag.BASS_SAMPLE_FLOAT) <> 0, 4, 2)
                _seconds = Engine.ProbeSeconds(_fileName)
            End If
            BuildWave()
            _rendered = True
            Report(background)
            Return True
        End Function

        Public Function RenderStop() As Boolean
            Return True
        End Function

        ''' <summary>Takes the byte format of the playing channel, so marker bytes match its positions.</summary>
        Public Function SyncPlayback(channel As Integer) As Boolean
            SyncLock Engine.Lock
                Dim c As Chan = Engine.GetChan(channel)
                If c Is Nothing Then Return False
                _bytesPerSecond = c.BytesPerSecond
            End SyncLock
            If _Wave IsNot Nothing Then BuildWave()
            Return True
        End Function

        Private Sub BuildWave()
            Dim frames As Integer = CInt(Math.Ceiling(_seconds / FrameResolution))
            _Wave = New WaveBuffer With {.bpf = CInt(Bytes(FrameResolution)), .data = New Single(Math.Max(frames, 0) - 1) {}, .fileName = _fileName}
        End Sub

        Private Function Bytes(seconds As Double) As Long
            Dim frame As Long = _bytesPerSecond \ 44100
            Return CLng(Math.Round(seconds * 44100)) * frame
        End Function

        Private Sub Report(background As Boolean)
            If _proc Is Nothing Then Return
            Dim n As Integer = _Wave.data.Length
            Dim done As Action = Sub() _proc(n, n, TimeSpan.Zero, True)
            If Not background OrElse _win Is Nothing Then
                done()
            ElseIf _win.IsHandleCreated Then
                _win.BeginInvoke(done)
            Else
                Dim h As EventHandler = Nothing
                h = Sub(s, e)
                        RemoveHandler _win.HandleCreated, h
                        _win.BeginInvoke(done)
                    End Sub
                AddHandler _win.HandleCreated, h
            End If
        End Sub

        ' ---- frames and positions ----

        Public Function Frame2Bytes(frame As Integer) As Long
            Return CLng(frame) * If(_Wave Is Nothing, Bytes(FrameResolution), _Wave.bpf)
        End Function

        Public Function Position2Frames(position As Long) As Integer
            Dim bpf As Long = If(_Wave Is Nothing, Bytes(FrameResolution), _Wave.bpf)
            Return If(bpf <= 0, 0, CInt(position \ bpf))
        End Function

        Public Function Position2Frames(position As Double) As Integer
            Return CInt(Math.Floor(position / FrameResolution))
        End Function

        ''' <summary>Byte position under pixel x of a picture graphicsWidth wide showing frames frameStart..frameEnd (-1 = first/last).</summary>
        Public Function GetBytePositionFromX(x As Integer, graphicsWidth As Integer, frameStart As Integer, frameEnd As Integer) As Long
            If _Wave Is Nothing OrElse graphicsWidth <= 0 Then Return -1
            If frameStart < 0 Then frameStart = 0
            If frameEnd < 0 OrElse frameEnd >= _Wave.data.Length Then frameEnd = _Wave.data.Length - 1
            Dim frame As Double = frameStart + x * (frameEnd - frameStart + 1) / CDbl(graphicsWidth)
            Return CLng(Math.Floor(frame)) * _Wave.bpf
        End Function

        ''' <summary>A picture of the given size: the background with the marker lines.</summary>
        Public Function CreateBitmap(width As Integer, height As Integer, frameStart As Integer, frameEnd As Integer, highQuality As Boolean) As Bitmap
            If width <= 0 OrElse height <= 0 Then Return Nothing
            Dim b As New Bitmap(width, height)
            Using g As Graphics = Graphics.FromImage(b)
                g.Clear(ColorBackground)
                If _Wave IsNot Nothing AndAlso (DrawMarker And MARKERDRAWTYPE.Line) <> 0 AndAlso _Wave.data.Length > 0 Then
                    If frameStart < 0 Then frameStart = 0
                    If frameEnd < 0 OrElse frameEnd >= _Wave.data.Length Then frameEnd = _Wave.data.Length - 1
                    Dim first As Long = Frame2Bytes(frameStart), span As Double = Frame2Bytes(frameEnd + 1) - first
                    Using p As New Pen(ColorMarker)
                        For Each m As Long In _markers.Values
                            If span > 0 AndAlso m >= first AndAlso m - first <= span Then
                                Dim x As Integer = CInt((m - first) / span * (width - 1))
                                g.DrawLine(p, x, 0, x, CInt((height - 1) * MarkerLength))
                            End If
                        Next
                    End Using
                End If
            End Using
            Return b
        End Function

        ' ---- markers ----

        ''' <summary>Adds a marker, or moves the one of that name.</summary>
        Public Function AddMarker(name As String, position As Long) As Boolean
            If name Is Nothing Then Return False
            _markers(name) = position
            Return True
        End Function

        ''' <summary>The marker's byte position, -1 when there is none of that name.</summary>
        Public Function GetMarker(name As String) As Long
            Dim p As Long
            Return If(name IsNot Nothing AndAlso _markers.TryGetValue(name, p), p, -1)
        End Function

        Public Function GetMarkers() As String()
            Return _markers.Keys.ToArray()
        End Function

        Public Function GetMarkerCount() As Integer
            Return _markers.Count
        End Function

        Public Function RemoveMarker(name As String) As Boolean
            Return name IsNot Nothing AndAlso _markers.Remove(name)
        End Function

        Public Function ClearAllMarker() As Boolean
            _markers.Clear()
            Return True
        End Function

        ' ---- volume points ----

        ''' <summary>Adds a volume point, kept in position order (a point at the same position is replaced).</summary>
        Public Function AddVolumePoint(position As Long, level As Single) As Boolean
            _volumePoints.RemoveAll(Function(v) v.Position = position)
            Dim i As Integer = _volumePoints.FindIndex(Function(v) v.Position > position)
            _volumePoints.Insert(If(i < 0, _volumePoints.Count, i), New VolumePoint(position, level))
            Return True
        End Function

        Public Function GetVolumePoint(index As Integer) As VolumePoint
            Return If(index >= 0 AndAlso index < _volumePoints.Count, _volumePoints(index), Nothing)
        End Function

        Public Function GetVolumePointCount() As Integer
            Return _volumePoints.Count
        End Function

        Public Function ClearAllVolumePoints() As Boolean
            _volumePoints.Clear()
            Return True
        End Function

        ' ---- saving ----

        ''' <summary>Saves length, byte rate, markers and volume points (a text file of this stand-in's own).</summary>
        Public Function WaveFormSaveToFile(fileName As String, binary As Boolean) As Boolean
            If Not _rendered Then Return False
            Try
                Using w As New StreamWriter(fileName, False, Text.Encoding.UTF8)
                    Dim inv As Globalization.CultureInfo = Globalization.CultureInfo.InvariantCulture
                    w.WriteLine("WAVEFORM" & vbTab & _seconds.ToString("R", inv) & vbTab & _bytesPerSecond & vbTab & FrameResolution.ToString("R", inv))
                    For Each kv As KeyValuePair(Of String, Long) In _markers
                        w.WriteLine("M" & vbTab & kv.Value & vbTab & kv.Key)
                    Next
                    For Each v As VolumePoint In _volumePoints
                        w.WriteLine("V" & vbTab & v.Position & vbTab & v.Level.ToString("R", inv))
                    Next
                End Using
                Return True
            Catch
                Return False
            End Try
        End Function

        Public Function WaveFormLoadFromFile(fileName As String, binary As Boolean) As Boolean
            If String.IsNullOrEmpty(fileName) OrElse Not File.Exists(fileName) Then Return False
            Try
                Dim inv As Globalization.CultureInfo = Globalization.CultureInfo.InvariantCulture
                Dim lines As String() = File.ReadAllLines(fileName, Text.Encoding.UTF8)
                Dim head As String() = lines(0).Split(ControlChars.Tab)
                If head.Length < 4 OrElse head(0) <> "WAVEFORM" Then Return False
                _seconds = Double.Parse(head(1), inv)
                _bytesPerSecond = Long.Parse(head(2), inv)
                FrameResolution = Double.Parse(head(3), inv)
                _markers.Clear()
                _volumePoints.Clear()
                For Each line As String In lines.Skip(1)
                    Dim p As String() = line.Split(New Char() {ControlChars.Tab}, 3)
                    If p.Length < 3 Then Continue For
                    If p(0) = "M" Then _markers(p(2)) = Long.Parse(p(1), inv)
                    If p(0) = "V" Then AddVolumePoint(Long.Parse(p(1), inv), Single.Parse(p(2), inv))
                Next
                BuildWave()
                _rendered = True
                Report(True)
                Return True
            Catch
                Return False
            End Try
        End Function
    End Class

    ''' <summary>
    ''' An encoder on a channel: between Start and Stop it counts the channel's bytes played (not
    ''' while paused); Stop writes that much silence to OutputFile in the encoder's format.
    ''' </summary>
    Public MustInherit Class BaseEncoder
        Implements IDisposable

        Public Property ChannelHandle As Integer
        Public Property InputFile As String
        Public Property OutputFile As String
        Public Property EncoderDirectory As String
        Private _active, _paused As Boolean
        Private _lastPos As Long
        Private _seconds As Double

        Protected Sub New(channel As Integer)
            ChannelHandle = channel
        End Sub

        Public ReadOnly Property IsActive As Boolean
            Get
                If _active AndAlso Bass.BASS_ChannelGetPosition(ChannelHandle) < 0 Then [Stop]()
                Return _active
            End Get
        End Property

        Public ReadOnly Property IsPaused As Boolean
            Get
                Return _active AndAlso _paused
            End Get
        End Property

        Public Function Start(proc As ENCODEPROC, user As IntPtr, paused As Boolean) As Boolean
            If _active OrElse String.IsNullOrEmpty(OutputFile) Then Return False
            Dim pos As Long = Bass.BASS_ChannelGetPosition(ChannelHandle)
            If pos < 0 Then Return False
            Try
                Dim dir As String = Path.GetDirectoryName(Path.GetFullPath(OutputFile))
                If Not Directory.Exists(dir) Then Return False
                File.WriteAllBytes(OutputFile, New Byte() {})
            Catch
                Return False
            End Try
            _lastPos = pos
            _seconds = 0
            _paused = paused
            _active = True
            Return True
        End Function

        Public Function Pause(paused As Boolean) As Boolean
            If Not _active Then Return False
            Count()
            _paused = paused
            Return True
        End Function

        Public Function [Stop]() As Boolean
            If Not _active Then Return False
            Count()
            _active = False
            Try
                Using fs As New FileStream(OutputFile, FileMode.Create, FileAccess.Write)
                    WriteSilence(fs, _seconds)
                End Using
                Return True
            Catch
                Return False
            End Try
        End Function

        ''' <summary>Adds the channel's advance since the last count, unless paused.</summary>
        Private Sub Count()
            Dim pos As Long = Bass.BASS_ChannelGetPosition(ChannelHandle)
            If pos < 0 Then Return
            If Not _paused AndAlso pos > _lastPos Then _seconds += Bass.BASS_ChannelBytes2Seconds(ChannelHandle, pos - _lastPos)
            _lastPos = pos
        End Sub

        Protected MustOverride Sub WriteSilence(s As Stream, seconds As Double)

        Public Sub Dispose() Implements IDisposable.Dispose
            If _active Then [Stop]()
        End Sub
    End Class

    ''' <summary>Writes a 16-bit PCM WAV file at 44100 Hz, stereo.</summary>
    Public Class EncoderWAV
        Inherits BaseEncoder

        Public Sub New(channel As Integer)
            MyBase.New(channel)
        End Sub

        Protected Overrides Sub WriteSilence(s As Stream, seconds As Double)
            Const rate As Integer = 44100, chans As Short = 2, bits As Short = 16
            Dim dataLen As Integer = CInt(Math.Round(seconds * rate)) * chans * (bits \ 8)
            Dim w As New BinaryWriter(s)
            w.Write(Text.Encoding.ASCII.GetBytes("RIFF")) : w.Write(36 + dataLen) : w.Write(Text.Encoding.ASCII.GetBytes("WAVE"))
            w.Write(Text.Encoding.ASCII.GetBytes("fmt ")) : w.Write(16) : w.Write(CShort(1)) : w.Write(chans) : w.Write(rate)
            w.Write(rate * chans * (bits \ 8)) : w.Write(CShort(chans * (bits \ 8))) : w.Write(bits)
            w.Write(Text.Encoding.ASCII.GetBytes("data")) : w.Write(dataLen)
            w.Write(New Byte(dataLen - 1) {})
            w.Flush()
        End Sub
    End Class

    ''' <summary>Writes an MPEG-1 Layer III file of silent frames at LAME_Bitrate and LAME_TargetSampleRate.</summary>
    Public Class EncoderLAME
        Inherits BaseEncoder

        Public Enum LAMEMode
            [Default] = 0
            Stereo = 1
            JointStereo = 2
            Mono = 3
        End Enum

        Public Enum LAMEQuality
            Quality = 2
            [Default] = 5
            Speed = 7
        End Enum

        Public Property LAME_Bitrate As Integer = 128
        Public Property LAME_Mode As LAMEMode = LAMEMode.Default
        Public Property LAME_TargetSampleRate As Integer = 0
        Public Property LAME_Quality As LAMEQuality = LAMEQuality.Default

        Public Sub New(channel As Integer)
            MyBase.New(channel)
        End Sub

        Protected Overrides Sub WriteSilence(s As Stream, seconds As Double)
            Dim rates As Integer() = {44100, 48000, 32000}
            Dim bitrates As Integer() = {0, 32, 40, 48, 56, 64, 80, 96, 112, 128, 160, 192, 224, 256, 320}
            Dim ri As Integer = Math.Max(Array.IndexOf(rates, LAME_TargetSampleRate), 0)
            Dim bi As Integer = Array.IndexOf(bitrates, LAME_Bitrate)
            If bi <= 0 Then bi = 9
            Dim mono As Boolean = LAME_Mode = LAMEMode.Mono
            ' Frame header: sync, MPEG-1, Layer III, no CRC; bitrate and rate indexes; channel mode.
            Dim header As Byte() = {&HFF, &HFB, CByte((bi << 4) Or (ri << 2)), CByte(If(mono, &HC0, 0))}
            Dim frameSize As Integer = 144000 * bitrates(bi) \ rates(ri)
            Dim frames As Integer = CInt(Math.Ceiling(seconds * rates(ri) / 1152))
            ' All-zero side information and main data decode as silence.
            Dim frame(frameSize - 1) As Byte
            Array.Copy(header, frame, 4)
            For i As Integer = 1 To frames
                s.Write(frame, 0, frame.Length)
            Next
        End Sub
    End Class

End Namespace
