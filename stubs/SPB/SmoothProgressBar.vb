' Stand-in for SPB.SmoothProgressBar, which no registry serves. Only the members its callers use:
' Value (0..Maximum) is drawn as a bar over a background, each filled with its two-colour gradient.
Imports System.Drawing
Imports System.Drawing.Drawing2D
Imports System.Windows.Forms

Namespace SPB

    Public Class SmoothProgressBar
        Inherits UserControl

        Public Enum ColorStyle
            Smooth
            Solid
        End Enum

        Private _value As Integer
        Private _maximum As Integer = 100

        Public Sub New()
            SetStyle(ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.UserPaint Or ControlStyles.ResizeRedraw, True)
        End Sub

        Public Property Value As Integer
            Get
                Return _value
            End Get
            Set(v As Integer)
                _value = Math.Max(0, Math.Min(v, _maximum))
                Invalidate()
            End Set
        End Property

        Public Property Maximum As Integer
            Get
                Return _maximum
            End Get
            Set(v As Integer)
                _maximum = Math.Max(0, v)
                If _value > _maximum Then _value = _maximum
                Invalidate()
            End Set
        End Property

        Public Property BackColor1 As Color = Color.Black
        Public Property BackColor2 As Color = Color.Black
        Public Property BackGradientMode As LinearGradientMode = LinearGradientMode.Vertical
        Public Property BarColor1 As Color = Color.GreenYellow
        Public Property BarColor2 As Color = Color.Red
        Public Property BarColorStyle As ColorStyle = ColorStyle.Smooth

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            If Width <= 0 OrElse Height <= 0 Then Return
            Dim all As New Rectangle(0, 0, Width, Height)
            Using b As New LinearGradientBrush(all, BackColor1, BackColor2, BackGradientMode)
                e.Graphics.FillRectangle(b, all)
            End Using
            If _maximum <= 0 OrElse _value <= 0 Then Return
            Dim w As Integer = CInt(Width * (_value / _maximum))
            If w <= 0 Then Return
            If BarColorStyle = ColorStyle.Smooth Then
                ' The gradient spans the whole width, so the bar's end colour shows how far it has gone.
                Using b As New LinearGradientBrush(all, BarColor1, BarColor2, LinearGradientMode.Horizontal)
                    e.Graphics.FillRectangle(b, 0, 0, w, Height)
                End Using
            Else
                Using b As New SolidBrush(BarColor1)
                    e.Graphics.FillRectangle(b, 0, 0, w, Height)
                End Using
            End If
        End Sub

    End Class

End Namespace
