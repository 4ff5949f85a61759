Imports System.ComponentModel
Imports System.Drawing.Drawing2D

Namespace Evritec.Forms.Controls

    ''' <summary>
    ''' A panel painted with a gradient from BackColour1 to BackColour2, as GradientLabel is.
    ''' </summary>
    Public Class GradientPanel
        Inherits Panel

        Public Sub New()
            MyBase.New()
            SetStyle(ControlStyles.DoubleBuffer Or ControlStyles.AllPaintingInWmPaint Or ControlStyles.ResizeRedraw Or ControlStyles.UserPaint, True)
        End Sub

        Private _BackColour1 As Color = SystemColors.Window
        <Browsable(True), Category("Appearance")>
        Public Property BackColour1() As Color
            Get
                Return _BackColour1
            End Get
            Set(value As Color)
                _BackColour1 = value
                Invalidate()
            End Set
        End Property

        Private _BackColour2 As Color = SystemColors.Window
        <Browsable(True), Category("Appearance")>
        Public Property BackColour2() As Color
            Get
                Return _BackColour2
            End Get
            Set(value As Color)
                _BackColour2 = value
                Invalidate()
            End Set
        End Property

        Private _GradientMode As LinearGradientMode = LinearGradientMode.Vertical
        <Browsable(True), Category("Appearance")>
        Public Property GradientMode() As LinearGradientMode
            Get
                Return _GradientMode
            End Get
            Set(value As LinearGradientMode)
                _GradientMode = value
                Invalidate()
            End Set
        End Property

        Protected Overrides Sub OnPaintBackground(e As PaintEventArgs)
            If ClientRectangle.Width = 0 OrElse ClientRectangle.Height = 0 Then Return
            Using brush As New LinearGradientBrush(ClientRectangle, BackColour1, BackColour2, GradientMode)
                e.Graphics.FillRectangle(brush, ClientRectangle)
            End Using
        End Sub

    End Class

End Namespace
