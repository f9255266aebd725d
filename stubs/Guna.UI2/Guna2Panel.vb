' Stand-in for the Guna UI2 WinForms library (not served here), written for this project:
' Guna2Panel, Guna2GradientPanel and Guna2Separator, which paint their fill, border and rounded corners.
Namespace Guna.UI2.WinForms

    Public Class Guna2Panel
        Inherits Panel

        Private _fillColor As Color = Color.Transparent
        Private _borderColor As Color = Color.Silver
        Friend _fillColor2 As Color = Color.Empty

        Public Sub New()
            SetStyle(ControlStyles.UserPaint Or ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer Or
                     ControlStyles.ResizeRedraw Or ControlStyles.SupportsTransparentBackColor, True)
        End Sub

        ''' <summary>
        ''' Setting this repaints nothing here, unlike FillColor and BorderColor, where Guna UI2
        ''' redraws the panel.
        ''' </summary>
        Public Property BorderRadius As Integer
        Public Property BorderThickness As Integer
        ' Kept as a value: the stand-in draws no single-edge custom border.
        Public Property CustomBorderColor As Color

        Public Property FillColor As Color
            Get
                Return _fillColor
            End Get
            Set(value As Color)
                _fillColor = value
                Invalidate()
            End Set
        End Property

        Public Property BorderColor As Color
            Get
                Return _borderColor
            End Get
            Set(value As Color)
                _borderColor = value
                Invalidate()
            End Set
        End Property

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            Using b = FillBrush(ClientRectangle, _fillColor, _fillColor2)
                DrawBox(e.Graphics, ClientRectangle, BorderRadius, b, _borderColor, BorderThickness)
            End Using
            MyBase.OnPaint(e)
        End Sub
    End Class

    Public Class Guna2GradientPanel
        Inherits Guna2Panel

        Public Property FillColor2 As Color
            Get
                Return _fillColor2
            End Get
            Set(value As Color)
                _fillColor2 = value
                Invalidate()
            End Set
        End Property
    End Class

    ' A thin horizontal line across the middle of the control.
    Public Class Guna2Separator
        Inherits Control

        Public Sub New()
            SetStyle(ControlStyles.UserPaint Or ControlStyles.ResizeRedraw Or ControlStyles.SupportsTransparentBackColor, True)
            BackColor = Color.Transparent
        End Sub

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            ' The line is always one pixel of Silver, where Guna UI2's separator takes its colour
            ' and thickness from FillColor and FillThickness.
            e.Graphics.DrawLine(Pens.Silver, 0, Height \ 2, Width, Height \ 2)
            MyBase.OnPaint(e)
        End Sub
    End Class

End Namespace
