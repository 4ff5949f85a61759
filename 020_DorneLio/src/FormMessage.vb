' Shows a small, semi-transparent toast window near the bottom-right corner of the working area
' with a title, a message and an optional picture, then closes it after a set number of seconds or
' when its labels or picture are clicked. The constructor fills the controls through the
' write-only ShowInfo property, which also starts the Tmr countdown. Tmr_Tick and the click
' handlers all end in Close, and FormClosing then disposes the timer, labels, picture and loaded
' image. The window appears without taking focus.
Imports System.IO
Imports garraVan

Partial Public Class FormMessage
    Private Const WS_EX_TRANSPARENT As Integer = &H20
    ''' <summary>
    ''' Counts down the display time; its Tick closes the form, and FormClosing disposes it.
    ''' </summary>
    Private WithEvents Tmr As New Timer

    Public Sub New(title As String, message As String, iDuration As Int32, Optional ByVal iconPath As String = Nothing)
        Me.InitializeComponent()
        If Me.InvokeRequired Then
            Dim d As New dlgUpdateUI(AddressOf ShowMessage)
            Me.Invoke(d, New Object() {title, message, iDuration, iconPath})
        Else
            ' Places the form 5 pixels in from the right and bottom edges of the primary screen's
            ' working area; Load later moves it flush against the working area of the screen the
            ' form is on.
            Me.Left = Screen.PrimaryScreen.WorkingArea.Width - (Width + 5)
            Me.Top = Screen.PrimaryScreen.WorkingArea.Height - (Height + 5)
            ' Assigning True is what runs the setter's work; any other value would leave the
            ' labels empty and the timer stopped.
            ShowInfo(title, message, iDuration, iconPath) = True
        End If
    End Sub

    Private Sub FormMessage_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Opacity = 0.8
        FormBorderStyle = FormBorderStyle.None
        StartPosition = FormStartPosition.Manual

        Dim workArea As Rectangle = Screen.GetWorkingArea(Me)
        Me.Location = New Point((workArea.Right - Me.Width), (workArea.Bottom - Me.Height))
    End Sub

    Private Delegate Sub dlgUpdateUI(ByVal title As String, ByVal message As String, iDuration As Int32, ByVal iconPath As String)

    Private WriteOnly Property ShowInfo(title As String, message As String, iDuration As Int32, Optional ByVal iconPath As String = Nothing) As Boolean
        Set(value As Boolean)
            If value Then
                lbArtist.Text = title
                lbTitle.Text = message
                ' Converts the duration from seconds to milliseconds, so 5 becomes 5000.
                Tmr.Interval = TimeSpan.FromSeconds(iDuration).TotalMilliseconds
                Tmr.Start()

                ' With no iconPath the picture box keeps the image it already has; a name not
                ' found under Vars.ArtworkPath falls back to the no_image resource.
                If (iconPath IsNot Nothing) Then
                    If File.Exists(Path.Combine(Vars.ArtworkPath, iconPath)) Then
                        ' Image.FromFile keeps the file open until the image is disposed in
                        ' FormClosing.
                        pbAlbumArt.Image = Image.FromFile(Path.Combine(Vars.ArtworkPath, iconPath))
                    Else
                        pbAlbumArt.Image = My.Resources.ImageResources.no_image
                    End If
                End If
            End If
        End Set
    End Property

    Protected Overrides ReadOnly Property CreateParams() As CreateParams
        Get
            Dim baseParams As CreateParams = MyBase.CreateParams
            ' Adds the WS_EX_TRANSPARENT extended window style to the handle this form creates.
            baseParams.ExStyle = baseParams.ExStyle Or WS_EX_TRANSPARENT
            Return baseParams
        End Get
    End Property

    Protected Overrides ReadOnly Property ShowWithoutActivation As Boolean
        Get
            Return True
        End Get
    End Property

    Private Sub lbArtist_Click(sender As Object, e As EventArgs) Handles lbArtist.Click
        Me.Close()
    End Sub

    Private Sub lbTitle_Click(sender As Object, e As EventArgs) Handles lbTitle.Click
        Me.Close()
    End Sub

    Private Sub FormMessage_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing
        Tmr.Dispose()
        lbTitle.Dispose()
        lbArtist.Dispose()
        If pbAlbumArt.Image IsNot Nothing Then pbAlbumArt.Image.Dispose()
        pbAlbumArt.Dispose()
    End Sub

    Private Sub pbAlbumArt_Click(sender As Object, e As EventArgs) Handles pbAlbumArt.Click
        Me.Close()
    End Sub

    Private Sub Tmr_Tick(sender As Object, e As EventArgs) Handles Tmr.Tick
        Close()
    End Sub
End Class
