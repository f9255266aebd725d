' Partial declaration of a Windows Forms settings form that holds its designer-created Guna and
' standard controls, plus private fields for loading flags, an image size cap and a selected
' image's bytes.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class SettingsNew
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Because these controls are declared WithEvents, any Handles clause in the class attaches to
    ''' the control when the field is assigned and detaches from the old control when it is
    ''' reassigned. Friend access lets code in the same assembly reach each control.
    ''' </summary>
    Friend WithEvents txtNewPassword As Guna.UI2.WinForms.Guna2TextBox
    Friend WithEvents txtOldPassword As Guna.UI2.WinForms.Guna2TextBox
    Friend WithEvents Guna2Button4 As Guna.UI2.WinForms.Guna2Button
    Friend WithEvents login_panel As Guna.UI2.WinForms.Guna2Panel
    Friend WithEvents LinkLabel4 As LinkLabel
    Friend WithEvents Guna2RadioButton3 As Guna.UI2.WinForms.Guna2RadioButton
    Friend WithEvents Guna2RadioButton2 As Guna.UI2.WinForms.Guna2RadioButton
    Friend WithEvents Guna2RadioButton1 As Guna.UI2.WinForms.Guna2RadioButton
    Friend WithEvents Guna2Separator3 As Guna.UI2.WinForms.Guna2Separator
    Friend WithEvents cbBlockRemote As Guna.UI2.WinForms.Guna2CheckBox
    Friend WithEvents mailmessagepanel As Guna.UI2.WinForms.Guna2Panel
    Friend WithEvents txtCustomMessage As RichTextBox
    Friend WithEvents subtext As Guna.UI2.WinForms.Guna2TextBox
    Friend WithEvents memorandum As Guna.UI2.WinForms.Guna2Panel
    Friend WithEvents TextBox1 As TextBox
    Friend WithEvents picLogoPreview As PictureBox
    Friend WithEvents txtCompanyName As Guna.UI2.WinForms.Guna2TextBox
    Friend WithEvents Guna2Button6 As Guna.UI2.WinForms.Guna2Button
    Friend WithEvents Guna2Button2 As Guna.UI2.WinForms.Guna2Button
    Friend WithEvents Guna2Button7 As Guna.UI2.WinForms.Guna2Button
    Friend WithEvents TextBox2 As TextBox
    Friend WithEvents TextBox3 As TextBox
    Friend WithEvents PictureBox1 As PictureBox
    Friend WithEvents LinkLabel5 As LinkLabel
    Friend WithEvents Panel2 As Panel
    Friend WithEvents ProgressBar1 As ProgressBar

    ' Flag to track if service settings are being loaded
    Private _loadingServiceSettings As Boolean
    ''' <summary>
    ''' Like the flag above, this Boolean field starts False.
    ''' </summary>
    Private isLoadingRemoteBlock As Boolean
    ''' <summary>
    ''' Size cap in bytes: 5 * 1024 * 1024 = 5,242,880, so a 5,242,881-byte file is over it.
    ''' </summary>
    Private Const MAX_IMAGE_SIZE As Integer = 5 * 1024 * 1024 ' 5MB
    ''' <summary>
    ''' Starts as Nothing, so it holds no image bytes until an array is assigned.
    ''' </summary>
    Private selectedImageBytes As Byte()
End Class
