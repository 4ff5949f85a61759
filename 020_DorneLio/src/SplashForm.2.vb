' Splash window that stays on top of other windows and, on load, shows a centered background
' bitmap, the current year and the application's product version.
Partial Public Class SplashForm

    Public Sub New()
        InitializeComponent()
        Me.TopMost = True
    End Sub

    Private Sub SplashForm_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
        Me.BackgroundImage = ImageResources.Bitmap78
        Me.BackgroundImageLayout = ImageLayout.Center
        lblCopyright.Text = "" & CStr(Now.Year) & "" & Environment.NewLine
        lblCopyright.Text &= ""
        lblVersion.Text = "" & Application.ProductVersion
    End Sub

End Class
