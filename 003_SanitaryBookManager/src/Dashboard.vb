' Declares part of the Dashboard form, holding a Guna panel and picture box whose events can be
' handled, plus private fields for a current selection and page-size choice.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class Dashboard
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents pnlServiceAdminRequired As Guna.UI2.WinForms.Guna2Panel
    Friend WithEvents PictureBox7 As PictureBox

    Private currentlySelected As sqldatabaselist
    ''' <summary>
    ''' Nullable, so it stays Nothing until a value is assigned.
    ''' </summary>
    Private pageSize As Integer?
    Private pageSizeLabels As List(Of Label)
    Private selectedPageSizeLabel As Label
End Class
