<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class TaskControl
    Inherits System.Windows.Forms.UserControl

    'TaskControl overrides dispose to clean up the component list.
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(TaskControl))
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.label1da = New System.Windows.Forms.Label()
        Me.lblTaskName = New System.Windows.Forms.Label()
        Me.lblTimeLeft = New System.Windows.Forms.Label()
        Me.cmbstatus = New Guna.UI2.WinForms.Guna2ComboBox()
        Me.Guna2Separator1 = New Guna.UI2.WinForms.Guna2Separator()
        Me.cmbnotif = New Guna.UI2.WinForms.Guna2ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.lblNotes = New Guna.UI2.WinForms.Guna2TextBox()
        Me.lblStatus = New System.Windows.Forms.Label()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.btnRemove = New Guna.UI2.WinForms.Guna2Button()
        Me.Guna2Panel1 = New Guna.UI2.WinForms.Guna2Panel()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Guna2Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(13, 20)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(37, 32)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1.TabIndex = 0
        Me.PictureBox1.TabStop = False
        '
        'label1da
        '
        Me.label1da.BackColor = System.Drawing.Color.Transparent
        Me.label1da.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.label1da.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.label1da.Location = New System.Drawing.Point(9, 101)
        Me.label1da.Name = "label1da"
        Me.label1da.Size = New System.Drawing.Size(333, 37)
        Me.label1da.TabIndex = 61
        Me.label1da.Text = "Time left"
        Me.label1da.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblTaskName
        '
        Me.lblTaskName.AutoEllipsis = True
        Me.lblTaskName.BackColor = System.Drawing.Color.Transparent
        Me.lblTaskName.Font = New System.Drawing.Font("Segoe UI Semibold", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblTaskName.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.lblTaskName.Location = New System.Drawing.Point(71, 22)
        Me.lblTaskName.Name = "lblTaskName"
        Me.lblTaskName.Size = New System.Drawing.Size(631, 30)
        Me.lblTaskName.TabIndex = 62
        Me.lblTaskName.Text = "Task name "
        '
        'lblTimeLeft
        '
        Me.lblTimeLeft.BackColor = System.Drawing.Color.Transparent
        Me.lblTimeLeft.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblTimeLeft.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.lblTimeLeft.Location = New System.Drawing.Point(9, 138)
        Me.lblTimeLeft.Name = "lblTimeLeft"
        Me.lblTimeLeft.Size = New System.Drawing.Size(333, 34)
        Me.lblTimeLeft.TabIndex = 61
        Me.lblTimeLeft.Text = "After 3 days and 12 hour"
        Me.lblTimeLeft.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cmbstatus
        '
        Me.cmbstatus.BackColor = System.Drawing.Color.Transparent
        Me.cmbstatus.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.cmbstatus.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbstatus.FocusedColor = System.Drawing.Color.FromArgb(CType(CType(94, Byte), Integer), CType(CType(148, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.cmbstatus.FocusedState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(94, Byte), Integer), CType(CType(148, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.cmbstatus.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.cmbstatus.ForeColor = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(88, Byte), Integer), CType(CType(112, Byte), Integer))
        Me.cmbstatus.ItemHeight = 30
        Me.cmbstatus.Items.AddRange(New Object() {"Run", "Pause", "Finish", "Stop"})
        Me.cmbstatus.Location = New System.Drawing.Point(395, 138)
        Me.cmbstatus.Name = "cmbstatus"
        Me.cmbstatus.Size = New System.Drawing.Size(167, 36)
        Me.cmbstatus.TabIndex = 64
        '
        'Guna2Separator1
        '
        Me.Guna2Separator1.Location = New System.Drawing.Point(13, 86)
        Me.Guna2Separator1.Name = "Guna2Separator1"
        Me.Guna2Separator1.Size = New System.Drawing.Size(973, 10)
        Me.Guna2Separator1.TabIndex = 65
        '
        'cmbnotif
        '
        Me.cmbnotif.BackColor = System.Drawing.Color.Transparent
        Me.cmbnotif.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.cmbnotif.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbnotif.FocusedColor = System.Drawing.Color.FromArgb(CType(CType(94, Byte), Integer), CType(CType(148, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.cmbnotif.FocusedState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(94, Byte), Integer), CType(CType(148, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.cmbnotif.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.cmbnotif.ForeColor = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(88, Byte), Integer), CType(CType(112, Byte), Integer))
        Me.cmbnotif.ItemHeight = 30
        Me.cmbnotif.Items.AddRange(New Object() {"Notif me via Email (free)", "Via Phone call (paid)", "Via SMS (paid)"})
        Me.cmbnotif.Location = New System.Drawing.Point(682, 136)
        Me.cmbnotif.Name = "cmbnotif"
        Me.cmbnotif.Size = New System.Drawing.Size(293, 36)
        Me.cmbnotif.TabIndex = 64
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Label2.Location = New System.Drawing.Point(391, 101)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(171, 37)
        Me.Label2.TabIndex = 61
        Me.Label2.Text = "Task status"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Label3.Location = New System.Drawing.Point(678, 101)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(297, 37)
        Me.Label3.TabIndex = 61
        Me.Label3.Text = "Notification manager"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Label4.Location = New System.Drawing.Point(9, 200)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(984, 37)
        Me.Label4.TabIndex = 61
        Me.Label4.Text = "Notes"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblNotes
        '
        Me.lblNotes.BorderRadius = 6
        Me.lblNotes.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.lblNotes.DefaultText = ""
        Me.lblNotes.DisabledState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(208, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(208, Byte), Integer))
        Me.lblNotes.DisabledState.FillColor = System.Drawing.Color.FromArgb(CType(CType(226, Byte), Integer), CType(CType(226, Byte), Integer), CType(CType(226, Byte), Integer))
        Me.lblNotes.DisabledState.ForeColor = System.Drawing.Color.FromArgb(CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer))
        Me.lblNotes.DisabledState.PlaceholderForeColor = System.Drawing.Color.FromArgb(CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer))
        Me.lblNotes.FocusedState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(94, Byte), Integer), CType(CType(148, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lblNotes.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.lblNotes.HoverState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(94, Byte), Integer), CType(CType(148, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lblNotes.Location = New System.Drawing.Point(27, 254)
        Me.lblNotes.MaxLength = 50
        Me.lblNotes.Name = "lblNotes"
        Me.lblNotes.PlaceholderText = ""
        Me.lblNotes.SelectedText = ""
        Me.lblNotes.Size = New System.Drawing.Size(948, 65)
        Me.lblNotes.TabIndex = 66
        '
        'lblStatus
        '
        Me.lblStatus.BackColor = System.Drawing.Color.Transparent
        Me.lblStatus.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblStatus.Location = New System.Drawing.Point(0, 0)
        Me.lblStatus.Name = "lblStatus"
        Me.lblStatus.Size = New System.Drawing.Size(94, 29)
        Me.lblStatus.TabIndex = 61
        Me.lblStatus.Text = "Not completed"
        Me.lblStatus.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Panel2.Location = New System.Drawing.Point(-12, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(14, 339)
        Me.Panel2.TabIndex = 68
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Panel3.Location = New System.Drawing.Point(-40, 337)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(1199, 67)
        Me.Panel3.TabIndex = 68
        '
        'Panel4
        '
        Me.Panel4.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Panel4.Location = New System.Drawing.Point(-8, -39)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(1085, 41)
        Me.Panel4.TabIndex = 68
        '
        'Panel5
        '
        Me.Panel5.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Panel5.Location = New System.Drawing.Point(1002, 0)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(26, 339)
        Me.Panel5.TabIndex = 68
        '
        'btnRemove
        '
        Me.btnRemove.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnRemove.AutoRoundedCorners = True
        Me.btnRemove.ButtonMode = Guna.UI2.WinForms.Enums.ButtonMode.ToggleButton
        Me.btnRemove.DisabledState.BorderColor = System.Drawing.Color.DarkGray
        Me.btnRemove.DisabledState.CustomBorderColor = System.Drawing.Color.DarkGray
        Me.btnRemove.DisabledState.FillColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.btnRemove.DisabledState.ForeColor = System.Drawing.Color.FromArgb(CType(CType(141, Byte), Integer), CType(CType(141, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.btnRemove.FillColor = System.Drawing.Color.Transparent
        Me.btnRemove.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.btnRemove.ForeColor = System.Drawing.Color.Black
        Me.btnRemove.Image = CType(resources.GetObject("btnRemove.Image"), System.Drawing.Image)
        Me.btnRemove.Location = New System.Drawing.Point(66, 55)
        Me.btnRemove.Name = "btnRemove"
        Me.btnRemove.Size = New System.Drawing.Size(133, 33)
        Me.btnRemove.TabIndex = 69
        Me.btnRemove.Text = "Remove this task"
        '
        'Guna2Panel1
        '
        Me.Guna2Panel1.BorderRadius = 6
        Me.Guna2Panel1.Controls.Add(Me.lblStatus)
        Me.Guna2Panel1.FillColor = System.Drawing.Color.Green
        Me.Guna2Panel1.Location = New System.Drawing.Point(890, 25)
        Me.Guna2Panel1.Name = "Guna2Panel1"
        Me.Guna2Panel1.Size = New System.Drawing.Size(96, 30)
        Me.Guna2Panel1.TabIndex = 70
        '
        'TaskControl
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.Guna2Panel1)
        Me.Controls.Add(Me.btnRemove)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.lblNotes)
        Me.Controls.Add(Me.Guna2Separator1)
        Me.Controls.Add(Me.cmbnotif)
        Me.Controls.Add(Me.cmbstatus)
        Me.Controls.Add(Me.lblTimeLeft)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.label1da)
        Me.Controls.Add(Me.lblTaskName)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.Panel5)
        Me.Controls.Add(Me.Panel4)
        Me.Name = "TaskControl"
        Me.Size = New System.Drawing.Size(1004, 339)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Guna2Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents PictureBox1 As PictureBox
    Private WithEvents label1da As Label
    Friend WithEvents Guna2Separator1 As Guna.UI2.WinForms.Guna2Separator
    Private WithEvents Label2 As Label
    Private WithEvents Label3 As Label
    Private WithEvents Label4 As Label
    Friend WithEvents lblNotes As Guna.UI2.WinForms.Guna2TextBox
    Friend WithEvents Panel2 As Panel
    Friend WithEvents Panel3 As Panel
    Friend WithEvents Panel4 As Panel
    Friend WithEvents Panel5 As Panel
    Public WithEvents lblTaskName As Label
    Public WithEvents lblTimeLeft As Label
    Public WithEvents cmbstatus As Guna.UI2.WinForms.Guna2ComboBox
    Public WithEvents cmbnotif As Guna.UI2.WinForms.Guna2ComboBox
    Public WithEvents lblStatus As Label
    Private WithEvents btnRemove As Guna.UI2.WinForms.Guna2Button
    Friend WithEvents Guna2Panel1 As Guna.UI2.WinForms.Guna2Panel
End Class
