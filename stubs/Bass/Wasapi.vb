' Stand-in for the BASS sound library (no sound device; plays nothing).
' BASSWASAPI: a device list with one default output and one default input, mute and notify.
Namespace Un4seen.BassWasapi

    <Flags> Public Enum BASSWASAPIInit
        BASS_WASAPI_SHARED = 0
        BASS_WASAPI_EXCLUSIVE = 1
    End Enum

    Public Enum BASSWASAPINotify
        BASS_WASAPI_NOTIFY_ENABLED = 0
        BASS_WASAPI_NOTIFY_DISABLED = 1
        BASS_WASAPI_NOTIFY_DEFOUTPUT = 2
        BASS_WASAPI_NOTIFY_DEFINPUT = 3
        BASS_WASAPI_NOTIFY_FAIL = &H100
    End Enum

    <Flags> Public Enum BASSWASAPIVolume
        BASS_WASAPI_CURVE_DB = 0
        BASS_WASAPI_CURVE_LINEAR = 1
        BASS_WASAPI_VOL_SESSION = 8
    End Enum

    Public Enum BASSWASAPIDeviceType
        BASS_WASAPI_TYPE_NETWORKDEVICE = 0
        BASS_WASAPI_TYPE_SPEAKERS = 1
        BASS_WASAPI_TYPE_LINELEVEL = 2
    End Enum

    <Flags> Public Enum BASSWASAPIDeviceInfo
        BASS_DEVICE_UNKNOWN = 0
        BASS_DEVICE_ENABLED = 1
        BASS_DEVICE_DEFAULT = 2
        BASS_DEVICE_INIT = 4
        BASS_DEVICE_LOOPBACK = 8
        BASS_DEVICE_INPUT = 16
    End Enum

    Public Delegate Function WASAPIPROC(buffer As IntPtr, length As Integer, user As IntPtr) As Integer
    Public Delegate Sub WASAPINOTIFYPROC(notify As BASSWASAPINotify, device As Integer, user As IntPtr)

    Public Class BASS_WASAPI_DEVICEINFO
        Public name As String
        Public id As String
        Public type As BASSWASAPIDeviceType
        Public flags As BASSWASAPIDeviceInfo
        Public mixfreq As Integer = 44100
        Public mixchans As Integer = 2
        Public ReadOnly Property IsEnabled As Boolean
            Get
                Return (flags And BASSWASAPIDeviceInfo.BASS_DEVICE_ENABLED) <> 0
            End Get
        End Property
        Public ReadOnly Property IsDefault As Boolean
            Get
                Return (flags And BASSWASAPIDeviceInfo.BASS_DEVICE_DEFAULT) <> 0
            End Get
        End Property
        Public ReadOnly Property IsInput As Boolean
            Get
                Return (flags And BASSWASAPIDeviceInfo.BASS_DEVICE_INPUT) <> 0
            End Get
        End Property
        Public Overrides Function ToString() As String
            Return name
        End Function
    End Class

    Public Class BASS_WASAPI_INFO
        Public freq As Integer = 44100
        Public chans As Integer = 2
    End Class

    Public NotInheritable Class BassWasapi
        Private Shared ReadOnly Devices As BASS_WASAPI_DEVICEINFO() = {
            New BASS_WASAPI_DEVICEINFO With {.name = "Default", .id = "default-output", .type = BASSWASAPIDeviceType.BASS_WASAPI_TYPE_SPEAKERS,
                .flags = BASSWASAPIDeviceInfo.BASS_DEVICE_ENABLED Or BASSWASAPIDeviceInfo.BASS_DEVICE_DEFAULT},
            New BASS_WASAPI_DEVICEINFO With {.name = "Default", .id = "default-input", .type = BASSWASAPIDeviceType.BASS_WASAPI_TYPE_LINELEVEL,
                .flags = BASSWASAPIDeviceInfo.BASS_DEVICE_ENABLED Or BASSWASAPIDeviceInfo.BASS_DEVICE_DEFAULT Or BASSWASAPIDeviceInfo.BASS_DEVICE_INPUT}}
        Private Shared _device As Integer = 0
        Private Shared _muted As Boolean
        Private Shared _notify As WASAPINOTIFYPROC

        Public Shared Function BASS_WASAPI_GetDeviceInfo(device As Integer, ByRef info As BASS_WASAPI_DEVICEINFO) As Boolean
            If device < 0 OrElse device >= Devices.Length Then Return False
            Dim d As BASS_WASAPI_DEVICEINFO = Devices(device)
            info = New BASS_WASAPI_DEVICEINFO With {.name = d.name, .id = d.id, .type = d.type, .flags = d.flags}
            Return True
        End Function

        Public Shared Function BASS_WASAPI_SetDevice(device As Integer) As Boolean
            If device < 0 OrElse device >= Devices.Length Then Return False
            _device = device
            Return True
        End Function

        Public Shared Function BASS_WASAPI_Free() As Boolean
            Return True
        End Function

        Public Shared Function BASS_WASAPI_SetMute(mode As BASSWASAPIVolume, mute As Boolean) As Boolean
            _muted = mute
            Return True
        End Function

        Public Shared Function BASS_WASAPI_SetNotify(proc As WASAPINOTIFYPROC, user As IntPtr) As Boolean
            _notify = proc
            Return True
        End Function
    End Class

End Namespace
