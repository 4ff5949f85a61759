''' <summary>
''' Shows the carts in their own window, which hides instead of closing unless CloseMe is set to
''' True first; in that case it removes and disposes the tray icon. Clicking the tray icon shows and
''' raises the window again, and loading applies the always-on-top setting.
''' </summary>
Public Class FormWinCarts
    Friend CloseMe As Boolean = False

    Public Sub New()
        Me.InitializeComponent()
        Me.notifyIcon1.Visible = True
    End Sub

    Public Sub FormWinCartsFormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing
        If Not CloseMe Then
            Me.Visible = False
            e.Cancel = True
        Else
            Me.notifyIcon1.Visible = False
            Me.notifyIcon1.Dispose()
        End If

    End Sub

    Public Sub NotifyIcon1MouseClick(sender As Object, e As MouseEventArgs) Handles notifyIcon1.MouseClick
        If Not Me.Visible Then Me.Visible = True
        Me.BringToFront()
    End Sub

    Private Sub FormWinCarts_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.TopMost = garraVan.Vars.AlwaysOnTop
        Me.BringToFront()
    End Sub
End Class
