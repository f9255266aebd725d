<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class NotificationItem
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(NotificationItem))
        Me.LabelMessage = New System.Windows.Forms.Label()
        Me.PictureBoxIcon = New System.Windows.Forms.PictureBox()
        Me.LabelTime = New System.Windows.Forms.Label()
        Me.btnDeleteNotification = New Guna.UI2.WinForms.Guna2Button()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        CType(Me.PictureBoxIcon, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'LabelMessage
        '
        Me.LabelMessage.BackColor = System.Drawing.Color.Transparent
        Me.LabelMessage.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.LabelMessage.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.LabelMessage.Location = New System.Drawing.Point(62, 17)
        Me.LabelMessage.Name = "LabelMessage"
        Me.LabelMessage.Size = New System.Drawing.Size(409, 40)
        Me.LabelMessage.TabIndex = 52
        Me.LabelMessage.Text = "n/a"
        '
        'PictureBoxIcon
        '
        Me.PictureBoxIcon.Location = New System.Drawing.Point(3, 4)
        Me.PictureBoxIcon.Name = "PictureBoxIcon"
        Me.PictureBoxIcon.Size = New System.Drawing.Size(53, 68)
        Me.PictureBoxIcon.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PictureBoxIcon.TabIndex = 53
        Me.PictureBoxIcon.TabStop = False
        '
        'LabelTime
        '
        Me.LabelTime.AutoSize = True
        Me.LabelTime.BackColor = System.Drawing.Color.Transparent
        Me.LabelTime.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.LabelTime.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.LabelTime.Location = New System.Drawing.Point(62, 59)
        Me.LabelTime.Name = "LabelTime"
        Me.LabelTime.Size = New System.Drawing.Size(0, 13)
        Me.LabelTime.TabIndex = 54
        '
        'btnDeleteNotification
        '
        Me.btnDeleteNotification.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnDeleteNotification.DisabledState.BorderColor = System.Drawing.Color.DarkGray
        Me.btnDeleteNotification.DisabledState.CustomBorderColor = System.Drawing.Color.DarkGray
        Me.btnDeleteNotification.DisabledState.FillColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.btnDeleteNotification.DisabledState.ForeColor = System.Drawing.Color.FromArgb(CType(CType(141, Byte), Integer), CType(CType(141, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.btnDeleteNotification.FillColor = System.Drawing.Color.WhiteSmoke
        Me.btnDeleteNotification.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.btnDeleteNotification.ForeColor = System.Drawing.Color.White
        Me.btnDeleteNotification.Image = CType(resources.GetObject("btnDeleteNotification.Image"), System.Drawing.Image)
        Me.btnDeleteNotification.Location = New System.Drawing.Point(477, 0)
        Me.btnDeleteNotification.Name = "btnDeleteNotification"
        Me.btnDeleteNotification.Size = New System.Drawing.Size(62, 75)
        Me.btnDeleteNotification.TabIndex = 83
        '
        'Timer1
        '
        '
        'NotificationItem
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Controls.Add(Me.btnDeleteNotification)
        Me.Controls.Add(Me.LabelTime)
        Me.Controls.Add(Me.PictureBoxIcon)
        Me.Controls.Add(Me.LabelMessage)
        Me.Name = "NotificationItem"
        Me.Size = New System.Drawing.Size(539, 75)
        CType(Me.PictureBoxIcon, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Private WithEvents LabelMessage As Label
    Friend WithEvents PictureBoxIcon As PictureBox
    Private WithEvents LabelTime As Label
    Friend WithEvents btnDeleteNotification As Guna.UI2.WinForms.Guna2Button
    Friend WithEvents Timer1 As Timer
End Class
