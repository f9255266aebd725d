<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class ChatBubble
    Inherits System.Windows.Forms.UserControl

    'UserControl1 overrides dispose to clean up the component list.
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

    'Required by the Control Designer
    Private components As System.ComponentModel.IContainer

    ' NOTE: The following procedure is required by the Component Designer
    ' It can be modified using the Component Designer.  Do not modify it
    ' using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.PanelBubble = New Guna.UI2.WinForms.Guna2Panel()
        Me.LabelMessage = New System.Windows.Forms.Label()
        Me.Guna2PictureBox1 = New Guna.UI2.WinForms.Guna2PictureBox()
        Me.LabelTime = New System.Windows.Forms.Label()
        Me.PanelBubble.SuspendLayout()
        CType(Me.Guna2PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PanelBubble
        '
        Me.PanelBubble.BorderRadius = 9
        Me.PanelBubble.Controls.Add(Me.LabelMessage)
        Me.PanelBubble.FillColor = System.Drawing.Color.FromArgb(CType(CType(42, Byte), Integer), CType(CType(51, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.PanelBubble.Location = New System.Drawing.Point(83, 29)
        Me.PanelBubble.Name = "PanelBubble"
        Me.PanelBubble.Size = New System.Drawing.Size(523, 67)
        Me.PanelBubble.TabIndex = 0
        '
        'LabelMessage
        '
        Me.LabelMessage.BackColor = System.Drawing.Color.Transparent
        Me.LabelMessage.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.LabelMessage.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        Me.LabelMessage.Location = New System.Drawing.Point(6, 5)
        Me.LabelMessage.Name = "LabelMessage"
        Me.LabelMessage.Size = New System.Drawing.Size(503, 51)
        Me.LabelMessage.TabIndex = 53
        Me.LabelMessage.Text = "All members"
        '
        'Guna2PictureBox1
        '
        Me.Guna2PictureBox1.BorderRadius = 22
        Me.Guna2PictureBox1.ImageRotate = 0!
        Me.Guna2PictureBox1.Location = New System.Drawing.Point(15, 29)
        Me.Guna2PictureBox1.Name = "Guna2PictureBox1"
        Me.Guna2PictureBox1.Size = New System.Drawing.Size(62, 56)
        Me.Guna2PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.Guna2PictureBox1.TabIndex = 54
        Me.Guna2PictureBox1.TabStop = False
        '
        'LabelTime
        '
        Me.LabelTime.BackColor = System.Drawing.Color.Transparent
        Me.LabelTime.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.LabelTime.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.LabelTime.Location = New System.Drawing.Point(89, 99)
        Me.LabelTime.Name = "LabelTime"
        Me.LabelTime.Size = New System.Drawing.Size(141, 17)
        Me.LabelTime.TabIndex = 55
        Me.LabelTime.Text = "All members"
        '
        'ChatBubble
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Controls.Add(Me.LabelTime)
        Me.Controls.Add(Me.Guna2PictureBox1)
        Me.Controls.Add(Me.PanelBubble)
        Me.Name = "ChatBubble"
        Me.Size = New System.Drawing.Size(624, 119)
        Me.PanelBubble.ResumeLayout(False)
        CType(Me.Guna2PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents PanelBubble As Guna.UI2.WinForms.Guna2Panel
    Private WithEvents LabelMessage As Label
    Friend WithEvents Guna2PictureBox1 As Guna.UI2.WinForms.Guna2PictureBox
    Private WithEvents LabelTime As Label
End Class
