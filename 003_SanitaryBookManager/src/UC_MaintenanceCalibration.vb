' A designer-generated user control holding a start-date picker, status and result filter combo
' boxes, an export button and a print document, plus private fields for two record ids and for
' print state (a grid, a row index and a title).
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class UC_MaintenanceCalibration
    Inherits System.Windows.Forms.UserControl

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents dtMaintenanceRecordFrom As Guna.UI2.WinForms.Guna2DateTimePicker
    Friend WithEvents cmbMaintenanceRecordStatusFilter As Guna.UI2.WinForms.Guna2ComboBox
    Friend WithEvents cmbMaintenanceRecordResultFilter As Guna.UI2.WinForms.Guna2ComboBox
    Friend WithEvents btnExportPDF As Guna.UI2.WinForms.Guna2Button

    Private _maintenanceEditId As Integer = 0
    Private _maintenanceRecordViewId As Integer = 0

    ''' <summary>
    ''' Created with New and declared WithEvents, so the print document exists from construction and
    ''' its events can be handled through Handles clauses.
    ''' </summary>
    Private WithEvents pdMaintenance As New System.Drawing.Printing.PrintDocument
    Private _printGrid As DataGridView = Nothing
    Private _printRowIndex As Integer = 0
    Private _printTitle As String = ""

    Public Sub New()
        InitializeComponent()
    End Sub

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' The container is disposed only when disposing is true and components exist.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Sits in Finally so base disposal still runs if disposing the container throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub
End Class
