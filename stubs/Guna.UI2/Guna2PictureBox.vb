' Stand-in for the Guna UI2 WinForms library (not served here), written for this project:
' Guna2PictureBox and Guna2CirclePictureBox, which fill and clip their image to rounded corners or a circle.
Namespace Guna.UI2.WinForms

    Public Class Guna2PictureBox
        Inherits PictureBox

        Private _fillColor As Color = Color.Transparent
        Friend _circle As Boolean

        Public Sub New()
            SetStyle(ControlStyles.OptimizedDoubleBuffer Or ControlStyles.ResizeRedraw Or ControlStyles.SupportsTransparentBackColor, True)
        End Sub

        Public Property BorderRadius As Integer
        ' Kept as a value: the designers leave it at 0.
        Public Property ImageRotate As Single

        Public Property FillColor As Color
            Get
                Return _fillColor
            End Get
            Set(value As Color)
                _fillColor = value
                Invalidate()
            End Set
        End Property

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            e.Graphics.SmoothingMode = SmoothingMode.AntiAlias
            Dim bounds As RectangleF = ClientRectangle
            Using path = If(_circle, EllipsePath(bounds), RoundedPath(bounds, BorderRadius))
                If _fillColor.A > 0 Then
                    Using b As New SolidBrush(_fillColor)
                        e.Graphics.FillPath(b, path)
                    End Using
                End If
                If _circle OrElse BorderRadius > 0 Then e.Graphics.SetClip(path)
            End Using
            MyBase.OnPaint(e)
        End Sub
    End Class

    Public Class Guna2CirclePictureBox
        Inherits Guna2PictureBox

        Public Sub New()
            _circle = True
        End Sub

        Public ReadOnly Property ShadowDecoration As New Guna2ShadowDecoration()
        Public Property UseTransparentBackground As Boolean
    End Class

End Namespace
