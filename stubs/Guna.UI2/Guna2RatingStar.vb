' Stand-in for the Guna UI2 WinForms library (not served here), written for this project:
' Guna2RatingStar, Guna2VScrollBar and Guna2ProgressBar.
Namespace Guna.UI2.WinForms

    ' Five stars, filled up to Value; a click sets Value unless ReadOnly.
    Public Class Guna2RatingStar
        Inherits Control

        Private _value As Single

        Public Event ValueChanged As EventHandler

        Public Sub New()
            SetStyle(ControlStyles.UserPaint Or ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer Or
                     ControlStyles.ResizeRedraw Or ControlStyles.SupportsTransparentBackColor, True)
            Size = New Size(120, 28)
        End Sub

        Public Property RatingColor As Color = Color.FromArgb(255, 193, 7)
        Public Property [ReadOnly] As Boolean

        Public Property Value As Single
            Get
                Return _value
            End Get
            Set(value As Single)
                value = Math.Max(0, Math.Min(5, value))
                If value = _value Then Return
                _value = value
                Invalidate()
                RaiseEvent ValueChanged(Me, EventArgs.Empty)
            End Set
        End Property

        Protected Overrides Sub OnMouseDown(e As MouseEventArgs)
            If Not [ReadOnly] AndAlso e.Button = MouseButtons.Left Then Value = Math.Min(5, e.X * 5 \ Math.Max(1, Width) + 1)
            MyBase.OnMouseDown(e)
        End Sub

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            Dim g = e.Graphics
            g.SmoothingMode = SmoothingMode.AntiAlias
            Dim cell = Width / 5.0F
            Dim outer = (Math.Min(cell, Height) - 4) / 2
            For i = 0 To 4
                Dim cx = cell * i + cell / 2, cy = Height / 2.0F
                Dim points(9) As PointF
                For k = 0 To 9
                    Dim angle = (-90 + k * 36) * Math.PI / 180
                    Dim r = If(k Mod 2 = 0, outer, outer * 0.45F)
                    points(k) = New PointF(CSng(cx + r * Math.Cos(angle)), CSng(cy + r * Math.Sin(angle)))
                Next
                g.FillPolygon(Brushes.Gainsboro, points)
                Dim part = Math.Max(0, Math.Min(1, _value - i))
                If part > 0 Then
                    g.SetClip(New RectangleF(cx - outer, 0, 2 * outer * part, Height))
                    Using b As New SolidBrush(If(Enabled, RatingColor, ControlPaint.Light(RatingColor)))
                        g.FillPolygon(b, points)
                    End Using
                    g.ResetClip()
                End If
            Next
            MyBase.OnPaint(e)
        End Sub
    End Class

    ' Scrolls its BindingContainer and follows the container's own scrolling.
    Public Class Guna2VScrollBar
        Inherits VScrollBar

        Private _container As ScrollableControl

        ''' <summary>
        ''' The control inherits the standard Windows scroll bar and looks like one, where Guna
        ''' UI2's scroll bar paints its own thumb and track.
        ''' </summary>
        Public Property BindingContainer As ScrollableControl
            Get
                Return _container
            End Get
            Set(value As ScrollableControl)
                If _container IsNot Nothing Then
                    RemoveHandler _container.Scroll, AddressOf FollowContainer
                    RemoveHandler _container.MouseWheel, AddressOf FollowContainer
                    RemoveHandler _container.Layout, AddressOf FollowContainer
                End If
                _container = value
                If value Is Nothing Then Return
                AddHandler value.Scroll, AddressOf FollowContainer
                AddHandler value.MouseWheel, AddressOf FollowContainer
                AddHandler value.Layout, AddressOf FollowContainer
                FollowContainer(value, EventArgs.Empty)
            End Set
        End Property

        Private Sub FollowContainer(sender As Object, e As EventArgs)
            Maximum = Math.Max(0, _container.DisplayRectangle.Height - 1)
            LargeChange = Math.Max(1, _container.ClientSize.Height)
            SmallChange = 20
            Value = Math.Max(0, Math.Min(-_container.AutoScrollPosition.Y, Maximum - LargeChange + 1))
        End Sub

        Protected Overrides Sub OnScroll(se As ScrollEventArgs)
            MyBase.OnScroll(se)
            If _container IsNot Nothing Then _container.AutoScrollPosition = New Point(-_container.AutoScrollPosition.X, se.NewValue)
        End Sub
    End Class

    ' A flat bar filled in proportion to Value.
    Public Class Guna2ProgressBar
        Inherits ProgressBar

        Public Sub New()
            SetStyle(ControlStyles.UserPaint Or ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer, True)
        End Sub

        ' Kept as a value: the bar shows no text.
        Public Property TextRenderingHint As Drawing.Text.TextRenderingHint

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            ' Track and bar colours are fixed here, where Guna UI2's progress bar takes them from
            ' FillColor, ProgressColor and ProgressColor2.
            Using back As New SolidBrush(Color.FromArgb(223, 226, 230))
                e.Graphics.FillRectangle(back, ClientRectangle)
            End Using
            Dim range = Math.Max(1, Maximum - Minimum)
            Using bar As New SolidBrush(Accent)
                e.Graphics.FillRectangle(bar, 0, 0, CInt(Width * (Value - Minimum) / range), Height)
            End Using
        End Sub
    End Class

End Namespace
