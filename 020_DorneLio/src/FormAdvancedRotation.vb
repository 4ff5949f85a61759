''' <summary>
''' Declares a public class whose body adds no members or behavior of its own.
''' </summary>
Public Class FormAdvancedRotation

End Class
