' Stand-in for Managed DirectX 1.1 DirectInput (Microsoft.DirectX.DirectInput), which no registry serves.
' Only the members that 010_PluginGamepad's joystick calls. No hardware is read: a game controller is
' attached by adding a DeviceInstance to Manager.Attached, and its State (raw axes 0..65535, buttons)
' is what the Device reports, scaled to the range set with Properties.SetRange.

Namespace Microsoft.DirectX.DirectInput

    Public Enum DeviceClass
        All = 0
        Other = 1
        Pointer = 2
        Keyboard = 3
        GameControl = 4
    End Enum

    Public Enum EnumDevicesFlags
        AllDevices = 0
        AttachedOnly = 1
    End Enum

    Public Enum CooperativeLevelFlags
        Exclusive = 1
        NonExclusive = 2
        Foreground = 4
        Background = 8
        NoWindowsKey = 16
    End Enum

    Public Enum DeviceDataFormat
        Mouse = 1
        Keyboard = 2
        Joystick = 3
    End Enum

    Public Enum ParameterHow
        ByDevice = 0
        ByOffset = 1
        ById = 2
    End Enum

    Public Structure InputRange
        Public Min As Integer
        Public Max As Integer
        Public Sub New(min As Integer, max As Integer)
            Me.Min = min
            Me.Max = max
        End Sub
    End Structure

    ''' <summary>The state of a game controller: axes X and Y, and 32 buttons (non-zero = pressed).</summary>
    Public Class JoystickState
        Public X As Integer = 32767
        Public Y As Integer = 32767
        Public Buttons(31) As Byte
        Public Function GetButtons() As Byte()
            Return CType(Buttons.Clone(), Byte())
        End Function
    End Class

    Public Class DeviceInstance
        Public Property InstanceGuid As Guid
        Public Property ProductName As String
        ''' <summary>Raw state of the attached controller.</summary>
        Public Property State As New JoystickState
        Public Sub New(guid As Guid, productName As String)
            InstanceGuid = guid
            Me.ProductName = productName
        End Sub
    End Class

    Public Class Manager
        ''' <summary>Attached controllers; none unless added.</summary>
        Public Shared ReadOnly Property Attached As New List(Of DeviceInstance)

        Public Shared Function GetDevices(deviceClass As DeviceClass, flags As EnumDevicesFlags) As List(Of DeviceInstance)
            Dim found As New List(Of DeviceInstance)
            If deviceClass = DeviceClass.GameControl OrElse deviceClass = DeviceClass.All Then found.AddRange(Attached)
            Return found
        End Function
    End Class

    Public Class DeviceProperties
        Friend Range As New InputRange(0, 65535)
        Public Property ProductName As String
        Public Sub SetRange(how As ParameterHow, obj As Integer, range As InputRange)
            Me.Range = range
        End Sub
    End Class

    Public Class InputLostException
        Inherits Exception
        Public Sub New()
            MyBase.New("The device is not acquired or no longer attached.")
        End Sub
    End Class

    Public Class Device
        Private ReadOnly instance As DeviceInstance
        Private format As DeviceDataFormat = 0
        Private acquired As Boolean = False
        Private current As New JoystickState
        Public ReadOnly Property Properties As New DeviceProperties

        Public Sub New(guid As Guid)
            instance = Manager.Attached.Find(Function(d) d.InstanceGuid = guid)
            If instance Is Nothing Then Throw New ArgumentException("No attached device has this instance GUID.")
            Properties.ProductName = instance.ProductName
        End Sub

        Public Sub SetDataFormat(df As DeviceDataFormat)
            format = df
        End Sub

        Public Sub SetCooperativeLevel(hwnd As IntPtr, flags As CooperativeLevelFlags)
        End Sub

        Public Sub Acquire()
            If format = 0 Then Throw New InvalidOperationException("SetDataFormat must be called before Acquire.")
            acquired = True
        End Sub

        ''' <summary>Reads the controller: axes scaled from 0..65535 to the set range.</summary>
        Public Sub Poll()
            If Not acquired OrElse Not Manager.Attached.Contains(instance) Then Throw New InputLostException()
            Dim r As InputRange = Properties.Range
            Dim s As New JoystickState
            s.X = r.Min + CInt(CLng(instance.State.X) * (r.Max - r.Min) \ 65535)
            s.Y = r.Min + CInt(CLng(instance.State.Y) * (r.Max - r.Min) \ 65535)
            s.Buttons = instance.State.GetButtons()
            current = s
        End Sub

        Public ReadOnly Property CurrentJoystickState As JoystickState
            Get
                Return current
            End Get
        End Property
    End Class

End Namespace
