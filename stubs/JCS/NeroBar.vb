' Stand-in for JCS.Components.NeroBar (a segmented progress bar), which no registry serves.
' Only the members its callers use: a value between MinValue and MaxValue drawn as a bar whose colour
' follows the segment the value is in.
Imports System.Drawing
Imports System.Windows.Forms

Namespace JCS.Components

    Public Class NeroBar
        Inherits UserControl

        Public Enum NeroBarSegments
            [Single]
            Two
            Triple
            Segments2
            Segments3
            SegmentsPlayer
            PlayerLoop
        End Enum

        Public Enum NeroBarGlowModes
            Glow
            OneSegment
            SegmentSwitch
        End Enum

        Public Enum NeroBarColorChangeModes
            Progressive
        End Enum

        Public Enum NeroBarPercentageCalculationModes
            Control
            MaxValue
            ProgressMaximum
        End Enum

        Private _value As Double
        Private _min As Double
        Private _max As Double = 100

        Public Sub New()
            SetStyle(ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.UserPaint Or ControlStyles.ResizeRedraw, True)
        End Sub

        Public Property Value As Double
            Get
                Return _value
            End Get
            Set(v As Double)
                _value = v
                Invalidate()
            End Set
        End Property

        Public Property MinValue As Double
            Get
                Return _min
            End Get
            Set(v As Double)
                _min = v
                Invalidate()
            End Set
        End Property

        Public Property MaxValue As Double
            Get
                Return _max
            End Get
            Set(v As Double)
                _max = v
                Invalidate()
            End Set
        End Property

        Public Property SegmentCount As NeroBarSegments = NeroBarSegments.Single
        Public Property Segment1Color As Color = Color.LimeGreen
        Public Property Segment2Color As Color = Color.Gold
        Public Property Segment3Color As Color = Color.Red
        Public Property Segment2StartThreshold As Double
        Public Property Segment3StartThreshold As Double
        Public Property ColorThresholds As Boolean
        Public Property GlowMode As NeroBarGlowModes
        Public Property ColorChangeMode As NeroBarColorChangeModes
        Public Property PercentageBasedOn As NeroBarPercentageCalculationModes
        Public Property TextAlign As ContentAlignment

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            MyBase.OnPaint(e)
            If _max <= _min Then Return
            Dim part As Double = (Math.Min(Math.Max(_value, _min), _max) - _min) / (_max - _min)
            Dim c As Color = Segment1Color
            If SegmentCount <> NeroBarSegments.Single Then
                If Segment2StartThreshold > 0 AndAlso _value >= Segment2StartThreshold Then c = Segment2Color
                If Segment3StartThreshold > 0 AndAlso _value >= Segment3StartThreshold Then c = Segment3Color
            End If
            Using b As New SolidBrush(c)
                e.Graphics.FillRectangle(b, 0, 0, CInt(Width * part), Height)
            End Using
        End Sub

    End Class

End Namespace
