' Stand-in for radio42.Multimedia.Midi (the MIDI part of Bass.Net), which no registry serves.
' Only the members that 021_PluginMidiController calls. No MIDI driver: input devices are the names in
' Midi.InputDevices; an opened and started input keeps its MIDIINPROC, and Midi.InputShortMessage
' delivers a message to it as the driver would (MM_MIM_DATA, packed bytes in param1, time in param2).

Namespace radio42.Multimedia.Midi

    Public Enum MIDIError
        MMSYSERR_NOERROR = 0
        MMSYSERR_BADDEVICEID = 2
        MMSYSERR_ALLOCATED = 4
        MMSYSERR_INVALHANDLE = 5
    End Enum

    Public Enum MIDIFlags
        MIDI_IO_STATUS = &H20
    End Enum

    Public Enum MIDIMessage
        MM_MIM_OPEN = &H3C1
        MM_MIM_CLOSE = &H3C2
        MM_MIM_DATA = &H3C3
        MM_MIM_LONGDATA = &H3C4
        MM_MIM_ERROR = &H3C5
        MM_MIM_LONGERROR = &H3C6
    End Enum

    Public Enum MIDIStatus
        NOTE_OFF = &H80
        NOTE_ON = &H90
        AFTERTOUCH = &HA0
        CONTROL_CHANGE = &HB0
        PROGRAM_CHANGE = &HC0
        CHANNEL_PRESSURE = &HD0
        PITCH_BEND = &HE0
        SYSTEM = &HF0
    End Enum

    Public Delegate Sub MIDIINPROC(handle As IntPtr, msg As MIDIMessage, user As IntPtr, param1 As IntPtr, param2 As IntPtr)

    Public Class MIDI_INCAPS
        Public name As String = ""
    End Class

    ''' <summary>Declared by the plug-in; not used by it.</summary>
    Public Class MidiInputDevice
    End Class

    ''' <summary>A channel message: status byte (type and channel) and two data bytes.</summary>
    Public Class MidiShortMessage
        Private ReadOnly status As Integer
        Private ReadOnly data1 As Byte
        Private ReadOnly data2 As Byte
        Public ReadOnly Property Timestamp As Long

        ''' <summary>From the driver's MM_MIM_DATA values; a message without a status byte (running status) takes the previous one's.</summary>
        Public Sub New(param1 As IntPtr, param2 As IntPtr, previous As MidiShortMessage)
            Dim packed As Integer = param1.ToInt32()
            status = packed And &HFF
            data1 = CByte((packed >> 8) And &H7F)
            data2 = CByte((packed >> 16) And &H7F)
            If status < &H80 AndAlso previous IsNot Nothing Then
                data2 = data1
                data1 = CByte(status)
                status = previous.status
            End If
            Timestamp = param2.ToInt64()
        End Sub

        Public Sub New(status As MIDIStatus, channel As Integer, data1 As Byte, data2 As Byte, timestamp As Long)
            Me.status = CInt(status) Or (channel And &HF)
            Me.data1 = data1
            Me.data2 = data2
            Me.Timestamp = timestamp
        End Sub

        Public ReadOnly Property StatusType As MIDIStatus
            Get
                Return CType(status And &HF0, MIDIStatus)
            End Get
        End Property

        Public ReadOnly Property Note As Byte
            Get
                Return data1
            End Get
        End Property

        Public ReadOnly Property Velocity As Byte
            Get
                Return data2
            End Get
        End Property
    End Class

    Public Class Midi

        ''' <summary>Names of the MIDI input devices present; none unless added.</summary>
        Public Shared ReadOnly Property InputDevices As New List(Of String)

        Private Class OpenInput
            Public Device As Integer
            Public Proc As MIDIINPROC
            Public User As IntPtr
            Public Started As Boolean
            Public StartTime As Date
        End Class

        Private Shared ReadOnly Inputs As New Dictionary(Of IntPtr, OpenInput)
        Private Shared nextHandle As Integer = 0

        Public Shared Function MIDI_InGetNumDevs() As Integer
            Return InputDevices.Count
        End Function

        Public Shared Function MIDI_InGetDevCaps(deviceID As Integer, inCaps As MIDI_INCAPS) As MIDIError
            If deviceID < 0 OrElse deviceID >= InputDevices.Count Then Return MIDIError.MMSYSERR_BADDEVICEID
            inCaps.name = InputDevices(deviceID)
            Return MIDIError.MMSYSERR_NOERROR
        End Function

        Public Shared Function MIDI_InOpen(ByRef handle As IntPtr, deviceID As Integer, proc As MIDIINPROC, user As IntPtr, flags As MIDIFlags) As MIDIError
            If deviceID < 0 OrElse deviceID >= InputDevices.Count Then Return MIDIError.MMSYSERR_BADDEVICEID
            SyncLock Inputs
                For Each i In Inputs.Values
                    If i.Device = deviceID Then Return MIDIError.MMSYSERR_ALLOCATED
                Next
                nextHandle += 1
                handle = New IntPtr(nextHandle)
                Inputs(handle) = New OpenInput With {.Device = deviceID, .Proc = proc, .User = user}
            End SyncLock
            proc?.Invoke(handle, MIDIMessage.MM_MIM_OPEN, user, IntPtr.Zero, IntPtr.Zero)
            Return MIDIError.MMSYSERR_NOERROR
        End Function

        Public Shared Function MIDI_InStart(handle As IntPtr) As MIDIError
            SyncLock Inputs
                If Not Inputs.ContainsKey(handle) Then Return MIDIError.MMSYSERR_INVALHANDLE
                Inputs(handle).Started = True
                Inputs(handle).StartTime = Now
            End SyncLock
            Return MIDIError.MMSYSERR_NOERROR
        End Function

        Public Shared Function MIDI_InReset(handle As IntPtr) As MIDIError
            SyncLock Inputs
                If Not Inputs.ContainsKey(handle) Then Return MIDIError.MMSYSERR_INVALHANDLE
                Inputs(handle).Started = False
            End SyncLock
            Return MIDIError.MMSYSERR_NOERROR
        End Function

        Public Shared Function MIDI_InClose(handle As IntPtr) As MIDIError
            Dim input As OpenInput
            SyncLock Inputs
                If Not Inputs.TryGetValue(handle, input) Then Return MIDIError.MMSYSERR_INVALHANDLE
                Inputs.Remove(handle)
            End SyncLock
            input.Proc?.Invoke(handle, MIDIMessage.MM_MIM_CLOSE, input.User, IntPtr.Zero, IntPtr.Zero)
            Return MIDIError.MMSYSERR_NOERROR
        End Function

        ''' <summary>
        ''' What a device sends: delivers status/data1/data2 to every started input of deviceID,
        ''' on a thread of its own as a driver does. Returns how many inputs got it.
        ''' </summary>
        Public Shared Function InputShortMessage(deviceID As Integer, status As Integer, data1 As Integer, data2 As Integer) As Integer
            Dim targets As New List(Of KeyValuePair(Of IntPtr, OpenInput))
            SyncLock Inputs
                For Each kv In Inputs
                    If kv.Value.Device = deviceID AndAlso kv.Value.Started Then targets.Add(kv)
                Next
            End SyncLock
            Dim packed As New IntPtr((status And &HFF) Or ((data1 And &H7F) << 8) Or ((data2 And &H7F) << 16))
            For Each kv In targets
                Dim t As New Threading.Thread(Sub() kv.Value.Proc(kv.Key, MIDIMessage.MM_MIM_DATA, kv.Value.User, packed, New IntPtr(CLng((Now - kv.Value.StartTime).TotalMilliseconds))))
                t.Start()
                t.Join()
            Next
            Return targets.Count
        End Function

    End Class

End Namespace
