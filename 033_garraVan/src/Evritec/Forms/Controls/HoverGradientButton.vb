Imports System.ComponentModel
Imports System.Drawing.Drawing2D

Namespace Evritec.Forms.Controls

    ''' <summary>
    ''' A button painted with a gradient that changes when the mouse is over it, when it is pressed and
    ''' when it is selected. Toggle types flip Selected on each click; option types select themselves
    ''' and clear the other buttons of the same OptionGroup in the same parent.
    ''' </summary>
    Public Class HoverGradientButton
        Inherits Button

        Public Enum HoverButtonType
            [Option]
            OptionButton
            Toggle
            ToggleButton
            ClickToToggleVisualState
            SelectableButton
            Icon
            LeftText
            Radio
            ImageButton
            CheckBox
            CheckButton
            PushButton
            None
            Distinct
            Img
            TwoStateDown
            ClickToChangeVisualState
            ToggleButton2Color
        End Enum

        Private hovering As Boolean = False
        Private pressed As Boolean = False
        Private ReadOnly tip As New ToolTip

        Public Sub New()
            MyBase.New()
            SetStyle(ControlStyles.DoubleBuffer Or ControlStyles.AllPaintingInWmPaint Or ControlStyles.ResizeRedraw Or ControlStyles.UserPaint, True)
        End Sub

        Public Property BackColor1 As Color = Color.FromArgb(64, 64, 64)
        Public Property BackColor2 As Color = Color.FromArgb(32, 32, 32)
        Public Property HoverColor1 As Color = Color.FromArgb(96, 96, 96)
        Public Property HoverColor2 As Color = Color.FromArgb(64, 64, 64)
        Public Property ClickColor1 As Color = Color.FromArgb(32, 32, 32)
        Public Property ClickColor2 As Color = Color.FromArgb(64, 64, 64)
        Public Property SelectedColor1 As Color = Color.FromArgb(0, 122, 204)
        Public Property SelectedColor2 As Color = Color.FromArgb(0, 84, 153)
        Public Property SelectedHoverColor1 As Color = Color.FromArgb(0, 140, 230)
        Public Property SelectedHoverColor2 As Color = Color.FromArgb(0, 100, 180)
        Public Property HoverForeColor As Color = Color.White
        Public Property BorderHover As Boolean = True
        Public Property BorderHoverColor As Color = Color.Gray
        Public Property BorderNormal As Boolean = True
        Public Property BorderNormalColor As Color = Color.Black
        Public Property BorderSelected As Boolean = True
        Public Property BorderSelectedColor As Color = Color.White
        Public Property GradientMode As LinearGradientMode = LinearGradientMode.Vertical
        Public Property ButtonType As HoverButtonType = HoverButtonType.PushButton
        Public Property OptionGroup As Integer = 0
        Public Property TextRendering As EvritecEnums.TextRendering = EvritecEnums.TextRendering.SystemDefault

        Private _Selected As Boolean = False
        Public Property Selected As Boolean
            Get
                Return _Selected
            End Get
            Set(value As Boolean)
                _Selected = value
                Invalidate()
            End Set
        End Property

        Private _ToolTipText As String = ""
        Public Property ToolTipText As String
            Get
                Return _ToolTipText
            End Get
            Set(value As String)
                _ToolTipText = value
                tip.SetToolTip(Me, If(ToolTipActive, value, Nothing))
            End Set
        End Property

        Private _ToolTipActive As Boolean = False
        Public Property ToolTipActive As Boolean
            Get
                Return _ToolTipActive
            End Get
            Set(value As Boolean)
                _ToolTipActive = value
                tip.SetToolTip(Me, If(value, _ToolTipText, Nothing))
            End Set
        End Property

        Protected Overrides Sub OnClick(e As EventArgs)
            Select Case ButtonType
                Case HoverButtonType.Toggle, HoverButtonType.ToggleButton, HoverButtonType.ClickToToggleVisualState,
                     HoverButtonType.ClickToChangeVisualState, HoverButtonType.CheckBox, HoverButtonType.CheckButton, HoverButtonType.TwoStateDown, HoverButtonType.ToggleButton2Color, HoverButtonType.Distinct
                    Selected = Not Selected
                Case HoverButtonType.Option, HoverButtonType.OptionButton, HoverButtonType.Radio, HoverButtonType.SelectableButton
                    If Parent IsNot Nothing Then
                        For Each c As Control In Parent.Controls
                            Dim other = TryCast(c, HoverGradientButton)
                            If other IsNot Nothing AndAlso other IsNot Me AndAlso other.OptionGroup = OptionGroup Then other.Selected = False
                        Next
                    End If
                    Selected = True
            End Select
            MyBase.OnClick(e)
        End Sub

        Protected Overrides Sub OnMouseEnter(e As EventArgs)
            hovering = True
            Invalidate()
            MyBase.OnMouseEnter(e)
        End Sub

        Protected Overrides Sub OnMouseLeave(e As EventArgs)
            hovering = False
            pressed = False
            Invalidate()
            MyBase.OnMouseLeave(e)
        End Sub

        Protected Overrides Sub OnMouseDown(e As MouseEventArgs)
            pressed = True
            Invalidate()
            MyBase.OnMouseDown(e)
        End Sub

        Protected Overrides Sub OnMouseUp(e As MouseEventArgs)
            pressed = False
            Invalidate()
            MyBase.OnMouseUp(e)
        End Sub

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            Dim r As Rectangle = ClientRectangle
            If r.Width = 0 OrElse r.Height = 0 Then Return
            Dim c1 As Color = BackColor1, c2 As Color = BackColor2, fore As Color = ForeColor
            If pressed Then
                c1 = ClickColor1 : c2 = ClickColor2
            ElseIf Selected AndAlso hovering Then
                c1 = SelectedHoverColor1 : c2 = SelectedHoverColor2 : fore = HoverForeColor
            ElseIf Selected Then
                c1 = SelectedColor1 : c2 = SelectedColor2
            ElseIf hovering Then
                c1 = HoverColor1 : c2 = HoverColor2 : fore = HoverForeColor
            End If
            If Not Enabled Then fore = SystemColors.GrayText
            Using brush As New LinearGradientBrush(r, c1, c2, GradientMode)
                e.Graphics.FillRectangle(brush, r)
            End Using
            If Image IsNot Nothing Then
                Dim imgPos As Point
                Select Case ImageAlign
                    Case ContentAlignment.MiddleLeft, ContentAlignment.TopLeft, ContentAlignment.BottomLeft
                        imgPos = New Point(4, (r.Height - Image.Height) \ 2)
                    Case ContentAlignment.MiddleRight, ContentAlignment.TopRight, ContentAlignment.BottomRight
                        imgPos = New Point(r.Width - Image.Width - 4, (r.Height - Image.Height) \ 2)
                    Case Else
                        imgPos = New Point((r.Width - Image.Width) \ 2, (r.Height - Image.Height) \ 2)
                End Select
                e.Graphics.DrawImage(Image, imgPos)
            End If
            TextRenderer.DrawText(e.Graphics, Text, Font, r, fore, TextFormatFlags.HorizontalCenter Or TextFormatFlags.VerticalCenter Or TextFormatFlags.WordBreak)
            Dim border As Boolean = If(Selected, BorderSelected, If(hovering, BorderHover, BorderNormal))
            If border Then
                Using pen As New Pen(If(Selected, BorderSelectedColor, If(hovering, BorderHoverColor, BorderNormalColor)))
                    e.Graphics.DrawRectangle(pen, 0, 0, r.Width - 1, r.Height - 1)
                End Using
            End If
        End Sub

    End Class

End Namespace
