<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class UCHACCP_control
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(UCHACCP_control))
        Me.lblRecordDate = New System.Windows.Forms.Label()
        Me.lblDocName = New System.Windows.Forms.Label()
        Me.lblStatus = New System.Windows.Forms.Label()
        Me.lblPriority = New System.Windows.Forms.Label()
        Me.btnMore = New Guna.UI2.WinForms.Guna2Button()
        Me.lblfile = New System.Windows.Forms.Label()
        Me.lblNotes = New System.Windows.Forms.Label()
        Me.lblOperater = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Guna2Panel1 = New Guna.UI2.WinForms.Guna2Panel()
        Me.Guna2Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblRecordDate
        '
        Me.lblRecordDate.BackColor = System.Drawing.Color.Transparent
        Me.lblRecordDate.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblRecordDate.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.lblRecordDate.Location = New System.Drawing.Point(282, 16)
        Me.lblRecordDate.Name = "lblRecordDate"
        Me.lblRecordDate.Size = New System.Drawing.Size(145, 28)
        Me.lblRecordDate.TabIndex = 128
        Me.lblRecordDate.Text = "Record date"
        Me.lblRecordDate.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblDocName
        '
        Me.lblDocName.AutoEllipsis = True
        Me.lblDocName.BackColor = System.Drawing.Color.Transparent
        Me.lblDocName.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblDocName.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.lblDocName.Location = New System.Drawing.Point(13, 16)
        Me.lblDocName.Name = "lblDocName"
        Me.lblDocName.Size = New System.Drawing.Size(260, 28)
        Me.lblDocName.TabIndex = 128
        Me.lblDocName.Text = "Document name"
        Me.lblDocName.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblStatus
        '
        Me.lblStatus.BackColor = System.Drawing.Color.Transparent
        Me.lblStatus.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblStatus.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.lblStatus.Location = New System.Drawing.Point(706, 16)
        Me.lblStatus.Name = "lblStatus"
        Me.lblStatus.Size = New System.Drawing.Size(180, 28)
        Me.lblStatus.TabIndex = 128
        Me.lblStatus.Text = "Status"
        Me.lblStatus.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblPriority
        '
        Me.lblPriority.BackColor = System.Drawing.Color.Transparent
        Me.lblPriority.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblPriority.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.lblPriority.Location = New System.Drawing.Point(435, 16)
        Me.lblPriority.Name = "lblPriority"
        Me.lblPriority.Size = New System.Drawing.Size(130, 28)
        Me.lblPriority.TabIndex = 128
        Me.lblPriority.Text = "Priority"
        Me.lblPriority.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnMore
        '
        Me.btnMore.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnMore.BorderRadius = 5
        Me.btnMore.DisabledState.BorderColor = System.Drawing.Color.DarkGray
        Me.btnMore.DisabledState.CustomBorderColor = System.Drawing.Color.DarkGray
        Me.btnMore.DisabledState.FillColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.btnMore.DisabledState.ForeColor = System.Drawing.Color.FromArgb(CType(CType(141, Byte), Integer), CType(CType(141, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.btnMore.FillColor = System.Drawing.Color.Gray
        Me.btnMore.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.btnMore.ForeColor = System.Drawing.Color.White
        Me.btnMore.Image = CType(resources.GetObject("btnMore.Image"), System.Drawing.Image)
        Me.btnMore.Location = New System.Drawing.Point(1037, 15)
        Me.btnMore.Name = "btnMore"
        Me.btnMore.Size = New System.Drawing.Size(90, 30)
        Me.btnMore.TabIndex = 150
        Me.btnMore.Text = "Open"
        '
        'lblfile
        '
        Me.lblfile.AutoEllipsis = True
        Me.lblfile.BackColor = System.Drawing.Color.Transparent
        Me.lblfile.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblfile.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.lblfile.Location = New System.Drawing.Point(570, 16)
        Me.lblfile.Name = "lblfile"
        Me.lblfile.Size = New System.Drawing.Size(130, 28)
        Me.lblfile.TabIndex = 128
        Me.lblfile.Text = "File attached"
        Me.lblfile.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblNotes
        '
        Me.lblNotes.BackColor = System.Drawing.Color.Transparent
        Me.lblNotes.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblNotes.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.lblNotes.Location = New System.Drawing.Point(555, 50)
        Me.lblNotes.Name = "lblNotes"
        Me.lblNotes.Size = New System.Drawing.Size(105, 28)
        Me.lblNotes.TabIndex = 128
        Me.lblNotes.Text = "File attached"
        Me.lblNotes.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblNotes.Visible = False
        '
        'lblOperater
        '
        Me.lblOperater.AutoEllipsis = True
        Me.lblOperater.BackColor = System.Drawing.Color.Transparent
        Me.lblOperater.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblOperater.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.lblOperater.Location = New System.Drawing.Point(895, 16)
        Me.lblOperater.Name = "lblOperater"
        Me.lblOperater.Size = New System.Drawing.Size(135, 28)
        Me.lblOperater.TabIndex = 128
        Me.lblOperater.Text = ""
        Me.lblOperater.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Segoe UI", 21.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Label1.Location = New System.Drawing.Point(20, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(213, 78)
        Me.Label1.TabIndex = 128
        Me.Label1.Text = "File attached"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label1.Visible = False
        '
        'Guna2Panel1
        '
        Me.Guna2Panel1.BackColor = System.Drawing.Color.Transparent
        Me.Guna2Panel1.BorderColor = System.Drawing.Color.LightGray
        Me.Guna2Panel1.BorderRadius = 10
        Me.Guna2Panel1.BorderThickness = 1
        Me.Guna2Panel1.Controls.Add(Me.btnMore)
        Me.Guna2Panel1.Controls.Add(Me.Label1)
        Me.Guna2Panel1.Controls.Add(Me.lblOperater)
        Me.Guna2Panel1.Controls.Add(Me.lblNotes)
        Me.Guna2Panel1.Controls.Add(Me.lblfile)
        Me.Guna2Panel1.Controls.Add(Me.lblPriority)
        Me.Guna2Panel1.Controls.Add(Me.lblStatus)
        Me.Guna2Panel1.Controls.Add(Me.lblRecordDate)
        Me.Guna2Panel1.Controls.Add(Me.lblDocName)
        Me.Guna2Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Guna2Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Guna2Panel1.Name = "Guna2Panel1"
        Me.Guna2Panel1.Size = New System.Drawing.Size(1150, 60)
        Me.Guna2Panel1.TabIndex = 151
        '
        'UCHACCP_control
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.Controls.Add(Me.Guna2Panel1)
        Me.Name = "UCHACCP_control"
        Me.Size = New System.Drawing.Size(1150, 60)
        Me.Guna2Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Public WithEvents lblRecordDate As Label
    Public WithEvents lblDocName As Label
    Public WithEvents lblStatus As Label
    Public WithEvents lblPriority As Label
    Friend WithEvents btnMore As Guna.UI2.WinForms.Guna2Button
    Public WithEvents lblfile As Label
    Public WithEvents lblNotes As Label
    Public WithEvents lblOperater As Label
    Public WithEvents Label1 As Label
    Friend WithEvents Guna2Panel1 As Guna.UI2.WinForms.Guna2Panel
End Class
