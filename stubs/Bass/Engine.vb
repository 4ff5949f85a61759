' Stand-in for the BASS sound library (no sound device; plays nothing).
' The engine behind the public calls: channels with a fixed sample format, a length read from the
' file, a position that advances with the clock while the channel plays, state, attributes and
' slides, mixer sources, syncs and effects. A timer thread fires the syncs and record callbacks.
Imports System.IO
Imports System.Runtime.InteropServices
Imports System.Threading

Namespace Un4seen.Bass

    Friend Enum ChanKind
        File
        Url
        Mixer
        Record
    End Enum

    Friend Class SyncItem
        Public Handle As Integer
        Public Type As BASSSync
        Public Param As Long
        Public Proc As SYNCPROC
        Public User As IntPtr
    End Class

    Friend Class Slide
        Public FromValue As Single
        Public ToValue As Single
        Public Start As Long
        Public Ms As Integer
    End Class

    Friend Class Device
        Public Name As String
        Public Driver As String
        Public Flags As BASSDeviceInfo
        Public Inited As Boolean
        Public Freq As Integer = 44100
        Public Sub New(name As String, driver As String, flags As BASSDeviceInfo)
            Me.Name = name : Me.Driver = driver : Me.Flags = flags
        End Sub
        Public Function Info() As BASS_DEVICEINFO
            Return New BASS_DEVICEINFO With {.name = Name, .driver = Driver, .id = If(Driver, ""),
                .flags = Flags Or If(Inited, BASSDeviceInfo.BASS_DEVICE_INIT, BASSDeviceInfo.BASS_DEVICE_NONE)}
        End Function
    End Class

    Friend Class Chan
        Public Handle As Integer
        Public Device As Integer
        Public Kind As ChanKind
        Public Path As String
        Public Freq As Integer = 44100
        Public Chans As Integer = 2
        Public Bps As Integer = 2
        Public Flags As BASSFlag
        Public LenBytes As Long = -1
        Public State As BASSActive = BASSActive.BASS_ACTIVE_STOPPED
        Public Ended, EndFired As Boolean
        Public Mixer As Chan
        Public MixPaused As Boolean
        Public MixFlags As BASSFlag
        Public Envelope As AddOn.Mix.BASS_MIXER_NODE()
        Public EnvelopeStart As Long
        Public BasePos, Anchor, LastSyncPos, LastProcPos As Long
        Public RecProc As RECORDPROC
        Public User As IntPtr
        Public Attribs As New Dictionary(Of BASSAttribute, Single)
        Public Slides As New Dictionary(Of BASSAttribute, Slide)
        Public Syncs As New List(Of SyncItem)
        Public Fx As New Dictionary(Of Integer, Object)
        Public Headers As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)

        Public ReadOnly Property IsDecode As Boolean
            Get
                Return (Flags And BASSFlag.BASS_STREAM_DECODE) <> 0
            End Get
        End Property

        Public ReadOnly Property AutoFree As Boolean
            Get
                Return ((Flags Or MixFlags) And BASSFlag.BASS_STREAM_AUTOFREE) <> 0
            End Get
        End Property

        Public ReadOnly Property BytesPerSecond As Long
            Get
                Return CLng(Freq) * Chans * Bps
            End Get
        End Property

        ''' <summary>Seconds to bytes, on a whole sample frame.</summary>
        Public Function Bytes(seconds As Double) As Long
            Return CLng(Math.Round(seconds * Freq)) * Chans * Bps
        End Function

        ''' <summary>A decoding channel runs only while a playing mixer pulls it; others while playing.</summary>
        Public Function IsRunning() As Boolean
            If Ended OrElse State <> BASSActive.BASS_ACTIVE_PLAYING Then Return False
            If IsDecode Then Return Mixer IsNot Nothing AndAlso Not MixPaused AndAlso Mixer.IsRunning()
            Return True
        End Function

        Public Function Pos(now As Long) As Long
            Dim p As Long = BasePos
            If IsRunning() Then p += CLng(Math.Floor((now - Anchor) / CDbl(Stopwatch.Frequency) * Freq)) * Chans * Bps
            If LenBytes >= 0 AndAlso p > LenBytes Then p = LenBytes
            Return p
        End Function

        ''' <summary>Fixes the position reached so far; called before anything that changes running.</summary>
        Public Sub Settle(now As Long)
            BasePos = Pos(now)
            Anchor = now
        End Sub

        Public Function Active() As BASSActive
            If IsDecode Then Return If(Ended OrElse State = BASSActive.BASS_ACTIVE_STOPPED, BASSActive.BASS_ACTIVE_STOPPED, BASSActive.BASS_ACTIVE_PLAYING)
            Return State
        End Function

        Public Function AttribValue(attrib As BASSAttribute, now As Long) As Single
            Dim s As Slide = Nothing
            If Slides.TryGetValue(attrib, s) Then
                Dim target As Single = Math.Max(s.ToValue, If(attrib = BASSAttribute.BASS_ATTRIB_VOL, 0.0F, s.ToValue))
                Dim t As Double = Math.Min(1.0, (now - s.Start) / CDbl(Stopwatch.Frequency) * 1000.0 / s.Ms)
                Return CSng(s.FromValue + (target - s.FromValue) * t)
            End If
            Dim v As Single
            If Attribs.TryGetValue(attrib, v) Then Return v
            Select Case attrib
                Case BASSAttribute.BASS_ATTRIB_VOL : Return 1
                Case BASSAttribute.BASS_ATTRIB_FREQ : Return Freq
                Case Else : Return 0
            End Select
        End Function
    End Class

    Friend NotInheritable Class Engine
        Friend Shared ReadOnly Lock As New Object
        Friend Shared ReadOnly Channels As New Dictionary(Of Integer, Chan)
        Friend Shared ReadOnly FxOwner As New Dictionary(Of Integer, Integer)
        Friend Shared ReadOnly Outputs As Device() = {
            New Device("No sound", Nothing, BASSDeviceInfo.BASS_DEVICE_ENABLED),
            New Device("Default", "", BASSDeviceInfo.BASS_DEVICE_ENABLED Or BASSDeviceInfo.BASS_DEVICE_DEFAULT Or BASSDeviceInfo.BASS_DEVICE_TYPE_SPEAKERS)}
        Friend Shared ReadOnly Inputs As Device() = {
            New Device("Default", "", BASSDeviceInfo.BASS_DEVICE_ENABLED Or BASSDeviceInfo.BASS_DEVICE_DEFAULT Or BASSDeviceInfo.BASS_DEVICE_TYPE_LINE)}
        ' The one input line of the recording device: its name, on/off state and volume.
        Friend Shared ReadOnly InputNames As String() = {"Line In"}
        Friend Shared ReadOnly InputFlags As BASSInput() = {BASSInput.BASS_INPUT_TYPE_LINE Or BASSInput.BASS_INPUT_ON}
        Friend Shared ReadOnly InputVolumes As Single() = {1.0F}
        Friend Shared RecordDevice As Integer = 0
        Friend Shared ReadOnly Config As New Dictionary(Of BASSConfig, Integer)

        <ThreadStatic> Private Shared _error As BASSError
        <ThreadStatic> Private Shared _devicePlus1 As Integer
        Private Shared _nextHandle As Integer = &H10000
        Private Shared _timer As Timer
        Private Shared _ticking As Integer

        Friend Shared Property CurrentDevice As Integer
            Get
                Return If(_devicePlus1 = 0, 1, _devicePlus1 - 1)
            End Get
            Set(value As Integer)
                _devicePlus1 = value + 1
            End Set
        End Property

        Friend Shared ReadOnly Property LastError As BASSError
            Get
                Return _error
            End Get
        End Property

        Friend Shared Function Ok() As Boolean
            _error = BASSError.BASS_OK
            Return True
        End Function

        Friend Shared Function Fail(code As BASSError) As Boolean
            _error = code
            Return False
        End Function

        Friend Shared Function NewHandle() As Integer
            Return Interlocked.Increment(_nextHandle)
        End Function

        Friend Shared Function Now() As Long
            Return Stopwatch.GetTimestamp()
        End Function

        ''' <summary>The channel for a handle, or Nothing with BASS_ERROR_HANDLE. Call under Lock.</summary>
        Friend Shared Function GetChan(handle As Integer) As Chan
            Dim c As Chan = Nothing
            If Channels.TryGetValue(handle, c) Then
                CheckEnd(c, Now())
                Ok()
                Return c
            End If
            Fail(BASSError.BASS_ERROR_HANDLE)
            Return Nothing
        End Function

        Friend Shared Function AddChan(kind As ChanKind, flags As BASSFlag, freq As Integer, chans As Integer) As Chan
            Dim c As New Chan With {.Handle = NewHandle(), .Kind = kind, .Flags = flags, .Device = CurrentDevice,
                .Freq = If(freq > 0, freq, 44100), .Chans = If(chans > 0, chans, 2),
                .Bps = If((flags And BASSFlag.BASS_SAMPLE_FLOAT) <> 0, 4, If((flags And BASSFlag.BASS_SAMPLE_8BITS) <> 0, 1, 2)),
                .Anchor = Now()}
            If (flags And BASSFlag.BASS_SAMPLE_MONO) <> 0 Then c.Chans = 1
            If c.IsDecode Then c.State = BASSActive.BASS_ACTIVE_PLAYING
            Channels(c.Handle) = c
            If _timer Is Nothing Then _timer = New Timer(AddressOf Tick, Nothing, 10, 10)
            Ok()
            Return c
        End Function

        ''' <summary>Settles a channel and, for a mixer, its sources, before their running changes.</summary>
        Friend Shared Sub SettleTree(c As Chan, now As Long)
            For Each s As Chan In Channels.Values
                If s.Mixer Is c Then s.Settle(now)
            Next
            c.Settle(now)
        End Sub

        Friend Shared Sub CheckEnd(c As Chan, now As Long)
            If c.Ended OrElse c.LenBytes < 0 OrElse Not c.IsRunning() Then Return
            If c.Pos(now) >= c.LenBytes Then
                c.Settle(now)
                c.Ended = True
                If Not c.IsDecode Then c.State = BASSActive.BASS_ACTIVE_STOPPED
            End If
        End Sub

        Friend Shared Sub StopChan(c As Chan, now As Long)
            SettleTree(c, now)
            c.State = BASSActive.BASS_ACTIVE_STOPPED
            If c.AutoFree Then FreeChan(c, now)
        End Sub

        Friend Shared Sub FreeChan(c As Chan, now As Long)
            SettleTree(c, now)
            For Each s As Chan In Channels.Values
                If s.Mixer Is c Then s.Mixer = Nothing
            Next
            For Each fx As Integer In c.Fx.Keys
                FxOwner.Remove(fx)
            Next
            Channels.Remove(c.Handle)
        End Sub

        Friend Shared Sub UpdateSlides(c As Chan, now As Long)
            For Each kv As KeyValuePair(Of BASSAttribute, Slide) In c.Slides.ToList()
                If (now - kv.Value.Start) / CDbl(Stopwatch.Frequency) * 1000.0 >= kv.Value.Ms Then
                    c.Slides.Remove(kv.Key)
                    If kv.Key = BASSAttribute.BASS_ATTRIB_VOL AndAlso kv.Value.ToValue < 0 Then
                        ' A volume slide to a negative value fades out and then stops the channel.
                        c.Attribs(kv.Key) = 0
                        StopChan(c, now)
                    Else
                        c.Attribs(kv.Key) = kv.Value.ToValue
                    End If
                End If
            Next
        End Sub

        ''' <summary>Timer thread: slides, ends, position and end syncs, record callbacks, auto-free.</summary>
        Private Shared Sub Tick(state As Object)
            If Interlocked.Exchange(_ticking, 1) = 1 Then Return
            Dim calls As New List(Of Action)
            Try
                SyncLock Lock
                    Dim now As Long = Engine.Now()
                    For Each c As Chan In Channels.Values.ToList()
                        UpdateSlides(c, now)
                        If Not Channels.ContainsKey(c.Handle) Then Continue For
                        CheckEnd(c, now)
                        Dim p As Long = c.Pos(now)
                        For Each s As SyncItem In c.Syncs.ToList()
                            Dim kind As Integer = CInt(s.Type) And &HFFFFFF
                            Dim fire As Boolean = (kind = BASSSync.BASS_SYNC_POS AndAlso s.Param > c.LastSyncPos AndAlso s.Param <= p) OrElse
                                                  (kind = BASSSync.BASS_SYNC_END AndAlso c.Ended AndAlso Not c.EndFired)
                            If fire Then
                                Dim item As SyncItem = s, h As Integer = c.Handle
                                If item.Proc IsNot Nothing Then calls.Add(Sub() item.Proc(item.Handle, h, 0, item.User))
                                If (s.Type And BASSSync.BASS_SYNC_ONETIME) <> 0 Then c.Syncs.Remove(s)
                            End If
                        Next
                        c.LastSyncPos = p
                        If c.Ended Then c.EndFired = True
                        If c.Kind = ChanKind.Record AndAlso c.RecProc IsNot Nothing AndAlso p > c.LastProcPos Then
                            Dim len As Integer = CInt(Math.Min(p - c.LastProcPos, c.BytesPerSecond))
                            Dim rc As Chan = c
                            c.LastProcPos += len
                            calls.Add(Sub() CallRecordProc(rc, len))
                        End If
                        If c.Ended AndAlso c.AutoFree Then FreeChan(c, now)
                    Next
                End SyncLock
                For Each a As Action In calls
                    Try
                        a()
                    Catch
                    End Try
                Next
            Finally
                Interlocked.Exchange(_ticking, 0)
            End Try
        End Sub

        ''' <summary>Hands the recording callback the captured data: silence, as there is no device.</summary>
        Private Shared Sub CallRecordProc(c As Chan, len As Integer)
            Dim buffer As IntPtr = Marshal.AllocHGlobal(len)
            Try
                Marshal.Copy(New Byte(len - 1) {}, 0, buffer, len)
                If Not c.RecProc(c.Handle, buffer, len, c.User) Then
                    SyncLock Lock
                        Dim now As Long = Engine.Now()
                        SettleTree(c, now)
                        c.State = BASSActive.BASS_ACTIVE_STOPPED
                    End SyncLock
                End If
            Finally
                Marshal.FreeHGlobal(buffer)
            End Try
        End Sub

        ''' <summary>Length in seconds of an audio file: TagLib's duration, else a WAV header, else 0.</summary>
        Friend Shared Function ProbeSeconds(path As String) As Double
            Try
                Using f As TagLib.File = TagLib.File.Create(path)
                    If f.Properties IsNot Nothing AndAlso f.Properties.Duration > TimeSpan.Zero Then Return f.Properties.Duration.TotalSeconds
                End Using
            Catch
            End Try
            Try
                Using fs As FileStream = File.OpenRead(path)
                    Return WavSeconds(fs)
                End Using
            Catch
                Return 0
            End Try
        End Function

        ''' <summary>Length in seconds from a RIFF/WAVE header: data chunk size over the byte rate.</summary>
        Friend Shared Function WavSeconds(s As Stream) As Double
            Dim r As New BinaryReader(s)
            Dim tag As Func(Of String) = Function() Text.Encoding.ASCII.GetString(r.ReadBytes(4))
            If s.Length < 12 OrElse tag() <> "RIFF" Then Return 0
            r.ReadInt32()
            If tag() <> "WAVE" Then Return 0
            Dim byteRate As Integer = 0
            While s.Position + 8 <= s.Length
                Dim id As String = tag()
                Dim size As Long = r.ReadUInt32()
                Dim start As Long = s.Position
                If id = "fmt " Then
                    r.ReadInt16() : r.ReadInt16() : r.ReadInt32()
                    byteRate = r.ReadInt32()
                ElseIf id = "data" Then
                    Return If(byteRate > 0, Math.Min(size, s.Length - start) / byteRate, 0)
                End If
                s.Position = start + size + (size And 1)
            End While
            Return 0
        End Function
    End Class

End Namespace
