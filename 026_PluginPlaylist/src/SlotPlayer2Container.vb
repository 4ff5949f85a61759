' Adds one extended window style to the parameters used when this container's window is created.
Imports System.Windows.Forms

Public Class SlotPlayer2Container

    Protected Overrides ReadOnly Property CreateParams() As CreateParams
        Get
            Dim cp As CreateParams = MyBase.CreateParams
            ' Or keeps the base class's existing extended styles intact.
            cp.ExStyle = cp.ExStyle Or &H2000000
            Return cp
        End Get
    End Property

End Class
