<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class UC_OperatingLicence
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(UC_OperatingLicence))
        Me.btnOpenPdf = New Guna.UI2.WinForms.Guna2Button()
        Me.lblRecordDate = New System.Windows.Forms.Label()
        Me.ofileattach = New System.Windows.Forms.Label()
        Me.lblLicenceNo = New System.Windows.Forms.Label()
        Me.lblDocName = New System.Windows.Forms.Label()
        Me.daylefts = New System.Windows.Forms.Label()
        Me.validto = New System.Windows.Forms.Label()
        Me.statuspanel = New Guna.UI2.WinForms.Guna2Panel()
        Me.lblstatus = New System.Windows.Forms.Label()
        Me.Guna2Panel3 = New Guna.UI2.WinForms.Guna2Panel()
        Me.statuspanel.SuspendLayout()
        Me.Guna2Panel3.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnOpenPdf
        '
        Me.btnOpenPdf.BorderRadius = 5
        Me.btnOpenPdf.DisabledState.BorderColor = System.Drawing.Color.DarkGray
        Me.btnOpenPdf.DisabledState.CustomBorderColor = System.Drawing.Color.DarkGray
        Me.btnOpenPdf.DisabledState.FillColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.btnOpenPdf.DisabledState.ForeColor = System.Drawing.Color.FromArgb(CType(CType(141, Byte), Integer), CType(CType(141, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.btnOpenPdf.FillColor = System.Drawing.Color.Gray
        Me.btnOpenPdf.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.btnOpenPdf.ForeColor = System.Drawing.Color.White
        Me.btnOpenPdf.Image = CType(resources.GetObject("btnOpenPdf.Image"), System.Drawing.Image)
        Me.btnOpenPdf.Location = New System.Drawing.Point(1038, 11)
        Me.btnOpenPdf.Name = "btnOpenPdf"
        Me.btnOpenPdf.Size = New System.Drawing.Size(90, 30)
        Me.btnOpenPdf.TabIndex = 158
        Me.btnOpenPdf.Text = "Open"
        '
        'lblRecordDate
        '
        Me.lblRecordDate.BackColor = System.Drawing.Color.Transparent
        Me.lblRecordDate.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblRecordDate.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.lblRecordDate.Location = New System.Drawing.Point(172, 13)
        Me.lblRecordDate.Name = "lblRecordDate"
        Me.lblRecordDate.Size = New System.Drawing.Size(109, 28)
        Me.lblRecordDate.TabIndex = 154
        Me.lblRecordDate.Text = "20.03.2026"
        Me.lblRecordDate.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ofileattach
        '
        Me.ofileattach.AllowDrop = True
        Me.ofileattach.AutoEllipsis = True
        Me.ofileattach.BackColor = System.Drawing.Color.Transparent
        Me.ofileattach.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.ofileattach.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.ofileattach.Location = New System.Drawing.Point(868, 17)
        Me.ofileattach.Name = "ofileattach"
        Me.ofileattach.Size = New System.Drawing.Size(113, 21)
        Me.ofileattach.TabIndex = 155
        Me.ofileattach.Text = "john smith"
        Me.ofileattach.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblLicenceNo
        '
        Me.lblLicenceNo.AllowDrop = True
        Me.lblLicenceNo.BackColor = System.Drawing.Color.Transparent
        Me.lblLicenceNo.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblLicenceNo.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.lblLicenceNo.Location = New System.Drawing.Point(723, 13)
        Me.lblLicenceNo.Name = "lblLicenceNo"
        Me.lblLicenceNo.Size = New System.Drawing.Size(105, 28)
        Me.lblLicenceNo.TabIndex = 156
        Me.lblLicenceNo.Text = "123456789"
        Me.lblLicenceNo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblDocName
        '
        Me.lblDocName.AllowDrop = True
        Me.lblDocName.BackColor = System.Drawing.Color.Transparent
        Me.lblDocName.Font = New System.Drawing.Font("Segoe UI", 12.0!)
        Me.lblDocName.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.lblDocName.Location = New System.Drawing.Point(13, 13)
        Me.lblDocName.Name = "lblDocName"
        Me.lblDocName.Size = New System.Drawing.Size(132, 28)
        Me.lblDocName.TabIndex = 157
        Me.lblDocName.Text = "olicences"
        Me.lblDocName.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'daylefts
        '
        Me.daylefts.BackColor = System.Drawing.Color.Transparent
        Me.daylefts.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.daylefts.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.daylefts.Location = New System.Drawing.Point(480, 13)
        Me.daylefts.Name = "daylefts"
        Me.daylefts.Size = New System.Drawing.Size(55, 28)
        Me.daylefts.TabIndex = 154
        Me.daylefts.Text = "29"
        Me.daylefts.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'validto
        '
        Me.validto.BackColor = System.Drawing.Color.Transparent
        Me.validto.Font = New System.Drawing.Font("Segoe UI", 12.0!)
        Me.validto.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.validto.Location = New System.Drawing.Point(318, 13)
        Me.validto.Name = "validto"
        Me.validto.Size = New System.Drawing.Size(105, 28)
        Me.validto.TabIndex = 154
        Me.validto.Text = "20.03.2026"
        Me.validto.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'statuspanel
        '
        Me.statuspanel.BorderRadius = 10
        Me.statuspanel.Controls.Add(Me.lblstatus)
        Me.statuspanel.FillColor = System.Drawing.Color.Honeydew
        Me.statuspanel.Location = New System.Drawing.Point(588, 11)
        Me.statuspanel.Name = "statuspanel"
        Me.statuspanel.Size = New System.Drawing.Size(95, 30)
        Me.statuspanel.TabIndex = 160
        '
        'lblstatus
        '
        Me.lblstatus.BackColor = System.Drawing.Color.Transparent
        Me.lblstatus.Font = New System.Drawing.Font("Segoe UI Semibold", 12.0!, System.Drawing.FontStyle.Bold)
        Me.lblstatus.ForeColor = System.Drawing.Color.Green
        Me.lblstatus.Location = New System.Drawing.Point(3, 2)
        Me.lblstatus.Name = "lblstatus"
        Me.lblstatus.Size = New System.Drawing.Size(89, 26)
        Me.lblstatus.TabIndex = 119
        Me.lblstatus.Text = "Active"
        Me.lblstatus.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Guna2Panel3
        '
        Me.Guna2Panel3.BackColor = System.Drawing.Color.Transparent
        Me.Guna2Panel3.BorderColor = System.Drawing.Color.Silver
        Me.Guna2Panel3.BorderRadius = 10
        Me.Guna2Panel3.BorderThickness = 1
        Me.Guna2Panel3.Controls.Add(Me.lblLicenceNo)
        Me.Guna2Panel3.Controls.Add(Me.statuspanel)
        Me.Guna2Panel3.Controls.Add(Me.lblDocName)
        Me.Guna2Panel3.Controls.Add(Me.ofileattach)
        Me.Guna2Panel3.Controls.Add(Me.lblRecordDate)
        Me.Guna2Panel3.Controls.Add(Me.btnOpenPdf)
        Me.Guna2Panel3.Controls.Add(Me.validto)
        Me.Guna2Panel3.Controls.Add(Me.daylefts)
        Me.Guna2Panel3.FillColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(249, Byte), Integer), CType(CType(251, Byte), Integer))
        Me.Guna2Panel3.Location = New System.Drawing.Point(3, 3)
        Me.Guna2Panel3.Name = "Guna2Panel3"
        Me.Guna2Panel3.Size = New System.Drawing.Size(1160, 52)
        Me.Guna2Panel3.TabIndex = 161
        '
        'UC_OperatingLicence
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(249, Byte), Integer), CType(CType(251, Byte), Integer))
        Me.Controls.Add(Me.Guna2Panel3)
        Me.Name = "UC_OperatingLicence"
        Me.Size = New System.Drawing.Size(1168, 59)
        Me.statuspanel.ResumeLayout(False)
        Me.Guna2Panel3.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents btnOpenPdf As Guna.UI2.WinForms.Guna2Button
    Public WithEvents lblRecordDate As Label
    Public WithEvents ofileattach As Label
    Public WithEvents lblLicenceNo As Label
    Public WithEvents lblDocName As Label
    Public WithEvents daylefts As Label
    Public WithEvents validto As Label
    Friend WithEvents statuspanel As Guna.UI2.WinForms.Guna2Panel
    Public WithEvents lblstatus As Label
    Friend WithEvents Guna2Panel3 As Guna.UI2.WinForms.Guna2Panel
End Class
