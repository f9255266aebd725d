' Designer half of a Windows Forms form declaring labels, a throat-protocol text box and two
' buttons, storing a health book id, and releasing its component container on disposal.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class SanitaryExaminationForm
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents Label20 As Label
    Friend WithEvents Label30 As Label
    Friend WithEvents txtThroatProtocol As Guna.UI2.WinForms.Guna2TextBox
    Friend WithEvents Guna2Button2 As Guna.UI2.WinForms.Guna2Button
    Friend WithEvents Guna2Button3 As Guna.UI2.WinForms.Guna2Button

    Private _HealthBookId As Integer
    Private clinicalLoaded As Boolean = False
    Private tab1Loaded As Boolean = False
    Private isLoading As Boolean = False

    ''' <summary>
    ''' Plain wrapper with no validation, so zero or negative ids are stored as given.
    ''' </summary>
    Public Property HealthBookId As Integer
        Get
            Return _HealthBookId
        End Get
        Set(value As Integer)
            _HealthBookId = value
        End Set
    End Property

    Public Sub New()
        InitializeComponent()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Finally runs the base disposal even if disposing the container throws.
        Try
            ' The container is released only when disposing is True.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub
End Class
