Partial Class UC_Cleaning
    Inherits System.Windows.Forms.UserControl

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(UC_Cleaning))
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.insert_panel = New System.Windows.Forms.Panel()
        Me.Guna2Button4 = New Guna.UI2.WinForms.Guna2Button()
        Me.cmbPlanStatus = New Guna.UI2.WinForms.Guna2ComboBox()
        Me.cmbFrequency = New Guna.UI2.WinForms.Guna2ComboBox()
        Me.label2_e = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Guna2Button2 = New Guna.UI2.WinForms.Guna2Button()
        Me.btnSave = New Guna.UI2.WinForms.Guna2Button()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.label6e = New System.Windows.Forms.Label()
        Me.txtInstructions = New Guna.UI2.WinForms.Guna2TextBox()
        Me.txtResponsible = New Guna.UI2.WinForms.Guna2TextBox()
        Me.txtCleaningAgent = New Guna.UI2.WinForms.Guna2TextBox()
        Me.txtAreaEquipment = New Guna.UI2.WinForms.Guna2TextBox()
        Me.txtCleaningMethod = New Guna.UI2.WinForms.Guna2TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.Guna2DataGridView1 = New Guna.UI2.WinForms.Guna2DataGridView()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.txtSearch = New Guna.UI2.WinForms.Guna2TextBox()
        Me.btnRefresh = New Guna.UI2.WinForms.Guna2Button()
        Me.btnprint = New Guna.UI2.WinForms.Guna2Button()
        Me.btnpdf = New Guna.UI2.WinForms.Guna2Button()
        Me.cmbFilterFrequency = New Guna.UI2.WinForms.Guna2ComboBox()
        Me.cmbFilterStatus = New Guna.UI2.WinForms.Guna2ComboBox()
        Me.Guna2Button1 = New Guna.UI2.WinForms.Guna2Button()
        Me.cleaning_records_panel = New System.Windows.Forms.Panel()
        Me.dtpCleaningDate = New Guna.UI2.WinForms.Guna2DateTimePicker()
        Me.cmbCleaningRecordStatus = New Guna.UI2.WinForms.Guna2ComboBox()
        Me.cmbCleaningPlan = New Guna.UI2.WinForms.Guna2ComboBox()
        Me.cmbCleaningResult = New Guna.UI2.WinForms.Guna2ComboBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Guna2Button3 = New Guna.UI2.WinForms.Guna2Button()
        Me.btnSaveCleaningRecord = New Guna.UI2.WinForms.Guna2Button()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.txtCleaningNotes = New Guna.UI2.WinForms.Guna2TextBox()
        Me.txtVerifiedBy = New Guna.UI2.WinForms.Guna2TextBox()
        Me.txtCleaningAgentUsed = New Guna.UI2.WinForms.Guna2TextBox()
        Me.txtPerformedBy = New Guna.UI2.WinForms.Guna2TextBox()
        Me.txtAreaEquipmentRecord = New Guna.UI2.WinForms.Guna2TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Guna2Button5 = New Guna.UI2.WinForms.Guna2Button()
        Me.Guna2DataGridViewRecords = New Guna.UI2.WinForms.Guna2DataGridView()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.dtRecordTo = New Guna.UI2.WinForms.Guna2DateTimePicker()
        Me.cmbRecordStatusFilter = New Guna.UI2.WinForms.Guna2ComboBox()
        Me.dtRecordFrom = New Guna.UI2.WinForms.Guna2DateTimePicker()
        Me.cmbRecordResultFilter = New Guna.UI2.WinForms.Guna2ComboBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.txtRecordSearch = New Guna.UI2.WinForms.Guna2TextBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Guna2AnimateWindow1 = New Guna.UI2.WinForms.Guna2AnimateWindow(Me.components)
        Me.insert_panel.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Guna2DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.cleaning_records_panel.SuspendLayout()
        CType(Me.Guna2DataGridViewRecords, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'insert_panel
        '
        Me.insert_panel.Controls.Add(Me.Guna2Button4)
        Me.insert_panel.Controls.Add(Me.cmbPlanStatus)
        Me.insert_panel.Controls.Add(Me.cmbFrequency)
        Me.insert_panel.Controls.Add(Me.label2_e)
        Me.insert_panel.Controls.Add(Me.Label2)
        Me.insert_panel.Controls.Add(Me.Guna2Button2)
        Me.insert_panel.Controls.Add(Me.btnSave)
        Me.insert_panel.Controls.Add(Me.Label3)
        Me.insert_panel.Controls.Add(Me.label6e)
        Me.insert_panel.Controls.Add(Me.txtInstructions)
        Me.insert_panel.Controls.Add(Me.txtResponsible)
        Me.insert_panel.Controls.Add(Me.txtCleaningAgent)
        Me.insert_panel.Controls.Add(Me.txtAreaEquipment)
        Me.insert_panel.Controls.Add(Me.txtCleaningMethod)
        Me.insert_panel.Controls.Add(Me.Label4)
        Me.insert_panel.Controls.Add(Me.Label5)
        Me.insert_panel.Controls.Add(Me.Label7)
        Me.insert_panel.Controls.Add(Me.Label6)
        Me.insert_panel.Location = New System.Drawing.Point(0, 61)
        Me.insert_panel.Name = "insert_panel"
        Me.insert_panel.Size = New System.Drawing.Size(1370, 855)
        Me.insert_panel.TabIndex = 109
        Me.insert_panel.Visible = False
        '
        'Guna2Button4
        '
        Me.Guna2Button4.Animated = True
        Me.Guna2Button4.BackColor = System.Drawing.Color.Transparent
        Me.Guna2Button4.BorderRadius = 5
        Me.Guna2Button4.DisabledState.BorderColor = System.Drawing.Color.DarkGray
        Me.Guna2Button4.DisabledState.CustomBorderColor = System.Drawing.Color.DarkGray
        Me.Guna2Button4.DisabledState.FillColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.Guna2Button4.DisabledState.ForeColor = System.Drawing.Color.FromArgb(CType(CType(141, Byte), Integer), CType(CType(141, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.Guna2Button4.FillColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Guna2Button4.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Guna2Button4.ForeColor = System.Drawing.Color.White
        Me.Guna2Button4.Location = New System.Drawing.Point(1119, 791)
        Me.Guna2Button4.Name = "Guna2Button4"
        Me.Guna2Button4.Size = New System.Drawing.Size(141, 45)
        Me.Guna2Button4.TabIndex = 117
        Me.Guna2Button4.Text = "Add new inspection"
        Me.Guna2Button4.UseTransparentBackground = True
        '
        'cmbPlanStatus
        '
        Me.cmbPlanStatus.BackColor = System.Drawing.Color.Transparent
        Me.cmbPlanStatus.BorderRadius = 5
        Me.cmbPlanStatus.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.cmbPlanStatus.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPlanStatus.FocusedColor = System.Drawing.Color.FromArgb(CType(CType(94, Byte), Integer), CType(CType(148, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.cmbPlanStatus.FocusedState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(94, Byte), Integer), CType(CType(148, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.cmbPlanStatus.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.cmbPlanStatus.ForeColor = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(88, Byte), Integer), CType(CType(112, Byte), Integer))
        Me.cmbPlanStatus.ItemHeight = 30
        Me.cmbPlanStatus.Location = New System.Drawing.Point(187, 335)
        Me.cmbPlanStatus.Name = "cmbPlanStatus"
        Me.cmbPlanStatus.Size = New System.Drawing.Size(274, 36)
        Me.cmbPlanStatus.TabIndex = 109
        '
        'cmbFrequency
        '
        Me.cmbFrequency.BackColor = System.Drawing.Color.Transparent
        Me.cmbFrequency.BorderRadius = 5
        Me.cmbFrequency.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.cmbFrequency.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbFrequency.FocusedColor = System.Drawing.Color.FromArgb(CType(CType(94, Byte), Integer), CType(CType(148, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.cmbFrequency.FocusedState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(94, Byte), Integer), CType(CType(148, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.cmbFrequency.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.cmbFrequency.ForeColor = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(88, Byte), Integer), CType(CType(112, Byte), Integer))
        Me.cmbFrequency.ItemHeight = 30
        Me.cmbFrequency.Location = New System.Drawing.Point(187, 209)
        Me.cmbFrequency.Name = "cmbFrequency"
        Me.cmbFrequency.Size = New System.Drawing.Size(274, 36)
        Me.cmbFrequency.TabIndex = 109
        '
        'label2_e
        '
        Me.label2_e.AutoSize = True
        Me.label2_e.BackColor = System.Drawing.Color.Transparent
        Me.label2_e.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.label2_e.ForeColor = System.Drawing.Color.Black
        Me.label2_e.Location = New System.Drawing.Point(33, 89)
        Me.label2_e.Name = "label2_e"
        Me.label2_e.Size = New System.Drawing.Size(134, 21)
        Me.label2_e.TabIndex = 104
        Me.label2_e.Text = "Area / Equipment:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.Location = New System.Drawing.Point(33, 130)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(132, 21)
        Me.Label2.TabIndex = 104
        Me.Label2.Text = "Cleaning Method:"
        '
        'Guna2Button2
        '
        Me.Guna2Button2.Animated = True
        Me.Guna2Button2.BackColor = System.Drawing.Color.Transparent
        Me.Guna2Button2.BorderRadius = 5
        Me.Guna2Button2.DisabledState.BorderColor = System.Drawing.Color.DarkGray
        Me.Guna2Button2.DisabledState.CustomBorderColor = System.Drawing.Color.DarkGray
        Me.Guna2Button2.DisabledState.FillColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.Guna2Button2.DisabledState.ForeColor = System.Drawing.Color.FromArgb(CType(CType(141, Byte), Integer), CType(CType(141, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.Guna2Button2.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Guna2Button2.ForeColor = System.Drawing.Color.White
        Me.Guna2Button2.Location = New System.Drawing.Point(1028, 791)
        Me.Guna2Button2.Name = "Guna2Button2"
        Me.Guna2Button2.Size = New System.Drawing.Size(87, 45)
        Me.Guna2Button2.TabIndex = 107
        Me.Guna2Button2.Text = "Close"
        Me.Guna2Button2.UseTransparentBackground = True
        '
        'btnSave
        '
        Me.btnSave.Animated = True
        Me.btnSave.BackColor = System.Drawing.Color.Transparent
        Me.btnSave.BorderRadius = 5
        Me.btnSave.DisabledState.BorderColor = System.Drawing.Color.DarkGray
        Me.btnSave.DisabledState.CustomBorderColor = System.Drawing.Color.DarkGray
        Me.btnSave.DisabledState.FillColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.btnSave.DisabledState.ForeColor = System.Drawing.Color.FromArgb(CType(CType(141, Byte), Integer), CType(CType(141, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.btnSave.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.btnSave.ForeColor = System.Drawing.Color.White
        Me.btnSave.Location = New System.Drawing.Point(1264, 791)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(87, 45)
        Me.btnSave.TabIndex = 107
        Me.btnSave.Text = "Insert data"
        Me.btnSave.UseTransparentBackground = True
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Black
        Me.Label3.Location = New System.Drawing.Point(33, 169)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(119, 21)
        Me.Label3.TabIndex = 104
        Me.Label3.Text = "Cleaning Agent:"
        '
        'label6e
        '
        Me.label6e.AutoSize = True
        Me.label6e.BackColor = System.Drawing.Color.Transparent
        Me.label6e.Font = New System.Drawing.Font("Segoe UI Semibold", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.label6e.ForeColor = System.Drawing.Color.Black
        Me.label6e.Location = New System.Drawing.Point(17, 19)
        Me.label6e.Name = "label6e"
        Me.label6e.Size = New System.Drawing.Size(190, 30)
        Me.label6e.TabIndex = 105
        Me.label6e.Text = "New Cleaning Plan"
        '
        'txtInstructions
        '
        Me.txtInstructions.Animated = True
        Me.txtInstructions.BorderRadius = 5
        Me.txtInstructions.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtInstructions.DefaultText = ""
        Me.txtInstructions.DisabledState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(208, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(208, Byte), Integer))
        Me.txtInstructions.DisabledState.FillColor = System.Drawing.Color.FromArgb(CType(CType(226, Byte), Integer), CType(CType(226, Byte), Integer), CType(CType(226, Byte), Integer))
        Me.txtInstructions.DisabledState.ForeColor = System.Drawing.Color.FromArgb(CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer))
        Me.txtInstructions.DisabledState.PlaceholderForeColor = System.Drawing.Color.FromArgb(CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer))
        Me.txtInstructions.FocusedState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(94, Byte), Integer), CType(CType(148, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtInstructions.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.txtInstructions.HoverState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(94, Byte), Integer), CType(CType(148, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtInstructions.Location = New System.Drawing.Point(187, 292)
        Me.txtInstructions.MaxLength = 60
        Me.txtInstructions.Name = "txtInstructions"
        Me.txtInstructions.PlaceholderText = ""
        Me.txtInstructions.SelectedText = ""
        Me.txtInstructions.Size = New System.Drawing.Size(274, 36)
        Me.txtInstructions.TabIndex = 106
        '
        'txtResponsible
        '
        Me.txtResponsible.Animated = True
        Me.txtResponsible.BorderRadius = 5
        Me.txtResponsible.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtResponsible.DefaultText = ""
        Me.txtResponsible.DisabledState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(208, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(208, Byte), Integer))
        Me.txtResponsible.DisabledState.FillColor = System.Drawing.Color.FromArgb(CType(CType(226, Byte), Integer), CType(CType(226, Byte), Integer), CType(CType(226, Byte), Integer))
        Me.txtResponsible.DisabledState.ForeColor = System.Drawing.Color.FromArgb(CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer))
        Me.txtResponsible.DisabledState.PlaceholderForeColor = System.Drawing.Color.FromArgb(CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer))
        Me.txtResponsible.FocusedState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(94, Byte), Integer), CType(CType(148, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtResponsible.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.txtResponsible.HoverState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(94, Byte), Integer), CType(CType(148, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtResponsible.Location = New System.Drawing.Point(187, 250)
        Me.txtResponsible.MaxLength = 60
        Me.txtResponsible.Name = "txtResponsible"
        Me.txtResponsible.PlaceholderText = ""
        Me.txtResponsible.SelectedText = ""
        Me.txtResponsible.Size = New System.Drawing.Size(274, 36)
        Me.txtResponsible.TabIndex = 106
        '
        'txtCleaningAgent
        '
        Me.txtCleaningAgent.Animated = True
        Me.txtCleaningAgent.BorderRadius = 5
        Me.txtCleaningAgent.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtCleaningAgent.DefaultText = ""
        Me.txtCleaningAgent.DisabledState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(208, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(208, Byte), Integer))
        Me.txtCleaningAgent.DisabledState.FillColor = System.Drawing.Color.FromArgb(CType(CType(226, Byte), Integer), CType(CType(226, Byte), Integer), CType(CType(226, Byte), Integer))
        Me.txtCleaningAgent.DisabledState.ForeColor = System.Drawing.Color.FromArgb(CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer))
        Me.txtCleaningAgent.DisabledState.PlaceholderForeColor = System.Drawing.Color.FromArgb(CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer))
        Me.txtCleaningAgent.FocusedState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(94, Byte), Integer), CType(CType(148, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtCleaningAgent.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.txtCleaningAgent.HoverState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(94, Byte), Integer), CType(CType(148, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtCleaningAgent.Location = New System.Drawing.Point(187, 167)
        Me.txtCleaningAgent.MaxLength = 60
        Me.txtCleaningAgent.Name = "txtCleaningAgent"
        Me.txtCleaningAgent.PlaceholderText = ""
        Me.txtCleaningAgent.SelectedText = ""
        Me.txtCleaningAgent.Size = New System.Drawing.Size(274, 36)
        Me.txtCleaningAgent.TabIndex = 106
        '
        'txtAreaEquipment
        '
        Me.txtAreaEquipment.Animated = True
        Me.txtAreaEquipment.BorderRadius = 5
        Me.txtAreaEquipment.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtAreaEquipment.DefaultText = ""
        Me.txtAreaEquipment.DisabledState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(208, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(208, Byte), Integer))
        Me.txtAreaEquipment.DisabledState.FillColor = System.Drawing.Color.FromArgb(CType(CType(226, Byte), Integer), CType(CType(226, Byte), Integer), CType(CType(226, Byte), Integer))
        Me.txtAreaEquipment.DisabledState.ForeColor = System.Drawing.Color.FromArgb(CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer))
        Me.txtAreaEquipment.DisabledState.PlaceholderForeColor = System.Drawing.Color.FromArgb(CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer))
        Me.txtAreaEquipment.FocusedState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(94, Byte), Integer), CType(CType(148, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtAreaEquipment.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.txtAreaEquipment.HoverState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(94, Byte), Integer), CType(CType(148, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtAreaEquipment.Location = New System.Drawing.Point(187, 83)
        Me.txtAreaEquipment.MaxLength = 60
        Me.txtAreaEquipment.Name = "txtAreaEquipment"
        Me.txtAreaEquipment.PlaceholderText = ""
        Me.txtAreaEquipment.SelectedText = ""
        Me.txtAreaEquipment.Size = New System.Drawing.Size(274, 36)
        Me.txtAreaEquipment.TabIndex = 106
        '
        'txtCleaningMethod
        '
        Me.txtCleaningMethod.Animated = True
        Me.txtCleaningMethod.BorderRadius = 5
        Me.txtCleaningMethod.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtCleaningMethod.DefaultText = ""
        Me.txtCleaningMethod.DisabledState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(208, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(208, Byte), Integer))
        Me.txtCleaningMethod.DisabledState.FillColor = System.Drawing.Color.FromArgb(CType(CType(226, Byte), Integer), CType(CType(226, Byte), Integer), CType(CType(226, Byte), Integer))
        Me.txtCleaningMethod.DisabledState.ForeColor = System.Drawing.Color.FromArgb(CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer))
        Me.txtCleaningMethod.DisabledState.PlaceholderForeColor = System.Drawing.Color.FromArgb(CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer))
        Me.txtCleaningMethod.FocusedState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(94, Byte), Integer), CType(CType(148, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtCleaningMethod.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.txtCleaningMethod.HoverState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(94, Byte), Integer), CType(CType(148, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtCleaningMethod.Location = New System.Drawing.Point(187, 125)
        Me.txtCleaningMethod.MaxLength = 60
        Me.txtCleaningMethod.Name = "txtCleaningMethod"
        Me.txtCleaningMethod.PlaceholderText = ""
        Me.txtCleaningMethod.SelectedText = ""
        Me.txtCleaningMethod.Size = New System.Drawing.Size(274, 36)
        Me.txtCleaningMethod.TabIndex = 106
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Black
        Me.Label4.Location = New System.Drawing.Point(33, 209)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(85, 21)
        Me.Label4.TabIndex = 104
        Me.Label4.Text = "Frequency:"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Black
        Me.Label5.Location = New System.Drawing.Point(33, 250)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(148, 21)
        Me.Label5.TabIndex = 104
        Me.Label5.Text = "Responsible Person:"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.Black
        Me.Label7.Location = New System.Drawing.Point(33, 335)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(55, 21)
        Me.Label7.TabIndex = 104
        Me.Label7.Text = "Status:"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Black
        Me.Label6.Location = New System.Drawing.Point(33, 292)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(94, 21)
        Me.Label6.TabIndex = 104
        Me.Label6.Text = "Instructions:"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Segoe UI Semibold", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(54, 22)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(107, 21)
        Me.Label1.TabIndex = 111
        Me.Label1.Text = "Cleaning Plan"
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(7, 14)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(41, 41)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1.TabIndex = 110
        Me.PictureBox1.TabStop = False
        '
        'Guna2DataGridView1
        '
        Me.Guna2DataGridView1.AllowUserToDeleteRows = False
        DataGridViewCellStyle8.BackColor = System.Drawing.Color.White
        Me.Guna2DataGridView1.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle8
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle9.BackColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(88, Byte), Integer), CType(CType(255, Byte), Integer))
        DataGridViewCellStyle9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        DataGridViewCellStyle9.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle9.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle9.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle9.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Guna2DataGridView1.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle9
        Me.Guna2DataGridView1.ColumnHeadersHeight = 30
        Me.Guna2DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.EnableResizing
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle10.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        DataGridViewCellStyle10.ForeColor = System.Drawing.Color.FromArgb(CType(CType(71, Byte), Integer), CType(CType(69, Byte), Integer), CType(CType(94, Byte), Integer))
        DataGridViewCellStyle10.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(231, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(255, Byte), Integer))
        DataGridViewCellStyle10.SelectionForeColor = System.Drawing.Color.FromArgb(CType(CType(71, Byte), Integer), CType(CType(69, Byte), Integer), CType(CType(94, Byte), Integer))
        DataGridViewCellStyle10.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Guna2DataGridView1.DefaultCellStyle = DataGridViewCellStyle10
        Me.Guna2DataGridView1.GridColor = System.Drawing.Color.FromArgb(CType(CType(231, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Guna2DataGridView1.Location = New System.Drawing.Point(0, 124)
        Me.Guna2DataGridView1.Name = "Guna2DataGridView1"
        Me.Guna2DataGridView1.ReadOnly = True
        Me.Guna2DataGridView1.RowHeadersVisible = False
        Me.Guna2DataGridView1.Size = New System.Drawing.Size(1370, 792)
        Me.Guna2DataGridView1.TabIndex = 112
        Me.Guna2DataGridView1.ThemeStyle.AlternatingRowsStyle.BackColor = System.Drawing.Color.White
        Me.Guna2DataGridView1.ThemeStyle.AlternatingRowsStyle.Font = Nothing
        Me.Guna2DataGridView1.ThemeStyle.AlternatingRowsStyle.ForeColor = System.Drawing.Color.Empty
        Me.Guna2DataGridView1.ThemeStyle.AlternatingRowsStyle.SelectionBackColor = System.Drawing.Color.Empty
        Me.Guna2DataGridView1.ThemeStyle.AlternatingRowsStyle.SelectionForeColor = System.Drawing.Color.Empty
        Me.Guna2DataGridView1.ThemeStyle.BackColor = System.Drawing.Color.White
        Me.Guna2DataGridView1.ThemeStyle.GridColor = System.Drawing.Color.FromArgb(CType(CType(231, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Guna2DataGridView1.ThemeStyle.HeaderStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(88, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Guna2DataGridView1.ThemeStyle.HeaderStyle.BorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        Me.Guna2DataGridView1.ThemeStyle.HeaderStyle.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Guna2DataGridView1.ThemeStyle.HeaderStyle.ForeColor = System.Drawing.Color.White
        Me.Guna2DataGridView1.ThemeStyle.HeaderStyle.HeaightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.EnableResizing
        Me.Guna2DataGridView1.ThemeStyle.HeaderStyle.Height = 30
        Me.Guna2DataGridView1.ThemeStyle.ReadOnly = True
        Me.Guna2DataGridView1.ThemeStyle.RowsStyle.BackColor = System.Drawing.Color.White
        Me.Guna2DataGridView1.ThemeStyle.RowsStyle.BorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.SingleHorizontal
        Me.Guna2DataGridView1.ThemeStyle.RowsStyle.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Guna2DataGridView1.ThemeStyle.RowsStyle.ForeColor = System.Drawing.Color.FromArgb(CType(CType(71, Byte), Integer), CType(CType(69, Byte), Integer), CType(CType(94, Byte), Integer))
        Me.Guna2DataGridView1.ThemeStyle.RowsStyle.Height = 22
        Me.Guna2DataGridView1.ThemeStyle.RowsStyle.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(231, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Guna2DataGridView1.ThemeStyle.RowsStyle.SelectionForeColor = System.Drawing.Color.FromArgb(CType(CType(71, Byte), Integer), CType(CType(69, Byte), Integer), CType(CType(94, Byte), Integer))
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.Black
        Me.Label8.Location = New System.Drawing.Point(27, 80)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(124, 21)
        Me.Label8.TabIndex = 104
        Me.Label8.Text = "Filter Frequency:"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.Black
        Me.Label9.Location = New System.Drawing.Point(373, 80)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(94, 21)
        Me.Label9.TabIndex = 104
        Me.Label9.Text = "Filter Status:"
        '
        'txtSearch
        '
        Me.txtSearch.Animated = True
        Me.txtSearch.BorderRadius = 5
        Me.txtSearch.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtSearch.DefaultText = ""
        Me.txtSearch.DisabledState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(208, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(208, Byte), Integer))
        Me.txtSearch.DisabledState.FillColor = System.Drawing.Color.FromArgb(CType(CType(226, Byte), Integer), CType(CType(226, Byte), Integer), CType(CType(226, Byte), Integer))
        Me.txtSearch.DisabledState.ForeColor = System.Drawing.Color.FromArgb(CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer))
        Me.txtSearch.DisabledState.PlaceholderForeColor = System.Drawing.Color.FromArgb(CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer))
        Me.txtSearch.FocusedState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(94, Byte), Integer), CType(CType(148, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtSearch.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.txtSearch.HoverState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(94, Byte), Integer), CType(CType(148, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtSearch.Location = New System.Drawing.Point(713, 72)
        Me.txtSearch.MaxLength = 60
        Me.txtSearch.Name = "txtSearch"
        Me.txtSearch.PlaceholderText = "Search"
        Me.txtSearch.SelectedText = ""
        Me.txtSearch.Size = New System.Drawing.Size(274, 36)
        Me.txtSearch.TabIndex = 106
        '
        'btnRefresh
        '
        Me.btnRefresh.Animated = True
        Me.btnRefresh.BackColor = System.Drawing.Color.Transparent
        Me.btnRefresh.BorderRadius = 5
        Me.btnRefresh.DisabledState.BorderColor = System.Drawing.Color.DarkGray
        Me.btnRefresh.DisabledState.CustomBorderColor = System.Drawing.Color.DarkGray
        Me.btnRefresh.DisabledState.FillColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.btnRefresh.DisabledState.ForeColor = System.Drawing.Color.FromArgb(CType(CType(141, Byte), Integer), CType(CType(141, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.btnRefresh.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.btnRefresh.ForeColor = System.Drawing.Color.White
        Me.btnRefresh.Location = New System.Drawing.Point(336, 14)
        Me.btnRefresh.Name = "btnRefresh"
        Me.btnRefresh.Size = New System.Drawing.Size(102, 45)
        Me.btnRefresh.TabIndex = 113
        Me.btnRefresh.Text = "Refresh"
        Me.btnRefresh.UseTransparentBackground = True
        '
        'btnprint
        '
        Me.btnprint.Animated = True
        Me.btnprint.BackColor = System.Drawing.Color.Transparent
        Me.btnprint.BorderRadius = 5
        Me.btnprint.DisabledState.BorderColor = System.Drawing.Color.DarkGray
        Me.btnprint.DisabledState.CustomBorderColor = System.Drawing.Color.DarkGray
        Me.btnprint.DisabledState.FillColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.btnprint.DisabledState.ForeColor = System.Drawing.Color.FromArgb(CType(CType(141, Byte), Integer), CType(CType(141, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.btnprint.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.btnprint.ForeColor = System.Drawing.Color.White
        Me.btnprint.Location = New System.Drawing.Point(444, 14)
        Me.btnprint.Name = "btnprint"
        Me.btnprint.Size = New System.Drawing.Size(102, 45)
        Me.btnprint.TabIndex = 113
        Me.btnprint.Text = "Print"
        Me.btnprint.UseTransparentBackground = True
        '
        'btnpdf
        '
        Me.btnpdf.Animated = True
        Me.btnpdf.BackColor = System.Drawing.Color.Transparent
        Me.btnpdf.BorderRadius = 5
        Me.btnpdf.DisabledState.BorderColor = System.Drawing.Color.DarkGray
        Me.btnpdf.DisabledState.CustomBorderColor = System.Drawing.Color.DarkGray
        Me.btnpdf.DisabledState.FillColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.btnpdf.DisabledState.ForeColor = System.Drawing.Color.FromArgb(CType(CType(141, Byte), Integer), CType(CType(141, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.btnpdf.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.btnpdf.ForeColor = System.Drawing.Color.White
        Me.btnpdf.Location = New System.Drawing.Point(552, 14)
        Me.btnpdf.Name = "btnpdf"
        Me.btnpdf.Size = New System.Drawing.Size(102, 45)
        Me.btnpdf.TabIndex = 113
        Me.btnpdf.Text = "Export  PDF"
        Me.btnpdf.UseTransparentBackground = True
        '
        'cmbFilterFrequency
        '
        Me.cmbFilterFrequency.BackColor = System.Drawing.Color.Transparent
        Me.cmbFilterFrequency.BorderRadius = 5
        Me.cmbFilterFrequency.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.cmbFilterFrequency.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbFilterFrequency.FocusedColor = System.Drawing.Color.FromArgb(CType(CType(94, Byte), Integer), CType(CType(148, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.cmbFilterFrequency.FocusedState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(94, Byte), Integer), CType(CType(148, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.cmbFilterFrequency.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.cmbFilterFrequency.ForeColor = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(88, Byte), Integer), CType(CType(112, Byte), Integer))
        Me.cmbFilterFrequency.ItemHeight = 30
        Me.cmbFilterFrequency.Location = New System.Drawing.Point(157, 72)
        Me.cmbFilterFrequency.Name = "cmbFilterFrequency"
        Me.cmbFilterFrequency.Size = New System.Drawing.Size(208, 36)
        Me.cmbFilterFrequency.TabIndex = 109
        '
        'cmbFilterStatus
        '
        Me.cmbFilterStatus.BackColor = System.Drawing.Color.Transparent
        Me.cmbFilterStatus.BorderRadius = 5
        Me.cmbFilterStatus.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.cmbFilterStatus.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbFilterStatus.FocusedColor = System.Drawing.Color.FromArgb(CType(CType(94, Byte), Integer), CType(CType(148, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.cmbFilterStatus.FocusedState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(94, Byte), Integer), CType(CType(148, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.cmbFilterStatus.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.cmbFilterStatus.ForeColor = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(88, Byte), Integer), CType(CType(112, Byte), Integer))
        Me.cmbFilterStatus.ItemHeight = 30
        Me.cmbFilterStatus.Location = New System.Drawing.Point(470, 72)
        Me.cmbFilterStatus.Name = "cmbFilterStatus"
        Me.cmbFilterStatus.Size = New System.Drawing.Size(208, 36)
        Me.cmbFilterStatus.TabIndex = 109
        '
        'Guna2Button1
        '
        Me.Guna2Button1.Animated = True
        Me.Guna2Button1.BackColor = System.Drawing.Color.Transparent
        Me.Guna2Button1.BorderRadius = 5
        Me.Guna2Button1.DisabledState.BorderColor = System.Drawing.Color.DarkGray
        Me.Guna2Button1.DisabledState.CustomBorderColor = System.Drawing.Color.DarkGray
        Me.Guna2Button1.DisabledState.FillColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.Guna2Button1.DisabledState.ForeColor = System.Drawing.Color.FromArgb(CType(CType(141, Byte), Integer), CType(CType(141, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.Guna2Button1.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Guna2Button1.ForeColor = System.Drawing.Color.White
        Me.Guna2Button1.Location = New System.Drawing.Point(228, 14)
        Me.Guna2Button1.Name = "Guna2Button1"
        Me.Guna2Button1.Size = New System.Drawing.Size(102, 45)
        Me.Guna2Button1.TabIndex = 113
        Me.Guna2Button1.Text = "Add new"
        Me.Guna2Button1.UseTransparentBackground = True
        '
        'cleaning_records_panel
        '
        Me.cleaning_records_panel.Controls.Add(Me.dtpCleaningDate)
        Me.cleaning_records_panel.Controls.Add(Me.cmbCleaningRecordStatus)
        Me.cleaning_records_panel.Controls.Add(Me.cmbCleaningPlan)
        Me.cleaning_records_panel.Controls.Add(Me.cmbCleaningResult)
        Me.cleaning_records_panel.Controls.Add(Me.Label10)
        Me.cleaning_records_panel.Controls.Add(Me.Label11)
        Me.cleaning_records_panel.Controls.Add(Me.Guna2Button3)
        Me.cleaning_records_panel.Controls.Add(Me.btnSaveCleaningRecord)
        Me.cleaning_records_panel.Controls.Add(Me.Label12)
        Me.cleaning_records_panel.Controls.Add(Me.Label13)
        Me.cleaning_records_panel.Controls.Add(Me.txtCleaningNotes)
        Me.cleaning_records_panel.Controls.Add(Me.txtVerifiedBy)
        Me.cleaning_records_panel.Controls.Add(Me.txtCleaningAgentUsed)
        Me.cleaning_records_panel.Controls.Add(Me.txtPerformedBy)
        Me.cleaning_records_panel.Controls.Add(Me.txtAreaEquipmentRecord)
        Me.cleaning_records_panel.Controls.Add(Me.Label14)
        Me.cleaning_records_panel.Controls.Add(Me.Label15)
        Me.cleaning_records_panel.Controls.Add(Me.Label19)
        Me.cleaning_records_panel.Controls.Add(Me.Label18)
        Me.cleaning_records_panel.Controls.Add(Me.Label16)
        Me.cleaning_records_panel.Controls.Add(Me.Label17)
        Me.cleaning_records_panel.Location = New System.Drawing.Point(0, 61)
        Me.cleaning_records_panel.Name = "cleaning_records_panel"
        Me.cleaning_records_panel.Size = New System.Drawing.Size(1379, 855)
        Me.cleaning_records_panel.TabIndex = 109
        Me.cleaning_records_panel.Visible = False
        '
        'dtpCleaningDate
        '
        Me.dtpCleaningDate.Animated = True
        Me.dtpCleaningDate.BorderRadius = 5
        Me.dtpCleaningDate.Checked = True
        Me.dtpCleaningDate.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.dtpCleaningDate.Format = System.Windows.Forms.DateTimePickerFormat.[Long]
        Me.dtpCleaningDate.Location = New System.Drawing.Point(193, 83)
        Me.dtpCleaningDate.MaxDate = New Date(9998, 12, 31, 0, 0, 0, 0)
        Me.dtpCleaningDate.MinDate = New Date(1753, 1, 1, 0, 0, 0, 0)
        Me.dtpCleaningDate.Name = "dtpCleaningDate"
        Me.dtpCleaningDate.Size = New System.Drawing.Size(274, 36)
        Me.dtpCleaningDate.TabIndex = 110
        Me.dtpCleaningDate.Value = New Date(2026, 9, 11, 14, 1, 17, 411)
        '
        'cmbCleaningRecordStatus
        '
        Me.cmbCleaningRecordStatus.BackColor = System.Drawing.Color.Transparent
        Me.cmbCleaningRecordStatus.BorderRadius = 5
        Me.cmbCleaningRecordStatus.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.cmbCleaningRecordStatus.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCleaningRecordStatus.FocusedColor = System.Drawing.Color.FromArgb(CType(CType(94, Byte), Integer), CType(CType(148, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.cmbCleaningRecordStatus.FocusedState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(94, Byte), Integer), CType(CType(148, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.cmbCleaningRecordStatus.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.cmbCleaningRecordStatus.ForeColor = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(88, Byte), Integer), CType(CType(112, Byte), Integer))
        Me.cmbCleaningRecordStatus.ItemHeight = 30
        Me.cmbCleaningRecordStatus.Location = New System.Drawing.Point(193, 419)
        Me.cmbCleaningRecordStatus.Name = "cmbCleaningRecordStatus"
        Me.cmbCleaningRecordStatus.Size = New System.Drawing.Size(274, 36)
        Me.cmbCleaningRecordStatus.TabIndex = 109
        '
        'cmbCleaningPlan
        '
        Me.cmbCleaningPlan.BackColor = System.Drawing.Color.Transparent
        Me.cmbCleaningPlan.BorderRadius = 5
        Me.cmbCleaningPlan.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.cmbCleaningPlan.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCleaningPlan.FocusedColor = System.Drawing.Color.FromArgb(CType(CType(94, Byte), Integer), CType(CType(148, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.cmbCleaningPlan.FocusedState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(94, Byte), Integer), CType(CType(148, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.cmbCleaningPlan.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.cmbCleaningPlan.ForeColor = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(88, Byte), Integer), CType(CType(112, Byte), Integer))
        Me.cmbCleaningPlan.ItemHeight = 30
        Me.cmbCleaningPlan.Location = New System.Drawing.Point(193, 125)
        Me.cmbCleaningPlan.Name = "cmbCleaningPlan"
        Me.cmbCleaningPlan.Size = New System.Drawing.Size(274, 36)
        Me.cmbCleaningPlan.TabIndex = 109
        '
        'cmbCleaningResult
        '
        Me.cmbCleaningResult.BackColor = System.Drawing.Color.Transparent
        Me.cmbCleaningResult.BorderRadius = 5
        Me.cmbCleaningResult.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.cmbCleaningResult.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCleaningResult.FocusedColor = System.Drawing.Color.FromArgb(CType(CType(94, Byte), Integer), CType(CType(148, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.cmbCleaningResult.FocusedState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(94, Byte), Integer), CType(CType(148, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.cmbCleaningResult.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.cmbCleaningResult.ForeColor = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(88, Byte), Integer), CType(CType(112, Byte), Integer))
        Me.cmbCleaningResult.ItemHeight = 30
        Me.cmbCleaningResult.Location = New System.Drawing.Point(193, 291)
        Me.cmbCleaningResult.Name = "cmbCleaningResult"
        Me.cmbCleaningResult.Size = New System.Drawing.Size(274, 36)
        Me.cmbCleaningResult.TabIndex = 109
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.Black
        Me.Label10.Location = New System.Drawing.Point(33, 89)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(110, 21)
        Me.Label10.TabIndex = 104
        Me.Label10.Text = "Cleaning Date:"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.Black
        Me.Label11.Location = New System.Drawing.Point(33, 170)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(134, 21)
        Me.Label11.TabIndex = 104
        Me.Label11.Text = "Area / Equipment:"
        '
        'Guna2Button3
        '
        Me.Guna2Button3.Animated = True
        Me.Guna2Button3.BackColor = System.Drawing.Color.Transparent
        Me.Guna2Button3.BorderRadius = 5
        Me.Guna2Button3.DisabledState.BorderColor = System.Drawing.Color.DarkGray
        Me.Guna2Button3.DisabledState.CustomBorderColor = System.Drawing.Color.DarkGray
        Me.Guna2Button3.DisabledState.FillColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.Guna2Button3.DisabledState.ForeColor = System.Drawing.Color.FromArgb(CType(CType(141, Byte), Integer), CType(CType(141, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.Guna2Button3.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Guna2Button3.ForeColor = System.Drawing.Color.White
        Me.Guna2Button3.Location = New System.Drawing.Point(1171, 791)
        Me.Guna2Button3.Name = "Guna2Button3"
        Me.Guna2Button3.Size = New System.Drawing.Size(87, 45)
        Me.Guna2Button3.TabIndex = 107
        Me.Guna2Button3.Text = "Close"
        Me.Guna2Button3.UseTransparentBackground = True
        '
        'btnSaveCleaningRecord
        '
        Me.btnSaveCleaningRecord.Animated = True
        Me.btnSaveCleaningRecord.BackColor = System.Drawing.Color.Transparent
        Me.btnSaveCleaningRecord.BorderRadius = 5
        Me.btnSaveCleaningRecord.DisabledState.BorderColor = System.Drawing.Color.DarkGray
        Me.btnSaveCleaningRecord.DisabledState.CustomBorderColor = System.Drawing.Color.DarkGray
        Me.btnSaveCleaningRecord.DisabledState.FillColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.btnSaveCleaningRecord.DisabledState.ForeColor = System.Drawing.Color.FromArgb(CType(CType(141, Byte), Integer), CType(CType(141, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.btnSaveCleaningRecord.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.btnSaveCleaningRecord.ForeColor = System.Drawing.Color.White
        Me.btnSaveCleaningRecord.Location = New System.Drawing.Point(1264, 791)
        Me.btnSaveCleaningRecord.Name = "btnSaveCleaningRecord"
        Me.btnSaveCleaningRecord.Size = New System.Drawing.Size(87, 45)
        Me.btnSaveCleaningRecord.TabIndex = 107
        Me.btnSaveCleaningRecord.Text = "Insert data"
        Me.btnSaveCleaningRecord.UseTransparentBackground = True
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.Color.Transparent
        Me.Label12.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.Black
        Me.Label12.Location = New System.Drawing.Point(33, 215)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(107, 21)
        Me.Label12.TabIndex = 104
        Me.Label12.Text = "Performed By:"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.BackColor = System.Drawing.Color.Transparent
        Me.Label13.Font = New System.Drawing.Font("Segoe UI Semibold", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.Black
        Me.Label13.Location = New System.Drawing.Point(17, 19)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(226, 30)
        Me.Label13.TabIndex = 105
        Me.Label13.Text = "New Cleaning Records"
        '
        'txtCleaningNotes
        '
        Me.txtCleaningNotes.Animated = True
        Me.txtCleaningNotes.BorderRadius = 5
        Me.txtCleaningNotes.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtCleaningNotes.DefaultText = ""
        Me.txtCleaningNotes.DisabledState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(208, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(208, Byte), Integer))
        Me.txtCleaningNotes.DisabledState.FillColor = System.Drawing.Color.FromArgb(CType(CType(226, Byte), Integer), CType(CType(226, Byte), Integer), CType(CType(226, Byte), Integer))
        Me.txtCleaningNotes.DisabledState.ForeColor = System.Drawing.Color.FromArgb(CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer))
        Me.txtCleaningNotes.DisabledState.PlaceholderForeColor = System.Drawing.Color.FromArgb(CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer))
        Me.txtCleaningNotes.FocusedState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(94, Byte), Integer), CType(CType(148, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtCleaningNotes.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.txtCleaningNotes.HoverState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(94, Byte), Integer), CType(CType(148, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtCleaningNotes.Location = New System.Drawing.Point(193, 374)
        Me.txtCleaningNotes.MaxLength = 60
        Me.txtCleaningNotes.Name = "txtCleaningNotes"
        Me.txtCleaningNotes.PlaceholderText = ""
        Me.txtCleaningNotes.SelectedText = ""
        Me.txtCleaningNotes.Size = New System.Drawing.Size(274, 36)
        Me.txtCleaningNotes.TabIndex = 106
        '
        'txtVerifiedBy
        '
        Me.txtVerifiedBy.Animated = True
        Me.txtVerifiedBy.BorderRadius = 5
        Me.txtVerifiedBy.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtVerifiedBy.DefaultText = ""
        Me.txtVerifiedBy.DisabledState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(208, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(208, Byte), Integer))
        Me.txtVerifiedBy.DisabledState.FillColor = System.Drawing.Color.FromArgb(CType(CType(226, Byte), Integer), CType(CType(226, Byte), Integer), CType(CType(226, Byte), Integer))
        Me.txtVerifiedBy.DisabledState.ForeColor = System.Drawing.Color.FromArgb(CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer))
        Me.txtVerifiedBy.DisabledState.PlaceholderForeColor = System.Drawing.Color.FromArgb(CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer))
        Me.txtVerifiedBy.FocusedState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(94, Byte), Integer), CType(CType(148, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtVerifiedBy.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.txtVerifiedBy.HoverState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(94, Byte), Integer), CType(CType(148, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtVerifiedBy.Location = New System.Drawing.Point(193, 333)
        Me.txtVerifiedBy.MaxLength = 60
        Me.txtVerifiedBy.Name = "txtVerifiedBy"
        Me.txtVerifiedBy.PlaceholderText = ""
        Me.txtVerifiedBy.SelectedText = ""
        Me.txtVerifiedBy.Size = New System.Drawing.Size(274, 36)
        Me.txtVerifiedBy.TabIndex = 106
        '
        'txtCleaningAgentUsed
        '
        Me.txtCleaningAgentUsed.Animated = True
        Me.txtCleaningAgentUsed.BorderRadius = 5
        Me.txtCleaningAgentUsed.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtCleaningAgentUsed.DefaultText = ""
        Me.txtCleaningAgentUsed.DisabledState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(208, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(208, Byte), Integer))
        Me.txtCleaningAgentUsed.DisabledState.FillColor = System.Drawing.Color.FromArgb(CType(CType(226, Byte), Integer), CType(CType(226, Byte), Integer), CType(CType(226, Byte), Integer))
        Me.txtCleaningAgentUsed.DisabledState.ForeColor = System.Drawing.Color.FromArgb(CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer))
        Me.txtCleaningAgentUsed.DisabledState.PlaceholderForeColor = System.Drawing.Color.FromArgb(CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer))
        Me.txtCleaningAgentUsed.FocusedState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(94, Byte), Integer), CType(CType(148, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtCleaningAgentUsed.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.txtCleaningAgentUsed.HoverState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(94, Byte), Integer), CType(CType(148, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtCleaningAgentUsed.Location = New System.Drawing.Point(193, 249)
        Me.txtCleaningAgentUsed.MaxLength = 60
        Me.txtCleaningAgentUsed.Name = "txtCleaningAgentUsed"
        Me.txtCleaningAgentUsed.PlaceholderText = ""
        Me.txtCleaningAgentUsed.SelectedText = ""
        Me.txtCleaningAgentUsed.Size = New System.Drawing.Size(274, 36)
        Me.txtCleaningAgentUsed.TabIndex = 106
        '
        'txtPerformedBy
        '
        Me.txtPerformedBy.Animated = True
        Me.txtPerformedBy.BorderRadius = 5
        Me.txtPerformedBy.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtPerformedBy.DefaultText = ""
        Me.txtPerformedBy.DisabledState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(208, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(208, Byte), Integer))
        Me.txtPerformedBy.DisabledState.FillColor = System.Drawing.Color.FromArgb(CType(CType(226, Byte), Integer), CType(CType(226, Byte), Integer), CType(CType(226, Byte), Integer))
        Me.txtPerformedBy.DisabledState.ForeColor = System.Drawing.Color.FromArgb(CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer))
        Me.txtPerformedBy.DisabledState.PlaceholderForeColor = System.Drawing.Color.FromArgb(CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer))
        Me.txtPerformedBy.FocusedState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(94, Byte), Integer), CType(CType(148, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtPerformedBy.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.txtPerformedBy.HoverState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(94, Byte), Integer), CType(CType(148, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtPerformedBy.Location = New System.Drawing.Point(193, 207)
        Me.txtPerformedBy.MaxLength = 60
        Me.txtPerformedBy.Name = "txtPerformedBy"
        Me.txtPerformedBy.PlaceholderText = ""
        Me.txtPerformedBy.SelectedText = ""
        Me.txtPerformedBy.Size = New System.Drawing.Size(274, 36)
        Me.txtPerformedBy.TabIndex = 106
        '
        'txtAreaEquipmentRecord
        '
        Me.txtAreaEquipmentRecord.Animated = True
        Me.txtAreaEquipmentRecord.BorderRadius = 5
        Me.txtAreaEquipmentRecord.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtAreaEquipmentRecord.DefaultText = ""
        Me.txtAreaEquipmentRecord.DisabledState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(208, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(208, Byte), Integer))
        Me.txtAreaEquipmentRecord.DisabledState.FillColor = System.Drawing.Color.FromArgb(CType(CType(226, Byte), Integer), CType(CType(226, Byte), Integer), CType(CType(226, Byte), Integer))
        Me.txtAreaEquipmentRecord.DisabledState.ForeColor = System.Drawing.Color.FromArgb(CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer))
        Me.txtAreaEquipmentRecord.DisabledState.PlaceholderForeColor = System.Drawing.Color.FromArgb(CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer))
        Me.txtAreaEquipmentRecord.FocusedState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(94, Byte), Integer), CType(CType(148, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtAreaEquipmentRecord.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.txtAreaEquipmentRecord.HoverState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(94, Byte), Integer), CType(CType(148, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtAreaEquipmentRecord.Location = New System.Drawing.Point(193, 165)
        Me.txtAreaEquipmentRecord.MaxLength = 60
        Me.txtAreaEquipmentRecord.Name = "txtAreaEquipmentRecord"
        Me.txtAreaEquipmentRecord.PlaceholderText = ""
        Me.txtAreaEquipmentRecord.SelectedText = ""
        Me.txtAreaEquipmentRecord.Size = New System.Drawing.Size(274, 36)
        Me.txtAreaEquipmentRecord.TabIndex = 106
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.BackColor = System.Drawing.Color.Transparent
        Me.Label14.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label14.ForeColor = System.Drawing.Color.Black
        Me.Label14.Location = New System.Drawing.Point(33, 257)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(158, 21)
        Me.Label14.TabIndex = 104
        Me.Label14.Text = "Cleaning Agent Used:"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.BackColor = System.Drawing.Color.Transparent
        Me.Label15.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label15.ForeColor = System.Drawing.Color.Black
        Me.Label15.Location = New System.Drawing.Point(33, 299)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(56, 21)
        Me.Label15.TabIndex = 104
        Me.Label15.Text = "Result:"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.BackColor = System.Drawing.Color.Transparent
        Me.Label19.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label19.ForeColor = System.Drawing.Color.Black
        Me.Label19.Location = New System.Drawing.Point(35, 130)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(108, 21)
        Me.Label19.TabIndex = 104
        Me.Label19.Text = "Cleaning Plan:"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.BackColor = System.Drawing.Color.Transparent
        Me.Label18.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label18.ForeColor = System.Drawing.Color.Black
        Me.Label18.Location = New System.Drawing.Point(33, 426)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(55, 21)
        Me.Label18.TabIndex = 104
        Me.Label18.Text = "Status:"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.BackColor = System.Drawing.Color.Transparent
        Me.Label16.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label16.ForeColor = System.Drawing.Color.Black
        Me.Label16.Location = New System.Drawing.Point(33, 384)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(54, 21)
        Me.Label16.TabIndex = 104
        Me.Label16.Text = "Notes:"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.BackColor = System.Drawing.Color.Transparent
        Me.Label17.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label17.ForeColor = System.Drawing.Color.Black
        Me.Label17.Location = New System.Drawing.Point(33, 342)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(87, 21)
        Me.Label17.TabIndex = 104
        Me.Label17.Text = "Verified By:"
        '
        'Guna2Button5
        '
        Me.Guna2Button5.Animated = True
        Me.Guna2Button5.BackColor = System.Drawing.Color.Transparent
        Me.Guna2Button5.BorderRadius = 5
        Me.Guna2Button5.DisabledState.BorderColor = System.Drawing.Color.DarkGray
        Me.Guna2Button5.DisabledState.CustomBorderColor = System.Drawing.Color.DarkGray
        Me.Guna2Button5.DisabledState.FillColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.Guna2Button5.DisabledState.ForeColor = System.Drawing.Color.FromArgb(CType(CType(141, Byte), Integer), CType(CType(141, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.Guna2Button5.FillColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Guna2Button5.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Guna2Button5.ForeColor = System.Drawing.Color.White
        Me.Guna2Button5.Location = New System.Drawing.Point(660, 14)
        Me.Guna2Button5.Name = "Guna2Button5"
        Me.Guna2Button5.Size = New System.Drawing.Size(160, 45)
        Me.Guna2Button5.TabIndex = 113
        Me.Guna2Button5.Text = "Cleaning Records"
        Me.Guna2Button5.UseTransparentBackground = True
        '
        'Guna2DataGridViewRecords
        '
        Me.Guna2DataGridViewRecords.AllowUserToDeleteRows = False
        DataGridViewCellStyle11.BackColor = System.Drawing.Color.White
        Me.Guna2DataGridViewRecords.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle11
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle12.BackColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(88, Byte), Integer), CType(CType(255, Byte), Integer))
        DataGridViewCellStyle12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        DataGridViewCellStyle12.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle12.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle12.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle12.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Guna2DataGridViewRecords.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle12
        Me.Guna2DataGridViewRecords.ColumnHeadersHeight = 30
        Me.Guna2DataGridViewRecords.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.EnableResizing
        DataGridViewCellStyle13.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle13.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        DataGridViewCellStyle13.ForeColor = System.Drawing.Color.FromArgb(CType(CType(71, Byte), Integer), CType(CType(69, Byte), Integer), CType(CType(94, Byte), Integer))
        DataGridViewCellStyle13.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(231, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(255, Byte), Integer))
        DataGridViewCellStyle13.SelectionForeColor = System.Drawing.Color.FromArgb(CType(CType(71, Byte), Integer), CType(CType(69, Byte), Integer), CType(CType(94, Byte), Integer))
        DataGridViewCellStyle13.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Guna2DataGridViewRecords.DefaultCellStyle = DataGridViewCellStyle13
        Me.Guna2DataGridViewRecords.GridColor = System.Drawing.Color.FromArgb(CType(CType(231, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Guna2DataGridViewRecords.Location = New System.Drawing.Point(3, 124)
        Me.Guna2DataGridViewRecords.Name = "Guna2DataGridViewRecords"
        Me.Guna2DataGridViewRecords.ReadOnly = True
        Me.Guna2DataGridViewRecords.RowHeadersVisible = False
        Me.Guna2DataGridViewRecords.Size = New System.Drawing.Size(1367, 792)
        Me.Guna2DataGridViewRecords.TabIndex = 114
        Me.Guna2DataGridViewRecords.ThemeStyle.AlternatingRowsStyle.BackColor = System.Drawing.Color.White
        Me.Guna2DataGridViewRecords.ThemeStyle.AlternatingRowsStyle.Font = Nothing
        Me.Guna2DataGridViewRecords.ThemeStyle.AlternatingRowsStyle.ForeColor = System.Drawing.Color.Empty
        Me.Guna2DataGridViewRecords.ThemeStyle.AlternatingRowsStyle.SelectionBackColor = System.Drawing.Color.Empty
        Me.Guna2DataGridViewRecords.ThemeStyle.AlternatingRowsStyle.SelectionForeColor = System.Drawing.Color.Empty
        Me.Guna2DataGridViewRecords.ThemeStyle.BackColor = System.Drawing.Color.White
        Me.Guna2DataGridViewRecords.ThemeStyle.GridColor = System.Drawing.Color.FromArgb(CType(CType(231, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Guna2DataGridViewRecords.ThemeStyle.HeaderStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(88, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Guna2DataGridViewRecords.ThemeStyle.HeaderStyle.BorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        Me.Guna2DataGridViewRecords.ThemeStyle.HeaderStyle.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Guna2DataGridViewRecords.ThemeStyle.HeaderStyle.ForeColor = System.Drawing.Color.White
        Me.Guna2DataGridViewRecords.ThemeStyle.HeaderStyle.HeaightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.EnableResizing
        Me.Guna2DataGridViewRecords.ThemeStyle.HeaderStyle.Height = 30
        Me.Guna2DataGridViewRecords.ThemeStyle.ReadOnly = True
        Me.Guna2DataGridViewRecords.ThemeStyle.RowsStyle.BackColor = System.Drawing.Color.White
        Me.Guna2DataGridViewRecords.ThemeStyle.RowsStyle.BorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.SingleHorizontal
        Me.Guna2DataGridViewRecords.ThemeStyle.RowsStyle.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Guna2DataGridViewRecords.ThemeStyle.RowsStyle.ForeColor = System.Drawing.Color.FromArgb(CType(CType(71, Byte), Integer), CType(CType(69, Byte), Integer), CType(CType(94, Byte), Integer))
        Me.Guna2DataGridViewRecords.ThemeStyle.RowsStyle.Height = 22
        Me.Guna2DataGridViewRecords.ThemeStyle.RowsStyle.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(231, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Guna2DataGridViewRecords.ThemeStyle.RowsStyle.SelectionForeColor = System.Drawing.Color.FromArgb(CType(CType(71, Byte), Integer), CType(CType(69, Byte), Integer), CType(CType(94, Byte), Integer))
        Me.Guna2DataGridViewRecords.Visible = False
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.dtRecordTo)
        Me.Panel1.Controls.Add(Me.cmbRecordStatusFilter)
        Me.Panel1.Controls.Add(Me.dtRecordFrom)
        Me.Panel1.Controls.Add(Me.cmbRecordResultFilter)
        Me.Panel1.Controls.Add(Me.Label20)
        Me.Panel1.Controls.Add(Me.Label23)
        Me.Panel1.Controls.Add(Me.Label22)
        Me.Panel1.Controls.Add(Me.txtRecordSearch)
        Me.Panel1.Controls.Add(Me.Label21)
        Me.Panel1.Location = New System.Drawing.Point(0, 66)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1315, 58)
        Me.Panel1.TabIndex = 115
        Me.Panel1.Visible = False
        '
        'dtRecordTo
        '
        Me.dtRecordTo.Animated = True
        Me.dtRecordTo.BorderRadius = 5
        Me.dtRecordTo.Checked = True
        Me.dtRecordTo.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.dtRecordTo.Format = System.Windows.Forms.DateTimePickerFormat.[Long]
        Me.dtRecordTo.Location = New System.Drawing.Point(334, 13)
        Me.dtRecordTo.MaxDate = New Date(9998, 12, 31, 0, 0, 0, 0)
        Me.dtRecordTo.MinDate = New Date(1753, 1, 1, 0, 0, 0, 0)
        Me.dtRecordTo.Name = "dtRecordTo"
        Me.dtRecordTo.Size = New System.Drawing.Size(209, 36)
        Me.dtRecordTo.TabIndex = 115
        Me.dtRecordTo.Value = New Date(2026, 9, 11, 14, 1, 17, 411)
        '
        'cmbRecordStatusFilter
        '
        Me.cmbRecordStatusFilter.BackColor = System.Drawing.Color.Transparent
        Me.cmbRecordStatusFilter.BorderRadius = 5
        Me.cmbRecordStatusFilter.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.cmbRecordStatusFilter.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbRecordStatusFilter.FocusedColor = System.Drawing.Color.FromArgb(CType(CType(94, Byte), Integer), CType(CType(148, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.cmbRecordStatusFilter.FocusedState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(94, Byte), Integer), CType(CType(148, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.cmbRecordStatusFilter.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.cmbRecordStatusFilter.ForeColor = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(88, Byte), Integer), CType(CType(112, Byte), Integer))
        Me.cmbRecordStatusFilter.ItemHeight = 30
        Me.cmbRecordStatusFilter.Location = New System.Drawing.Point(815, 13)
        Me.cmbRecordStatusFilter.Name = "cmbRecordStatusFilter"
        Me.cmbRecordStatusFilter.Size = New System.Drawing.Size(150, 36)
        Me.cmbRecordStatusFilter.TabIndex = 109
        '
        'dtRecordFrom
        '
        Me.dtRecordFrom.Animated = True
        Me.dtRecordFrom.BorderRadius = 5
        Me.dtRecordFrom.Checked = True
        Me.dtRecordFrom.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.dtRecordFrom.Format = System.Windows.Forms.DateTimePickerFormat.[Long]
        Me.dtRecordFrom.Location = New System.Drawing.Point(75, 13)
        Me.dtRecordFrom.MaxDate = New Date(9998, 12, 31, 0, 0, 0, 0)
        Me.dtRecordFrom.MinDate = New Date(1753, 1, 1, 0, 0, 0, 0)
        Me.dtRecordFrom.Name = "dtRecordFrom"
        Me.dtRecordFrom.Size = New System.Drawing.Size(224, 36)
        Me.dtRecordFrom.TabIndex = 115
        Me.dtRecordFrom.Value = New Date(2026, 9, 11, 14, 1, 17, 411)
        '
        'cmbRecordResultFilter
        '
        Me.cmbRecordResultFilter.BackColor = System.Drawing.Color.Transparent
        Me.cmbRecordResultFilter.BorderRadius = 5
        Me.cmbRecordResultFilter.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.cmbRecordResultFilter.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbRecordResultFilter.FocusedColor = System.Drawing.Color.FromArgb(CType(CType(94, Byte), Integer), CType(CType(148, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.cmbRecordResultFilter.FocusedState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(94, Byte), Integer), CType(CType(148, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.cmbRecordResultFilter.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.cmbRecordResultFilter.ForeColor = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(88, Byte), Integer), CType(CType(112, Byte), Integer))
        Me.cmbRecordResultFilter.ItemHeight = 30
        Me.cmbRecordResultFilter.Location = New System.Drawing.Point(614, 13)
        Me.cmbRecordResultFilter.Name = "cmbRecordResultFilter"
        Me.cmbRecordResultFilter.Size = New System.Drawing.Size(134, 36)
        Me.cmbRecordResultFilter.TabIndex = 114
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.BackColor = System.Drawing.Color.Transparent
        Me.Label20.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label20.ForeColor = System.Drawing.Color.Black
        Me.Label20.Location = New System.Drawing.Point(304, 20)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(32, 21)
        Me.Label20.TabIndex = 110
        Me.Label20.Text = "To: "
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.BackColor = System.Drawing.Color.Transparent
        Me.Label23.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label23.ForeColor = System.Drawing.Color.Black
        Me.Label23.Location = New System.Drawing.Point(754, 20)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(55, 21)
        Me.Label23.TabIndex = 111
        Me.Label23.Text = "Status:"
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.BackColor = System.Drawing.Color.Transparent
        Me.Label22.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label22.ForeColor = System.Drawing.Color.Black
        Me.Label22.Location = New System.Drawing.Point(556, 18)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(56, 21)
        Me.Label22.TabIndex = 111
        Me.Label22.Text = "Result:"
        '
        'txtRecordSearch
        '
        Me.txtRecordSearch.Animated = True
        Me.txtRecordSearch.BorderRadius = 5
        Me.txtRecordSearch.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtRecordSearch.DefaultText = ""
        Me.txtRecordSearch.DisabledState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(208, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(208, Byte), Integer))
        Me.txtRecordSearch.DisabledState.FillColor = System.Drawing.Color.FromArgb(CType(CType(226, Byte), Integer), CType(CType(226, Byte), Integer), CType(CType(226, Byte), Integer))
        Me.txtRecordSearch.DisabledState.ForeColor = System.Drawing.Color.FromArgb(CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer))
        Me.txtRecordSearch.DisabledState.PlaceholderForeColor = System.Drawing.Color.FromArgb(CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer))
        Me.txtRecordSearch.FocusedState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(94, Byte), Integer), CType(CType(148, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtRecordSearch.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.txtRecordSearch.HoverState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(94, Byte), Integer), CType(CType(148, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtRecordSearch.Location = New System.Drawing.Point(971, 13)
        Me.txtRecordSearch.MaxLength = 60
        Me.txtRecordSearch.Name = "txtRecordSearch"
        Me.txtRecordSearch.PlaceholderText = "Search"
        Me.txtRecordSearch.SelectedText = ""
        Me.txtRecordSearch.Size = New System.Drawing.Size(238, 36)
        Me.txtRecordSearch.TabIndex = 112
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.BackColor = System.Drawing.Color.Transparent
        Me.Label21.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label21.ForeColor = System.Drawing.Color.Black
        Me.Label21.Location = New System.Drawing.Point(20, 18)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(50, 21)
        Me.Label21.TabIndex = 111
        Me.Label21.Text = "From:"
        '
        'UC_Cleaning
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.cleaning_records_panel)
        Me.Controls.Add(Me.insert_panel)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Guna2Button5)
        Me.Controls.Add(Me.btnpdf)
        Me.Controls.Add(Me.cmbFilterStatus)
        Me.Controls.Add(Me.cmbFilterFrequency)
        Me.Controls.Add(Me.btnprint)
        Me.Controls.Add(Me.Guna2Button1)
        Me.Controls.Add(Me.btnRefresh)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.txtSearch)
        Me.Controls.Add(Me.Guna2DataGridView1)
        Me.Controls.Add(Me.Guna2DataGridViewRecords)
        Me.Name = "UC_Cleaning"
        Me.Size = New System.Drawing.Size(1370, 916)
        Me.insert_panel.ResumeLayout(False)
        Me.insert_panel.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Guna2DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.cleaning_records_panel.ResumeLayout(False)
        Me.cleaning_records_panel.PerformLayout()
        CType(Me.Guna2DataGridViewRecords, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
