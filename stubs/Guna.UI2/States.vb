' Stand-in for the Guna UI2 WinForms library (not served here), written for this project:
' the state objects (DisabledState, FocusedState, HoverState, CheckedState, UncheckedState, ShadowDecoration)
' whose colours the controls read when they paint, and the drawing helpers they share.
Namespace Guna.UI2.WinForms

    Public Class Guna2ButtonState
        Public Property BorderColor As Color = Color.Empty
        Public Property CustomBorderColor As Color = Color.Empty
        Public Property FillColor As Color = Color.Empty
        Public Property FillColor2 As Color = Color.Empty
        Public Property ForeColor As Color = Color.Empty
    End Class

    Public Class Guna2TextBoxState
        Public Property BorderColor As Color = Color.Empty
        Public Property FillColor As Color = Color.Empty
        Public Property ForeColor As Color = Color.Empty
        Public Property PlaceholderForeColor As Color = Color.Empty
    End Class

    Public Class Guna2CheckState
        Public Property BorderColor As Color
        Public Property BorderRadius As Integer
        Public Property BorderThickness As Integer = 1
        Public Property FillColor As Color
        Public Property InnerColor As Color = Color.White
        Public Property InnerOffset As Integer

        Friend Sub New(fill As Color, border As Color)
            FillColor = fill
            BorderColor = border
        End Sub
    End Class

    Public Class Guna2ShadowDecoration
        ' Kept as a value: the stand-in draws no shadow.
        Public Property Mode As Enums.ShadowMode
    End Class

    Friend Module Guna2Draw
        ' The accent colour the project's designers use (e.g. FocusedColor).
        Friend ReadOnly Accent As Color = Color.FromArgb(94, 148, 255)

        Friend Function Pick(stateColor As Color, normal As Color) As Color
            Return If(stateColor.IsEmpty, normal, stateColor)
        End Function

        Friend Function RoundedPath(r As RectangleF, radius As Single) As GraphicsPath
            Dim path As New GraphicsPath()
            Dim d = Math.Min(radius * 2, Math.Min(r.Width, r.Height))
            If d <= 1 Then
                path.AddRectangle(r)
                Return path
            End If
            path.AddArc(r.X, r.Y, d, d, 180, 90)
            path.AddArc(r.Right - d, r.Y, d, d, 270, 90)
            path.AddArc(r.Right - d, r.Bottom - d, d, d, 0, 90)
            path.AddArc(r.X, r.Bottom - d, d, d, 90, 90)
            path.CloseFigure()
            Return path
        End Function

        ' Fills the shape and draws its border inside the given bounds.
        Friend Sub DrawBox(g As Graphics, bounds As Rectangle, radius As Integer, fill As Brush, border As Color, thickness As Integer, Optional ellipse As Boolean = False)
            g.SmoothingMode = SmoothingMode.AntiAlias
            Dim r As RectangleF = bounds
            Dim inset = thickness / 2.0F
            r.Inflate(-inset - 0.5F, -inset - 0.5F)
            Using path = If(ellipse, EllipsePath(r), RoundedPath(r, radius))
                If fill IsNot Nothing Then g.FillPath(fill, path)
                If thickness > 0 AndAlso border.A > 0 Then
                    Using pen As New Pen(border, thickness)
                        g.DrawPath(pen, path)
                    End Using
                End If
            End Using
        End Sub

        ' The caption of a check box or radio button, right of its box.
        Friend Sub DrawSideText(g As Graphics, c As Control, left As Integer)
            If c.Text = "" Then Return
            TextRenderer.DrawText(g, c.Text, c.Font, New Rectangle(left, 0, Math.Max(0, c.Width - left), c.Height),
                                  If(c.Enabled, c.ForeColor, Color.Gray), TextFormatFlags.VerticalCenter Or TextFormatFlags.Left Or TextFormatFlags.WordBreak)
        End Sub

        Friend Function EllipsePath(r As RectangleF) As GraphicsPath
            Dim path As New GraphicsPath()
            path.AddEllipse(r)
            Return path
        End Function

        Friend Function FillBrush(bounds As Rectangle, color1 As Color, color2 As Color) As Brush
            If color2.IsEmpty OrElse color2 = color1 OrElse bounds.Width <= 0 OrElse bounds.Height <= 0 Then Return New SolidBrush(color1)
            Return New LinearGradientBrush(bounds, color1, color2, LinearGradientMode.Horizontal)
        End Function
    End Module

End Namespace
