' Draws a label whose background is a linear gradient from BackColour1 to BackColour2 across the
' whole client area, in the direction set by GradientMode. The constructor turns on user painting
' with double buffering and resize redraws, so OnPaintBackground repaints the gradient on each
' paint and size change. Each gradient setter stores its value and invalidates, which queues the
' repaint that reads it.
Imports System.Drawing
Imports System.Drawing.Drawing2D
Imports System.ComponentModel
Imports System.Windows.Forms

Namespace Evritec.Forms.Controls

Public Class GradientLabel
    Inherits Label


    Public Sub New()
        MyBase.New()

        'to reduce flicker
        SetDefaultControlStyles()
        customInitialisation()

    End Sub
    ''' <summary>
    ''' ResizeRedraw makes any resize repaint the whole control, which the gradient needs since it
    ''' stretches over the full client area; AllPaintingInWmPaint with DoubleBuffer draws background
    ''' and text off-screen in one pass.
    ''' </summary>
    Private Sub SetDefaultControlStyles()
        MyBase.SetStyle(ControlStyles.DoubleBuffer, True)
        MyBase.SetStyle(ControlStyles.AllPaintingInWmPaint, True)
        MyBase.SetStyle(ControlStyles.ResizeRedraw, True)
        MyBase.SetStyle(ControlStyles.UserPaint, True)
        MyBase.SetStyle(ControlStyles.SupportsTransparentBackColor, True)
    End Sub
    Private Sub customInitialisation()
        MyBase.SuspendLayout()
        ' Only sets the Label's BackColor; the painted background comes from the two gradient
        ' colours, not this value.
        BackColor = SystemColors.Window
        MyBase.ResumeLayout(False)
    End Sub
    <Browsable(True)> _
    Public Overrides Property BackColor() As Color
        Get
            Return MyBase.BackColor
        End Get
        Set(ByVal value As Color)
            MyBase.BackColor = value

        End Set
    End Property
    Private _BackColour1 As Color = SystemColors.Window
    ''' <summary>
    ''' The DefaultValue matches the field's initial SystemColors.Window, so the designer writes the
    ''' property only when it differs.
    ''' </summary>
    <Browsable(True), Category("Appearance"), DefaultValue(GetType(Color), "Window")> _
    Public Property BackColour1() As System.Drawing.Color
        Get
            Return _BackColour1
        End Get
        Set(ByVal value As System.Drawing.Color)
            _BackColour1 = value
            ' Repaint at once so the new colour shows both in the designer and at run time.
            Invalidate()
        End Set
    End Property
    Private _BackColour2 As Color = SystemColors.Window
    <Browsable(True), Category("Appearance"), DefaultValue(GetType(Color), "Window")> _
    Public Property BackColour2() As System.Drawing.Color
        Get
            Return _BackColour2
        End Get
        Set(ByVal value As System.Drawing.Color)
            _BackColour2 = value
            Invalidate()
        End Set
    End Property
    Private _GradientMode As LinearGradientMode = LinearGradientMode.Vertical
    <Browsable(True), Category("Appearance"), DefaultValue(GetType(LinearGradientMode), "Vertical")> _
    Public Property GradientMode() As System.Drawing.Drawing2D.LinearGradientMode
        Get
            Return _GradientMode
        End Get
        Set(ByVal value As System.Drawing.Drawing2D.LinearGradientMode)
            _GradientMode = value
            Invalidate()
        End Set
    End Property


    'construct a gradient brush to use as our background
    Protected Overrides Sub OnPaintBackground(ByVal e As System.Windows.Forms.PaintEventArgs)
        ' With both colours at their default Window the result is a flat fill; with Vertical,
        ' BackColour1 is at the top edge and BackColour2 at the bottom.
        Dim brush As LinearGradientBrush = New LinearGradientBrush(ClientRectangle, _
                                                                   BackColour1, _
                                                                   BackColour2, _
                                                                   GradientMode)
        e.Graphics.FillRectangle(brush, ClientRectangle)
        ' A new brush is built on each paint to fit the current ClientRectangle, so each one is
        ' released here.
        brush.Dispose()

    End Sub


End Class
End Namespace
