' Stand-in for VU_MeterLibrary.VuMeter, which no registry serves. Only the members its callers set:
' Level (0..LevelMax) is drawn as a bar of LEDs, with the three LED colour bands of the original.
Imports System.Drawing
Imports System.Windows.Forms

Namespace VU_MeterLibrary

    Public Enum MeterScale
        Log10
        Logarithmic
        LineGraph
    End Enum

    Public Class VuMeter
        Inherits Control

        Private _level As Integer
        Private _levelMax As Integer = 32768

        Public Sub New()
            SetStyle(ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.UserPaint Or ControlStyles.ResizeRedraw, True)
        End Sub

        Public Property Level As Integer
            Get
                Return _level
            End Get
            Set(v As Integer)
                _level = Math.Max(0, Math.Min(v, _levelMax))
                Invalidate()
            End Set
        End Property

        Public Property LevelMax As Integer
            Get
                Return _levelMax
            End Get
            Set(v As Integer)
                _levelMax = Math.Max(1, v)
                Invalidate()
            End Set
        End Property

        Public Property AnalogMeter As Boolean
        Public Property DialBackground As Color
        Public Property DialTextNegative As Color
        Public Property DialTextPositive As Color
        Public Property DialTextZero As Color
        Public Property Led1ColorOff As Color = Color.DimGray
        Public Property Led1ColorOn As Color = Color.LimeGreen
        Public Property Led1Count As Integer = 12
        Public Property Led2ColorOff As Color = Color.DimGray
        Public Property Led2ColorOn As Color = Color.Yellow
        Public Property Led2Count As Integer = 12
        Public Property Led3ColorOff As Color = Color.DimGray
        Public Property Led3ColorOn As Color = Color.Red
        Public Property Led3Count As Integer = 12
        Public Property LedSize As Size = New Size(6, 14)
        Public Property LedSpace As Integer = 3
        Public Property MeterScale As MeterScale
        Public Property NeedleColor As Color
        Public Property PeakHold As Boolean
        Public Property PeakNeedleColor As Color
        Public Property Peakms As Integer
        Public Property ShowDialOnly As Boolean
        Public Property ShowLedPeak As Boolean
        Public Property ShowTextInDial As Boolean
        Public Property TextInDial As String()
        Public Property UseLedLight As Boolean
        Public Property VerticalBar As Boolean
        Public Property VuText As String

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            MyBase.OnPaint(e)
            Dim total As Integer = Led1Count + Led2Count + Led3Count
            If total <= 0 Then Return
            Dim lit As Integer = CInt(Math.Round(total * _level / _levelMax))
            Dim length As Integer = If(VerticalBar, Height, Width)
            Dim step1 As Single = CSng(length / total)
            For i As Integer = 0 To total - 1
                Dim c As Color
                If i < Led1Count Then
                    c = If(i < lit, Led1ColorOn, Led1ColorOff)
                ElseIf i < Led1Count + Led2Count Then
                    c = If(i < lit, Led2ColorOn, Led2ColorOff)
                Else
                    c = If(i < lit, Led3ColorOn, Led3ColorOff)
                End If
                Using b As New SolidBrush(c)
                    If VerticalBar Then
                        e.Graphics.FillRectangle(b, 0, Height - (i + 1) * step1, Width, Math.Max(1, step1 - LedSpace))
                    Else
                        e.Graphics.FillRectangle(b, i * step1, 0, Math.Max(1, step1 - LedSpace), Height)
                    End If
                End Using
            Next
        End Sub

    End Class

End Namespace
