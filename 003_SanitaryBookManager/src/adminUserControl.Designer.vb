<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class adminUserControl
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(adminUserControl))
        Me.guna2Button1 = New Guna.UI2.WinForms.Guna2Button()
        Me.lblEmail = New System.Windows.Forms.Label()
        Me.lblFullName = New System.Windows.Forms.Label()
        Me.inicijali_btn = New Guna.UI2.WinForms.Guna2GradientCircleButton()
        Me.SuspendLayout()
        '
        'guna2Button1
        '
        Me.guna2Button1.AutoRoundedCorners = True
        Me.guna2Button1.DisabledState.BorderColor = System.Drawing.Color.DarkGray
        Me.guna2Button1.DisabledState.CustomBorderColor = System.Drawing.Color.DarkGray
        Me.guna2Button1.DisabledState.FillColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.guna2Button1.DisabledState.ForeColor = System.Drawing.Color.FromArgb(CType(CType(141, Byte), Integer), CType(CType(141, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.guna2Button1.FillColor = System.Drawing.Color.Gainsboro
        Me.guna2Button1.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.guna2Button1.ForeColor = System.Drawing.Color.White
        Me.guna2Button1.Image = CType(resources.GetObject("guna2Button1.Image"), System.Drawing.Image)
        Me.guna2Button1.Location = New System.Drawing.Point(615, 22)
        Me.guna2Button1.Name = "guna2Button1"
        Me.guna2Button1.Size = New System.Drawing.Size(50, 38)
        Me.guna2Button1.TabIndex = 30
        '
        'lblEmail
        '
        Me.lblEmail.BackColor = System.Drawing.Color.Transparent
        Me.lblEmail.Font = New System.Drawing.Font("Segoe UI Semibold", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblEmail.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.lblEmail.Location = New System.Drawing.Point(259, 31)
        Me.lblEmail.Name = "lblEmail"
        Me.lblEmail.Size = New System.Drawing.Size(205, 20)
        Me.lblEmail.TabIndex = 26
        Me.lblEmail.Text = "N/A"
        '
        'lblFullName
        '
        Me.lblFullName.BackColor = System.Drawing.Color.Transparent
        Me.lblFullName.Font = New System.Drawing.Font("Segoe UI Semibold", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblFullName.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.lblFullName.Location = New System.Drawing.Point(69, 31)
        Me.lblFullName.Name = "lblFullName"
        Me.lblFullName.Size = New System.Drawing.Size(184, 20)
        Me.lblFullName.TabIndex = 28
        Me.lblFullName.Text = "N/A"
        '
        'inicijali_btn
        '
        Me.inicijali_btn.DisabledState.BorderColor = System.Drawing.Color.DarkGray
        Me.inicijali_btn.DisabledState.CustomBorderColor = System.Drawing.Color.DarkGray
        Me.inicijali_btn.DisabledState.FillColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.inicijali_btn.DisabledState.FillColor2 = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.inicijali_btn.DisabledState.ForeColor = System.Drawing.Color.FromArgb(CType(CType(141, Byte), Integer), CType(CType(141, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.inicijali_btn.FillColor = System.Drawing.Color.Thistle
        Me.inicijali_btn.FillColor2 = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.inicijali_btn.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.inicijali_btn.ForeColor = System.Drawing.Color.White
        Me.inicijali_btn.Image = CType(resources.GetObject("inicijali_btn.Image"), System.Drawing.Image)
        Me.inicijali_btn.Location = New System.Drawing.Point(3, 19)
        Me.inicijali_btn.Name = "inicijali_btn"
        Me.inicijali_btn.ShadowDecoration.Mode = Guna.UI2.WinForms.Enums.ShadowMode.Circle
        Me.inicijali_btn.Size = New System.Drawing.Size(53, 43)
        Me.inicijali_btn.TabIndex = 24
        '
        'adminUserControl
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.guna2Button1)
        Me.Controls.Add(Me.lblEmail)
        Me.Controls.Add(Me.lblFullName)
        Me.Controls.Add(Me.inicijali_btn)
        Me.Name = "adminUserControl"
        Me.Size = New System.Drawing.Size(683, 78)
        Me.ResumeLayout(False)

    End Sub
    Public WithEvents guna2Button1 As Guna.UI2.WinForms.Guna2Button
    Public WithEvents lblEmail As Label
    Public WithEvents lblFullName As Label
    Public WithEvents inicijali_btn As Guna.UI2.WinForms.Guna2GradientCircleButton
End Class
