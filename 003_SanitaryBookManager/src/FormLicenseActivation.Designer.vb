<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class FormLicenseActivation
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormLicenseActivation))
        Me.Guna2BorderlessForm1 = New Guna.UI2.WinForms.Guna2BorderlessForm(Me.components)
        Me.Guna2AnimateWindow1 = New Guna.UI2.WinForms.Guna2AnimateWindow(Me.components)
        Me.btnOk = New Guna.UI2.WinForms.Guna2Button()
        Me.label1da = New System.Windows.Forms.Label()
        Me.label6da = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.btnCance = New Guna.UI2.WinForms.Guna2Button()
        Me.LinkLabel3 = New System.Windows.Forms.LinkLabel()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtOrg = New Guna.UI2.WinForms.Guna2TextBox()
        Me.txtKey = New Guna.UI2.WinForms.Guna2TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Guna2BorderlessForm1
        '
        Me.Guna2BorderlessForm1.ContainerControl = Me
        Me.Guna2BorderlessForm1.DockIndicatorTransparencyValue = 0.6R
        Me.Guna2BorderlessForm1.TransparentWhileDrag = True
        '
        'btnOk
        '
        Me.btnOk.BorderRadius = 9
        Me.btnOk.DisabledState.BorderColor = System.Drawing.Color.DarkGray
        Me.btnOk.DisabledState.CustomBorderColor = System.Drawing.Color.DarkGray
        Me.btnOk.DisabledState.FillColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.btnOk.DisabledState.ForeColor = System.Drawing.Color.FromArgb(CType(CType(141, Byte), Integer), CType(CType(141, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.btnOk.FillColor = System.Drawing.Color.CornflowerBlue
        Me.btnOk.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.btnOk.ForeColor = System.Drawing.Color.White
        Me.btnOk.Location = New System.Drawing.Point(397, 297)
        Me.btnOk.Name = "btnOk"
        Me.btnOk.Size = New System.Drawing.Size(139, 44)
        Me.btnOk.TabIndex = 89
        Me.btnOk.Text = "Activate"
        '
        'label1da
        '
        Me.label1da.AutoSize = True
        Me.label1da.BackColor = System.Drawing.Color.Transparent
        Me.label1da.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.label1da.Location = New System.Drawing.Point(59, 180)
        Me.label1da.Name = "label1da"
        Me.label1da.Size = New System.Drawing.Size(146, 21)
        Me.label1da.TabIndex = 87
        Me.label1da.Text = "Organization name:"
        '
        'label6da
        '
        Me.label6da.AutoSize = True
        Me.label6da.BackColor = System.Drawing.Color.Transparent
        Me.label6da.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.label6da.Location = New System.Drawing.Point(29, 85)
        Me.label6da.Name = "label6da"
        Me.label6da.Size = New System.Drawing.Size(367, 21)
        Me.label6da.TabIndex = 88
        Me.label6da.Text = "Please enter you organization name and licence key"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label1.Location = New System.Drawing.Point(59, 224)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(92, 21)
        Me.Label1.TabIndex = 87
        Me.Label1.Text = "Licence key:"
        '
        'btnCance
        '
        Me.btnCance.BorderRadius = 9
        Me.btnCance.DisabledState.BorderColor = System.Drawing.Color.DarkGray
        Me.btnCance.DisabledState.CustomBorderColor = System.Drawing.Color.DarkGray
        Me.btnCance.DisabledState.FillColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.btnCance.DisabledState.ForeColor = System.Drawing.Color.FromArgb(CType(CType(141, Byte), Integer), CType(CType(141, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.btnCance.FillColor = System.Drawing.Color.CornflowerBlue
        Me.btnCance.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.btnCance.ForeColor = System.Drawing.Color.White
        Me.btnCance.Location = New System.Drawing.Point(252, 297)
        Me.btnCance.Name = "btnCance"
        Me.btnCance.Size = New System.Drawing.Size(139, 44)
        Me.btnCance.TabIndex = 89
        Me.btnCance.Text = "Back"
        '
        'LinkLabel3
        '
        Me.LinkLabel3.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.LinkLabel3.AutoSize = True
        Me.LinkLabel3.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.LinkLabel3.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.LinkLabel3.LinkColor = System.Drawing.SystemColors.ControlDarkDark
        Me.LinkLabel3.Location = New System.Drawing.Point(249, 426)
        Me.LinkLabel3.Name = "LinkLabel3"
        Me.LinkLabel3.Size = New System.Drawing.Size(89, 15)
        Me.LinkLabel3.TabIndex = 94
        Me.LinkLabel3.TabStop = True
        Me.LinkLabel3.Text = "www.dravevex.org"
        '
        'Label2
        '
        Me.Label2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Label2.Location = New System.Drawing.Point(0, 402)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(582, 24)
        Me.Label2.TabIndex = 93
        Me.Label2.Text = "(c) 2024-2026 Dravevex IT Solutions"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtOrg
        '
        Me.txtOrg.Animated = True
        Me.txtOrg.BorderRadius = 5
        Me.txtOrg.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtOrg.DefaultText = ""
        Me.txtOrg.DisabledState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(208, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(208, Byte), Integer))
        Me.txtOrg.DisabledState.FillColor = System.Drawing.Color.FromArgb(CType(CType(226, Byte), Integer), CType(CType(226, Byte), Integer), CType(CType(226, Byte), Integer))
        Me.txtOrg.DisabledState.ForeColor = System.Drawing.Color.FromArgb(CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer))
        Me.txtOrg.DisabledState.PlaceholderForeColor = System.Drawing.Color.FromArgb(CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer))
        Me.txtOrg.FocusedState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(94, Byte), Integer), CType(CType(148, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtOrg.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.txtOrg.HoverState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(94, Byte), Integer), CType(CType(148, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtOrg.Location = New System.Drawing.Point(212, 175)
        Me.txtOrg.MaxLength = 30
        Me.txtOrg.Name = "txtOrg"
        Me.txtOrg.PlaceholderText = ""
        Me.txtOrg.SelectedText = ""
        Me.txtOrg.Size = New System.Drawing.Size(200, 36)
        Me.txtOrg.TabIndex = 95
        '
        'txtKey
        '
        Me.txtKey.Animated = True
        Me.txtKey.BorderRadius = 5
        Me.txtKey.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtKey.DefaultText = ""
        Me.txtKey.DisabledState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(208, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(208, Byte), Integer))
        Me.txtKey.DisabledState.FillColor = System.Drawing.Color.FromArgb(CType(CType(226, Byte), Integer), CType(CType(226, Byte), Integer), CType(CType(226, Byte), Integer))
        Me.txtKey.DisabledState.ForeColor = System.Drawing.Color.FromArgb(CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer))
        Me.txtKey.DisabledState.PlaceholderForeColor = System.Drawing.Color.FromArgb(CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer))
        Me.txtKey.FocusedState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(94, Byte), Integer), CType(CType(148, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtKey.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.txtKey.HoverState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(94, Byte), Integer), CType(CType(148, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtKey.Location = New System.Drawing.Point(212, 217)
        Me.txtKey.MaxLength = 30
        Me.txtKey.Name = "txtKey"
        Me.txtKey.PlaceholderText = ""
        Me.txtKey.SelectedText = ""
        Me.txtKey.Size = New System.Drawing.Size(200, 36)
        Me.txtKey.TabIndex = 96
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Segoe UI Semibold", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(55, 20)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(180, 21)
        Me.Label3.TabIndex = 98
        Me.Label3.Text = "Sanitary Book Manager"
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(8, 12)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(41, 41)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1.TabIndex = 97
        Me.PictureBox1.TabStop = False
        '
        'FormLicenseActivation
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(249, Byte), Integer), CType(CType(251, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(582, 453)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.txtKey)
        Me.Controls.Add(Me.txtOrg)
        Me.Controls.Add(Me.LinkLabel3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.btnCance)
        Me.Controls.Add(Me.btnOk)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.label1da)
        Me.Controls.Add(Me.label6da)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.MaximumSize = New System.Drawing.Size(582, 453)
        Me.Name = "FormLicenseActivation"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "License Activation"
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Guna2BorderlessForm1 As Guna.UI2.WinForms.Guna2BorderlessForm
    Friend WithEvents Guna2AnimateWindow1 As Guna.UI2.WinForms.Guna2AnimateWindow
    Friend WithEvents btnOk As Guna.UI2.WinForms.Guna2Button
    Private WithEvents Label1 As Label
    Private WithEvents label1da As Label
    Private WithEvents label6da As Label
    Friend WithEvents btnCance As Guna.UI2.WinForms.Guna2Button
    Friend WithEvents txtKey As Guna.UI2.WinForms.Guna2TextBox
    Friend WithEvents txtOrg As Guna.UI2.WinForms.Guna2TextBox
    Friend WithEvents LinkLabel3 As LinkLabel
    Private WithEvents Label2 As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents PictureBox1 As PictureBox
End Class
