''' <summary>
''' Splash form that, when loaded, centers its background image and fills in the author and version
''' labels.
''' </summary>
Public Class FormSplash

    Private Sub FormSplashLoad(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.BackgroundImage = My.Resources.ImageResources.rdj_splash
        Me.BackgroundImageLayout = ImageLayout.Center
        lbAuthor.Text = "2009-2015, All rights reserved, Jordan Example" & Environment.NewLine
        lbAuthor.Text &= "http://www.stationsoft.example"
        ' Prefixes the application's product version with "v".
        lbVersion.Text = "v" & Application.ProductVersion
    End Sub

End Class
