' Stand-in for the Guna UI2 WinForms library (not served here), written for this project:
' Guna2CheckBox, Guna2CustomCheckBox and Guna2RadioButton, painted with their CheckedState/UncheckedState colours.
Namespace Guna.UI2.WinForms

    Public Class Guna2CheckBox
        Inherits CheckBox

        Public Sub New()
            SetStyle(ControlStyles.UserPaint Or ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer Or
                     ControlStyles.ResizeRedraw Or ControlStyles.SupportsTransparentBackColor, True)
        End Sub

        Public ReadOnly Property CheckedState As New Guna2CheckState(Accent, Accent)
        Public ReadOnly Property UncheckedState As New Guna2CheckState(Color.White, Color.FromArgb(125, 137, 149))

        Friend Overridable Function BoxBounds() As Rectangle
            Return New Rectangle(0, (Height - 15) \ 2, 15, 15)
        End Function

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            Dim g = e.Graphics
            Dim state = If(Checked, CheckedState, UncheckedState)
            Dim box = BoxBounds()
            Using b As New SolidBrush(If(Enabled, state.FillColor, ControlPaint.Light(state.FillColor)))
                DrawBox(g, box, state.BorderRadius, b, If(Enabled, state.BorderColor, Color.DarkGray), state.BorderThickness)
            End Using
            If Checked Then
                ' The check mark is always white here, where Guna UI2's check box takes its colour
                ' from a CheckMarkColor property that this stub does not have.
                Using pen As New Pen(Color.White, Math.Max(2, box.Width \ 8))
                    g.DrawLines(pen, {New PointF(box.X + box.Width * 0.25F, box.Y + box.Height * 0.5F),
                                      New PointF(box.X + box.Width * 0.43F, box.Y + box.Height * 0.7F),
                                      New PointF(box.X + box.Width * 0.77F, box.Y + box.Height * 0.3F)})
                End Using
            End If
            DrawSideText(g, Me, box.Right + 4)
        End Sub
    End Class

    ' A check box drawn as a box filling the control.
    Public Class Guna2CustomCheckBox
        Inherits Guna2CheckBox

        Friend Overrides Function BoxBounds() As Rectangle
            Return ClientRectangle
        End Function
    End Class

    Public Class Guna2RadioButton
        Inherits RadioButton

        Public Sub New()
            SetStyle(ControlStyles.UserPaint Or ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer Or
                     ControlStyles.ResizeRedraw Or ControlStyles.SupportsTransparentBackColor, True)
            CheckedState.InnerOffset = -4
        End Sub

        Public ReadOnly Property CheckedState As New Guna2CheckState(Accent, Accent)
        Public ReadOnly Property UncheckedState As New Guna2CheckState(Color.Transparent, Color.FromArgb(125, 137, 149))

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            Dim g = e.Graphics
            Dim state = If(Checked, CheckedState, UncheckedState)
            Dim box As New Rectangle(0, (Height - 17) \ 2, 17, 17)
            Using b As New SolidBrush(state.FillColor)
                DrawBox(g, box, 0, b, If(Enabled, state.BorderColor, Color.DarkGray), state.BorderThickness, True)
            End Using
            If Checked Then
                Dim inner = box
                inner.Inflate(state.InnerOffset, state.InnerOffset)
                Using b As New SolidBrush(state.InnerColor)
                    DrawBox(g, inner, 0, b, Color.Empty, 0, True)
                End Using
            End If
            DrawSideText(g, Me, box.Right + 4)
        End Sub
    End Class

End Namespace
