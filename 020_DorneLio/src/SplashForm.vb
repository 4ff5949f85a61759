Public Class SplashForm

    Public Sub New()
        InitializeComponent()
        ' Set after InitializeComponent so it overrides any designer value.
        Me.TopMost = True
    End Sub

#Region " Loading "

    Private Sub SplashForm_Load(sender As Object, e As EventArgs) Handles Me.Load

        Me.BackgroundImage = My.Resources.LT_Background
        Me.BackgroundImageLayout = ImageLayout.Center

        ' Overwrites the design-time text so the year follows the system clock.
        lblCopyright.Text = "Copyright " & CStr(Now.Year) & ". All rights reserved." & System.Environment.NewLine
        lblCopyright.Text += "Designed & Developed by Pat Sample."

        ' Read from the assembly at run time, so the label follows each build.
        lblVersion.Text = "Version " & Application.ProductVersion

    End Sub

#End Region

End Class
