' Stand-in for the VerticalProgressBar control (a Windows-only component that is not on this
' machine): a vertical bar of Value between Minimum and Maximum, drawn in Color.
Namespace Global.VerticalProgressBar

    Public Enum Styles
        vpGradient
    End Enum

    Public Enum BorderStyles
        vpFlat
    End Enum

    Public Class VerticalProgressBar
        Inherits UserControl

        Private barValue As Integer
        Public Property Minimum As Integer = 0
        Public Property Maximum As Integer = 100
        Public Property [Step] As Integer = 1
        Public Property Style As Styles
        Public Shadows Property BorderStyle As BorderStyles

        Private barColor As Color = Color.Blue
        Public Property Color As Color
            Get
                Return barColor
            End Get
            Set(ByVal value As Color)
                barColor = value
                Invalidate()
            End Set
        End Property

        Public Property Value As Integer
            Get
                Return barValue
            End Get
            Set(ByVal value As Integer)
                barValue = Math.Max(Minimum, Math.Min(Maximum, value))
                Invalidate()
            End Set
        End Property

        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            MyBase.OnPaint(e)
            If Maximum <= Minimum Then Return
            Dim h As Integer = CInt((ClientSize.Height - 2) * (barValue - Minimum) / (Maximum - Minimum))
            If h <= 0 Then Return
            Dim bar As New Rectangle(1, ClientSize.Height - 1 - h, ClientSize.Width - 2, h)
            Using b As New Drawing2D.LinearGradientBrush(bar, ControlPaint.Light(barColor), barColor, Drawing2D.LinearGradientMode.Horizontal)
                e.Graphics.FillRectangle(b, bar)
            End Using
            e.Graphics.DrawRectangle(Pens.Black, 0, 0, ClientSize.Width - 1, ClientSize.Height - 1)
        End Sub
    End Class

End Namespace
