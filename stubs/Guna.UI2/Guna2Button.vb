' Stand-in for the Guna UI2 WinForms library (not served here), written for this project:
' Guna2Button, Guna2GradientCircleButton and Guna2ControlBox, buttons that paint their own fill colours.
Imports Guna.UI2.WinForms.Enums

Namespace Guna.UI2.WinForms

    Public Class Guna2Button
        Inherits Button

        Private _fillColor As Color = Accent
        Private _checked, _hover As Boolean
        Private _textAlign As HorizontalAlignment = HorizontalAlignment.Center
        Friend _fillColor2 As Color = Color.Empty
        Friend _circle As Boolean

        Public Sub New()
            SetStyle(ControlStyles.UserPaint Or ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer Or
                     ControlStyles.ResizeRedraw Or ControlStyles.SupportsTransparentBackColor, True)
            BackColor = Color.Transparent
            ForeColor = Color.White
        End Sub

        ' Kept as values: the stand-in neither animates nor differs with the background setting.
        Public Property Animated As Boolean
        Public Property UseTransparentBackground As Boolean
        Public Property AutoRoundedCorners As Boolean
        Public Property BorderRadius As Integer
        Public Property BorderThickness As Integer
        Public Property ButtonMode As ButtonMode
        Public ReadOnly Property DisabledState As New Guna2ButtonState()

        Public Property FillColor As Color
            Get
                Return _fillColor
            End Get
            Set(value As Color)
                _fillColor = value
                Invalidate()
            End Set
        End Property

        Public Shadows Property TextAlign As HorizontalAlignment
            Get
                Return _textAlign
            End Get
            Set(value As HorizontalAlignment)
                _textAlign = value
                Invalidate()
            End Set
        End Property

        ' A ToggleButton or RadioButton keeps its Checked state; checking a RadioButton unchecks its siblings.
        Public Property Checked As Boolean
            Get
                Return _checked
            End Get
            Set(value As Boolean)
                _checked = value
                If value AndAlso ButtonMode = ButtonMode.RadioButton AndAlso Parent IsNot Nothing Then
                    For Each other In Parent.Controls.OfType(Of Guna2Button)()
                        If other IsNot Me AndAlso other.ButtonMode = ButtonMode.RadioButton Then other.Checked = False
                    Next
                End If
                Invalidate()
            End Set
        End Property

        Protected Overrides Sub OnClick(e As EventArgs)
            If ButtonMode = ButtonMode.ToggleButton Then Checked = Not Checked
            If ButtonMode = ButtonMode.RadioButton Then Checked = True
            MyBase.OnClick(e)
        End Sub

        Protected Overrides Sub OnMouseEnter(e As EventArgs)
            _hover = True
            Invalidate()
            MyBase.OnMouseEnter(e)
        End Sub

        Protected Overrides Sub OnMouseLeave(e As EventArgs)
            _hover = False
            Invalidate()
            MyBase.OnMouseLeave(e)
        End Sub

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            Dim g = e.Graphics
            Dim fill = _fillColor, fill2 = _fillColor2, fore = ForeColor, border = Color.DarkGray
            If Not Enabled Then
                fill = Pick(DisabledState.FillColor, fill)
                fill2 = Pick(DisabledState.FillColor2, fill2)
                fore = Pick(DisabledState.ForeColor, Color.Gray)
                border = Pick(DisabledState.BorderColor, border)
            End If
            Dim radius = If(AutoRoundedCorners, Height \ 2 - 1, BorderRadius)
            Using b = FillBrush(ClientRectangle, fill, fill2)
                DrawBox(g, ClientRectangle, radius, b, border, BorderThickness, _circle)
            End Using
            ' Hover and checked states show only as a black overlay, 25 or 60 alpha, over the
            ' fill, since this stub has no HoverState or CheckedState colours as the library's
            ' button has.
            If Enabled AndAlso (_hover OrElse _checked) Then
                Using shade As New SolidBrush(Color.FromArgb(If(_checked, 60, 25), Color.Black))
                    DrawBox(g, ClientRectangle, radius, shade, Color.Empty, 0, _circle)
                End Using
            End If

            ' Image (20 x 20) followed by the text, placed as a group by TextAlign.
            Dim img = Image
            ' The image is always drawn 20 by 20 here, because this stub has no ImageSize property
            ' to change it as the library's button does.
            Dim imgWidth = If(img Is Nothing, 0, 20)
            Dim textSize = TextRenderer.MeasureText(g, Text, Font)
            Dim gap = If(imgWidth > 0 AndAlso Text <> "", 5, 0)
            Dim total = imgWidth + gap + textSize.Width
            Dim x = (Width - total) \ 2
            If _textAlign = HorizontalAlignment.Left Then x = 8 + radius \ 3
            If _textAlign = HorizontalAlignment.Right Then x = Width - total - 8 - radius \ 3
            If img IsNot Nothing Then g.DrawImage(img, New Rectangle(x, (Height - 20) \ 2, 20, 20))
            TextRenderer.DrawText(g, Text, Font, New Rectangle(x + imgWidth + gap, 0, Math.Max(0, Width - x - imgWidth - gap), Height), fore,
                                  TextFormatFlags.VerticalCenter Or TextFormatFlags.Left Or TextFormatFlags.SingleLine Or TextFormatFlags.EndEllipsis)
        End Sub
    End Class

    Public Class Guna2GradientCircleButton
        Inherits Guna2Button

        Public Sub New()
            _circle = True
        End Sub

        Public ReadOnly Property ShadowDecoration As New Guna2ShadowDecoration()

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

    ' Closes, minimizes or maximizes the form it stands on.
    Public Class Guna2ControlBox
        Inherits Control

        Private _hover As Boolean

        Public Sub New()
            SetStyle(ControlStyles.UserPaint Or ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer Or
                     ControlStyles.ResizeRedraw Or ControlStyles.SupportsTransparentBackColor, True)
            Size = New Size(45, 29)
        End Sub

        Public Property ControlBoxType As ControlBoxType
        Public Property FillColor As Color = Color.FromArgb(139, 152, 166)
        Public Property IconColor As Color = Color.White

        Protected Overrides Sub OnClick(e As EventArgs)
            MyBase.OnClick(e)
            Dim form = FindForm()
            If form Is Nothing Then Return
            Select Case ControlBoxType
                Case ControlBoxType.CloseBox
                    form.Close()
                Case ControlBoxType.MinimizeBox
                    form.WindowState = FormWindowState.Minimized
                Case ControlBoxType.MaximizeBox
                    form.WindowState = If(form.WindowState = FormWindowState.Maximized, FormWindowState.Normal, FormWindowState.Maximized)
            End Select
        End Sub

        Protected Overrides Sub OnMouseEnter(e As EventArgs)
            _hover = True
            Invalidate()
            MyBase.OnMouseEnter(e)
        End Sub

        Protected Overrides Sub OnMouseLeave(e As EventArgs)
            _hover = False
            Invalidate()
            MyBase.OnMouseLeave(e)
        End Sub

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            Dim g = e.Graphics
            Dim fill = FillColor
            If _hover Then fill = If(ControlBoxType = ControlBoxType.CloseBox, Color.FromArgb(232, 17, 35), ControlPaint.Light(FillColor))
            Using b As New SolidBrush(fill)
                g.FillRectangle(b, ClientRectangle)
            End Using
            g.SmoothingMode = SmoothingMode.AntiAlias
            Dim cx = Width \ 2, cy = Height \ 2, s = 5
            Using pen As New Pen(IconColor, 1.5F)
                Select Case ControlBoxType
                    Case ControlBoxType.CloseBox
                        g.DrawLine(pen, cx - s, cy - s, cx + s, cy + s)
                        g.DrawLine(pen, cx - s, cy + s, cx + s, cy - s)
                    Case ControlBoxType.MaximizeBox
                        g.DrawRectangle(pen, cx - s, cy - s, 2 * s, 2 * s)
                    Case ControlBoxType.MinimizeBox
                        g.DrawLine(pen, cx - s, cy + 1, cx + s, cy + 1)
                End Select
            End Using
            MyBase.OnPaint(e)
        End Sub
    End Class

End Namespace
