' Declares the controls and fields of a settings form: SMTP mail options with a test-send button,
' a remote-block checkbox, an update panel with a progress bar and text box, and state for a
' chosen photo.
Imports Guna.UI2.WinForms
Imports System.Text.Json
Imports System.ComponentModel
Imports System.Windows
Imports System.Net.NetworkInformation
Imports MySql.Data.MySqlClient
Imports System.Net.Http

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class Settings
    Inherits System.Windows.Forms.Form

    Private components As System.ComponentModel.IContainer
    ''' <summary>
    ''' Friend WithEvents lets handlers bind through Handles clauses, and assigning a new control to
    ''' one of these fields moves those handlers to the new instance.
    ''' </summary>
    Friend WithEvents LinkLabel3 As LinkLabel
    Friend WithEvents Panel2 As Panel
    Friend WithEvents Guna2CheckBox3 As Guna.UI2.WinForms.Guna2CheckBox
    Friend WithEvents Guna2Separator3 As Guna.UI2.WinForms.Guna2Separator
    Friend WithEvents Guna2Separator6 As Guna.UI2.WinForms.Guna2Separator
    Friend WithEvents chkSmtpSsl As Guna.UI2.WinForms.Guna2CheckBox
    Friend WithEvents btntestsend As Guna.UI2.WinForms.Guna2Button
    Friend WithEvents admin_mail_warining_btn As Guna.UI2.WinForms.Guna2Button
    Friend WithEvents cbBlockRemote As Guna.UI2.WinForms.Guna2CheckBox
    Friend WithEvents statuspanel As Guna.UI2.WinForms.Guna2Panel
    Friend WithEvents Guna2Separator2 As Guna.UI2.WinForms.Guna2Separator
    Friend WithEvents updatepanel As Panel
    Friend WithEvents ProgressBar1 As ProgressBar
    Friend WithEvents TextBox1 As TextBox
    Friend WithEvents chkUseAutoSendMail As Guna.UI2.WinForms.Guna2CheckBox
    Friend WithEvents txtSmtpPort As Guna.UI2.WinForms.Guna2TextBox
    Friend WithEvents txtSmtpPass As Guna.UI2.WinForms.Guna2TextBox
    Friend WithEvents txtSmtpUser As Guna.UI2.WinForms.Guna2TextBox
    Friend WithEvents txtSmtpHost As Guna.UI2.WinForms.Guna2TextBox
    Friend WithEvents txtFromAddress As Guna.UI2.WinForms.Guna2TextBox
    Friend WithEvents Guna2Separator5 As Guna.UI2.WinForms.Guna2Separator
    Friend WithEvents Guna2Separator4 As Guna.UI2.WinForms.Guna2Separator
    Friend WithEvents PictureBox4 As PictureBox

    ''' <summary>
    ''' This is a relative subkey path with no hive prefix, so it only resolves once it is opened
    ''' under a root key such as CurrentUser.
    ''' </summary>
    Private Const RegPath As String = "Software\Dravevex\SanitaryBookManager\SMTP"

#Region "Remote Block"

#End Region

#Region "Photo Management"

    ''' <summary>
    ''' 5 * 1024 * 1024 gives 5,242,880 bytes.
    ''' </summary>
    Const MAX_IMAGE_SIZE As Integer = 5 * 1024 * 1024 ' 5MB
    ''' <summary>
    ''' This is class-level and stays Nothing until a photo is picked.
    ''' </summary>
    Dim selectedImageBytes As Byte()
#End Region

End Class
