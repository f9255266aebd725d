<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class UC_MicrobiologyRow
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
        Guna2Panel3 = New Guna.UI2.WinForms.Guna2Panel()
        cmbResult = New Guna.UI2.WinForms.Guna2ComboBox()
        txtProtocol = New Label()
        lblExamination = New Label()
        Guna2Panel3.SuspendLayout()
        SuspendLayout()
        ' 
        ' Guna2Panel3
        ' 
        Guna2Panel3.BackColor = Color.Transparent
        Guna2Panel3.BorderColor = Color.Silver
        Guna2Panel3.BorderRadius = 10
        Guna2Panel3.BorderThickness = 1
        Guna2Panel3.Controls.Add(cmbResult)
        Guna2Panel3.Controls.Add(txtProtocol)
        Guna2Panel3.Controls.Add(lblExamination)
        Guna2Panel3.FillColor = Color.FromArgb(CByte(248), CByte(249), CByte(251))
        Guna2Panel3.Location = New Point(3, 3)
        Guna2Panel3.Name = "Guna2Panel3"
        Guna2Panel3.Size = New Size(904, 53)
        Guna2Panel3.TabIndex = 153
        ' 
        ' cmbResult
        ' 
        cmbResult.BackColor = Color.Transparent
        cmbResult.BorderRadius = 5
        cmbResult.DrawMode = DrawMode.OwnerDrawFixed
        cmbResult.DropDownStyle = ComboBoxStyle.DropDownList
        cmbResult.FocusedColor = Color.FromArgb(CByte(94), CByte(148), CByte(255))
        cmbResult.FocusedState.BorderColor = Color.FromArgb(CByte(94), CByte(148), CByte(255))
        cmbResult.Font = New Font("Segoe UI", 10F)
        cmbResult.ForeColor = Color.FromArgb(CByte(68), CByte(88), CByte(112))
        cmbResult.ItemHeight = 30
        cmbResult.Location = New Point(752, 9)
        cmbResult.Name = "cmbResult"
        cmbResult.Size = New Size(133, 36)
        cmbResult.TabIndex = 80
        ' 
        ' txtProtocol
        ' 
        txtProtocol.AutoEllipsis = True
        txtProtocol.BackColor = Color.Transparent
        txtProtocol.Font = New Font("Segoe UI", 12F, FontStyle.Regular, GraphicsUnit.Point, CByte(238))
        txtProtocol.ForeColor = Color.Black
        txtProtocol.ImageAlign = ContentAlignment.MiddleLeft
        txtProtocol.Location = New Point(380, 14)
        txtProtocol.Name = "txtProtocol"
        txtProtocol.Size = New Size(185, 24)
        txtProtocol.TabIndex = 79
        txtProtocol.Text = "Examination"
        txtProtocol.TextAlign = ContentAlignment.MiddleCenter
        ' 
        ' lblExamination
        ' 
        lblExamination.Anchor = AnchorStyles.Top Or AnchorStyles.Right
        lblExamination.AutoEllipsis = True
        lblExamination.BackColor = Color.Transparent
        lblExamination.Font = New Font("Segoe UI", 12F, FontStyle.Regular, GraphicsUnit.Point, CByte(238))
        lblExamination.ForeColor = Color.Black
        lblExamination.ImageAlign = ContentAlignment.MiddleLeft
        lblExamination.Location = New Point(13, 14)
        lblExamination.Name = "lblExamination"
        lblExamination.Size = New Size(294, 24)
        lblExamination.TabIndex = 79
        lblExamination.Text = "Examination"
        lblExamination.TextAlign = ContentAlignment.MiddleLeft
        ' 
        ' UC_MicrobiologyRow
        ' 
        AutoScaleDimensions = New SizeF(6F, 13F)
        AutoScaleMode = AutoScaleMode.Font
        BackColor = Color.FromArgb(CByte(248), CByte(249), CByte(251))
        Controls.Add(Guna2Panel3)
        Name = "UC_MicrobiologyRow"
        Size = New Size(913, 57)
        Guna2Panel3.ResumeLayout(False)
        ResumeLayout(False)
    End Sub

    Friend WithEvents Guna2Panel3 As Guna.UI2.WinForms.Guna2Panel
    Friend WithEvents cmbResult As Guna.UI2.WinForms.Guna2ComboBox
    Public WithEvents txtProtocol As Label
    Public WithEvents lblExamination As Label

End Class
