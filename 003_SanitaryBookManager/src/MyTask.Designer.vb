<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class MyTask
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MyTask))
        Me.Guna2BorderlessForm1 = New Guna.UI2.WinForms.Guna2BorderlessForm(Me.components)
        Me.guna2ControlBox1 = New Guna.UI2.WinForms.Guna2ControlBox()
        Me.label1da = New System.Windows.Forms.Label()
        Me.txtTaskName = New Guna.UI2.WinForms.Guna2TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.dtStart = New Guna.UI2.WinForms.Guna2DateTimePicker()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.cmbNotif = New Guna.UI2.WinForms.Guna2ComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.dtEnd = New Guna.UI2.WinForms.Guna2DateTimePicker()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtNotes = New Guna.UI2.WinForms.Guna2TextBox()
        Me.savetask_task = New Guna.UI2.WinForms.Guna2Button()
        Me.Guna2Button2 = New Guna.UI2.WinForms.Guna2Button()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtStartH = New Guna.UI2.WinForms.Guna2TextBox()
        Me.txtStartM = New Guna.UI2.WinForms.Guna2TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txtEndH = New Guna.UI2.WinForms.Guna2TextBox()
        Me.txtEndM = New Guna.UI2.WinForms.Guna2TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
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
        'guna2ControlBox1
        '
        Me.guna2ControlBox1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.guna2ControlBox1.FillColor = System.Drawing.Color.FromArgb(CType(CType(139, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(166, Byte), Integer))
        Me.guna2ControlBox1.IconColor = System.Drawing.Color.White
        Me.guna2ControlBox1.Location = New System.Drawing.Point(597, 13)
        Me.guna2ControlBox1.Name = "guna2ControlBox1"
        Me.guna2ControlBox1.Size = New System.Drawing.Size(45, 29)
        Me.guna2ControlBox1.TabIndex = 79
        '
        'label1da
        '
        Me.label1da.AutoSize = True
        Me.label1da.BackColor = System.Drawing.Color.Transparent
        Me.label1da.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.label1da.Location = New System.Drawing.Point(48, 171)
        Me.label1da.Name = "label1da"
        Me.label1da.Size = New System.Drawing.Size(85, 21)
        Me.label1da.TabIndex = 80
        Me.label1da.Text = "Task name:"
        '
        'txtTaskName
        '
        Me.txtTaskName.BorderRadius = 6
        Me.txtTaskName.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtTaskName.DefaultText = ""
        Me.txtTaskName.DisabledState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(208, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(208, Byte), Integer))
        Me.txtTaskName.DisabledState.FillColor = System.Drawing.Color.FromArgb(CType(CType(226, Byte), Integer), CType(CType(226, Byte), Integer), CType(CType(226, Byte), Integer))
        Me.txtTaskName.DisabledState.ForeColor = System.Drawing.Color.FromArgb(CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer))
        Me.txtTaskName.DisabledState.PlaceholderForeColor = System.Drawing.Color.FromArgb(CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer))
        Me.txtTaskName.FocusedState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(94, Byte), Integer), CType(CType(148, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtTaskName.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.txtTaskName.HoverState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(94, Byte), Integer), CType(CType(148, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtTaskName.Location = New System.Drawing.Point(139, 164)
        Me.txtTaskName.MaxLength = 25
        Me.txtTaskName.Name = "txtTaskName"
        Me.txtTaskName.PlaceholderText = ""
        Me.txtTaskName.SelectedText = ""
        Me.txtTaskName.Size = New System.Drawing.Size(390, 36)
        Me.txtTaskName.TabIndex = 81
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label1.Location = New System.Drawing.Point(48, 220)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(80, 21)
        Me.Label1.TabIndex = 80
        Me.Label1.Text = "Start stas: "
        '
        'dtStart
        '
        Me.dtStart.BorderRadius = 6
        Me.dtStart.Checked = True
        Me.dtStart.FillColor = System.Drawing.Color.White
        Me.dtStart.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.dtStart.Format = System.Windows.Forms.DateTimePickerFormat.[Long]
        Me.dtStart.Location = New System.Drawing.Point(139, 213)
        Me.dtStart.MaxDate = New Date(9998, 12, 31, 0, 0, 0, 0)
        Me.dtStart.MinDate = New Date(1753, 1, 1, 0, 0, 0, 0)
        Me.dtStart.Name = "dtStart"
        Me.dtStart.Size = New System.Drawing.Size(257, 36)
        Me.dtStart.TabIndex = 82
        Me.dtStart.Value = New Date(2025, 12, 11, 10, 33, 48, 852)
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label2.Location = New System.Drawing.Point(48, 272)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(98, 21)
        Me.Label2.TabIndex = 80
        Me.Label2.Text = "Notification: "
        '
        'cmbNotif
        '
        Me.cmbNotif.BackColor = System.Drawing.Color.Transparent
        Me.cmbNotif.BorderRadius = 6
        Me.cmbNotif.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.cmbNotif.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbNotif.FocusedColor = System.Drawing.Color.FromArgb(CType(CType(94, Byte), Integer), CType(CType(148, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.cmbNotif.FocusedState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(94, Byte), Integer), CType(CType(148, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.cmbNotif.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.cmbNotif.ForeColor = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(88, Byte), Integer), CType(CType(112, Byte), Integer))
        Me.cmbNotif.ItemHeight = 30
        Me.cmbNotif.Items.AddRange(New Object() {"None", "Notif me via Email (free)"})
        Me.cmbNotif.Location = New System.Drawing.Point(140, 264)
        Me.cmbNotif.Name = "cmbNotif"
        Me.cmbNotif.Size = New System.Drawing.Size(389, 36)
        Me.cmbNotif.TabIndex = 83
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label3.Location = New System.Drawing.Point(48, 319)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(76, 21)
        Me.Label3.TabIndex = 80
        Me.Label3.Text = "Task end: "
        '
        'dtEnd
        '
        Me.dtEnd.BorderRadius = 6
        Me.dtEnd.Checked = True
        Me.dtEnd.FillColor = System.Drawing.Color.White
        Me.dtEnd.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.dtEnd.Format = System.Windows.Forms.DateTimePickerFormat.[Long]
        Me.dtEnd.Location = New System.Drawing.Point(140, 313)
        Me.dtEnd.MaxDate = New Date(9998, 12, 31, 0, 0, 0, 0)
        Me.dtEnd.MinDate = New Date(1753, 1, 1, 0, 0, 0, 0)
        Me.dtEnd.Name = "dtEnd"
        Me.dtEnd.Size = New System.Drawing.Size(256, 36)
        Me.dtEnd.TabIndex = 82
        Me.dtEnd.Value = New Date(2025, 12, 11, 10, 33, 48, 852)
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label4.Location = New System.Drawing.Point(48, 367)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(58, 21)
        Me.Label4.TabIndex = 80
        Me.Label4.Text = "Notes: "
        '
        'txtNotes
        '
        Me.txtNotes.BorderRadius = 6
        Me.txtNotes.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtNotes.DefaultText = ""
        Me.txtNotes.DisabledState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(208, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(208, Byte), Integer))
        Me.txtNotes.DisabledState.FillColor = System.Drawing.Color.FromArgb(CType(CType(226, Byte), Integer), CType(CType(226, Byte), Integer), CType(CType(226, Byte), Integer))
        Me.txtNotes.DisabledState.ForeColor = System.Drawing.Color.FromArgb(CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer))
        Me.txtNotes.DisabledState.PlaceholderForeColor = System.Drawing.Color.FromArgb(CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer))
        Me.txtNotes.FocusedState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(94, Byte), Integer), CType(CType(148, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtNotes.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.txtNotes.HoverState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(94, Byte), Integer), CType(CType(148, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtNotes.Location = New System.Drawing.Point(139, 367)
        Me.txtNotes.MaxLength = 25
        Me.txtNotes.Name = "txtNotes"
        Me.txtNotes.PlaceholderText = ""
        Me.txtNotes.SelectedText = ""
        Me.txtNotes.Size = New System.Drawing.Size(390, 85)
        Me.txtNotes.TabIndex = 81
        '
        'savetask_task
        '
        Me.savetask_task.BorderRadius = 6
        Me.savetask_task.DisabledState.BorderColor = System.Drawing.Color.DarkGray
        Me.savetask_task.DisabledState.CustomBorderColor = System.Drawing.Color.DarkGray
        Me.savetask_task.DisabledState.FillColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.savetask_task.DisabledState.ForeColor = System.Drawing.Color.FromArgb(CType(CType(141, Byte), Integer), CType(CType(141, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.savetask_task.FillColor = System.Drawing.Color.Gray
        Me.savetask_task.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.savetask_task.ForeColor = System.Drawing.Color.White
        Me.savetask_task.Location = New System.Drawing.Point(462, 552)
        Me.savetask_task.Name = "savetask_task"
        Me.savetask_task.Size = New System.Drawing.Size(180, 45)
        Me.savetask_task.TabIndex = 84
        Me.savetask_task.Text = "Save and close"
        '
        'Guna2Button2
        '
        Me.Guna2Button2.BorderRadius = 6
        Me.Guna2Button2.DisabledState.BorderColor = System.Drawing.Color.DarkGray
        Me.Guna2Button2.DisabledState.CustomBorderColor = System.Drawing.Color.DarkGray
        Me.Guna2Button2.DisabledState.FillColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.Guna2Button2.DisabledState.ForeColor = System.Drawing.Color.FromArgb(CType(CType(141, Byte), Integer), CType(CType(141, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.Guna2Button2.FillColor = System.Drawing.Color.Gray
        Me.Guna2Button2.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Guna2Button2.ForeColor = System.Drawing.Color.White
        Me.Guna2Button2.Location = New System.Drawing.Point(353, 552)
        Me.Guna2Button2.Name = "Guna2Button2"
        Me.Guna2Button2.Size = New System.Drawing.Size(106, 45)
        Me.Guna2Button2.TabIndex = 84
        Me.Guna2Button2.Text = "Close"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Font = New System.Drawing.Font("Segoe UI Semibold", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label5.Location = New System.Drawing.Point(47, 74)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(90, 30)
        Me.Label5.TabIndex = 90
        Me.Label5.Text = "My Task"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label6.Location = New System.Drawing.Point(48, 113)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(491, 21)
        Me.Label6.TabIndex = 80
        Me.Label6.Text = "Here you can create tasks for important events and similar reminders."
        '
        'txtStartH
        '
        Me.txtStartH.BorderRadius = 6
        Me.txtStartH.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtStartH.DefaultText = ""
        Me.txtStartH.DisabledState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(208, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(208, Byte), Integer))
        Me.txtStartH.DisabledState.FillColor = System.Drawing.Color.FromArgb(CType(CType(226, Byte), Integer), CType(CType(226, Byte), Integer), CType(CType(226, Byte), Integer))
        Me.txtStartH.DisabledState.ForeColor = System.Drawing.Color.FromArgb(CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer))
        Me.txtStartH.DisabledState.PlaceholderForeColor = System.Drawing.Color.FromArgb(CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer))
        Me.txtStartH.FocusedState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(94, Byte), Integer), CType(CType(148, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtStartH.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.txtStartH.HoverState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(94, Byte), Integer), CType(CType(148, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtStartH.Location = New System.Drawing.Point(402, 213)
        Me.txtStartH.MaxLength = 25
        Me.txtStartH.Name = "txtStartH"
        Me.txtStartH.PlaceholderText = ""
        Me.txtStartH.SelectedText = ""
        Me.txtStartH.Size = New System.Drawing.Size(57, 36)
        Me.txtStartH.TabIndex = 81
        Me.txtStartH.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtStartM
        '
        Me.txtStartM.BorderRadius = 6
        Me.txtStartM.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtStartM.DefaultText = ""
        Me.txtStartM.DisabledState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(208, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(208, Byte), Integer))
        Me.txtStartM.DisabledState.FillColor = System.Drawing.Color.FromArgb(CType(CType(226, Byte), Integer), CType(CType(226, Byte), Integer), CType(CType(226, Byte), Integer))
        Me.txtStartM.DisabledState.ForeColor = System.Drawing.Color.FromArgb(CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer))
        Me.txtStartM.DisabledState.PlaceholderForeColor = System.Drawing.Color.FromArgb(CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer))
        Me.txtStartM.FocusedState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(94, Byte), Integer), CType(CType(148, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtStartM.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.txtStartM.HoverState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(94, Byte), Integer), CType(CType(148, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtStartM.Location = New System.Drawing.Point(465, 213)
        Me.txtStartM.MaxLength = 25
        Me.txtStartM.Name = "txtStartM"
        Me.txtStartM.PlaceholderText = ""
        Me.txtStartM.SelectedText = ""
        Me.txtStartM.Size = New System.Drawing.Size(57, 36)
        Me.txtStartM.TabIndex = 81
        Me.txtStartM.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label7.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Label7.Location = New System.Drawing.Point(457, 220)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(17, 21)
        Me.Label7.TabIndex = 80
        Me.Label7.Text = ": "
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label8.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Label8.Location = New System.Drawing.Point(457, 320)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(17, 21)
        Me.Label8.TabIndex = 80
        Me.Label8.Text = ": "
        '
        'txtEndH
        '
        Me.txtEndH.BorderRadius = 6
        Me.txtEndH.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtEndH.DefaultText = ""
        Me.txtEndH.DisabledState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(208, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(208, Byte), Integer))
        Me.txtEndH.DisabledState.FillColor = System.Drawing.Color.FromArgb(CType(CType(226, Byte), Integer), CType(CType(226, Byte), Integer), CType(CType(226, Byte), Integer))
        Me.txtEndH.DisabledState.ForeColor = System.Drawing.Color.FromArgb(CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer))
        Me.txtEndH.DisabledState.PlaceholderForeColor = System.Drawing.Color.FromArgb(CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer))
        Me.txtEndH.FocusedState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(94, Byte), Integer), CType(CType(148, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtEndH.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.txtEndH.HoverState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(94, Byte), Integer), CType(CType(148, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtEndH.Location = New System.Drawing.Point(402, 313)
        Me.txtEndH.MaxLength = 25
        Me.txtEndH.Name = "txtEndH"
        Me.txtEndH.PlaceholderText = ""
        Me.txtEndH.SelectedText = ""
        Me.txtEndH.Size = New System.Drawing.Size(57, 36)
        Me.txtEndH.TabIndex = 81
        Me.txtEndH.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtEndM
        '
        Me.txtEndM.BorderRadius = 6
        Me.txtEndM.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtEndM.DefaultText = ""
        Me.txtEndM.DisabledState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(208, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(208, Byte), Integer))
        Me.txtEndM.DisabledState.FillColor = System.Drawing.Color.FromArgb(CType(CType(226, Byte), Integer), CType(CType(226, Byte), Integer), CType(CType(226, Byte), Integer))
        Me.txtEndM.DisabledState.ForeColor = System.Drawing.Color.FromArgb(CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer))
        Me.txtEndM.DisabledState.PlaceholderForeColor = System.Drawing.Color.FromArgb(CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer))
        Me.txtEndM.FocusedState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(94, Byte), Integer), CType(CType(148, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtEndM.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.txtEndM.HoverState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(94, Byte), Integer), CType(CType(148, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtEndM.Location = New System.Drawing.Point(465, 313)
        Me.txtEndM.MaxLength = 25
        Me.txtEndM.Name = "txtEndM"
        Me.txtEndM.PlaceholderText = ""
        Me.txtEndM.SelectedText = ""
        Me.txtEndM.Size = New System.Drawing.Size(57, 36)
        Me.txtEndM.TabIndex = 81
        Me.txtEndM.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Segoe UI Semibold", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(59, 20)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(180, 21)
        Me.Label9.TabIndex = 92
        Me.Label9.Text = "Sanitary Book Manager"
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(12, 12)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(41, 41)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1.TabIndex = 91
        Me.PictureBox1.TabStop = False
        '
        'MyTask
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(249, Byte), Integer), CType(CType(251, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(664, 617)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Guna2Button2)
        Me.Controls.Add(Me.savetask_task)
        Me.Controls.Add(Me.cmbNotif)
        Me.Controls.Add(Me.dtEnd)
        Me.Controls.Add(Me.dtStart)
        Me.Controls.Add(Me.txtNotes)
        Me.Controls.Add(Me.txtEndM)
        Me.Controls.Add(Me.txtStartM)
        Me.Controls.Add(Me.txtEndH)
        Me.Controls.Add(Me.txtStartH)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.txtTaskName)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.label1da)
        Me.Controls.Add(Me.guna2ControlBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximumSize = New System.Drawing.Size(1131, 672)
        Me.Name = "MyTask"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "My Task"
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Guna2BorderlessForm1 As Guna.UI2.WinForms.Guna2BorderlessForm
    Private WithEvents guna2ControlBox1 As Guna.UI2.WinForms.Guna2ControlBox
    Friend WithEvents txtTaskName As Guna.UI2.WinForms.Guna2TextBox
    Private WithEvents Label1 As Label
    Private WithEvents label1da As Label
    Friend WithEvents dtStart As Guna.UI2.WinForms.Guna2DateTimePicker
    Private WithEvents Label2 As Label
    Friend WithEvents Guna2Button2 As Guna.UI2.WinForms.Guna2Button
    Friend WithEvents savetask_task As Guna.UI2.WinForms.Guna2Button
    Friend WithEvents cmbNotif As Guna.UI2.WinForms.Guna2ComboBox
    Friend WithEvents dtEnd As Guna.UI2.WinForms.Guna2DateTimePicker
    Friend WithEvents txtNotes As Guna.UI2.WinForms.Guna2TextBox
    Private WithEvents Label4 As Label
    Private WithEvents Label3 As Label
    Private WithEvents Label5 As Label
    Private WithEvents Label6 As Label
    Friend WithEvents txtEndM As Guna.UI2.WinForms.Guna2TextBox
    Friend WithEvents txtStartM As Guna.UI2.WinForms.Guna2TextBox
    Friend WithEvents txtEndH As Guna.UI2.WinForms.Guna2TextBox
    Friend WithEvents txtStartH As Guna.UI2.WinForms.Guna2TextBox
    Private WithEvents Label8 As Label
    Private WithEvents Label7 As Label
    Friend WithEvents Label9 As Label
    Friend WithEvents PictureBox1 As PictureBox
End Class
