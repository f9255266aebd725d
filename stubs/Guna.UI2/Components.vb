' Stand-in for the Guna UI2 WinForms library (not served here), written for this project:
' the components Guna2BorderlessForm, Guna2AnimateWindow and Guna2NotificationPaint, and Guna2ContextMenuStrip.
Namespace Guna.UI2.WinForms

    ' Makes its ContainerControl borderless and lets it be dragged by its surface.
    Public Class Guna2BorderlessForm
        Inherits Component

        Private _container As ContainerControl
        Private _form As Form
        Private _grab As Point?

        Public Sub New(container As IContainer)
            container.Add(Me)
        End Sub

        ' Kept as values: the stand-in draws no rounded window and docks nothing.
        Public Property BorderRadius As Integer
        Public Property DockForm As Boolean = True
        Public Property DockIndicatorTransparencyValue As Double
        Public Property TransparentWhileDrag As Boolean

        ' A user control is kept as a value: only a form is made borderless and draggable.
        Public Property ContainerControl As ContainerControl
            Get
                Return _container
            End Get
            Set(container As ContainerControl)
                If _form IsNot Nothing Then
                    RemoveHandler _form.MouseDown, AddressOf FormMouseDown
                    RemoveHandler _form.MouseMove, AddressOf FormMouseMove
                    RemoveHandler _form.MouseUp, AddressOf FormMouseUp
                End If
                _container = container
                _form = TryCast(container, Form)
                Dim value = _form
                If value Is Nothing Then Return
                ' Once the form is borderless it has no edges to resize by, and this stub adds no
                ' mouse resizing of its own, where the library's component offers it.
                value.FormBorderStyle = FormBorderStyle.None
                AddHandler value.MouseDown, AddressOf FormMouseDown
                AddHandler value.MouseMove, AddressOf FormMouseMove
                AddHandler value.MouseUp, AddressOf FormMouseUp
            End Set
        End Property

        Private Sub FormMouseDown(sender As Object, e As MouseEventArgs)
            If e.Button <> MouseButtons.Left OrElse _form.WindowState <> FormWindowState.Normal Then Return
            _grab = e.Location
            If TransparentWhileDrag Then _form.Opacity = 0.8
        End Sub

        Private Sub FormMouseMove(sender As Object, e As MouseEventArgs)
            If _grab.HasValue Then _form.Location = New Point(Cursor.Position.X - _grab.Value.X, Cursor.Position.Y - _grab.Value.Y)
        End Sub

        Private Sub FormMouseUp(sender As Object, e As MouseEventArgs)
            If Not _grab.HasValue Then Return
            _grab = Nothing
            If TransparentWhileDrag Then _form.Opacity = 1
        End Sub
    End Class

    ' Kept as a value: the stand-in shows TargetForm without an animation.
    Public Class Guna2AnimateWindow
        Inherits Component

        Public Sub New(container As IContainer)
            container.Add(Me)
        End Sub

        Public Property TargetForm As Form
    End Class

    ' Kept as values: the project gives it no control to paint the badge on.
    Public Class Guna2NotificationPaint
        Inherits Component

        Public Sub New(container As IContainer)
            container.Add(Me)
        End Sub

        Public Property Font As Font
        Public Property Text As String = ""
    End Class

    Public Class Guna2ContextMenuStrip
        Inherits ContextMenuStrip

        Public Sub New()
            Renderer = New Guna2MenuRenderer(RenderStyle)
        End Sub

        Public ReadOnly Property RenderStyle As New Guna2MenuRenderStyle()
    End Class

    Public Class Guna2MenuRenderStyle
        Public Property ArrowColor As Color = Color.DimGray
        Public Property BorderColor As Color = Color.Gainsboro
        ' Kept as a value: the menu paints with the colours below.
        Public Property ColorTable As ProfessionalColorTable
        Public Property RoundedEdges As Boolean
        Public Property SelectionArrowColor As Color = Color.White
        Public Property SelectionBackColor As Color = Accent
        Public Property SelectionForeColor As Color = Color.White
        Public Property SeparatorColor As Color = Color.Gainsboro
        Public Property TextRenderingHint As Drawing.Text.TextRenderingHint
    End Class

    Friend Class Guna2MenuRenderer
        Inherits ToolStripProfessionalRenderer

        Private ReadOnly _style As Guna2MenuRenderStyle

        Public Sub New(style As Guna2MenuRenderStyle)
            _style = style
        End Sub

        Protected Overrides Sub OnRenderMenuItemBackground(e As ToolStripItemRenderEventArgs)
            If Not (e.Item.Selected AndAlso e.Item.Enabled) Then
                MyBase.OnRenderMenuItemBackground(e)
                Return
            End If
            Using b As New SolidBrush(_style.SelectionBackColor)
                e.Graphics.FillRectangle(b, New Rectangle(2, 0, e.Item.Width - 4, e.Item.Height))
            End Using
        End Sub

        Protected Overrides Sub OnRenderItemText(e As ToolStripItemTextRenderEventArgs)
            e.Graphics.TextRenderingHint = _style.TextRenderingHint
            If e.Item.Selected AndAlso e.Item.Enabled Then e.TextColor = _style.SelectionForeColor
            MyBase.OnRenderItemText(e)
        End Sub

        Protected Overrides Sub OnRenderArrow(e As ToolStripArrowRenderEventArgs)
            e.ArrowColor = If(e.Item IsNot Nothing AndAlso e.Item.Selected, _style.SelectionArrowColor, _style.ArrowColor)
            MyBase.OnRenderArrow(e)
        End Sub

        Protected Overrides Sub OnRenderSeparator(e As ToolStripSeparatorRenderEventArgs)
            Using pen As New Pen(_style.SeparatorColor)
                e.Graphics.DrawLine(pen, 4, e.Item.Height \ 2, e.Item.Width - 4, e.Item.Height \ 2)
            End Using
        End Sub

        Protected Overrides Sub OnRenderToolStripBorder(e As ToolStripRenderEventArgs)
            DrawBox(e.Graphics, New Rectangle(Point.Empty, e.ToolStrip.Size), If(_style.RoundedEdges, 4, 0), Nothing, _style.BorderColor, 1)
        End Sub
    End Class

End Namespace
