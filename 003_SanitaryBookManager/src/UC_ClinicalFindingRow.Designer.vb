<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class UC_ClinicalFindingRow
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
        Me.Guna2Panel3 = New Guna.UI2.WinForms.Guna2Panel()
        Me.btnDelete = New System.Windows.Forms.Button()
        Me.cmbClinicalFinding = New Guna.UI2.WinForms.Guna2ComboBox()
        Me.txtClinicalNotes = New Guna.UI2.WinForms.Guna2TextBox()
        Me.txtDisease = New Guna.UI2.WinForms.Guna2TextBox()
        Me.Guna2Panel3.SuspendLayout()
        Me.SuspendLayout()
        '
        'Guna2Panel3
        '
        Me.Guna2Panel3.BackColor = System.Drawing.Color.Transparent
        Me.Guna2Panel3.BorderColor = System.Drawing.Color.Silver
        Me.Guna2Panel3.BorderRadius = 10
        Me.Guna2Panel3.BorderThickness = 1
        Me.Guna2Panel3.Controls.Add(Me.btnDelete)
        Me.Guna2Panel3.Controls.Add(Me.cmbClinicalFinding)
        Me.Guna2Panel3.Controls.Add(Me.txtClinicalNotes)
        Me.Guna2Panel3.Controls.Add(Me.txtDisease)
        Me.Guna2Panel3.FillColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(249, Byte), Integer), CType(CType(251, Byte), Integer))
        Me.Guna2Panel3.Location = New System.Drawing.Point(3, 2)
        Me.Guna2Panel3.Name = "Guna2Panel3"
        Me.Guna2Panel3.Size = New System.Drawing.Size(900, 52)
        Me.Guna2Panel3.TabIndex = 154
        '
        'btnDelete
        '
        Me.btnDelete.Location = New System.Drawing.Point(811, 15)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Size = New System.Drawing.Size(75, 23)
        Me.btnDelete.TabIndex = 82
        Me.btnDelete.Text = "Delete"
        Me.btnDelete.UseVisualStyleBackColor = True
        '
        'cmbClinicalFinding
        '
        Me.cmbClinicalFinding.BackColor = System.Drawing.Color.Transparent
        Me.cmbClinicalFinding.BorderRadius = 5
        Me.cmbClinicalFinding.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.cmbClinicalFinding.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbClinicalFinding.FocusedColor = System.Drawing.Color.FromArgb(CType(CType(94, Byte), Integer), CType(CType(148, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.cmbClinicalFinding.FocusedState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(94, Byte), Integer), CType(CType(148, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.cmbClinicalFinding.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.cmbClinicalFinding.ForeColor = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(88, Byte), Integer), CType(CType(112, Byte), Integer))
        Me.cmbClinicalFinding.ItemHeight = 30
        Me.cmbClinicalFinding.Location = New System.Drawing.Point(315, 9)
        Me.cmbClinicalFinding.Name = "cmbClinicalFinding"
        Me.cmbClinicalFinding.Size = New System.Drawing.Size(222, 36)
        Me.cmbClinicalFinding.TabIndex = 81
        '
        'txtClinicalNotes
        '
        Me.txtClinicalNotes.Animated = True
        Me.txtClinicalNotes.BorderRadius = 5
        Me.txtClinicalNotes.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtClinicalNotes.DefaultText = ""
        Me.txtClinicalNotes.DisabledState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(208, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(208, Byte), Integer))
        Me.txtClinicalNotes.DisabledState.FillColor = System.Drawing.Color.FromArgb(CType(CType(226, Byte), Integer), CType(CType(226, Byte), Integer), CType(CType(226, Byte), Integer))
        Me.txtClinicalNotes.DisabledState.ForeColor = System.Drawing.Color.FromArgb(CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer))
        Me.txtClinicalNotes.DisabledState.PlaceholderForeColor = System.Drawing.Color.FromArgb(CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer))
        Me.txtClinicalNotes.FocusedState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(94, Byte), Integer), CType(CType(148, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtClinicalNotes.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.txtClinicalNotes.HoverState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(94, Byte), Integer), CType(CType(148, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtClinicalNotes.Location = New System.Drawing.Point(543, 9)
        Me.txtClinicalNotes.Name = "txtClinicalNotes"
        Me.txtClinicalNotes.PlaceholderText = ""
        Me.txtClinicalNotes.SelectedText = ""
        Me.txtClinicalNotes.Size = New System.Drawing.Size(262, 36)
        Me.txtClinicalNotes.TabIndex = 80
        '
        'txtDisease
        '
        Me.txtDisease.Animated = True
        Me.txtDisease.BorderRadius = 5
        Me.txtDisease.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtDisease.DefaultText = ""
        Me.txtDisease.DisabledState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(208, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(208, Byte), Integer))
        Me.txtDisease.DisabledState.FillColor = System.Drawing.Color.FromArgb(CType(CType(226, Byte), Integer), CType(CType(226, Byte), Integer), CType(CType(226, Byte), Integer))
        Me.txtDisease.DisabledState.ForeColor = System.Drawing.Color.FromArgb(CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer))
        Me.txtDisease.DisabledState.PlaceholderForeColor = System.Drawing.Color.FromArgb(CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer))
        Me.txtDisease.FocusedState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(94, Byte), Integer), CType(CType(148, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtDisease.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.txtDisease.HoverState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(94, Byte), Integer), CType(CType(148, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtDisease.Location = New System.Drawing.Point(15, 9)
        Me.txtDisease.Name = "txtDisease"
        Me.txtDisease.PlaceholderText = ""
        Me.txtDisease.SelectedText = ""
        Me.txtDisease.Size = New System.Drawing.Size(294, 36)
        Me.txtDisease.TabIndex = 80
        '
        'UC_ClinicalFindingRow
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.Guna2Panel3)
        Me.Name = "UC_ClinicalFindingRow"
        Me.Size = New System.Drawing.Size(906, 55)
        Me.Guna2Panel3.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents Guna2Panel3 As Guna.UI2.WinForms.Guna2Panel
    Friend WithEvents cmbClinicalFinding As Guna.UI2.WinForms.Guna2ComboBox
    Friend WithEvents txtDisease As Guna.UI2.WinForms.Guna2TextBox
    Friend WithEvents btnDelete As Button
    Friend WithEvents txtClinicalNotes As Guna.UI2.WinForms.Guna2TextBox
End Class
