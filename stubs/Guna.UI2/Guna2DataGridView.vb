' Stand-in for the Guna UI2 WinForms library (not served here), written for this project:
' Guna2DataGridView, whose ThemeStyle sets the grid's own cell styles, colours and sizes.
Namespace Guna.UI2.WinForms

    Public Class Guna2DataGridView
        Inherits DataGridView

        Public Sub New()
            ThemeStyle = New Guna2GridTheme(Me)
        End Sub

        Public ReadOnly Property ThemeStyle As Guna2GridTheme
    End Class

    Public Class Guna2GridTheme
        Private ReadOnly _grid As DataGridView

        Friend Sub New(grid As DataGridView)
            _grid = grid
            AlternatingRowsStyle = New Guna2GridCellStyle(Function() grid.AlternatingRowsDefaultCellStyle)
            RowsStyle = New Guna2GridRowsStyle(grid)
            HeaderStyle = New Guna2GridHeaderStyle(grid)
        End Sub

        Public ReadOnly Property AlternatingRowsStyle As Guna2GridCellStyle
        Public ReadOnly Property RowsStyle As Guna2GridRowsStyle
        Public ReadOnly Property HeaderStyle As Guna2GridHeaderStyle

        Public Property BackColor As Color
            Get
                Return _grid.BackgroundColor
            End Get
            Set(value As Color)
                _grid.BackgroundColor = value
            End Set
        End Property

        Public Property GridColor As Color
            Get
                Return _grid.GridColor
            End Get
            Set(value As Color)
                _grid.GridColor = value
            End Set
        End Property

        Public Property [ReadOnly] As Boolean
            Get
                Return _grid.ReadOnly
            End Get
            Set(value As Boolean)
                _grid.ReadOnly = value
            End Set
        End Property
    End Class

    ' The colours and font of one of the grid's cell styles.
    Public Class Guna2GridCellStyle
        Private ReadOnly _style As Func(Of DataGridViewCellStyle)

        Friend Sub New(style As Func(Of DataGridViewCellStyle))
            _style = style
        End Sub

        Public Property BackColor As Color
            Get
                Return _style().BackColor
            End Get
            Set(value As Color)
                _style().BackColor = value
            End Set
        End Property

        Public Property ForeColor As Color
            Get
                Return _style().ForeColor
            End Get
            Set(value As Color)
                _style().ForeColor = value
            End Set
        End Property

        Public Property Font As Font
            Get
                Return _style().Font
            End Get
            Set(value As Font)
                _style().Font = value
            End Set
        End Property

        Public Property SelectionBackColor As Color
            Get
                Return _style().SelectionBackColor
            End Get
            Set(value As Color)
                _style().SelectionBackColor = value
            End Set
        End Property

        Public Property SelectionForeColor As Color
            Get
                Return _style().SelectionForeColor
            End Get
            Set(value As Color)
                _style().SelectionForeColor = value
            End Set
        End Property
    End Class

    Public Class Guna2GridRowsStyle
        Inherits Guna2GridCellStyle

        Private ReadOnly _grid As DataGridView

        Friend Sub New(grid As DataGridView)
            MyBase.New(Function() grid.DefaultCellStyle)
            _grid = grid
        End Sub

        Public Property BorderStyle As DataGridViewCellBorderStyle
            Get
                Return _grid.CellBorderStyle
            End Get
            Set(value As DataGridViewCellBorderStyle)
                _grid.CellBorderStyle = value
            End Set
        End Property

        Public Property Height As Integer
            Get
                Return _grid.RowTemplate.Height
            End Get
            Set(value As Integer)
                _grid.RowTemplate.Height = value
            End Set
        End Property
    End Class

    Public Class Guna2GridHeaderStyle
        Private ReadOnly _grid As DataGridView

        Friend Sub New(grid As DataGridView)
            _grid = grid
        End Sub

        Public Property BackColor As Color
            Get
                Return _grid.ColumnHeadersDefaultCellStyle.BackColor
            End Get
            Set(value As Color)
                _grid.ColumnHeadersDefaultCellStyle.BackColor = value
                _grid.EnableHeadersVisualStyles = False
            End Set
        End Property

        Public Property ForeColor As Color
            Get
                Return _grid.ColumnHeadersDefaultCellStyle.ForeColor
            End Get
            Set(value As Color)
                _grid.ColumnHeadersDefaultCellStyle.ForeColor = value
            End Set
        End Property

        Public Property Font As Font
            Get
                Return _grid.ColumnHeadersDefaultCellStyle.Font
            End Get
            Set(value As Font)
                _grid.ColumnHeadersDefaultCellStyle.Font = value
            End Set
        End Property

        Public Property BorderStyle As DataGridViewHeaderBorderStyle
            Get
                Return _grid.ColumnHeadersBorderStyle
            End Get
            Set(value As DataGridViewHeaderBorderStyle)
                _grid.ColumnHeadersBorderStyle = value
            End Set
        End Property

        ' The name is the one the project's designers write.
        Public Property HeaightSizeMode As DataGridViewColumnHeadersHeightSizeMode
            Get
                Return _grid.ColumnHeadersHeightSizeMode
            End Get
            Set(value As DataGridViewColumnHeadersHeightSizeMode)
                _grid.ColumnHeadersHeightSizeMode = value
            End Set
        End Property

        Public Property Height As Integer
            Get
                Return _grid.ColumnHeadersHeight
            End Get
            Set(value As Integer)
                _grid.ColumnHeadersHeight = value
            End Set
        End Property
    End Class

End Namespace
