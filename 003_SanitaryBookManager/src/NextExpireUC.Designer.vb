<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class NextExpireUC
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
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

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.picUser = New Guna.UI2.WinForms.Guna2CirclePictureBox()
        Me.fullname = New System.Windows.Forms.Label()
        Me.lblDaysLeft = New System.Windows.Forms.Label()
        Me.enddata = New System.Windows.Forms.Label()
        CType(Me.picUser, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'picUser
        '
        Me.picUser.Image = My.Resources.Resources.icon_create
        Me.picUser.ImageRotate = 0!
        Me.picUser.Location = New System.Drawing.Point(5, 8)
        Me.picUser.Name = "picUser"
        Me.picUser.ShadowDecoration.Mode = Guna.UI2.WinForms.Enums.ShadowMode.Circle
        Me.picUser.Size = New System.Drawing.Size(52, 50)
        Me.picUser.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.picUser.TabIndex = 88
        Me.picUser.TabStop = False
        '
        'fullname
        '
        Me.fullname.BackColor = System.Drawing.Color.Transparent
        Me.fullname.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.fullname.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.fullname.Location = New System.Drawing.Point(68, 24)
        Me.fullname.Name = "fullname"
        Me.fullname.Size = New System.Drawing.Size(93, 15)
        Me.fullname.TabIndex = 85
        Me.fullname.Text = "Ivan Ivanic"
        '
        'lblDaysLeft
        '
        Me.lblDaysLeft.AutoSize = True
        Me.lblDaysLeft.BackColor = System.Drawing.Color.Transparent
        Me.lblDaysLeft.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDaysLeft.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblDaysLeft.Location = New System.Drawing.Point(188, 43)
        Me.lblDaysLeft.Name = "lblDaysLeft"
        Me.lblDaysLeft.Size = New System.Drawing.Size(59, 15)
        Me.lblDaysLeft.TabIndex = 86
        Me.lblDaysLeft.Text = "in 10 days"
        '
        'enddata
        '
        Me.enddata.AutoSize = True
        Me.enddata.BackColor = System.Drawing.Color.Transparent
        Me.enddata.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.enddata.ForeColor = System.Drawing.Color.Red
        Me.enddata.Location = New System.Drawing.Point(184, 24)
        Me.enddata.Name = "enddata"
        Me.enddata.Size = New System.Drawing.Size(66, 15)
        Me.enddata.TabIndex = 87
        Me.enddata.Text = "14.07.2026"
        '
        'NextExpireUC
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(249, Byte), Integer), CType(CType(251, Byte), Integer))
        Me.Controls.Add(Me.picUser)
        Me.Controls.Add(Me.fullname)
        Me.Controls.Add(Me.lblDaysLeft)
        Me.Controls.Add(Me.enddata)
        Me.Name = "NextExpireUC"
        Me.Size = New System.Drawing.Size(297, 73)
        CType(Me.picUser, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents picUser As Guna.UI2.WinForms.Guna2CirclePictureBox
    Public WithEvents fullname As Label
    Public WithEvents enddata As Label
    Public WithEvents lblDaysLeft As Label
End Class
