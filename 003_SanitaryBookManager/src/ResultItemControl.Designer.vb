<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class ResultItemControl
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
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
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        PicUser = New PictureBox()
        LblName = New Label()
        Panel1 = New Panel()
        Panel2 = New Panel()
        Panel3 = New Panel()
        Panel4 = New Panel()
        CType(PicUser, ComponentModel.ISupportInitialize).BeginInit()
        SuspendLayout()
        ' 
        ' PicUser
        ' 
        PicUser.Location = New Point(6, 10)
        PicUser.Name = "PicUser"
        PicUser.Size = New Size(40, 40)
        PicUser.SizeMode = PictureBoxSizeMode.StretchImage
        PicUser.TabIndex = 0
        PicUser.TabStop = False
        ' 
        ' LblName
        ' 
        LblName.AutoSize = True
        LblName.BackColor = Color.Transparent
        LblName.Font = New Font("Segoe UI", 12F, FontStyle.Regular, GraphicsUnit.Point, CByte(238))
        LblName.Location = New Point(51, 20)
        LblName.Name = "LblName"
        LblName.Size = New Size(38, 21)
        LblName.TabIndex = 87
        LblName.Text = "N/A"
        ' 
        ' Panel1
        ' 
        Panel1.BackColor = Color.MediumSlateBlue
        Panel1.Location = New Point(344, 0)
        Panel1.Name = "Panel1"
        Panel1.Size = New Size(116, 141)
        Panel1.TabIndex = 88
        ' 
        ' Panel2
        ' 
        Panel2.BackColor = Color.MediumSlateBlue
        Panel2.Location = New Point(-11, 58)
        Panel2.Name = "Panel2"
        Panel2.Size = New Size(370, 88)
        Panel2.TabIndex = 88
        ' 
        ' Panel3
        ' 
        Panel3.BackColor = Color.MediumSlateBlue
        Panel3.Location = New Point(-37, 0)
        Panel3.Name = "Panel3"
        Panel3.Size = New Size(39, 108)
        Panel3.TabIndex = 88
        ' 
        ' Panel4
        ' 
        Panel4.BackColor = Color.MediumSlateBlue
        Panel4.Location = New Point(0, -31)
        Panel4.Name = "Panel4"
        Panel4.Size = New Size(370, 33)
        Panel4.TabIndex = 88
        ' 
        ' ResultItemControl
        ' 
        AutoScaleDimensions = New SizeF(6F, 13F)
        AutoScaleMode = AutoScaleMode.Font
        BackColor = Color.FromArgb(CByte(248), CByte(249), CByte(251))
        Controls.Add(Panel3)
        Controls.Add(Panel4)
        Controls.Add(Panel2)
        Controls.Add(Panel1)
        Controls.Add(LblName)
        Controls.Add(PicUser)
        Name = "ResultItemControl"
        Size = New Size(346, 60)
        CType(PicUser, ComponentModel.ISupportInitialize).EndInit()
        ResumeLayout(False)
        PerformLayout()
    End Sub

    Friend WithEvents PicUser As PictureBox
    Public WithEvents LblName As Label
    Friend WithEvents Panel1 As Panel
    Friend WithEvents Panel2 As Panel
    Friend WithEvents Panel3 As Panel
    Friend WithEvents Panel4 As Panel
End Class
