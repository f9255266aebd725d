' Part of a Windows form that declares the risk-assessment panel's controls and keeps the state
' shared by upload and save code. The file last picked is stored per panel in a dictionary whose
' key is chosen by ShownPanel at the moment of each read or write, falling back to the form itself
' when no listed panel is visible. The risk assessment also has its own path field, and the form
' exposes edit settings and two events.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class WaterAnalisisNew
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents Guna2Button17 As Guna.UI2.WinForms.Guna2Button
    Friend WithEvents Guna2Button18 As Guna.UI2.WinForms.Guna2Button
    Friend WithEvents Guna2Button19 As Guna.UI2.WinForms.Guna2Button
    Friend WithEvents RiskAssessmentpanel As Guna.UI2.WinForms.Guna2Panel
    Friend WithEvents TextBox6 As TextBox
    Friend WithEvents dtRiskValidUntil As Guna.UI2.WinForms.Guna2DateTimePicker
    Friend WithEvents dtRiskDate As Guna.UI2.WinForms.Guna2DateTimePicker
    Friend WithEvents txtRiskFilePath As Guna.UI2.WinForms.Guna2TextBox
    Friend WithEvents txtRiskNotes As Guna.UI2.WinForms.Guna2TextBox
    Friend WithEvents txtRiskName As Guna.UI2.WinForms.Guna2TextBox
    Friend WithEvents Guna2Button20 As Guna.UI2.WinForms.Guna2Button
    Friend WithEvents Guna2Button21 As Guna.UI2.WinForms.Guna2Button
    Friend WithEvents Guna2Button22 As Guna.UI2.WinForms.Guna2Button
    Friend WithEvents cmbRiskPriority As Guna.UI2.WinForms.Guna2ComboBox
    Friend WithEvents PictureBox9 As PictureBox
    Friend WithEvents PictureBox4 As PictureBox
    Friend WithEvents PictureBox5 As PictureBox
    Friend WithEvents PictureBox8 As PictureBox
    Friend WithEvents PictureBox6 As PictureBox
    Friend WithEvents PictureBox3 As PictureBox
    Friend WithEvents PictureBox7 As PictureBox
    Friend WithEvents PictureBox1 As PictureBox

    Private SelectedFileBytes As Byte()
    Private SelectedFileName As String

    ''' <summary>
    ''' The file picked with an upload button, kept per panel (the form itself for the water-analysis
    ''' fields), so a file picked on one panel is never saved by another. Only the risk assessment has
    ''' a separate path field, selectedRiskFilePath.
    ''' </summary>
    Private ReadOnly selectedFilePaths As New Dictionary(Of Control, String)
    ''' <summary>
    ''' Both accessors resolve the key anew, so switching panels between picking and saving reads a
    ''' different entry.
    ''' </summary>
    Private Property selectedFilePath As String
        Get
            Dim path As String = ""
            ' When the shown panel has no entry, TryGetValue assigns Nothing to path, so a panel
            ' with no picked file yields Nothing.
            selectedFilePaths.TryGetValue(ShownPanel(), path)
            Return path
        End Get
        Set(value As String)
            ' Adds the entry or overwrites the panel's previous pick.
            selectedFilePaths(ShownPanel()) = value
        End Set
    End Property

    Private Function ShownPanel() As Control
        ' Order decides the key: if both hacpp_record_panel and FSCI are visible,
        ' hacpp_record_panel wins because it comes first.
        For Each panel As Control In {haccp_plan_panel, hacpp_record_panel, haccp_operating_license_panel, haccp_health_permin_panel, Guna2Panel1, FSCI, RiskAssessmentpanel}
            If panel.Visible Then Return panel
        Next
        Return Me
    End Function

    Public Property EditMode As Boolean
    Public Property EditId As Integer
    Public Property CurrentDocumentType As String

    Public Property DocumentType As String

    Public Event DocumentDeleted As DocumentDeletedEventHandler
    Private _docType As String

    Public Event ImportFinished As EventHandler

    Private selectedRiskFilePath As String

End Class
