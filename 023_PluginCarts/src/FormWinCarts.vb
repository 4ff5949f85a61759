''' <summary>
''' Keeps a tray-icon window alive: a user close only hides it, and each tray icon click toggles
''' visibility. Both handlers lack Handles clauses, so they run only once attached with AddHandler.
''' </summary>
Public Class FormWinCarts

    Public Sub New()
        ' Aquesta crida és exigida pel disenyador.
        InitializeComponent()

        ' Afegiu el codi d'inicialització després d'InitializeComponent().
        notifyIcon1.Visible = True
    End Sub

    Public Sub FormWinCartsFormClosing(ByVal sender As Object, ByVal e As FormClosingEventArgs)
        If e.CloseReason = CloseReason.UserClosing Then
            Me.Visible = False
            e.Cancel = True
        End If
    End Sub

    Public Sub NotifyIcon1MouseClick(ByVal sender As Object, ByVal e As MouseEventArgs)
        If Me.Visible = True Then
            Me.Visible = False
        Else
            Me.Visible = True
        End If
    End Sub

End Class
