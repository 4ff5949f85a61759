' Polls the first attached DirectInput game controller on a BackgroundWorker and turns stick moves
' and button presses into events. The constructor opens and acquires the device, then starts bw.
' ReadPad loops on the worker thread, finds presses that were not held on the previous poll, and
' passes each one on as a ReportProgress code. Report receives those codes through the worker's
' ProgressChanged event and raises joystick_Pressed for directions or button_Pressed for buttons.
' JoyExists is shared by the constructor, the polling loop and GamePadConnected, and CancelReading
' ends the loop.
Imports garraVan
Imports System.ComponentModel
Imports Microsoft.DirectX.DirectInput

Partial Public Class joystick
    ''' <summary>
    ''' Carries "LEFT", "RIGHT", "UP" or "DOWN".
    ''' </summary>
    Public Event joystick_Pressed(ByVal keyName As String)
    ''' <summary>
    ''' Carries the zero-based button index as returned by GetButtons.
    ''' </summary>
    Public Event button_Pressed(ByVal jButton As Integer)
    Private Status As Status_Structure

    Private instance As DeviceInstance
    Private applicationDevice As Device
    Private state As JoystickState

    Private JoyExists As Boolean

    Private WithEvents bw As System.ComponentModel.BackgroundWorker
    Private axisMin As Integer, axisMax As Integer, deadZone As Integer, interval As Integer

    ''' <summary>
    ''' Opens the first attached game controller with its axes in axisMinimum..axisMaximum and
    ''' reads it every pollInterval ms on bw. Without a controller GamePadConnected stays False and
    ''' nothing is read.
    ''' </summary>
    Public Sub New(ByVal windowHandle As IntPtr, ByVal axisMinimum As Integer, ByVal axisMaximum As Integer, ByVal axisDeadZone As Integer, ByVal pollInterval As Integer)
        axisMin = axisMinimum
        axisMax = axisMaximum
        deadZone = axisDeadZone
        interval = pollInterval
        ' The instance field doubles as the loop variable, and Exit For keeps only the first
        ' controller found.
        For Each instance In Manager.GetDevices(DeviceClass.GameControl, EnumDevicesFlags.AttachedOnly)
            applicationDevice = New Device(instance.InstanceGuid)
            applicationDevice.SetDataFormat(DeviceDataFormat.Joystick)
            ' Background with NonExclusive lets polling go on while the window is not focused and
            ' leaves the device usable by others.
            applicationDevice.SetCooperativeLevel(windowHandle, CooperativeLevelFlags.Background Or CooperativeLevelFlags.NonExclusive)
            ' ByDevice with object 0 applies the range to every axis at once.
            applicationDevice.Properties.SetRange(ParameterHow.ByDevice, 0, New InputRange(axisMin, axisMax))
            applicationDevice.Acquire()
            JoyExists = True
            Exit For
        Next
        If JoyExists Then
            bw = New System.ComponentModel.BackgroundWorker
            bw.WorkerReportsProgress = True
            bw.WorkerSupportsCancellation = True
            bw.RunWorkerAsync()
        End If
    End Sub

    ''' <summary>
    ''' Reports each new press once: -4/-3/-2/-1 for LEFT/RIGHT/UP/DOWN when an axis leaves the
    ''' centre by more than a quarter of its range (or the dead zone if larger), the button number
    ''' for a button. Stops on cancel or when the controller is lost.
    ''' </summary>
    Private Sub ReadPad(ByVal sender As Object, ByVal e As DoWorkEventArgs) Handles bw.DoWork
        ' Example: a range of -1000..1000 with dead zone 100 gives centre 0 and threshold max(100,
        ' 500) = 500, so X below -500 counts as LEFT.
        Dim centre As Integer = (axisMin + axisMax) \ 2
        Dim threshold As Integer = Math.Max(deadZone, (axisMax - axisMin) \ 4)
        ' Slots 0-3 are LEFT/RIGHT/UP/DOWN and 4-35 hold up to 32 buttons; subtracting 4 later
        ' gives codes -4..-1 and 0..31.
        Dim wasDown(35) As Boolean
        Do Until bw.CancellationPending
            Try
                applicationDevice.Poll()
            Catch ex As Exception
                JoyExists = False
                Exit Do
            End Try
            state = applicationDevice.CurrentJoystickState
            ' A fresh array each pass means that after wasDown takes it over, the next pass cannot
            ' overwrite it.
            Dim isDown(35) As Boolean
            isDown(0) = state.X < centre - threshold
            isDown(1) = state.X > centre + threshold
            isDown(2) = state.Y < centre - threshold
            isDown(3) = state.Y > centre + threshold
            Dim buttons() As Byte = state.GetButtons()
            For b As Integer = 0 To Math.Min(buttons.Length, 32) - 1
                isDown(4 + b) = evalueButton(buttons(b))
            Next
            For i As Integer = 0 To 35
                If isDown(i) AndAlso Not wasDown(i) Then bw.ReportProgress(i - 4)
            Next
            wasDown = isDown
            ' The interval sets the polling rate, and a cancel is seen only after this sleep ends.
            Threading.Thread.Sleep(interval)
        Loop
    End Sub

    Private Sub Report(ByVal sender As Object, ByVal e As System.ComponentModel.ProgressChangedEventArgs) Handles bw.ProgressChanged
        ' The code is matched by its string form; anything outside -4..-1 is a button index.
        Select Case e.ProgressPercentage.ToString
            Case "-4"
                RaiseEvent joystick_Pressed("LEFT")
            Case "-3"
                RaiseEvent joystick_Pressed("RIGHT")
            Case "-2"
                RaiseEvent joystick_Pressed("UP")
            Case "-1"
                RaiseEvent joystick_Pressed("DOWN")
            Case Else

                RaiseEvent button_Pressed(CInt(e.ProgressPercentage.ToString))
        End Select
    End Sub

    Public ReadOnly Property StatusInformation() As Status_Structure
        Get
            Return Status
        End Get
    End Property

    Public ReadOnly Property GamePadConnected() As Boolean
        Get
            Return JoyExists
        End Get
    End Property

    Public WriteOnly Property CancelReading() As Boolean
        Set(ByVal value As Boolean)
            ' Only setting True while a worker exists cancels; with no controller bw is Nothing
            ' and this does nothing.
            If value And bw Is Nothing = False Then
                If bw.IsBusy Then
                    bw.CancelAsync()
                End If
            End If
        End Set
    End Property

    Public ReadOnly Property GamePadName() As String
        Get
            Return applicationDevice.Properties.ProductName
        End Get
    End Property

    ''' <summary>
    ''' Any nonzero state byte counts as pressed.
    ''' </summary>
    Private Function evalueButton(ByVal buttonState As Byte) As Boolean
        If buttonState > 0 Then
            Return True
        Else
            Return False
        End If
    End Function


End Class
