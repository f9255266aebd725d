<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class sqldatabaselist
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(sqldatabaselist))
        Me.profileToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.Guna2BorderlessForm1 = New Guna.UI2.WinForms.Guna2BorderlessForm(Me.components)
        Me.profilePictureBox = New Guna.UI2.WinForms.Guna2PictureBox()
        Me.Guna2Panel3 = New Guna.UI2.WinForms.Guna2Panel()
        Me.picWarning = New Guna.UI2.WinForms.Guna2CirclePictureBox()
        Me.fullname = New System.Windows.Forms.Label()
        Me.lblWarning = New System.Windows.Forms.Label()
        Me.btnedituser = New Guna.UI2.WinForms.Guna2Button()
        Me.btnviewprofile = New Guna.UI2.WinForms.Guna2Button()
        Me.statuspanel = New Guna.UI2.WinForms.Guna2Panel()
        Me.lblstatus = New System.Windows.Forms.Label()
        Me.delete_user_btn = New Guna.UI2.WinForms.Guna2Button()
        Me.startdata = New System.Windows.Forms.Label()
        Me.lblphone = New System.Windows.Forms.Label()
        Me.enddata = New System.Windows.Forms.Label()
        Me.email = New System.Windows.Forms.Label()
        Me.Guna2ContextMenuStrip1 = New Guna.UI2.WinForms.Guna2ContextMenuStrip()
        Me.ProfilViewToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        CType(Me.profilePictureBox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Guna2Panel3.SuspendLayout()
        CType(Me.picWarning, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.statuspanel.SuspendLayout()
        Me.Guna2ContextMenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Guna2BorderlessForm1
        '
        Me.Guna2BorderlessForm1.BorderRadius = 8
        Me.Guna2BorderlessForm1.ContainerControl = Me
        Me.Guna2BorderlessForm1.DockIndicatorTransparencyValue = 0.6R
        Me.Guna2BorderlessForm1.TransparentWhileDrag = True
        '
        'profilePictureBox
        '
        Me.profilePictureBox.BorderRadius = 30
        Me.profilePictureBox.ImageRotate = 0!
        Me.profilePictureBox.Location = New System.Drawing.Point(3, 3)
        Me.profilePictureBox.Name = "profilePictureBox"
        Me.profilePictureBox.Size = New System.Drawing.Size(74, 55)
        Me.profilePictureBox.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.profilePictureBox.TabIndex = 26
        Me.profilePictureBox.TabStop = False
        '
        'Guna2Panel3
        '
        Me.Guna2Panel3.BackColor = System.Drawing.Color.Transparent
        Me.Guna2Panel3.BorderColor = System.Drawing.Color.WhiteSmoke
        Me.Guna2Panel3.BorderRadius = 10
        Me.Guna2Panel3.BorderThickness = 1
        Me.Guna2Panel3.Controls.Add(Me.profilePictureBox)
        Me.Guna2Panel3.Controls.Add(Me.picWarning)
        Me.Guna2Panel3.Controls.Add(Me.fullname)
        Me.Guna2Panel3.Controls.Add(Me.lblWarning)
        Me.Guna2Panel3.Controls.Add(Me.btnedituser)
        Me.Guna2Panel3.Controls.Add(Me.btnviewprofile)
        Me.Guna2Panel3.Controls.Add(Me.statuspanel)
        Me.Guna2Panel3.Controls.Add(Me.delete_user_btn)
        Me.Guna2Panel3.Controls.Add(Me.startdata)
        Me.Guna2Panel3.Controls.Add(Me.lblphone)
        Me.Guna2Panel3.Controls.Add(Me.enddata)
        Me.Guna2Panel3.Controls.Add(Me.email)
        Me.Guna2Panel3.FillColor = System.Drawing.Color.White
        Me.Guna2Panel3.Location = New System.Drawing.Point(3, 3)
        Me.Guna2Panel3.Name = "Guna2Panel3"
        Me.Guna2Panel3.Size = New System.Drawing.Size(1087, 61)
        Me.Guna2Panel3.TabIndex = 27
        '
        'picWarning
        '
        Me.picWarning.Image = CType(resources.GetObject("picWarning.Image"), System.Drawing.Image)
        Me.picWarning.ImageRotate = 0!
        Me.picWarning.Location = New System.Drawing.Point(71, 75)
        Me.picWarning.Name = "picWarning"
        Me.picWarning.ShadowDecoration.Mode = Guna.UI2.WinForms.Enums.ShadowMode.Circle
        Me.picWarning.Size = New System.Drawing.Size(30, 22)
        Me.picWarning.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.picWarning.TabIndex = 86
        Me.picWarning.TabStop = False
        '
        'fullname
        '
        Me.fullname.AutoEllipsis = True
        Me.fullname.BackColor = System.Drawing.Color.Transparent
        Me.fullname.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.fullname.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.fullname.Location = New System.Drawing.Point(83, 19)
        Me.fullname.Name = "fullname"
        Me.fullname.Size = New System.Drawing.Size(148, 21)
        Me.fullname.TabIndex = 82
        Me.fullname.Text = "Jane Doe"
        '
        'lblWarning
        '
        Me.lblWarning.AutoSize = True
        Me.lblWarning.BackColor = System.Drawing.Color.Transparent
        Me.lblWarning.Font = New System.Drawing.Font("Segoe UI Semibold", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblWarning.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblWarning.Location = New System.Drawing.Point(97, 80)
        Me.lblWarning.Name = "lblWarning"
        Me.lblWarning.Size = New System.Drawing.Size(146, 13)
        Me.lblWarning.TabIndex = 85
        Me.lblWarning.Text = "Please check this user again"
        '
        'btnedituser
        '
        Me.btnedituser.BackColor = System.Drawing.Color.FromArgb(CType(CType(228, Byte), Integer), CType(CType(234, Byte), Integer), CType(CType(242, Byte), Integer))
        Me.btnedituser.BorderRadius = 5
        Me.btnedituser.BorderThickness = 1
        Me.btnedituser.DisabledState.BorderColor = System.Drawing.Color.DarkGray
        Me.btnedituser.DisabledState.CustomBorderColor = System.Drawing.Color.DarkGray
        Me.btnedituser.DisabledState.FillColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.btnedituser.DisabledState.ForeColor = System.Drawing.Color.FromArgb(CType(CType(141, Byte), Integer), CType(CType(141, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.btnedituser.FillColor = System.Drawing.Color.White
        Me.btnedituser.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.btnedituser.ForeColor = System.Drawing.Color.Black
        Me.btnedituser.Image = CType(resources.GetObject("btnedituser.Image"), System.Drawing.Image)
        Me.btnedituser.Location = New System.Drawing.Point(936, 12)
        Me.btnedituser.Name = "btnedituser"
        Me.btnedituser.Size = New System.Drawing.Size(47, 37)
        Me.btnedituser.TabIndex = 76
        '
        'btnviewprofile
        '
        Me.btnviewprofile.BackColor = System.Drawing.Color.FromArgb(CType(CType(228, Byte), Integer), CType(CType(234, Byte), Integer), CType(CType(242, Byte), Integer))
        Me.btnviewprofile.BorderRadius = 5
        Me.btnviewprofile.BorderThickness = 1
        Me.btnviewprofile.DisabledState.BorderColor = System.Drawing.Color.DarkGray
        Me.btnviewprofile.DisabledState.CustomBorderColor = System.Drawing.Color.DarkGray
        Me.btnviewprofile.DisabledState.FillColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.btnviewprofile.DisabledState.ForeColor = System.Drawing.Color.FromArgb(CType(CType(141, Byte), Integer), CType(CType(141, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.btnviewprofile.FillColor = System.Drawing.Color.White
        Me.btnviewprofile.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.btnviewprofile.ForeColor = System.Drawing.Color.Black
        Me.btnviewprofile.Image = CType(resources.GetObject("btnviewprofile.Image"), System.Drawing.Image)
        Me.btnviewprofile.Location = New System.Drawing.Point(987, 12)
        Me.btnviewprofile.Name = "btnviewprofile"
        Me.btnviewprofile.Size = New System.Drawing.Size(47, 37)
        Me.btnviewprofile.TabIndex = 75
        '
        'statuspanel
        '
        Me.statuspanel.BackColor = System.Drawing.Color.White
        Me.statuspanel.BorderRadius = 10
        Me.statuspanel.Controls.Add(Me.lblstatus)
        Me.statuspanel.FillColor = System.Drawing.Color.PeachPuff
        Me.statuspanel.Location = New System.Drawing.Point(513, 18)
        Me.statuspanel.Name = "statuspanel"
        Me.statuspanel.Size = New System.Drawing.Size(103, 27)
        Me.statuspanel.TabIndex = 77
        '
        'lblstatus
        '
        Me.lblstatus.BackColor = System.Drawing.Color.Transparent
        Me.lblstatus.Font = New System.Drawing.Font("Segoe UI Semibold", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblstatus.ForeColor = System.Drawing.Color.Green
        Me.lblstatus.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblstatus.Location = New System.Drawing.Point(3, 3)
        Me.lblstatus.Name = "lblstatus"
        Me.lblstatus.Size = New System.Drawing.Size(97, 21)
        Me.lblstatus.TabIndex = 73
        Me.lblstatus.Text = "Valid"
        Me.lblstatus.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'delete_user_btn
        '
        Me.delete_user_btn.BackColor = System.Drawing.Color.FromArgb(CType(CType(228, Byte), Integer), CType(CType(234, Byte), Integer), CType(CType(242, Byte), Integer))
        Me.delete_user_btn.BorderRadius = 5
        Me.delete_user_btn.BorderThickness = 1
        Me.delete_user_btn.DisabledState.BorderColor = System.Drawing.Color.DarkGray
        Me.delete_user_btn.DisabledState.CustomBorderColor = System.Drawing.Color.DarkGray
        Me.delete_user_btn.DisabledState.FillColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.delete_user_btn.DisabledState.ForeColor = System.Drawing.Color.FromArgb(CType(CType(141, Byte), Integer), CType(CType(141, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.delete_user_btn.FillColor = System.Drawing.Color.White
        Me.delete_user_btn.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.delete_user_btn.ForeColor = System.Drawing.Color.Black
        Me.delete_user_btn.Image = CType(resources.GetObject("delete_user_btn.Image"), System.Drawing.Image)
        Me.delete_user_btn.Location = New System.Drawing.Point(1038, 13)
        Me.delete_user_btn.Name = "delete_user_btn"
        Me.delete_user_btn.Size = New System.Drawing.Size(47, 37)
        Me.delete_user_btn.TabIndex = 74
        '
        'startdata
        '
        Me.startdata.AutoSize = True
        Me.startdata.BackColor = System.Drawing.Color.Transparent
        Me.startdata.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.startdata.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.startdata.Location = New System.Drawing.Point(247, 19)
        Me.startdata.Name = "startdata"
        Me.startdata.Size = New System.Drawing.Size(88, 21)
        Me.startdata.TabIndex = 81
        Me.startdata.Text = "14.07.2026"
        '
        'lblphone
        '
        Me.lblphone.AutoEllipsis = True
        Me.lblphone.BackColor = System.Drawing.Color.Transparent
        Me.lblphone.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblphone.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.lblphone.Location = New System.Drawing.Point(829, 19)
        Me.lblphone.Name = "lblphone"
        Me.lblphone.Size = New System.Drawing.Size(99, 21)
        Me.lblphone.TabIndex = 78
        '
        'enddata
        '
        Me.enddata.AutoSize = True
        Me.enddata.BackColor = System.Drawing.Color.Transparent
        Me.enddata.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.enddata.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.enddata.Location = New System.Drawing.Point(380, 19)
        Me.enddata.Name = "enddata"
        Me.enddata.Size = New System.Drawing.Size(88, 21)
        Me.enddata.TabIndex = 80
        Me.enddata.Text = "14.07.2026"
        '
        'email
        '
        Me.email.AutoEllipsis = True
        Me.email.BackColor = System.Drawing.Color.Transparent
        Me.email.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.email.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.email.Location = New System.Drawing.Point(645, 19)
        Me.email.Name = "email"
        Me.email.Size = New System.Drawing.Size(148, 21)
        Me.email.TabIndex = 79
        Me.email.Text = "jane.doe@mail.example"
        '
        'Guna2ContextMenuStrip1
        '
        Me.Guna2ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ProfilViewToolStripMenuItem})
        Me.Guna2ContextMenuStrip1.Name = "Guna2ContextMenuStrip1"
        Me.Guna2ContextMenuStrip1.RenderStyle.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(151, Byte), Integer), CType(CType(143, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Guna2ContextMenuStrip1.RenderStyle.BorderColor = System.Drawing.Color.Gainsboro
        Me.Guna2ContextMenuStrip1.RenderStyle.ColorTable = Nothing
        Me.Guna2ContextMenuStrip1.RenderStyle.RoundedEdges = True
        Me.Guna2ContextMenuStrip1.RenderStyle.SelectionArrowColor = System.Drawing.Color.White
        Me.Guna2ContextMenuStrip1.RenderStyle.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(88, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Guna2ContextMenuStrip1.RenderStyle.SelectionForeColor = System.Drawing.Color.White
        Me.Guna2ContextMenuStrip1.RenderStyle.SeparatorColor = System.Drawing.Color.Gainsboro
        Me.Guna2ContextMenuStrip1.RenderStyle.TextRenderingHint = System.Drawing.Text.TextRenderingHint.SystemDefault
        Me.Guna2ContextMenuStrip1.Size = New System.Drawing.Size(131, 26)
        '
        'ProfilViewToolStripMenuItem
        '
        Me.ProfilViewToolStripMenuItem.Name = "ProfilViewToolStripMenuItem"
        Me.ProfilViewToolStripMenuItem.Size = New System.Drawing.Size(130, 22)
        Me.ProfilViewToolStripMenuItem.Text = "Profil View"
        '
        'sqldatabaselist
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.Controls.Add(Me.Guna2Panel3)
        Me.Name = "sqldatabaselist"
        Me.Size = New System.Drawing.Size(1096, 69)
        CType(Me.profilePictureBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Guna2Panel3.ResumeLayout(False)
        Me.Guna2Panel3.PerformLayout()
        CType(Me.picWarning, System.ComponentModel.ISupportInitialize).EndInit()
        Me.statuspanel.ResumeLayout(False)
        Me.Guna2ContextMenuStrip1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents profileToolTip As ToolTip
    Friend WithEvents Guna2BorderlessForm1 As Guna.UI2.WinForms.Guna2BorderlessForm
    Friend WithEvents profilePictureBox As Guna.UI2.WinForms.Guna2PictureBox
    Friend WithEvents Guna2Panel3 As Guna.UI2.WinForms.Guna2Panel
    Friend WithEvents statuspanel As Guna.UI2.WinForms.Guna2Panel
    Public WithEvents lblstatus As Label
    Public WithEvents lblphone As Label
    Public WithEvents email As Label
    Public WithEvents enddata As Label
    Public WithEvents startdata As Label
    Public WithEvents fullname As Label
    Public WithEvents delete_user_btn As Guna.UI2.WinForms.Guna2Button
    Public WithEvents btnviewprofile As Guna.UI2.WinForms.Guna2Button
    Public WithEvents btnedituser As Guna.UI2.WinForms.Guna2Button
    Friend WithEvents Guna2ContextMenuStrip1 As Guna.UI2.WinForms.Guna2ContextMenuStrip
    Friend WithEvents ProfilViewToolStripMenuItem As ToolStripMenuItem
    Public WithEvents picWarning As Guna.UI2.WinForms.Guna2CirclePictureBox
    Public WithEvents lblWarning As Label
End Class
