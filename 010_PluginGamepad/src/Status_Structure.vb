''' <summary>
''' Pairs a screen point with an integer acceleration value; joystick.StatusInformation returns one.
''' </summary>
Public Structure Status_Structure
    Public Position As System.Drawing.Point
    Public Accleration As Integer
End Structure
