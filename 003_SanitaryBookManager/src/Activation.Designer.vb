<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Activation
    Inherits FormLicenseActivation

    'Form overrides dispose to clean up the component list.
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
        Me.guna2ControlBox1 = New Guna.UI2.WinForms.Guna2ControlBox()
        Me.Guna2Button2 = New Guna.UI2.WinForms.Guna2Button()
        Me.SuspendLayout()
        '
        'guna2ControlBox1
        '
        Me.guna2ControlBox1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.guna2ControlBox1.FillColor = System.Drawing.Color.Transparent
        Me.guna2ControlBox1.IconColor = System.Drawing.Color.Black
        Me.guna2ControlBox1.Location = New System.Drawing.Point(525, 12)
        Me.guna2ControlBox1.Name = "guna2ControlBox1"
        Me.guna2ControlBox1.Size = New System.Drawing.Size(45, 29)
        Me.guna2ControlBox1.TabIndex = 99
        '
        'Guna2Button2
        '
        Me.Guna2Button2.BorderRadius = 9
        Me.Guna2Button2.DisabledState.BorderColor = System.Drawing.Color.DarkGray
        Me.Guna2Button2.DisabledState.CustomBorderColor = System.Drawing.Color.DarkGray
        Me.Guna2Button2.DisabledState.FillColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.Guna2Button2.DisabledState.ForeColor = System.Drawing.Color.FromArgb(CType(CType(141, Byte), Integer), CType(CType(141, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.Guna2Button2.FillColor = System.Drawing.Color.CornflowerBlue
        Me.Guna2Button2.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Guna2Button2.ForeColor = System.Drawing.Color.White
        Me.Guna2Button2.Location = New System.Drawing.Point(252, 297)
        Me.Guna2Button2.Name = "Guna2Button2"
        Me.Guna2Button2.Size = New System.Drawing.Size(139, 44)
        Me.Guna2Button2.TabIndex = 100
        Me.Guna2Button2.Text = "Back"
        Me.Guna2Button2.Visible = False
        '
        'btnCance
        '
        Me.btnCance.Visible = False
        '
        'Activation
        '
        Me.Controls.Add(Me.Guna2Button2)
        Me.Controls.Add(Me.guna2ControlBox1)
        Me.Name = "Activation"
        Me.Text = "Activation"
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents guna2ControlBox1 As Guna.UI2.WinForms.Guna2ControlBox
    Friend WithEvents Guna2Button2 As Guna.UI2.WinForms.Guna2Button
End Class
