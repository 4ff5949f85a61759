' Stand-in for Microsoft.Web.WebView2.WinForms.WebView2, the Edge-based browser control, with the
' members its callers use. There is no browser engine: the control keeps the address it is sent
' to (Source), shows it, and Reload goes to the same address again.
Imports System.ComponentModel
Imports System.Threading.Tasks

Public Class WebView2
    Inherits Control
    Implements ISupportInitialize

    Private ReadOnly addressLabel As New Label With {.Dock = DockStyle.Fill, .TextAlign = ContentAlignment.MiddleCenter}
    Private _source As Uri

    Public Sub New()
        Controls.Add(addressLabel)
    End Sub

    Public Property CreationProperties As Object
    Public Property ZoomFactor As Double = 1.0R

    Public Property DefaultBackgroundColor As Color
        Get
            Return BackColor
        End Get
        Set(value As Color)
            BackColor = value
        End Set
    End Property

    ''' <summary>The address shown; setting it navigates there.</summary>
    Public Property Source As Uri
        Get
            Return _source
        End Get
        Set(value As Uri)
            _source = value
            addressLabel.Text = If(value Is Nothing, "", value.AbsoluteUri)
        End Set
    End Property

    Public Sub Reload()
        Source = _source
    End Sub

    Public Function EnsureCoreWebView2Async(Optional environment As Object = Nothing) As Task
        Return Task.FromResult(True)
    End Function

    Public Sub BeginInit() Implements ISupportInitialize.BeginInit
    End Sub

    Public Sub EndInit() Implements ISupportInitialize.EndInit
    End Sub
End Class
