' Stand-in for the BASS sound library (no sound device; plays nothing).
' Un4seen.Bass: the core calls the program makes, with their enums, structures and delegates.
Imports System.IO
Imports System.Net
Imports System.Runtime.InteropServices

Namespace Un4seen.Bass

    <Flags> Public Enum BASSFlag
        BASS_DEFAULT = 0
        BASS_SAMPLE_8BITS = 1
        BASS_SAMPLE_MONO = 2
        BASS_SAMPLE_FLOAT = &H100
        BASS_RECORD_PAUSE = &H8000
        BASS_MIXER_BUFFER = &H2000
        BASS_STREAM_PRESCAN = &H20000
        BASS_MIXER_NONSTOP = &H20000
        BASS_MIXER_PAUSE = &H20000
        BASS_STREAM_AUTOFREE = &H40000
        BASS_STREAM_DECODE = &H200000
        BASS_SPEAKER_FRONT = &H1000000
        BASS_SPEAKER_REAR = &H2000000
        BASS_SPEAKER_CENLFE = &H3000000
    End Enum

    Public Enum BASSActive
        BASS_ACTIVE_STOPPED = 0
        BASS_ACTIVE_PLAYING = 1
        BASS_ACTIVE_STALLED = 2
        BASS_ACTIVE_PAUSED = 3
    End Enum

    Public Enum BASSAttribute
        BASS_ATTRIB_FREQ = 1
        BASS_ATTRIB_VOL = 2
        BASS_ATTRIB_PAN = 3
    End Enum

    <Flags> Public Enum BASSSync
        BASS_SYNC_POS = 0
        BASS_SYNC_END = 2
        BASS_SYNC_MIXTIME = &H40000000
        BASS_SYNC_ONETIME = &H80000000
    End Enum

    Public Enum BASSConfig
        BASS_CONFIG_BUFFER = 0
        BASS_CONFIG_UPDATEPERIOD = 1
        BASS_CONFIG_FLOATDSP = 3
        BASS_CONFIG_NET_TIMEOUT = 11
        BASS_CONFIG_REC_BUFFER = 19
        BASS_CONFIG_NET_PLAYLIST = 21
        BASS_CONFIG_UPDATETHREADS = 24
        BASS_CONFIG_VISTA_TRUEPOS = 30
        BASS_CONFIG_NET_READTIMEOUT = 37
        BASS_CONFIG_MIXER_BUFFER = &H10601
        BASS_CONFIG_HLS_DOWNLOAD_TAGS = &H10902
    End Enum

    Public Enum BASSError
        BASS_OK = 0
        BASS_ERROR_FILEOPEN = 2
        BASS_ERROR_HANDLE = 5
        BASS_ERROR_POSITION = 7
        BASS_ERROR_INIT = 8
        BASS_ERROR_ALREADY = 14
        BASS_ERROR_ILLPARAM = 20
        BASS_ERROR_DEVICE = 23
        BASS_ERROR_NOPLAY = 24
        BASS_ERROR_NOTAVAIL = 37
        BASS_ERROR_DECODE = 38
        BASS_ERROR_TIMEOUT = 40
        BASS_ERROR_UNKNOWN = -1
    End Enum

    <Flags> Public Enum BASSInit
        BASS_DEVICE_DEFAULT = 0
        BASS_DEVICE_CPSPEAKERS = &H400
        BASS_DEVICE_SPEAKERS = &H800
    End Enum

    <Flags> Public Enum BASSInput
        BASS_INPUT_NONE = 0
        BASS_INPUT_OFF = &H10000
        BASS_INPUT_ON = &H20000
        BASS_INPUT_TYPE_LINE = &H2000000
    End Enum

    Public Enum BASSMode
        BASS_POS_BYTES = 0
    End Enum

    <Flags> Public Enum BASSDeviceInfo
        BASS_DEVICE_NONE = 0
        BASS_DEVICE_ENABLED = 1
        BASS_DEVICE_DEFAULT = 2
        BASS_DEVICE_INIT = 4
        BASS_DEVICE_TYPE_SPEAKERS = &H2000000
        BASS_DEVICE_TYPE_LINE = &H3000000
        BASS_DEVICE_TYPE_MASK = &HFF000000
    End Enum

    Public Enum BASSFXType
        BASS_FX_BFX_VOLUME_ENV = &H10012
        BASS_FX_BFX_DAMP = &H10015
    End Enum

    Public Delegate Sub SYNCPROC(handle As Integer, channel As Integer, data As Integer, user As IntPtr)
    Public Delegate Function RECORDPROC(handle As Integer, buffer As IntPtr, length As Integer, user As IntPtr) As Boolean
    Public Delegate Sub DOWNLOADPROC(buffer As IntPtr, length As Integer, user As IntPtr)

    Public Class BASS_DEVICEINFO
        Public name As String
        Public driver As String
        Public id As String
        Public flags As BASSDeviceInfo
        Public ReadOnly Property type As BASSDeviceInfo
            Get
                Return flags And BASSDeviceInfo.BASS_DEVICE_TYPE_MASK
            End Get
        End Property
        Public ReadOnly Property IsEnabled As Boolean
            Get
                Return (flags And BASSDeviceInfo.BASS_DEVICE_ENABLED) <> 0
            End Get
        End Property
        Public ReadOnly Property IsDefault As Boolean
            Get
                Return (flags And BASSDeviceInfo.BASS_DEVICE_DEFAULT) <> 0
            End Get
        End Property
        Public ReadOnly Property IsInitialized As Boolean
            Get
                Return (flags And BASSDeviceInfo.BASS_DEVICE_INIT) <> 0
            End Get
        End Property
        Public Overrides Function ToString() As String
            Return name
        End Function
    End Class

    Public Class BASS_CHANNELINFO
        Public freq As Integer
        Public chans As Integer
        Public flags As BASSFlag
        Public filename As String
        Public Overrides Function ToString() As String
            Return String.Format("{0}Hz, {1} channel(s), {2}", freq, chans, If((flags And BASSFlag.BASS_SAMPLE_FLOAT) <> 0, "32-bit float", "16-bit"))
        End Function
    End Class

    Public NotInheritable Class BassNet
        Private Shared _email As String
        Public Shared Sub Registration(eMail As String, registrationKey As String)
            _email = eMail
        End Sub
    End Class

    Public NotInheritable Class Bass

        Public Shared Function FreeMe() As Boolean
            Return True
        End Function

        Public Shared Function BASS_ErrorGetCode() As BASSError
            Return Engine.LastError
        End Function

        Public Shared Function BASS_SetConfig(opt As BASSConfig, value As Integer) As Boolean
            SyncLock Engine.Lock
                Engine.Config(opt) = value
            End SyncLock
            Return Engine.Ok()
        End Function

        Public Shared Function BASS_SetConfig(opt As BASSConfig, value As Boolean) As Boolean
            Return BASS_SetConfig(opt, If(value, 1, 0))
        End Function

        Public Shared Function BASS_PluginLoadDirectory(dir As String) As Dictionary(Of Integer, String)
            ' Native add-ons cannot be loaded here: no plug-in is found, as BASS reports it.
            Engine.Fail(BASSError.BASS_ERROR_FILEOPEN)
            Return Nothing
        End Function

        ' ---- devices ----

        Public Shared Function BASS_Init(device As Integer, freq As Integer, flags As BASSInit, win As IntPtr) As Boolean
            If device = -1 Then device = 1
            If device < 0 OrElse device >= Engine.Outputs.Length Then Return Engine.Fail(BASSError.BASS_ERROR_DEVICE)
            SyncLock Engine.Lock
                Engine.Outputs(device).Inited = True
                Engine.Outputs(device).Freq = If(freq > 0, freq, 44100)
            End SyncLock
            Engine.CurrentDevice = device
            Return Engine.Ok()
        End Function

        Public Shared Function BASS_Free() As Boolean
            SyncLock Engine.Lock
                Dim dev As Integer = Engine.CurrentDevice
                Dim now As Long = Engine.Now()
                For Each c As Chan In Engine.Channels.Values.ToList()
                    If c.Device = dev AndAlso Engine.Channels.ContainsKey(c.Handle) Then Engine.FreeChan(c, now)
                Next
                Engine.Outputs(dev).Inited = False
            End SyncLock
            Return Engine.Ok()
        End Function

        Public Shared Function BASS_Stop() As Boolean
            SyncLock Engine.Lock
                Dim now As Long = Engine.Now()
                For Each c As Chan In Engine.Channels.Values
                    If c.Device = Engine.CurrentDevice AndAlso Not c.IsDecode AndAlso c.State = BASSActive.BASS_ACTIVE_PLAYING Then
                        Engine.SettleTree(c, now)
                        c.State = BASSActive.BASS_ACTIVE_PAUSED
                    End If
                Next
            End SyncLock
            Return Engine.Ok()
        End Function

        Public Shared Function BASS_SetDevice(device As Integer) As Boolean
            If device < 0 OrElse device >= Engine.Outputs.Length Then Return Engine.Fail(BASSError.BASS_ERROR_DEVICE)
            Engine.CurrentDevice = device
            Return Engine.Ok()
        End Function

        Public Shared Function BASS_GetDeviceInfo(device As Integer, ByRef info As BASS_DEVICEINFO) As Boolean
            If device < 0 OrElse device >= Engine.Outputs.Length Then Return Engine.Fail(BASSError.BASS_ERROR_DEVICE)
            info = Engine.Outputs(device).Info()
            Return Engine.Ok()
        End Function

        Public Shared Function BASS_GetDeviceInfos() As BASS_DEVICEINFO()
            Engine.Ok()
            Return Engine.Outputs.Select(Function(d) d.Info()).ToArray()
        End Function

        ' ---- streams ----

        Public Shared Function BASS_StreamCreateFile(file As String, offset As Long, length As Long, flags As BASSFlag) As Integer
            If String.IsNullOrEmpty(file) OrElse Not IO.File.Exists(file) Then
                Engine.Fail(BASSError.BASS_ERROR_FILEOPEN)
                Return 0
            End If
            Dim seconds As Double = Engine.ProbeSeconds(file)
            SyncLock Engine.Lock
                Dim c As Chan = Engine.AddChan(ChanKind.File, flags, 44100, 2)
                c.Path = file
                c.LenBytes = c.Bytes(seconds)
                Return c.Handle
            End SyncLock
        End Function

        ''' <summary>A stream from memory holding a file (a WAV header gives its length).</summary>
        Public Shared Function BASS_StreamCreateFile(memory As IntPtr, offset As Long, length As Long, flags As BASSFlag) As Integer
            If memory = IntPtr.Zero OrElse length <= 0 Then
                Engine.Fail(BASSError.BASS_ERROR_ILLPARAM)
                Return 0
            End If
            Dim data(CInt(length) - 1) As Byte
            Marshal.Copy(New IntPtr(memory.ToInt64() + offset), data, 0, data.Length)
            Dim seconds As Double = Engine.WavSeconds(New MemoryStream(data))
            SyncLock Engine.Lock
                Dim c As Chan = Engine.AddChan(ChanKind.File, flags, 44100, 2)
                c.LenBytes = c.Bytes(seconds)
                Return c.Handle
            End SyncLock
        End Function

        ''' <summary>
        ''' An existing local path opens as a file. An http(s) address is connected to (timeout from
        ''' BASS_CONFIG_NET_TIMEOUT) and, when the server answers, gives a live stream without a length
        ''' that keeps the response headers for BASS_TAG_GetFromURL.
        ''' </summary>
        Public Shared Function BASS_StreamCreateURL(url As String, offset As Integer, flags As BASSFlag, proc As DOWNLOADPROC, user As IntPtr) As Integer
            If String.IsNullOrEmpty(url) Then
                Engine.Fail(BASSError.BASS_ERROR_FILEOPEN)
                Return 0
            End If
            Dim uri As Uri = Nothing
            If IO.File.Exists(url) Then Return BASS_StreamCreateFile(url, offset, 0, flags)
            If Not Uri.TryCreate(url, UriKind.Absolute, uri) Then
                Engine.Fail(BASSError.BASS_ERROR_FILEOPEN)
                Return 0
            End If
            If uri.IsFile Then Return BASS_StreamCreateFile(uri.LocalPath, offset, 0, flags)
            Dim headers As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
            Try
                Dim timeout As Integer = 5000
                SyncLock Engine.Lock
                    If Engine.Config.ContainsKey(BASSConfig.BASS_CONFIG_NET_TIMEOUT) Then timeout = Engine.Config(BASSConfig.BASS_CONFIG_NET_TIMEOUT)
                End SyncLock
                Dim req As HttpWebRequest = CType(WebRequest.Create(uri), HttpWebRequest)
                req.Timeout = timeout
                req.Headers("Icy-MetaData") = "0"
                Using resp As WebResponse = req.GetResponse()
                    For Each k As String In resp.Headers.AllKeys
                        headers(k) = resp.Headers(k)
                    Next
                End Using
            Catch ex As WebException When ex.Status = WebExceptionStatus.Timeout
                Engine.Fail(BASSError.BASS_ERROR_TIMEOUT)
                Return 0
            Catch
                Engine.Fail(BASSError.BASS_ERROR_FILEOPEN)
                Return 0
            End Try
            SyncLock Engine.Lock
                Dim c As Chan = Engine.AddChan(ChanKind.Url, flags, 44100, 2)
                c.Path = url
                For Each kv As KeyValuePair(Of String, String) In headers
                    c.Headers(kv.Key) = kv.Value
                Next
                Return c.Handle
            End SyncLock
        End Function

        Public Shared Function BASS_StreamFree(handle As Integer) As Boolean
            SyncLock Engine.Lock
                Dim c As Chan = Engine.GetChan(handle)
                If c Is Nothing Then Return False
                Engine.FreeChan(c, Engine.Now())
            End SyncLock
            Return Engine.Ok()
        End Function

        ' ---- channels ----

        Public Shared Function BASS_ChannelPlay(handle As Integer, restart As Boolean) As Boolean
            SyncLock Engine.Lock
                Dim c As Chan = Engine.GetChan(handle)
                If c Is Nothing Then Return False
                If c.IsDecode Then Return Engine.Fail(BASSError.BASS_ERROR_DECODE)
                Dim now As Long = Engine.Now()
                Engine.SettleTree(c, now)
                If restart Then
                    c.BasePos = 0
                    c.LastSyncPos = 0
                End If
                c.Ended = False
                c.EndFired = False
                c.State = BASSActive.BASS_ACTIVE_PLAYING
            End SyncLock
            Return Engine.Ok()
        End Function

        Public Shared Function BASS_ChannelPause(handle As Integer) As Boolean
            SyncLock Engine.Lock
                Dim c As Chan = Engine.GetChan(handle)
                If c Is Nothing Then Return False
                If c.IsDecode Then Return Engine.Fail(BASSError.BASS_ERROR_DECODE)
                If c.State = BASSActive.BASS_ACTIVE_PAUSED Then Return Engine.Fail(BASSError.BASS_ERROR_ALREADY)
                If c.State <> BASSActive.BASS_ACTIVE_PLAYING Then Return Engine.Fail(BASSError.BASS_ERROR_NOPLAY)
                Engine.SettleTree(c, Engine.Now())
                c.State = BASSActive.BASS_ACTIVE_PAUSED
            End SyncLock
            Return Engine.Ok()
        End Function

        Public Shared Function BASS_ChannelStop(handle As Integer) As Boolean
            SyncLock Engine.Lock
                Dim c As Chan = Engine.GetChan(handle)
                If c Is Nothing Then Return False
                Engine.StopChan(c, Engine.Now())
            End SyncLock
            Return Engine.Ok()
        End Function

        Public Shared Function BASS_ChannelIsActive(handle As Integer) As BASSActive
            SyncLock Engine.Lock
                Dim c As Chan = Engine.GetChan(handle)
                If c Is Nothing Then Return BASSActive.BASS_ACTIVE_STOPPED
                Return c.Active()
            End SyncLock
        End Function

        Public Shared Function BASS_ChannelGetDevice(handle As Integer) As Integer
            SyncLock Engine.Lock
                Dim c As Chan = Engine.GetChan(handle)
                Return If(c Is Nothing, -1, c.Device)
            End SyncLock
        End Function

        Public Shared Function BASS_ChannelGetLength(handle As Integer) As Long
            Return BASS_ChannelGetLength(handle, BASSMode.BASS_POS_BYTES)
        End Function

        Public Shared Function BASS_ChannelGetLength(handle As Integer, mode As BASSMode) As Long
            SyncLock Engine.Lock
                Dim c As Chan = Engine.GetChan(handle)
                If c Is Nothing Then Return -1
                If c.LenBytes < 0 Then Engine.Fail(BASSError.BASS_ERROR_NOTAVAIL)
                Return c.LenBytes
            End SyncLock
        End Function

        Public Shared Function BASS_ChannelGetPosition(handle As Integer) As Long
            Return BASS_ChannelGetPosition(handle, BASSMode.BASS_POS_BYTES)
        End Function

        Public Shared Function BASS_ChannelGetPosition(handle As Integer, mode As BASSMode) As Long
            SyncLock Engine.Lock
                Dim c As Chan = Engine.GetChan(handle)
                If c Is Nothing Then Return -1
                Return c.Pos(Engine.Now())
            End SyncLock
        End Function

        Public Shared Function BASS_ChannelSetPosition(handle As Integer, pos As Long) As Boolean
            Return BASS_ChannelSetPosition(handle, pos, BASSMode.BASS_POS_BYTES)
        End Function

        Public Shared Function BASS_ChannelSetPosition(handle As Integer, seconds As Double) As Boolean
            Dim pos As Long = BASS_ChannelSeconds2Bytes(handle, seconds)
            If pos < 0 AndAlso Engine.LastError <> BASSError.BASS_OK Then Return False
            Return BASS_ChannelSetPosition(handle, pos, BASSMode.BASS_POS_BYTES)
        End Function

        Public Shared Function BASS_ChannelSetPosition(handle As Integer, pos As Long, mode As BASSMode) As Boolean
            SyncLock Engine.Lock
                Dim c As Chan = Engine.GetChan(handle)
                If c Is Nothing Then Return False
                If pos < 0 OrElse (c.LenBytes >= 0 AndAlso pos > c.LenBytes) Then Return Engine.Fail(BASSError.BASS_ERROR_POSITION)
                c.Settle(Engine.Now())
                c.BasePos = pos - pos Mod (c.Chans * c.Bps)
                c.LastSyncPos = c.BasePos
                c.LastProcPos = c.BasePos
                c.Ended = False
                c.EndFired = False
                If c.IsDecode Then c.State = BASSActive.BASS_ACTIVE_PLAYING
            End SyncLock
            Return Engine.Ok()
        End Function

        Public Shared Function BASS_ChannelSeconds2Bytes(handle As Integer, pos As Double) As Long
            SyncLock Engine.Lock
                Dim c As Chan = Engine.GetChan(handle)
                Return If(c Is Nothing, -1, c.Bytes(pos))
            End SyncLock
        End Function

        Public Shared Function BASS_ChannelBytes2Seconds(handle As Integer, pos As Long) As Double
            SyncLock Engine.Lock
                Dim c As Chan = Engine.GetChan(handle)
                Return If(c Is Nothing, -1, pos / CDbl(c.BytesPerSecond))
            End SyncLock
        End Function

        ''' <summary>Level of a channel: there is no sound, so 0 (-1 for a bad handle).</summary>
        Public Shared Function BASS_ChannelGetLevel(handle As Integer) As Integer
            SyncLock Engine.Lock
                Return If(Engine.GetChan(handle) Is Nothing, -1, 0)
            End SyncLock
        End Function

        Public Shared Function BASS_ChannelSetAttribute(handle As Integer, attrib As BASSAttribute, value As Single) As Boolean
            SyncLock Engine.Lock
                Dim c As Chan = Engine.GetChan(handle)
                If c Is Nothing Then Return False
                c.Slides.Remove(attrib)
                c.Attribs(attrib) = value
            End SyncLock
            Return Engine.Ok()
        End Function

        Public Shared Function BASS_ChannelGetAttribute(handle As Integer, attrib As BASSAttribute, ByRef value As Single) As Boolean
            SyncLock Engine.Lock
                Dim c As Chan = Engine.GetChan(handle)
                If c Is Nothing Then Return False
                Dim now As Long = Engine.Now()
                Engine.UpdateSlides(c, now)
                value = c.AttribValue(attrib, now)
            End SyncLock
            Return Engine.Ok()
        End Function

        ''' <summary>Moves an attribute to value over time ms; a volume slide to -1 ends by stopping the channel.</summary>
        Public Shared Function BASS_ChannelSlideAttribute(handle As Integer, attrib As BASSAttribute, value As Single, time As Integer) As Boolean
            SyncLock Engine.Lock
                Dim c As Chan = Engine.GetChan(handle)
                If c Is Nothing Then Return False
                Dim now As Long = Engine.Now()
                Engine.UpdateSlides(c, now)
                c.Slides(attrib) = New Slide With {.FromValue = c.AttribValue(attrib, now), .ToValue = value, .Start = now, .Ms = Math.Max(time, 0)}
                Engine.UpdateSlides(c, now)
            End SyncLock
            Return Engine.Ok()
        End Function

        Public Shared Function BASS_ChannelIsSliding(handle As Integer, attrib As BASSAttribute) As Boolean
            SyncLock Engine.Lock
                Dim c As Chan = Engine.GetChan(handle)
                If c Is Nothing Then Return False
                Engine.UpdateSlides(c, Engine.Now())
                Return c.Slides.ContainsKey(attrib)
            End SyncLock
        End Function

        ''' <summary>Sets an effect on a channel: its parameters are kept, no sound is processed.</summary>
        Public Shared Function BASS_ChannelSetFX(handle As Integer, type As BASSFXType, priority As Integer) As Integer
            SyncLock Engine.Lock
                Dim c As Chan = Engine.GetChan(handle)
                If c Is Nothing Then Return 0
                Dim fx As Integer = Engine.NewHandle()
                c.Fx(fx) = Nothing
                Engine.FxOwner(fx) = handle
                Return fx
            End SyncLock
        End Function

        Public Shared Function BASS_ChannelRemoveFX(handle As Integer, fx As Integer) As Boolean
            SyncLock Engine.Lock
                Dim c As Chan = Engine.GetChan(handle)
                If c Is Nothing Then Return False
                If Not c.Fx.Remove(fx) Then Return Engine.Fail(BASSError.BASS_ERROR_HANDLE)
                Engine.FxOwner.Remove(fx)
            End SyncLock
            Return Engine.Ok()
        End Function

        Public Shared Function BASS_FXSetParameters(handle As Integer, par As Object) As Boolean
            SyncLock Engine.Lock
                Dim owner As Integer
                If Not Engine.FxOwner.TryGetValue(handle, owner) Then Return Engine.Fail(BASSError.BASS_ERROR_HANDLE)
                Engine.Channels(owner).Fx(handle) = par
            End SyncLock
            Return Engine.Ok()
        End Function

        Public Shared Function BASS_ChannelSetSync(handle As Integer, type As BASSSync, param As Long, proc As SYNCPROC, user As IntPtr) As Integer
            SyncLock Engine.Lock
                Dim c As Chan = Engine.GetChan(handle)
                If c Is Nothing Then Return 0
                Dim s As New SyncItem With {.Handle = Engine.NewHandle(), .Type = type, .Param = param, .Proc = proc, .User = user}
                c.Syncs.Add(s)
                Return s.Handle
            End SyncLock
        End Function

        Public Shared Function BASS_ChannelRemoveSync(handle As Integer, sync As Integer) As Boolean
            SyncLock Engine.Lock
                Dim c As Chan = Engine.GetChan(handle)
                If c Is Nothing Then Return False
                If c.Syncs.RemoveAll(Function(s) s.Handle = sync) = 0 Then Return Engine.Fail(BASSError.BASS_ERROR_HANDLE)
            End SyncLock
            Return Engine.Ok()
        End Function

        ' ---- recording ----

        Public Shared Function BASS_RecordInit(device As Integer) As Boolean
            If device = -1 Then device = 0
            If device < 0 OrElse device >= Engine.Inputs.Length Then Return Engine.Fail(BASSError.BASS_ERROR_DEVICE)
            SyncLock Engine.Lock
                Engine.Inputs(device).Inited = True
                Engine.RecordDevice = device
            End SyncLock
            Return Engine.Ok()
        End Function

        Public Shared Function BASS_RecordFree() As Boolean
            SyncLock Engine.Lock
                Dim now As Long = Engine.Now()
                For Each c As Chan In Engine.Channels.Values.ToList()
                    If c.Kind = ChanKind.Record AndAlso Engine.Channels.ContainsKey(c.Handle) Then Engine.FreeChan(c, now)
                Next
                Engine.Inputs(Engine.RecordDevice).Inited = False
            End SyncLock
            Return Engine.Ok()
        End Function

        Public Shared Function BASS_RecordSetDevice(device As Integer) As Boolean
            If device < 0 OrElse device >= Engine.Inputs.Length Then Return Engine.Fail(BASSError.BASS_ERROR_DEVICE)
            Engine.RecordDevice = device
            Return Engine.Ok()
        End Function

        Public Shared Function BASS_RecordGetDeviceInfo(device As Integer, ByRef info As BASS_DEVICEINFO) As Boolean
            If device < 0 OrElse device >= Engine.Inputs.Length Then Return Engine.Fail(BASSError.BASS_ERROR_DEVICE)
            info = Engine.Inputs(device).Info()
            Return Engine.Ok()
        End Function

        Public Shared Function BASS_RecordGetDeviceInfos() As BASS_DEVICEINFO()
            Engine.Ok()
            Return Engine.Inputs.Select(Function(d) d.Info()).ToArray()
        End Function

        ''' <summary>Name of an input of the recording device, Nothing past the last one.</summary>
        Public Shared Function BASS_RecordGetInputName(input As Integer) As String
            If input < 0 OrElse input >= Engine.InputNames.Length Then
                Engine.Fail(BASSError.BASS_ERROR_ILLPARAM)
                Return Nothing
            End If
            Engine.Ok()
            Return Engine.InputNames(input)
        End Function

        ''' <summary>Flags (type, on/off) and volume of an input; -1 for a bad input.</summary>
        Public Shared Function BASS_RecordGetInput(input As Integer, ByRef volume As Single) As Integer
            If input < 0 OrElse input >= Engine.InputNames.Length Then
                Engine.Fail(BASSError.BASS_ERROR_ILLPARAM)
                Return -1
            End If
            SyncLock Engine.Lock
                volume = Engine.InputVolumes(input)
                Engine.Ok()
                Return Engine.InputFlags(input)
            End SyncLock
        End Function

        Public Shared Function BASS_RecordSetInput(input As Integer, flags As BASSInput, volume As Single) As Boolean
            If input < -1 OrElse input >= Engine.InputNames.Length Then Return Engine.Fail(BASSError.BASS_ERROR_ILLPARAM)
            SyncLock Engine.Lock
                For i As Integer = 0 To Engine.InputNames.Length - 1
                    If input = -1 OrElse i = input Then
                        If volume >= 0 Then Engine.InputVolumes(i) = Math.Min(volume, 1.0F)
                        If (flags And BASSInput.BASS_INPUT_ON) <> 0 Then Engine.InputFlags(i) = (Engine.InputFlags(i) And Not BASSInput.BASS_INPUT_OFF) Or BASSInput.BASS_INPUT_ON
                        If (flags And BASSInput.BASS_INPUT_OFF) <> 0 Then Engine.InputFlags(i) = (Engine.InputFlags(i) And Not BASSInput.BASS_INPUT_ON) Or BASSInput.BASS_INPUT_OFF
                    End If
                Next
            End SyncLock
            Return Engine.Ok()
        End Function

        Public Shared Function BASS_RecordStart(freq As Integer, chans As Integer, flags As BASSFlag, proc As RECORDPROC, user As IntPtr) As Integer
            SyncLock Engine.Lock
                Dim c As Chan = Engine.AddChan(ChanKind.Record, flags, freq, chans)
                c.RecProc = proc
                c.User = user
                If Not c.IsDecode Then c.State = If((flags And BASSFlag.BASS_RECORD_PAUSE) <> 0, BASSActive.BASS_ACTIVE_PAUSED, BASSActive.BASS_ACTIVE_PLAYING)
                Return c.Handle
            End SyncLock
        End Function

        Public Shared Function BASS_RecordStart(freq As Integer, chans As Integer, flags As BASSFlag, period As Integer, proc As RECORDPROC, user As IntPtr) As Integer
            Return BASS_RecordStart(freq, chans, flags, proc, user)
        End Function

    End Class

    Public NotInheritable Class Utils

        Public Shared Function HighWord(dWord As Integer) As Integer
            Return (dWord >> 16) And &HFFFF
        End Function

        Public Shared Function LowWord(dWord As Integer) As Integer
            Return dWord And &HFFFF
        End Function

        Public Shared Function HighWord32(dWord As Integer) As Integer
            Return HighWord(dWord)
        End Function

        Public Shared Function LowWord32(dWord As Integer) As Integer
            Return LowWord(dWord)
        End Function

        ''' <summary>
        ''' Formats seconds by a pattern of H, M, S and F runs, e.g. "HHMMSS" = 01:02:03, "MMSS" = 62:03,
        ''' "MS" = 62:03. Without hours the minutes run on; minutes and seconds after a larger unit have two
        ''' digits, a leading run's length is its minimum digit count; F runs give tenths, hundredths... after a dot.
        ''' </summary>
        Public Shared Function FixTimespan(seconds As Double, Optional format As String = "HHMMSS") As String
            Dim f As String = If(format, "").ToUpperInvariant()
            Dim neg As Boolean = seconds < 0
            Dim ts As TimeSpan = TimeSpan.FromTicks(CLng(Math.Abs(seconds) * TimeSpan.TicksPerSecond))
            Dim hasH As Boolean = f.Contains("H"), hasM As Boolean = f.Contains("M")
            Dim sb As New Text.StringBuilder(If(neg, "-", ""))
            Dim i As Integer = 0
            Dim seen As New HashSet(Of Char)
            While i < f.Length
                Dim ch As Char = f(i)
                Dim n As Integer = 1
                While i + n < f.Length AndAlso f(i + n) = ch
                    n += 1
                End While
                Dim part As String = Nothing
                Select Case If(seen.Add(ch), ch, " "c)
                    Case "H"c : part = Math.Floor(ts.TotalHours).ToString().PadLeft(n, "0"c)
                    Case "M"c : part = If(hasH, ts.Minutes, CInt(Math.Floor(ts.TotalMinutes))).ToString().PadLeft(If(hasH, 2, n), "0"c)
                    Case "S"c : part = If(hasM OrElse hasH, ts.Seconds, CInt(Math.Floor(ts.TotalSeconds))).ToString().PadLeft(If(hasM OrElse hasH, 2, n), "0"c)
                    Case "F"c
                        sb.Append("."c).Append(ts.Milliseconds.ToString("000").PadRight(n, "0"c).Substring(0, n))
                End Select
                If part IsNot Nothing Then
                    If sb.Length > If(neg, 1, 0) Then sb.Append(":"c)
                    sb.Append(part)
                End If
                i += n
            End While
            Return sb.ToString()
        End Function

        ''' <summary>
        ''' Cue points without audio analysis: the start is 0 and the end the file's length, in seconds.
        ''' False when the file is missing.
        ''' </summary>
        Public Shared Function DetectCuePoints(filename As String, blockSize As Single, ByRef cueInPos As Double, ByRef cueOutPos As Double, dBIn As Double, dBOut As Double, Optional findZeroCrossing As Integer = 0) As Boolean
            If String.IsNullOrEmpty(filename) OrElse Not File.Exists(filename) Then Return Engine.Fail(BASSError.BASS_ERROR_FILEOPEN)
            cueInPos = 0
            cueOutPos = Engine.ProbeSeconds(filename)
            Return Engine.Ok()
        End Function

        ''' <summary>File patterns the loaded add-ons read ("*.mp3;*.ogg;..."), with BASS's own first.</summary>
        Public Shared Function BASSAddOnGetSupportedFileExtensions(plugins As Dictionary(Of Integer, String), includeBASS As Boolean) As String
            Dim list As New List(Of String)
            If includeBASS Then list.Add("*.mp3;*.mp2;*.mp1;*.ogg;*.wav;*.aif")
            If plugins IsNot Nothing Then
                For Each p As String In plugins.Values
                    list.Add("*." & Path.GetFileNameWithoutExtension(p).ToLowerInvariant().Replace("bass_", "").Replace("bass", ""))
                Next
            End If
            Return String.Join(";", list)
        End Function

    End Class

    ''' <summary>A timer raising Tick every Interval ms, on the starting thread's context when it has one.</summary>
    Public Class BASSTimer
        Implements IDisposable

        Public Event Tick As EventHandler
        Private _timer As Threading.Timer
        Private _context As Threading.SynchronizationContext
        Private _pending As Integer
        Private _interval As Integer = 50

        Public Sub New()
        End Sub

        Public Sub New(interval As Integer)
            _interval = interval
        End Sub

        Public Property Interval As Integer
            Get
                Return _interval
            End Get
            Set(value As Integer)
                _interval = value
                If _timer IsNot Nothing Then _timer.Change(value, value)
            End Set
        End Property

        Public Property Enabled As Boolean
            Get
                Return _timer IsNot Nothing
            End Get
            Set(value As Boolean)
                If value Then Start() Else [Stop]()
            End Set
        End Property

        Public Sub Start()
            If _timer IsNot Nothing Then Return
            _context = Threading.SynchronizationContext.Current
            _timer = New Threading.Timer(AddressOf OnTimer, Nothing, _interval, _interval)
        End Sub

        Public Sub [Stop]()
            If _timer IsNot Nothing Then _timer.Dispose()
            _timer = Nothing
        End Sub

        Private Sub OnTimer(state As Object)
            If Threading.Interlocked.Exchange(_pending, 1) = 1 Then Return
            If _context Is Nothing Then
                Raise(Nothing)
            Else
                _context.Post(AddressOf Raise, Nothing)
            End If
        End Sub

        Private Sub Raise(state As Object)
            Try
                If _timer IsNot Nothing Then RaiseEvent Tick(Me, EventArgs.Empty)
            Finally
                Threading.Interlocked.Exchange(_pending, 0)
            End Try
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            [Stop]()
        End Sub
    End Class

End Namespace
