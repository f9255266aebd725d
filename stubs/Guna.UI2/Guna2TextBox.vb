' Stand-in for the Guna UI2 WinForms library (not served here), written for this project:
' Guna2TextBox, Guna2ComboBox, Guna2DateTimePicker and Guna2NumericUpDown. The inputs keep their rounded
' corners, border colours and BackColor (the colour around the corners) as values and paint with FillColor.
Namespace Guna.UI2.WinForms

    Public Class Guna2TextBox
        Inherits TextBox

        ' Shows PlaceholderText and IconLeft while the box is empty and not focused.
        Private ReadOnly _cue As New Label()
        Private _fillColor As Color = Color.White
        Private _placeholder As String = ""
        Private _iconLeft As Image

        Public Sub New()
            AutoSize = False
            BorderStyle = BorderStyle.FixedSingle
            MyBase.BackColor = _fillColor
            _cue.AutoSize = False
            _cue.ForeColor = Color.Gray
            _cue.BackColor = _fillColor
            _cue.Cursor = Cursors.IBeam
            _cue.Location = New Point(1, 1)
            _cue.Visible = False
            AddHandler _cue.MouseDown, Sub() Focus()
            AddHandler _cue.Paint, AddressOf PaintIcon
            Controls.Add(_cue)
        End Sub

        ''' <summary>
        ''' Of these, only DisabledState is ever read, so the box keeps a plain TextBox's square
        ''' single border, where Guna UI2 rounds its corners and recolours its border on hover and
        ''' focus.
        ''' </summary>
        Public Property Animated As Boolean
        Public Property AutoRoundedCorners As Boolean
        Public Property BorderRadius As Integer
        Public Property BorderColor As Color = Color.Silver
        Public ReadOnly Property DisabledState As New Guna2TextBoxState()
        Public ReadOnly Property FocusedState As New Guna2TextBoxState()
        Public ReadOnly Property HoverState As New Guna2TextBoxState()

        Public Property DefaultText As String
            Get
                Return Text
            End Get
            Set(value As String)
                Text = value
            End Set
        End Property

        Public Property FillColor As Color
            Get
                Return _fillColor
            End Get
            Set(value As Color)
                _fillColor = value
                ApplyColors()
            End Set
        End Property

        Public Property PlaceholderText As String
            Get
                Return _placeholder
            End Get
            Set(value As String)
                _placeholder = If(value, "")
                _cue.Text = _placeholder
                UpdateCue()
            End Set
        End Property

        Public Property IconLeft As Image
            Get
                Return _iconLeft
            End Get
            Set(value As Image)
                _iconLeft = value
                _cue.Padding = New Padding(If(value Is Nothing, 0, 22), 0, 0, 0)
                UpdateCue()
            End Set
        End Property

        Private Sub ApplyColors()
            ' Only DisabledState's FillColor and PlaceholderForeColor take effect here, where Guna
            ' UI2 also applies its ForeColor and BorderColor.
            MyBase.BackColor = If(Enabled, _fillColor, Pick(DisabledState.FillColor, _fillColor))
            _cue.BackColor = MyBase.BackColor
            _cue.ForeColor = If(Enabled, Color.Gray, Pick(DisabledState.PlaceholderForeColor, Color.Gray))
        End Sub

        Private Sub UpdateCue()
            _cue.Size = New Size(Math.Max(0, ClientSize.Width - 2), Math.Max(0, ClientSize.Height - 2))
            _cue.Visible = TextLength = 0 AndAlso Not Focused AndAlso (_placeholder <> "" OrElse _iconLeft IsNot Nothing)
        End Sub

        Private Sub PaintIcon(sender As Object, e As PaintEventArgs)
            If _iconLeft IsNot Nothing Then e.Graphics.DrawImage(_iconLeft, New Rectangle(1, Math.Max(0, (Math.Min(_cue.Height, Font.Height + 4) - 18) \ 2), 18, 18))
        End Sub

        Protected Overrides Sub OnTextChanged(e As EventArgs)
            UpdateCue()
            MyBase.OnTextChanged(e)
        End Sub

        Protected Overrides Sub OnGotFocus(e As EventArgs)
            MyBase.OnGotFocus(e)
            UpdateCue()
        End Sub

        Protected Overrides Sub OnLostFocus(e As EventArgs)
            MyBase.OnLostFocus(e)
            UpdateCue()
        End Sub

        Protected Overrides Sub OnResize(e As EventArgs)
            MyBase.OnResize(e)
            UpdateCue()
        End Sub

        Protected Overrides Sub OnEnabledChanged(e As EventArgs)
            ApplyColors()
            MyBase.OnEnabledChanged(e)
        End Sub

        Protected Overrides Sub OnFontChanged(e As EventArgs)
            _cue.Font = Font
            MyBase.OnFontChanged(e)
        End Sub
    End Class

    Public Class Guna2ComboBox
        Inherits ComboBox

        Private _fillColor As Color = Color.White

        Public Sub New()
            DrawMode = DrawMode.OwnerDrawFixed
            DropDownStyle = ComboBoxStyle.DropDownList
            MyBase.BackColor = _fillColor
        End Sub

        ''' <summary>
        ''' Kept as values: the corners stay square, where Guna UI2 rounds them.
        ''' </summary>
        Public Property AutoRoundedCorners As Boolean
        Public Property BorderRadius As Integer
        Public Shadows Property BackColor As Color
        Public Property FocusedColor As Color = Accent
        Public ReadOnly Property FocusedState As New Guna2TextBoxState()

        Public Property FillColor As Color
            Get
                Return _fillColor
            End Get
            Set(value As Color)
                _fillColor = value
                MyBase.BackColor = value
                Invalidate()
            End Set
        End Property

        ' Items and the edit part are drawn here (the designers set DrawMode to OwnerDrawFixed).
        Protected Overrides Sub OnDrawItem(e As DrawItemEventArgs)
            Dim selected = (e.State And DrawItemState.Selected) <> 0 AndAlso (e.State And DrawItemState.ComboBoxEdit) = 0
            Using b As New SolidBrush(If(selected, FocusedColor, _fillColor))
                e.Graphics.FillRectangle(b, e.Bounds)
            End Using
            If e.Index >= 0 Then
                Dim fore = If(Not Enabled, Color.Gray, If(selected, Color.White, ForeColor))
                TextRenderer.DrawText(e.Graphics, GetItemText(Items(e.Index)), Font, e.Bounds, fore,
                                      TextFormatFlags.VerticalCenter Or TextFormatFlags.Left Or TextFormatFlags.SingleLine Or TextFormatFlags.EndEllipsis)
            End If
            MyBase.OnDrawItem(e)
        End Sub
    End Class

    Public Class Guna2DateTimePicker
        Inherits DateTimePicker

        Private _fillColor As Color = Color.White

        Public Property Animated As Boolean
        Public Property BorderRadius As Integer
        Public Property UseTransparentBackground As Boolean
        Public Shadows Property BackColor As Color

        Public Property FillColor As Color
            Get
                Return _fillColor
            End Get
            Set(value As Color)
                _fillColor = value
                ' A standard DateTimePicker does not paint its BackColor, so FillColor shows
                ' nothing here, unlike Guna UI2, which fills the picker with it.
                MyBase.BackColor = value
            End Set
        End Property
    End Class

    Public Class Guna2NumericUpDown
        Inherits NumericUpDown

        ''' <summary>
        ''' Kept as a value: the corners stay square, where Guna UI2 rounds them.
        ''' </summary>
        Public Property BorderRadius As Integer
        Public Shadows Property BackColor As Color
    End Class

End Namespace
