Imports garraVan
Imports System.ComponentModel
Imports Microsoft.DirectX.DirectInput

Partial Public Class joystick
    Public Event joystick_Pressed(ByVal keyName As String)
    Public Event button_Pressed(ByVal jButton As Integer)
    Private Status As Status_Structure

    Private instance As DeviceInstance
    Private applicationDevice As Device
    Private state As JoystickState

    Private JoyExists As Boolean

    Private WithEvents bw As System.ComponentModel.BackgroundWorker

    ''' <summary>
    ''' Negative progress values carry directions, -4 left to -1 down; every other value, zero
    ''' included, is passed on as a button number.
    ''' </summary>
    Private Sub Report(ByVal sender As Object, ByVal e As System.ComponentModel.ProgressChangedEventArgs) Handles bw.ProgressChanged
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
            ' Cancels only when True is assigned and a worker exists. CancelAsync throws unless
            ' the worker supports cancellation, and it only requests a stop that the work loop
            ' must check.
            If value And bw Is Nothing = False Then
                If bw.IsBusy Then
                    bw.CancelAsync()
                End If
            End If
        End Set
    End Property

    Public ReadOnly Property GamePadName() As String
        Get
            ' Reads applicationDevice directly, so this fails while no device is assigned.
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
