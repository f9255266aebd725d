<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ucWaterAnalysisRow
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ucWaterAnalysisRow))
        Me.Guna2Button1 = New Guna.UI2.WinForms.Guna2Button()
        Me.Guna2Button2 = New Guna.UI2.WinForms.Guna2Button()
        Me.Guna2Button3 = New Guna.UI2.WinForms.Guna2Button()
        Me.Guna2Panel3 = New Guna.UI2.WinForms.Guna2Panel()
        Me.statuspanel = New Guna.UI2.WinForms.Guna2Panel()
        Me.lblStatus = New System.Windows.Forms.Label()
        Me.lblFile = New System.Windows.Forms.Label()
        Me.lblPriority = New System.Windows.Forms.Label()
        Me.lblDaysLeft = New System.Windows.Forms.Label()
        Me.lblValidUntil = New System.Windows.Forms.Label()
        Me.lblSampleDate = New System.Windows.Forms.Label()
        Me.lblDocName = New System.Windows.Forms.Label()
        Me.Guna2Panel3.SuspendLayout()
        Me.statuspanel.SuspendLayout()
        Me.SuspendLayout()
        '
        'Guna2Button1
        '
        Me.Guna2Button1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Guna2Button1.BackColor = System.Drawing.Color.White
        Me.Guna2Button1.DisabledState.BorderColor = System.Drawing.Color.DarkGray
        Me.Guna2Button1.DisabledState.CustomBorderColor = System.Drawing.Color.DarkGray
        Me.Guna2Button1.DisabledState.FillColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.Guna2Button1.DisabledState.ForeColor = System.Drawing.Color.FromArgb(CType(CType(141, Byte), Integer), CType(CType(141, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.Guna2Button1.FillColor = System.Drawing.Color.Transparent
        Me.Guna2Button1.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Guna2Button1.ForeColor = System.Drawing.Color.White
        Me.Guna2Button1.Image = CType(resources.GetObject("Guna2Button1.Image"), System.Drawing.Image)
        Me.Guna2Button1.Location = New System.Drawing.Point(1037, 6)
        Me.Guna2Button1.Name = "Guna2Button1"
        Me.Guna2Button1.Size = New System.Drawing.Size(28, 41)
        Me.Guna2Button1.TabIndex = 124
        '
        'Guna2Button2
        '
        Me.Guna2Button2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Guna2Button2.BackColor = System.Drawing.Color.White
        Me.Guna2Button2.DisabledState.BorderColor = System.Drawing.Color.DarkGray
        Me.Guna2Button2.DisabledState.CustomBorderColor = System.Drawing.Color.DarkGray
        Me.Guna2Button2.DisabledState.FillColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.Guna2Button2.DisabledState.ForeColor = System.Drawing.Color.FromArgb(CType(CType(141, Byte), Integer), CType(CType(141, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.Guna2Button2.FillColor = System.Drawing.Color.Transparent
        Me.Guna2Button2.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Guna2Button2.ForeColor = System.Drawing.Color.White
        Me.Guna2Button2.Image = CType(resources.GetObject("Guna2Button2.Image"), System.Drawing.Image)
        Me.Guna2Button2.Location = New System.Drawing.Point(1110, 6)
        Me.Guna2Button2.Name = "Guna2Button2"
        Me.Guna2Button2.Size = New System.Drawing.Size(33, 41)
        Me.Guna2Button2.TabIndex = 124
        '
        'Guna2Button3
        '
        Me.Guna2Button3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Guna2Button3.BackColor = System.Drawing.Color.White
        Me.Guna2Button3.DisabledState.BorderColor = System.Drawing.Color.DarkGray
        Me.Guna2Button3.DisabledState.CustomBorderColor = System.Drawing.Color.DarkGray
        Me.Guna2Button3.DisabledState.FillColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.Guna2Button3.DisabledState.ForeColor = System.Drawing.Color.FromArgb(CType(CType(141, Byte), Integer), CType(CType(141, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.Guna2Button3.FillColor = System.Drawing.Color.Transparent
        Me.Guna2Button3.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Guna2Button3.ForeColor = System.Drawing.Color.White
        Me.Guna2Button3.Image = CType(resources.GetObject("Guna2Button3.Image"), System.Drawing.Image)
        Me.Guna2Button3.Location = New System.Drawing.Point(1071, 6)
        Me.Guna2Button3.Name = "Guna2Button3"
        Me.Guna2Button3.Size = New System.Drawing.Size(33, 41)
        Me.Guna2Button3.TabIndex = 124
        '
        'Guna2Panel3
        '
        Me.Guna2Panel3.BackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(249, Byte), Integer), CType(CType(251, Byte), Integer))
        Me.Guna2Panel3.BorderColor = System.Drawing.Color.LightGray
        Me.Guna2Panel3.BorderRadius = 10
        Me.Guna2Panel3.BorderThickness = 1
        Me.Guna2Panel3.Controls.Add(Me.statuspanel)
        Me.Guna2Panel3.Controls.Add(Me.Guna2Button3)
        Me.Guna2Panel3.Controls.Add(Me.lblFile)
        Me.Guna2Panel3.Controls.Add(Me.Guna2Button2)
        Me.Guna2Panel3.Controls.Add(Me.Guna2Button1)
        Me.Guna2Panel3.Controls.Add(Me.lblPriority)
        Me.Guna2Panel3.Controls.Add(Me.lblDaysLeft)
        Me.Guna2Panel3.Controls.Add(Me.lblValidUntil)
        Me.Guna2Panel3.Controls.Add(Me.lblSampleDate)
        Me.Guna2Panel3.Controls.Add(Me.lblDocName)
        Me.Guna2Panel3.FillColor = System.Drawing.Color.White
        Me.Guna2Panel3.Location = New System.Drawing.Point(3, 4)
        Me.Guna2Panel3.Name = "Guna2Panel3"
        Me.Guna2Panel3.Size = New System.Drawing.Size(1159, 51)
        Me.Guna2Panel3.TabIndex = 127
        '
        'statuspanel
        '
        Me.statuspanel.BackColor = System.Drawing.Color.White
        Me.statuspanel.BorderRadius = 10
        Me.statuspanel.Controls.Add(Me.lblStatus)
        Me.statuspanel.FillColor = System.Drawing.Color.Khaki
        Me.statuspanel.Location = New System.Drawing.Point(588, 11)
        Me.statuspanel.Name = "statuspanel"
        Me.statuspanel.Size = New System.Drawing.Size(103, 27)
        Me.statuspanel.TabIndex = 136
        '
        'lblStatus
        '
        Me.lblStatus.BackColor = System.Drawing.Color.Transparent
        Me.lblStatus.Font = New System.Drawing.Font("Segoe UI Semibold", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblStatus.ForeColor = System.Drawing.Color.Green
        Me.lblStatus.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblStatus.Location = New System.Drawing.Point(3, 3)
        Me.lblStatus.Name = "lblStatus"
        Me.lblStatus.Size = New System.Drawing.Size(97, 21)
        Me.lblStatus.TabIndex = 73
        Me.lblStatus.Text = "Valid"
        Me.lblStatus.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblFile
        '
        Me.lblFile.AutoEllipsis = True
        Me.lblFile.BackColor = System.Drawing.Color.Transparent
        Me.lblFile.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblFile.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.lblFile.Location = New System.Drawing.Point(875, 14)
        Me.lblFile.Name = "lblFile"
        Me.lblFile.Size = New System.Drawing.Size(105, 24)
        Me.lblFile.TabIndex = 127
        Me.lblFile.Text = "File attached"
        Me.lblFile.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblPriority
        '
        Me.lblPriority.BackColor = System.Drawing.Color.Transparent
        Me.lblPriority.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblPriority.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.lblPriority.Location = New System.Drawing.Point(735, 11)
        Me.lblPriority.Name = "lblPriority"
        Me.lblPriority.Size = New System.Drawing.Size(74, 28)
        Me.lblPriority.TabIndex = 128
        Me.lblPriority.Text = "Priority"
        Me.lblPriority.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblDaysLeft
        '
        Me.lblDaysLeft.BackColor = System.Drawing.Color.Transparent
        Me.lblDaysLeft.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblDaysLeft.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.lblDaysLeft.Location = New System.Drawing.Point(482, 10)
        Me.lblDaysLeft.Name = "lblDaysLeft"
        Me.lblDaysLeft.Size = New System.Drawing.Size(49, 28)
        Me.lblDaysLeft.TabIndex = 129
        Me.lblDaysLeft.Text = "0"
        Me.lblDaysLeft.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblValidUntil
        '
        Me.lblValidUntil.BackColor = System.Drawing.Color.Transparent
        Me.lblValidUntil.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblValidUntil.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.lblValidUntil.Location = New System.Drawing.Point(298, 10)
        Me.lblValidUntil.Name = "lblValidUntil"
        Me.lblValidUntil.Size = New System.Drawing.Size(119, 28)
        Me.lblValidUntil.TabIndex = 130
        Me.lblValidUntil.Text = "Valid until"
        Me.lblValidUntil.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblSampleDate
        '
        Me.lblSampleDate.BackColor = System.Drawing.Color.Transparent
        Me.lblSampleDate.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblSampleDate.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.lblSampleDate.Location = New System.Drawing.Point(163, 10)
        Me.lblSampleDate.Name = "lblSampleDate"
        Me.lblSampleDate.Size = New System.Drawing.Size(108, 28)
        Me.lblSampleDate.TabIndex = 131
        Me.lblSampleDate.Text = "Sample date"
        Me.lblSampleDate.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblDocName
        '
        Me.lblDocName.AutoEllipsis = True
        Me.lblDocName.BackColor = System.Drawing.Color.Transparent
        Me.lblDocName.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblDocName.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblDocName.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.lblDocName.Location = New System.Drawing.Point(27, 10)
        Me.lblDocName.Name = "lblDocName"
        Me.lblDocName.Size = New System.Drawing.Size(124, 28)
        Me.lblDocName.TabIndex = 132
        Me.lblDocName.Text = "Analysis name"
        Me.lblDocName.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ucWaterAnalysisRow
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(249, Byte), Integer), CType(CType(251, Byte), Integer))
        Me.Controls.Add(Me.Guna2Panel3)
        Me.Name = "ucWaterAnalysisRow"
        Me.Size = New System.Drawing.Size(1165, 60)
        Me.Guna2Panel3.ResumeLayout(False)
        Me.statuspanel.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents Guna2Button1 As Guna.UI2.WinForms.Guna2Button
    Friend WithEvents Guna2Button2 As Guna.UI2.WinForms.Guna2Button
    Friend WithEvents Guna2Button3 As Guna.UI2.WinForms.Guna2Button
    Friend WithEvents Guna2Panel3 As Guna.UI2.WinForms.Guna2Panel
    Friend WithEvents statuspanel As Guna.UI2.WinForms.Guna2Panel
    Public WithEvents lblStatus As Label
    Public WithEvents lblFile As Label
    Public WithEvents lblPriority As Label
    Public WithEvents lblDaysLeft As Label
    Public WithEvents lblValidUntil As Label
    Public WithEvents lblSampleDate As Label
    Public WithEvents lblDocName As Label
End Class
