' Holds the shared colors for PDF export styling and the form's cleanup when it is disposed.
Imports iTextSharp.text
Imports iTextSharp.text.pdf
Imports MySql.Data.MySqlClient
Imports System.Drawing.Printing
Imports System.Windows.Forms.DataVisualization.Charting

Partial Public Class DashboardNew
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ' ==========================================
    ' شاشة تصدير PDF
    ' ==========================================
    Private Shared ReadOnly PdfPrimary As New BaseColor(37, 99, 235)
    ''' <summary>
    ''' Each channel runs from 0 to 255, and because these fields are Shared ReadOnly, each
    ''' BaseColor is built once for the class and reused by every DashboardNew instance.
    ''' </summary>
    Private Shared ReadOnly PdfDark As New BaseColor(15, 23, 42)
    Private Shared ReadOnly PdfMuted As New BaseColor(100, 116, 139)
    Private Shared ReadOnly PdfPageBackground As New BaseColor(248, 250, 252)
    Private Shared ReadOnly PdfWhite As New BaseColor(255, 255, 255)
    Private Shared ReadOnly PdfBorder As New BaseColor(226, 232, 240)
    Private Shared ReadOnly PdfLightBlue As New BaseColor(239, 246, 255)
    ''' <summary>
    ''' These pale tints share hues with the stronger green, orange and red values defined below.
    ''' </summary>
    Private Shared ReadOnly PdfLightGreen As New BaseColor(240, 253, 244)
    Private Shared ReadOnly PdfLightOrange As New BaseColor(255, 247, 237)
    Private Shared ReadOnly PdfLightRed As New BaseColor(254, 242, 242)
    Private Shared ReadOnly PdfGreen As New BaseColor(22, 163, 74)
    Private Shared ReadOnly PdfOrange As New BaseColor(234, 88, 12)
    Private Shared ReadOnly PdfRed As New BaseColor(220, 38, 38)
    Private Shared ReadOnly PdfGray As New BaseColor(71, 85, 105)

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' When disposing is False, the call comes from finalization, so managed components
            ' must be left alone; components stays Nothing if the form never created it.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Placed in Finally so the base form is still disposed even if disposing the
            ' components throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
