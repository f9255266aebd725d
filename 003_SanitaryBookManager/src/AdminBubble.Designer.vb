<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class AdminBubble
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(AdminBubble))
        LabelTime = New Label()
        Guna2PictureBox1 = New Guna.UI2.WinForms.Guna2PictureBox()
        PanelBubble = New Guna.UI2.WinForms.Guna2Panel()
        LabelMessage = New Label()
        CType(Guna2PictureBox1, ComponentModel.ISupportInitialize).BeginInit()
        PanelBubble.SuspendLayout()
        SuspendLayout()
        ' 
        ' LabelTime
        ' 
        LabelTime.BackColor = Color.Transparent
        LabelTime.Font = New Font("Segoe UI", 8.25F, FontStyle.Regular, GraphicsUnit.Point, CByte(238))
        LabelTime.ForeColor = SystemColors.ControlDarkDark
        LabelTime.Location = New Point(89, 92)
        LabelTime.Name = "LabelTime"
        LabelTime.Size = New Size(141, 17)
        LabelTime.TabIndex = 58
        LabelTime.Text = "All members"
        ' 
        ' Guna2PictureBox1
        ' 
        Guna2PictureBox1.BorderRadius = 22
        Guna2PictureBox1.Image = CType(resources.GetObject("Guna2PictureBox1.Image"), Image)
        Guna2PictureBox1.ImageRotate = 0F
        Guna2PictureBox1.Location = New Point(23, 36)
        Guna2PictureBox1.Name = "Guna2PictureBox1"
        Guna2PictureBox1.Size = New Size(40, 40)
        Guna2PictureBox1.SizeMode = PictureBoxSizeMode.AutoSize
        Guna2PictureBox1.TabIndex = 57
        Guna2PictureBox1.TabStop = False
        ' 
        ' PanelBubble
        ' 
        PanelBubble.BorderRadius = 9
        PanelBubble.Controls.Add(LabelMessage)
        PanelBubble.FillColor = Color.FromArgb(CByte(102), CByte(102), CByte(99))
        PanelBubble.Location = New Point(83, 22)
        PanelBubble.Name = "PanelBubble"
        PanelBubble.Size = New Size(523, 67)
        PanelBubble.TabIndex = 56
        ' 
        ' LabelMessage
        ' 
        LabelMessage.BackColor = Color.Transparent
        LabelMessage.Font = New Font("Segoe UI", 9.75F, FontStyle.Regular, GraphicsUnit.Point, CByte(238))
        LabelMessage.ForeColor = SystemColors.ButtonHighlight
        LabelMessage.Location = New Point(3, 5)
        LabelMessage.Name = "LabelMessage"
        LabelMessage.Size = New Size(503, 51)
        LabelMessage.TabIndex = 53
        LabelMessage.Text = "All members"
        ' 
        ' AdminBubble
        ' 
        AutoScaleDimensions = New SizeF(6F, 13F)
        AutoScaleMode = AutoScaleMode.Font
        BackColor = Color.WhiteSmoke
        Controls.Add(LabelTime)
        Controls.Add(Guna2PictureBox1)
        Controls.Add(PanelBubble)
        Name = "AdminBubble"
        Size = New Size(624, 119)
        CType(Guna2PictureBox1, ComponentModel.ISupportInitialize).EndInit()
        PanelBubble.ResumeLayout(False)
        ResumeLayout(False)
        PerformLayout()
    End Sub
    Private WithEvents LabelTime As Label
    Friend WithEvents Guna2PictureBox1 As Guna.UI2.WinForms.Guna2PictureBox
    Friend WithEvents PanelBubble As Guna.UI2.WinForms.Guna2Panel
    Private WithEvents LabelMessage As Label
End Class
