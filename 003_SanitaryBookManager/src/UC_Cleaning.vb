' Partial half of a user control that releases its designer components on disposal and calls
' InitializeComponent when built. It also declares fields that start empty or zero: two Guna
' controls, a 300 ms timer, a filter guard, two record IDs, and a print document with its grid,
' row index and title.
Imports Guna.UI2.WinForms
Imports Guna.UI2.WinForms.Suite
Imports iTextSharp.text
Imports iTextSharp.text.pdf
Imports MySql.Data.MySqlClient
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class UC_Cleaning
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes sure the base Dispose still runs even if disposing the component
        ' container throws.
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents Guna2Button4 As Guna.UI2.WinForms.Guna2Button
    Friend WithEvents Guna2AnimateWindow1 As Guna.UI2.WinForms.Guna2AnimateWindow

    ''' <summary>
    ''' The interval is fixed here at 300 ms, and WithEvents lets a handler use Handles for its Tick
    ''' event.
    ''' </summary>
    Private WithEvents _filterTimer As New Timer With {.Interval = 300}

    ' ── Guards / Edit-flag ────────────────────────────────────────────────────
    Private _loadingFilters As Boolean = False
    Private _editId As Integer = 0
    Private _recordViewId As Integer = 0

    Private WithEvents pdCleaning As New Printing.PrintDocument
    Private _printGrid As DataGridView = Nothing
    Private _printRowIndex As Integer = 0
    Private _printTitle As String = ""

    Public Sub New()
        InitializeComponent()
    End Sub

End Class
