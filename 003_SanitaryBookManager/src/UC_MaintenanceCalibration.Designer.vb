Partial Class UC_MaintenanceCalibration
    Inherits System.Windows.Forms.UserControl

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(UC_MaintenanceCalibration))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.Guna2DataGridViewMaintenancePlan = New Guna.UI2.WinForms.Guna2DataGridView()
        Me.maintenance_plan_panel = New System.Windows.Forms.Panel()
        Me.cmbMaintenancePlanStatus = New Guna.UI2.WinForms.Guna2ComboBox()
        Me.cmbMaintenanceFrequency = New Guna.UI2.WinForms.Guna2ComboBox()
        Me.cmbMaintenanceType = New Guna.UI2.WinForms.Guna2ComboBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.btnSaveMaintenancePlan = New Guna.UI2.WinForms.Guna2Button()
        Me.btnCloseMaintenancePlan = New Guna.UI2.WinForms.Guna2Button()
        Me.txtMaintenanceInstructions = New Guna.UI2.WinForms.Guna2TextBox()
        Me.txtMaintenanceResponsible = New Guna.UI2.WinForms.Guna2TextBox()
        Me.txtEquipment = New Guna.UI2.WinForms.Guna2TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.cmbMaintenanceTypeFilter = New Guna.UI2.WinForms.Guna2ComboBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.cmbMaintenanceFrequencyFilter = New Guna.UI2.WinForms.Guna2ComboBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.cmbMaintenanceStatusFilter = New Guna.UI2.WinForms.Guna2ComboBox()
        Me.txtMaintenanceSearch = New Guna.UI2.WinForms.Guna2TextBox()
        Me.Guna2Button1 = New Guna.UI2.WinForms.Guna2Button()
        Me.btnPrint = New Guna.UI2.WinForms.Guna2Button()
        Me.maintenance_record_panel = New System.Windows.Forms.Panel()
        Me.dtpNextMaintenance = New Guna.UI2.WinForms.Guna2DateTimePicker()
        Me.dtpMaintenanceDate = New Guna.UI2.WinForms.Guna2DateTimePicker()
        Me.cmbMaintenanceRecordStatus = New Guna.UI2.WinForms.Guna2ComboBox()
        Me.btnSaveMaintenanceRecord = New Guna.UI2.WinForms.Guna2Button()
        Me.btnCloseMaintenanceRecord = New Guna.UI2.WinForms.Guna2Button()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.cmbMaintenanceResult = New Guna.UI2.WinForms.Guna2ComboBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.txtMaintenanceEquipmentRecord = New Guna.UI2.WinForms.Guna2TextBox()
        Me.cmbMaintenancePlan = New Guna.UI2.WinForms.Guna2ComboBox()
        Me.txtMaintenancePerformedBy = New Guna.UI2.WinForms.Guna2TextBox()
        Me.txtMaintenanceRecordNotes = New Guna.UI2.WinForms.Guna2TextBox()
        Me.txtMaintenanceVerifiedBy = New Guna.UI2.WinForms.Guna2TextBox()
        Me.txtMaintenanceWorkPerformed = New Guna.UI2.WinForms.Guna2TextBox()
        Me.Guna2DataGridViewMaintenanceRecords = New Guna.UI2.WinForms.Guna2DataGridView()
        Me.btnMaintenanceRecords = New Guna.UI2.WinForms.Guna2Button()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.dtMaintenanceRecordTo = New Guna.UI2.WinForms.Guna2DateTimePicker()
        Me.dtMaintenanceRecordFrom = New Guna.UI2.WinForms.Guna2DateTimePicker()
        Me.cmbMaintenanceRecordStatusFilter = New Guna.UI2.WinForms.Guna2ComboBox()
        Me.cmbMaintenanceRecordResultFilter = New Guna.UI2.WinForms.Guna2ComboBox()
        Me.txtMaintenanceRecordSearch = New Guna.UI2.WinForms.Guna2TextBox()
        Me.btnExportPDF = New Guna.UI2.WinForms.Guna2Button()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Guna2DataGridViewMaintenancePlan, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.maintenance_plan_panel.SuspendLayout()
        Me.maintenance_record_panel.SuspendLayout()
        CType(Me.Guna2DataGridViewMaintenanceRecords, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Segoe UI Semibold", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(57, 21)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(187, 21)
        Me.Label1.TabIndex = 3
        Me.Label1.Text = "Maintenance Calibration"
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(10, 13)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(41, 41)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1.TabIndex = 2
        Me.PictureBox1.TabStop = False
        '
        'Guna2DataGridViewMaintenancePlan
        '
        Me.Guna2DataGridViewMaintenancePlan.AllowUserToAddRows = False
        Me.Guna2DataGridViewMaintenancePlan.AllowUserToDeleteRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.White
        Me.Guna2DataGridViewMaintenancePlan.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(88, Byte), Integer), CType(CType(255, Byte), Integer))
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Guna2DataGridViewMaintenancePlan.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.Guna2DataGridViewMaintenancePlan.ColumnHeadersHeight = 30
        Me.Guna2DataGridViewMaintenancePlan.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.EnableResizing
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(71, Byte), Integer), CType(CType(69, Byte), Integer), CType(CType(94, Byte), Integer))
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(231, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(255, Byte), Integer))
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.Color.FromArgb(CType(CType(71, Byte), Integer), CType(CType(69, Byte), Integer), CType(CType(94, Byte), Integer))
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Guna2DataGridViewMaintenancePlan.DefaultCellStyle = DataGridViewCellStyle3
        Me.Guna2DataGridViewMaintenancePlan.GridColor = System.Drawing.Color.FromArgb(CType(CType(231, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Guna2DataGridViewMaintenancePlan.Location = New System.Drawing.Point(0, 116)
        Me.Guna2DataGridViewMaintenancePlan.Name = "Guna2DataGridViewMaintenancePlan"
        Me.Guna2DataGridViewMaintenancePlan.ReadOnly = True
        Me.Guna2DataGridViewMaintenancePlan.RowHeadersVisible = False
        Me.Guna2DataGridViewMaintenancePlan.Size = New System.Drawing.Size(1367, 800)
        Me.Guna2DataGridViewMaintenancePlan.TabIndex = 4
        Me.Guna2DataGridViewMaintenancePlan.ThemeStyle.AlternatingRowsStyle.BackColor = System.Drawing.Color.White
        Me.Guna2DataGridViewMaintenancePlan.ThemeStyle.AlternatingRowsStyle.Font = Nothing
        Me.Guna2DataGridViewMaintenancePlan.ThemeStyle.AlternatingRowsStyle.ForeColor = System.Drawing.Color.Empty
        Me.Guna2DataGridViewMaintenancePlan.ThemeStyle.AlternatingRowsStyle.SelectionBackColor = System.Drawing.Color.Empty
        Me.Guna2DataGridViewMaintenancePlan.ThemeStyle.AlternatingRowsStyle.SelectionForeColor = System.Drawing.Color.Empty
        Me.Guna2DataGridViewMaintenancePlan.ThemeStyle.BackColor = System.Drawing.Color.White
        Me.Guna2DataGridViewMaintenancePlan.ThemeStyle.GridColor = System.Drawing.Color.FromArgb(CType(CType(231, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Guna2DataGridViewMaintenancePlan.ThemeStyle.HeaderStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(88, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Guna2DataGridViewMaintenancePlan.ThemeStyle.HeaderStyle.BorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        Me.Guna2DataGridViewMaintenancePlan.ThemeStyle.HeaderStyle.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Guna2DataGridViewMaintenancePlan.ThemeStyle.HeaderStyle.ForeColor = System.Drawing.Color.White
        Me.Guna2DataGridViewMaintenancePlan.ThemeStyle.HeaderStyle.HeaightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.EnableResizing
        Me.Guna2DataGridViewMaintenancePlan.ThemeStyle.HeaderStyle.Height = 30
        Me.Guna2DataGridViewMaintenancePlan.ThemeStyle.ReadOnly = True
        Me.Guna2DataGridViewMaintenancePlan.ThemeStyle.RowsStyle.BackColor = System.Drawing.Color.White
        Me.Guna2DataGridViewMaintenancePlan.ThemeStyle.RowsStyle.BorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.SingleHorizontal
        Me.Guna2DataGridViewMaintenancePlan.ThemeStyle.RowsStyle.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Guna2DataGridViewMaintenancePlan.ThemeStyle.RowsStyle.ForeColor = System.Drawing.Color.FromArgb(CType(CType(71, Byte), Integer), CType(CType(69, Byte), Integer), CType(CType(94, Byte), Integer))
        Me.Guna2DataGridViewMaintenancePlan.ThemeStyle.RowsStyle.Height = 22
        Me.Guna2DataGridViewMaintenancePlan.ThemeStyle.RowsStyle.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(231, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Guna2DataGridViewMaintenancePlan.ThemeStyle.RowsStyle.SelectionForeColor = System.Drawing.Color.FromArgb(CType(CType(71, Byte), Integer), CType(CType(69, Byte), Integer), CType(CType(94, Byte), Integer))
        '
        'maintenance_plan_panel
        '
        Me.maintenance_plan_panel.Controls.Add(Me.cmbMaintenancePlanStatus)
        Me.maintenance_plan_panel.Controls.Add(Me.cmbMaintenanceFrequency)
        Me.maintenance_plan_panel.Controls.Add(Me.cmbMaintenanceType)
        Me.maintenance_plan_panel.Controls.Add(Me.Label8)
        Me.maintenance_plan_panel.Controls.Add(Me.Label7)
        Me.maintenance_plan_panel.Controls.Add(Me.Label6)
        Me.maintenance_plan_panel.Controls.Add(Me.Label5)
        Me.maintenance_plan_panel.Controls.Add(Me.Label4)
        Me.maintenance_plan_panel.Controls.Add(Me.Label3)
        Me.maintenance_plan_panel.Controls.Add(Me.btnSaveMaintenancePlan)
        Me.maintenance_plan_panel.Controls.Add(Me.btnCloseMaintenancePlan)
        Me.maintenance_plan_panel.Controls.Add(Me.txtMaintenanceInstructions)
        Me.maintenance_plan_panel.Controls.Add(Me.txtMaintenanceResponsible)
        Me.maintenance_plan_panel.Controls.Add(Me.txtEquipment)
        Me.maintenance_plan_panel.Controls.Add(Me.Label2)
        Me.maintenance_plan_panel.Location = New System.Drawing.Point(0, 70)
        Me.maintenance_plan_panel.Name = "maintenance_plan_panel"
        Me.maintenance_plan_panel.Size = New System.Drawing.Size(1370, 846)
        Me.maintenance_plan_panel.TabIndex = 5
        Me.maintenance_plan_panel.Visible = False
        '
        'cmbMaintenancePlanStatus
        '
        Me.cmbMaintenancePlanStatus.BackColor = System.Drawing.Color.Transparent
        Me.cmbMaintenancePlanStatus.BorderRadius = 5
        Me.cmbMaintenancePlanStatus.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.cmbMaintenancePlanStatus.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbMaintenancePlanStatus.FocusedColor = System.Drawing.Color.FromArgb(CType(CType(94, Byte), Integer), CType(CType(148, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.cmbMaintenancePlanStatus.FocusedState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(94, Byte), Integer), CType(CType(148, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.cmbMaintenancePlanStatus.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.cmbMaintenancePlanStatus.ForeColor = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(88, Byte), Integer), CType(CType(112, Byte), Integer))
        Me.cmbMaintenancePlanStatus.ItemHeight = 30
        Me.cmbMaintenancePlanStatus.Location = New System.Drawing.Point(241, 331)
        Me.cmbMaintenancePlanStatus.Name = "cmbMaintenancePlanStatus"
        Me.cmbMaintenancePlanStatus.Size = New System.Drawing.Size(274, 36)
        Me.cmbMaintenancePlanStatus.TabIndex = 116
        '
        'cmbMaintenanceFrequency
        '
        Me.cmbMaintenanceFrequency.BackColor = System.Drawing.Color.Transparent
        Me.cmbMaintenanceFrequency.BorderRadius = 5
        Me.cmbMaintenanceFrequency.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.cmbMaintenanceFrequency.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbMaintenanceFrequency.FocusedColor = System.Drawing.Color.FromArgb(CType(CType(94, Byte), Integer), CType(CType(148, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.cmbMaintenanceFrequency.FocusedState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(94, Byte), Integer), CType(CType(148, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.cmbMaintenanceFrequency.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.cmbMaintenanceFrequency.ForeColor = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(88, Byte), Integer), CType(CType(112, Byte), Integer))
        Me.cmbMaintenanceFrequency.ItemHeight = 30
        Me.cmbMaintenanceFrequency.Location = New System.Drawing.Point(241, 182)
        Me.cmbMaintenanceFrequency.Name = "cmbMaintenanceFrequency"
        Me.cmbMaintenanceFrequency.Size = New System.Drawing.Size(274, 36)
        Me.cmbMaintenanceFrequency.TabIndex = 116
        '
        'cmbMaintenanceType
        '
        Me.cmbMaintenanceType.BackColor = System.Drawing.Color.Transparent
        Me.cmbMaintenanceType.BorderRadius = 5
        Me.cmbMaintenanceType.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.cmbMaintenanceType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbMaintenanceType.FocusedColor = System.Drawing.Color.FromArgb(CType(CType(94, Byte), Integer), CType(CType(148, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.cmbMaintenanceType.FocusedState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(94, Byte), Integer), CType(CType(148, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.cmbMaintenanceType.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.cmbMaintenanceType.ForeColor = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(88, Byte), Integer), CType(CType(112, Byte), Integer))
        Me.cmbMaintenanceType.ItemHeight = 30
        Me.cmbMaintenanceType.Location = New System.Drawing.Point(241, 140)
        Me.cmbMaintenanceType.Name = "cmbMaintenanceType"
        Me.cmbMaintenanceType.Size = New System.Drawing.Size(274, 36)
        Me.cmbMaintenanceType.TabIndex = 116
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.Black
        Me.Label8.Location = New System.Drawing.Point(23, 342)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(55, 21)
        Me.Label8.TabIndex = 111
        Me.Label8.Text = "Status:"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.Black
        Me.Label7.Location = New System.Drawing.Point(23, 299)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(94, 21)
        Me.Label7.TabIndex = 111
        Me.Label7.Text = "Instructions:"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Black
        Me.Label6.Location = New System.Drawing.Point(23, 257)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(212, 21)
        Me.Label6.TabIndex = 111
        Me.Label6.Text = "Responsible Person / Service:"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Black
        Me.Label5.Location = New System.Drawing.Point(23, 190)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(85, 21)
        Me.Label5.TabIndex = 111
        Me.Label5.Text = "Frequency:"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Black
        Me.Label4.Location = New System.Drawing.Point(23, 146)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(138, 21)
        Me.Label4.TabIndex = 111
        Me.Label4.Text = "Maintenance Type:"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Black
        Me.Label3.Location = New System.Drawing.Point(23, 104)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(148, 21)
        Me.Label3.TabIndex = 111
        Me.Label3.Text = "Equipment / Device:"
        '
        'btnSaveMaintenancePlan
        '
        Me.btnSaveMaintenancePlan.Animated = True
        Me.btnSaveMaintenancePlan.BackColor = System.Drawing.Color.Transparent
        Me.btnSaveMaintenancePlan.BorderRadius = 5
        Me.btnSaveMaintenancePlan.DisabledState.BorderColor = System.Drawing.Color.DarkGray
        Me.btnSaveMaintenancePlan.DisabledState.CustomBorderColor = System.Drawing.Color.DarkGray
        Me.btnSaveMaintenancePlan.DisabledState.FillColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.btnSaveMaintenancePlan.DisabledState.ForeColor = System.Drawing.Color.FromArgb(CType(CType(141, Byte), Integer), CType(CType(141, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.btnSaveMaintenancePlan.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.btnSaveMaintenancePlan.ForeColor = System.Drawing.Color.White
        Me.btnSaveMaintenancePlan.Location = New System.Drawing.Point(1260, 776)
        Me.btnSaveMaintenancePlan.Name = "btnSaveMaintenancePlan"
        Me.btnSaveMaintenancePlan.Size = New System.Drawing.Size(87, 45)
        Me.btnSaveMaintenancePlan.TabIndex = 114
        Me.btnSaveMaintenancePlan.Text = "Insert data"
        Me.btnSaveMaintenancePlan.UseTransparentBackground = True
        '
        'btnCloseMaintenancePlan
        '
        Me.btnCloseMaintenancePlan.Animated = True
        Me.btnCloseMaintenancePlan.BackColor = System.Drawing.Color.Transparent
        Me.btnCloseMaintenancePlan.BorderRadius = 5
        Me.btnCloseMaintenancePlan.DisabledState.BorderColor = System.Drawing.Color.DarkGray
        Me.btnCloseMaintenancePlan.DisabledState.CustomBorderColor = System.Drawing.Color.DarkGray
        Me.btnCloseMaintenancePlan.DisabledState.FillColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.btnCloseMaintenancePlan.DisabledState.ForeColor = System.Drawing.Color.FromArgb(CType(CType(141, Byte), Integer), CType(CType(141, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.btnCloseMaintenancePlan.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.btnCloseMaintenancePlan.ForeColor = System.Drawing.Color.White
        Me.btnCloseMaintenancePlan.Location = New System.Drawing.Point(1165, 776)
        Me.btnCloseMaintenancePlan.Name = "btnCloseMaintenancePlan"
        Me.btnCloseMaintenancePlan.Size = New System.Drawing.Size(87, 45)
        Me.btnCloseMaintenancePlan.TabIndex = 114
        Me.btnCloseMaintenancePlan.Text = "Close"
        Me.btnCloseMaintenancePlan.UseTransparentBackground = True
        '
        'txtMaintenanceInstructions
        '
        Me.txtMaintenanceInstructions.Animated = True
        Me.txtMaintenanceInstructions.BorderRadius = 5
        Me.txtMaintenanceInstructions.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtMaintenanceInstructions.DefaultText = ""
        Me.txtMaintenanceInstructions.DisabledState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(208, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(208, Byte), Integer))
        Me.txtMaintenanceInstructions.DisabledState.FillColor = System.Drawing.Color.FromArgb(CType(CType(226, Byte), Integer), CType(CType(226, Byte), Integer), CType(CType(226, Byte), Integer))
        Me.txtMaintenanceInstructions.DisabledState.ForeColor = System.Drawing.Color.FromArgb(CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer))
        Me.txtMaintenanceInstructions.DisabledState.PlaceholderForeColor = System.Drawing.Color.FromArgb(CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer))
        Me.txtMaintenanceInstructions.FocusedState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(94, Byte), Integer), CType(CType(148, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtMaintenanceInstructions.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.txtMaintenanceInstructions.HoverState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(94, Byte), Integer), CType(CType(148, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtMaintenanceInstructions.Location = New System.Drawing.Point(241, 289)
        Me.txtMaintenanceInstructions.MaxLength = 60
        Me.txtMaintenanceInstructions.Name = "txtMaintenanceInstructions"
        Me.txtMaintenanceInstructions.PlaceholderText = ""
        Me.txtMaintenanceInstructions.SelectedText = ""
        Me.txtMaintenanceInstructions.Size = New System.Drawing.Size(274, 36)
        Me.txtMaintenanceInstructions.TabIndex = 112
        '
        'txtMaintenanceResponsible
        '
        Me.txtMaintenanceResponsible.Animated = True
        Me.txtMaintenanceResponsible.BorderRadius = 5
        Me.txtMaintenanceResponsible.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtMaintenanceResponsible.DefaultText = ""
        Me.txtMaintenanceResponsible.DisabledState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(208, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(208, Byte), Integer))
        Me.txtMaintenanceResponsible.DisabledState.FillColor = System.Drawing.Color.FromArgb(CType(CType(226, Byte), Integer), CType(CType(226, Byte), Integer), CType(CType(226, Byte), Integer))
        Me.txtMaintenanceResponsible.DisabledState.ForeColor = System.Drawing.Color.FromArgb(CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer))
        Me.txtMaintenanceResponsible.DisabledState.PlaceholderForeColor = System.Drawing.Color.FromArgb(CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer))
        Me.txtMaintenanceResponsible.FocusedState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(94, Byte), Integer), CType(CType(148, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtMaintenanceResponsible.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.txtMaintenanceResponsible.HoverState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(94, Byte), Integer), CType(CType(148, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtMaintenanceResponsible.Location = New System.Drawing.Point(241, 247)
        Me.txtMaintenanceResponsible.MaxLength = 60
        Me.txtMaintenanceResponsible.Name = "txtMaintenanceResponsible"
        Me.txtMaintenanceResponsible.PlaceholderText = ""
        Me.txtMaintenanceResponsible.SelectedText = ""
        Me.txtMaintenanceResponsible.Size = New System.Drawing.Size(274, 36)
        Me.txtMaintenanceResponsible.TabIndex = 112
        '
        'txtEquipment
        '
        Me.txtEquipment.Animated = True
        Me.txtEquipment.BorderRadius = 5
        Me.txtEquipment.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtEquipment.DefaultText = ""
        Me.txtEquipment.DisabledState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(208, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(208, Byte), Integer))
        Me.txtEquipment.DisabledState.FillColor = System.Drawing.Color.FromArgb(CType(CType(226, Byte), Integer), CType(CType(226, Byte), Integer), CType(CType(226, Byte), Integer))
        Me.txtEquipment.DisabledState.ForeColor = System.Drawing.Color.FromArgb(CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer))
        Me.txtEquipment.DisabledState.PlaceholderForeColor = System.Drawing.Color.FromArgb(CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer))
        Me.txtEquipment.FocusedState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(94, Byte), Integer), CType(CType(148, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtEquipment.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.txtEquipment.HoverState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(94, Byte), Integer), CType(CType(148, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtEquipment.Location = New System.Drawing.Point(241, 98)
        Me.txtEquipment.MaxLength = 60
        Me.txtEquipment.Name = "txtEquipment"
        Me.txtEquipment.PlaceholderText = ""
        Me.txtEquipment.SelectedText = ""
        Me.txtEquipment.Size = New System.Drawing.Size(274, 36)
        Me.txtEquipment.TabIndex = 112
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Segoe UI Semibold", 15.75!, System.Drawing.FontStyle.Bold)
        Me.Label2.Location = New System.Drawing.Point(23, 23)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(230, 30)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "New Maintenance Plan"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.Black
        Me.Label9.Location = New System.Drawing.Point(13, 79)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(49, 21)
        Me.Label9.TabIndex = 111
        Me.Label9.Text = "Type: "
        '
        'cmbMaintenanceTypeFilter
        '
        Me.cmbMaintenanceTypeFilter.BackColor = System.Drawing.Color.Transparent
        Me.cmbMaintenanceTypeFilter.BorderRadius = 5
        Me.cmbMaintenanceTypeFilter.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.cmbMaintenanceTypeFilter.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbMaintenanceTypeFilter.FocusedColor = System.Drawing.Color.FromArgb(CType(CType(94, Byte), Integer), CType(CType(148, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.cmbMaintenanceTypeFilter.FocusedState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(94, Byte), Integer), CType(CType(148, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.cmbMaintenanceTypeFilter.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.cmbMaintenanceTypeFilter.ForeColor = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(88, Byte), Integer), CType(CType(112, Byte), Integer))
        Me.cmbMaintenanceTypeFilter.ItemHeight = 30
        Me.cmbMaintenanceTypeFilter.Location = New System.Drawing.Point(61, 74)
        Me.cmbMaintenanceTypeFilter.Name = "cmbMaintenanceTypeFilter"
        Me.cmbMaintenanceTypeFilter.Size = New System.Drawing.Size(192, 36)
        Me.cmbMaintenanceTypeFilter.TabIndex = 116
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.Black
        Me.Label10.Location = New System.Drawing.Point(259, 79)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(89, 21)
        Me.Label10.TabIndex = 111
        Me.Label10.Text = "Frequency: "
        '
        'cmbMaintenanceFrequencyFilter
        '
        Me.cmbMaintenanceFrequencyFilter.BackColor = System.Drawing.Color.Transparent
        Me.cmbMaintenanceFrequencyFilter.BorderRadius = 5
        Me.cmbMaintenanceFrequencyFilter.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.cmbMaintenanceFrequencyFilter.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbMaintenanceFrequencyFilter.FocusedColor = System.Drawing.Color.FromArgb(CType(CType(94, Byte), Integer), CType(CType(148, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.cmbMaintenanceFrequencyFilter.FocusedState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(94, Byte), Integer), CType(CType(148, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.cmbMaintenanceFrequencyFilter.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.cmbMaintenanceFrequencyFilter.ForeColor = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(88, Byte), Integer), CType(CType(112, Byte), Integer))
        Me.cmbMaintenanceFrequencyFilter.ItemHeight = 30
        Me.cmbMaintenanceFrequencyFilter.Location = New System.Drawing.Point(342, 74)
        Me.cmbMaintenanceFrequencyFilter.Name = "cmbMaintenanceFrequencyFilter"
        Me.cmbMaintenanceFrequencyFilter.Size = New System.Drawing.Size(192, 36)
        Me.cmbMaintenanceFrequencyFilter.TabIndex = 116
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.Black
        Me.Label11.Location = New System.Drawing.Point(540, 79)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(59, 21)
        Me.Label11.TabIndex = 111
        Me.Label11.Text = "Status: "
        '
        'cmbMaintenanceStatusFilter
        '
        Me.cmbMaintenanceStatusFilter.BackColor = System.Drawing.Color.Transparent
        Me.cmbMaintenanceStatusFilter.BorderRadius = 5
        Me.cmbMaintenanceStatusFilter.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.cmbMaintenanceStatusFilter.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbMaintenanceStatusFilter.FocusedColor = System.Drawing.Color.FromArgb(CType(CType(94, Byte), Integer), CType(CType(148, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.cmbMaintenanceStatusFilter.FocusedState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(94, Byte), Integer), CType(CType(148, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.cmbMaintenanceStatusFilter.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.cmbMaintenanceStatusFilter.ForeColor = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(88, Byte), Integer), CType(CType(112, Byte), Integer))
        Me.cmbMaintenanceStatusFilter.ItemHeight = 30
        Me.cmbMaintenanceStatusFilter.Location = New System.Drawing.Point(594, 74)
        Me.cmbMaintenanceStatusFilter.Name = "cmbMaintenanceStatusFilter"
        Me.cmbMaintenanceStatusFilter.Size = New System.Drawing.Size(192, 36)
        Me.cmbMaintenanceStatusFilter.TabIndex = 116
        '
        'txtMaintenanceSearch
        '
        Me.txtMaintenanceSearch.Animated = True
        Me.txtMaintenanceSearch.BorderRadius = 5
        Me.txtMaintenanceSearch.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtMaintenanceSearch.DefaultText = ""
        Me.txtMaintenanceSearch.DisabledState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(208, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(208, Byte), Integer))
        Me.txtMaintenanceSearch.DisabledState.FillColor = System.Drawing.Color.FromArgb(CType(CType(226, Byte), Integer), CType(CType(226, Byte), Integer), CType(CType(226, Byte), Integer))
        Me.txtMaintenanceSearch.DisabledState.ForeColor = System.Drawing.Color.FromArgb(CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer))
        Me.txtMaintenanceSearch.DisabledState.PlaceholderForeColor = System.Drawing.Color.FromArgb(CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer))
        Me.txtMaintenanceSearch.FocusedState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(94, Byte), Integer), CType(CType(148, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtMaintenanceSearch.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.txtMaintenanceSearch.HoverState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(94, Byte), Integer), CType(CType(148, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtMaintenanceSearch.Location = New System.Drawing.Point(792, 74)
        Me.txtMaintenanceSearch.MaxLength = 60
        Me.txtMaintenanceSearch.Name = "txtMaintenanceSearch"
        Me.txtMaintenanceSearch.PlaceholderText = "Search"
        Me.txtMaintenanceSearch.SelectedText = ""
        Me.txtMaintenanceSearch.Size = New System.Drawing.Size(274, 36)
        Me.txtMaintenanceSearch.TabIndex = 112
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
        Me.Guna2Button1.Location = New System.Drawing.Point(263, 9)
        Me.Guna2Button1.Name = "Guna2Button1"
        Me.Guna2Button1.Size = New System.Drawing.Size(98, 45)
        Me.Guna2Button1.TabIndex = 117
        Me.Guna2Button1.Text = "Add new"
        Me.Guna2Button1.UseTransparentBackground = True
        '
        'btnPrint
        '
        Me.btnPrint.Animated = True
        Me.btnPrint.BackColor = System.Drawing.Color.Transparent
        Me.btnPrint.BorderRadius = 5
        Me.btnPrint.DisabledState.BorderColor = System.Drawing.Color.DarkGray
        Me.btnPrint.DisabledState.CustomBorderColor = System.Drawing.Color.DarkGray
        Me.btnPrint.DisabledState.FillColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.btnPrint.DisabledState.ForeColor = System.Drawing.Color.FromArgb(CType(CType(141, Byte), Integer), CType(CType(141, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.btnPrint.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.btnPrint.ForeColor = System.Drawing.Color.White
        Me.btnPrint.Location = New System.Drawing.Point(553, 9)
        Me.btnPrint.Name = "btnPrint"
        Me.btnPrint.Size = New System.Drawing.Size(94, 45)
        Me.btnPrint.TabIndex = 118
        Me.btnPrint.Text = "Print"
        Me.btnPrint.UseTransparentBackground = True
        '
        'maintenance_record_panel
        '
        Me.maintenance_record_panel.Controls.Add(Me.dtpNextMaintenance)
        Me.maintenance_record_panel.Controls.Add(Me.dtpMaintenanceDate)
        Me.maintenance_record_panel.Controls.Add(Me.cmbMaintenanceRecordStatus)
        Me.maintenance_record_panel.Controls.Add(Me.btnSaveMaintenanceRecord)
        Me.maintenance_record_panel.Controls.Add(Me.btnCloseMaintenanceRecord)
        Me.maintenance_record_panel.Controls.Add(Me.Label21)
        Me.maintenance_record_panel.Controls.Add(Me.Label20)
        Me.maintenance_record_panel.Controls.Add(Me.Label19)
        Me.maintenance_record_panel.Controls.Add(Me.Label18)
        Me.maintenance_record_panel.Controls.Add(Me.Label17)
        Me.maintenance_record_panel.Controls.Add(Me.Label16)
        Me.maintenance_record_panel.Controls.Add(Me.Label15)
        Me.maintenance_record_panel.Controls.Add(Me.Label14)
        Me.maintenance_record_panel.Controls.Add(Me.Label13)
        Me.maintenance_record_panel.Controls.Add(Me.Label12)
        Me.maintenance_record_panel.Controls.Add(Me.cmbMaintenanceResult)
        Me.maintenance_record_panel.Controls.Add(Me.Label22)
        Me.maintenance_record_panel.Controls.Add(Me.txtMaintenanceEquipmentRecord)
        Me.maintenance_record_panel.Controls.Add(Me.cmbMaintenancePlan)
        Me.maintenance_record_panel.Controls.Add(Me.txtMaintenancePerformedBy)
        Me.maintenance_record_panel.Controls.Add(Me.txtMaintenanceRecordNotes)
        Me.maintenance_record_panel.Controls.Add(Me.txtMaintenanceVerifiedBy)
        Me.maintenance_record_panel.Controls.Add(Me.txtMaintenanceWorkPerformed)
        Me.maintenance_record_panel.Location = New System.Drawing.Point(0, 70)
        Me.maintenance_record_panel.Name = "maintenance_record_panel"
        Me.maintenance_record_panel.Size = New System.Drawing.Size(1370, 846)
        Me.maintenance_record_panel.TabIndex = 119
        Me.maintenance_record_panel.Visible = False
        '
        'dtpNextMaintenance
        '
        Me.dtpNextMaintenance.Animated = True
        Me.dtpNextMaintenance.BackColor = System.Drawing.Color.Transparent
        Me.dtpNextMaintenance.BorderRadius = 5
        Me.dtpNextMaintenance.Checked = True
        Me.dtpNextMaintenance.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.dtpNextMaintenance.Format = System.Windows.Forms.DateTimePickerFormat.[Long]
        Me.dtpNextMaintenance.Location = New System.Drawing.Point(235, 342)
        Me.dtpNextMaintenance.MaxDate = New Date(9998, 12, 31, 0, 0, 0, 0)
        Me.dtpNextMaintenance.MinDate = New Date(1753, 1, 1, 0, 0, 0, 0)
        Me.dtpNextMaintenance.Name = "dtpNextMaintenance"
        Me.dtpNextMaintenance.Size = New System.Drawing.Size(274, 36)
        Me.dtpNextMaintenance.TabIndex = 119
        Me.dtpNextMaintenance.UseTransparentBackground = True
        Me.dtpNextMaintenance.Value = New Date(2026, 9, 15, 10, 52, 27, 52)
        '
        'dtpMaintenanceDate
        '
        Me.dtpMaintenanceDate.Animated = True
        Me.dtpMaintenanceDate.BackColor = System.Drawing.Color.Transparent
        Me.dtpMaintenanceDate.BorderRadius = 5
        Me.dtpMaintenanceDate.Checked = True
        Me.dtpMaintenanceDate.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.dtpMaintenanceDate.Format = System.Windows.Forms.DateTimePickerFormat.[Long]
        Me.dtpMaintenanceDate.Location = New System.Drawing.Point(235, 90)
        Me.dtpMaintenanceDate.MaxDate = New Date(9998, 12, 31, 0, 0, 0, 0)
        Me.dtpMaintenanceDate.MinDate = New Date(1753, 1, 1, 0, 0, 0, 0)
        Me.dtpMaintenanceDate.Name = "dtpMaintenanceDate"
        Me.dtpMaintenanceDate.Size = New System.Drawing.Size(274, 36)
        Me.dtpMaintenanceDate.TabIndex = 119
        Me.dtpMaintenanceDate.UseTransparentBackground = True
        Me.dtpMaintenanceDate.Value = New Date(2026, 9, 15, 10, 52, 27, 52)
        '
        'cmbMaintenanceRecordStatus
        '
        Me.cmbMaintenanceRecordStatus.BackColor = System.Drawing.Color.Transparent
        Me.cmbMaintenanceRecordStatus.BorderRadius = 5
        Me.cmbMaintenanceRecordStatus.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.cmbMaintenanceRecordStatus.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbMaintenanceRecordStatus.FocusedColor = System.Drawing.Color.FromArgb(CType(CType(94, Byte), Integer), CType(CType(148, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.cmbMaintenanceRecordStatus.FocusedState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(94, Byte), Integer), CType(CType(148, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.cmbMaintenanceRecordStatus.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.cmbMaintenanceRecordStatus.ForeColor = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(88, Byte), Integer), CType(CType(112, Byte), Integer))
        Me.cmbMaintenanceRecordStatus.ItemHeight = 30
        Me.cmbMaintenanceRecordStatus.Location = New System.Drawing.Point(235, 466)
        Me.cmbMaintenanceRecordStatus.Name = "cmbMaintenanceRecordStatus"
        Me.cmbMaintenanceRecordStatus.Size = New System.Drawing.Size(274, 36)
        Me.cmbMaintenanceRecordStatus.TabIndex = 116
        '
        'btnSaveMaintenanceRecord
        '
        Me.btnSaveMaintenanceRecord.Animated = True
        Me.btnSaveMaintenanceRecord.BackColor = System.Drawing.Color.Transparent
        Me.btnSaveMaintenanceRecord.BorderRadius = 5
        Me.btnSaveMaintenanceRecord.DisabledState.BorderColor = System.Drawing.Color.DarkGray
        Me.btnSaveMaintenanceRecord.DisabledState.CustomBorderColor = System.Drawing.Color.DarkGray
        Me.btnSaveMaintenanceRecord.DisabledState.FillColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.btnSaveMaintenanceRecord.DisabledState.ForeColor = System.Drawing.Color.FromArgb(CType(CType(141, Byte), Integer), CType(CType(141, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.btnSaveMaintenanceRecord.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.btnSaveMaintenanceRecord.ForeColor = System.Drawing.Color.White
        Me.btnSaveMaintenanceRecord.Location = New System.Drawing.Point(1227, 776)
        Me.btnSaveMaintenanceRecord.Name = "btnSaveMaintenanceRecord"
        Me.btnSaveMaintenanceRecord.Size = New System.Drawing.Size(102, 45)
        Me.btnSaveMaintenanceRecord.TabIndex = 118
        Me.btnSaveMaintenanceRecord.Text = "Insert data"
        Me.btnSaveMaintenanceRecord.UseTransparentBackground = True
        '
        'btnCloseMaintenanceRecord
        '
        Me.btnCloseMaintenanceRecord.Animated = True
        Me.btnCloseMaintenanceRecord.BackColor = System.Drawing.Color.Transparent
        Me.btnCloseMaintenanceRecord.BorderRadius = 5
        Me.btnCloseMaintenanceRecord.DisabledState.BorderColor = System.Drawing.Color.DarkGray
        Me.btnCloseMaintenanceRecord.DisabledState.CustomBorderColor = System.Drawing.Color.DarkGray
        Me.btnCloseMaintenanceRecord.DisabledState.FillColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.btnCloseMaintenanceRecord.DisabledState.ForeColor = System.Drawing.Color.FromArgb(CType(CType(141, Byte), Integer), CType(CType(141, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.btnCloseMaintenanceRecord.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.btnCloseMaintenanceRecord.ForeColor = System.Drawing.Color.White
        Me.btnCloseMaintenanceRecord.Location = New System.Drawing.Point(1124, 776)
        Me.btnCloseMaintenanceRecord.Name = "btnCloseMaintenanceRecord"
        Me.btnCloseMaintenanceRecord.Size = New System.Drawing.Size(97, 45)
        Me.btnCloseMaintenanceRecord.TabIndex = 118
        Me.btnCloseMaintenanceRecord.Text = "Close"
        Me.btnCloseMaintenanceRecord.UseTransparentBackground = True
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.BackColor = System.Drawing.Color.Transparent
        Me.Label21.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label21.ForeColor = System.Drawing.Color.Black
        Me.Label21.Location = New System.Drawing.Point(28, 474)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(59, 21)
        Me.Label21.TabIndex = 111
        Me.Label21.Text = "Status: "
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.BackColor = System.Drawing.Color.Transparent
        Me.Label20.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label20.ForeColor = System.Drawing.Color.Black
        Me.Label20.Location = New System.Drawing.Point(28, 431)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(54, 21)
        Me.Label20.TabIndex = 111
        Me.Label20.Text = "Notes:"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.BackColor = System.Drawing.Color.Transparent
        Me.Label19.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label19.ForeColor = System.Drawing.Color.Black
        Me.Label19.Location = New System.Drawing.Point(28, 388)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(95, 21)
        Me.Label19.TabIndex = 111
        Me.Label19.Text = "Verified By:  "
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.BackColor = System.Drawing.Color.Transparent
        Me.Label18.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label18.ForeColor = System.Drawing.Color.Black
        Me.Label18.Location = New System.Drawing.Point(28, 350)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(142, 21)
        Me.Label18.TabIndex = 111
        Me.Label18.Text = "Next Maintenance: "
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.BackColor = System.Drawing.Color.Transparent
        Me.Label17.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label17.ForeColor = System.Drawing.Color.Black
        Me.Label17.Location = New System.Drawing.Point(28, 307)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(68, 21)
        Me.Label17.TabIndex = 111
        Me.Label17.Text = "Result:   "
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.BackColor = System.Drawing.Color.Transparent
        Me.Label16.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label16.ForeColor = System.Drawing.Color.Black
        Me.Label16.Location = New System.Drawing.Point(28, 264)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(131, 21)
        Me.Label16.TabIndex = 111
        Me.Label16.Text = "Work Performed: "
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.BackColor = System.Drawing.Color.Transparent
        Me.Label15.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label15.ForeColor = System.Drawing.Color.Black
        Me.Label15.Location = New System.Drawing.Point(28, 223)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(171, 21)
        Me.Label15.TabIndex = 111
        Me.Label15.Text = "Performed By / Service:"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.BackColor = System.Drawing.Color.Transparent
        Me.Label14.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label14.ForeColor = System.Drawing.Color.Black
        Me.Label14.Location = New System.Drawing.Point(28, 181)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(152, 21)
        Me.Label14.TabIndex = 111
        Me.Label14.Text = "Equipment / Device: "
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.BackColor = System.Drawing.Color.Transparent
        Me.Label13.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.Black
        Me.Label13.Location = New System.Drawing.Point(28, 140)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(140, 21)
        Me.Label13.TabIndex = 111
        Me.Label13.Text = "Maintenance Plan: "
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.Color.Transparent
        Me.Label12.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.Black
        Me.Label12.Location = New System.Drawing.Point(28, 98)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(142, 21)
        Me.Label12.TabIndex = 111
        Me.Label12.Text = "Maintenance Date: "
        '
        'cmbMaintenanceResult
        '
        Me.cmbMaintenanceResult.BackColor = System.Drawing.Color.Transparent
        Me.cmbMaintenanceResult.BorderRadius = 5
        Me.cmbMaintenanceResult.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.cmbMaintenanceResult.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbMaintenanceResult.FocusedColor = System.Drawing.Color.FromArgb(CType(CType(94, Byte), Integer), CType(CType(148, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.cmbMaintenanceResult.FocusedState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(94, Byte), Integer), CType(CType(148, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.cmbMaintenanceResult.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.cmbMaintenanceResult.ForeColor = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(88, Byte), Integer), CType(CType(112, Byte), Integer))
        Me.cmbMaintenanceResult.ItemHeight = 30
        Me.cmbMaintenanceResult.Location = New System.Drawing.Point(235, 299)
        Me.cmbMaintenanceResult.Name = "cmbMaintenanceResult"
        Me.cmbMaintenanceResult.Size = New System.Drawing.Size(274, 36)
        Me.cmbMaintenanceResult.TabIndex = 116
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Font = New System.Drawing.Font("Segoe UI Semibold", 15.75!, System.Drawing.FontStyle.Bold)
        Me.Label22.Location = New System.Drawing.Point(11, 20)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(257, 30)
        Me.Label22.TabIndex = 3
        Me.Label22.Text = "New Maintenance Record"
        '
        'txtMaintenanceEquipmentRecord
        '
        Me.txtMaintenanceEquipmentRecord.Animated = True
        Me.txtMaintenanceEquipmentRecord.BorderRadius = 5
        Me.txtMaintenanceEquipmentRecord.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtMaintenanceEquipmentRecord.DefaultText = ""
        Me.txtMaintenanceEquipmentRecord.DisabledState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(208, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(208, Byte), Integer))
        Me.txtMaintenanceEquipmentRecord.DisabledState.FillColor = System.Drawing.Color.FromArgb(CType(CType(226, Byte), Integer), CType(CType(226, Byte), Integer), CType(CType(226, Byte), Integer))
        Me.txtMaintenanceEquipmentRecord.DisabledState.ForeColor = System.Drawing.Color.FromArgb(CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer))
        Me.txtMaintenanceEquipmentRecord.DisabledState.PlaceholderForeColor = System.Drawing.Color.FromArgb(CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer))
        Me.txtMaintenanceEquipmentRecord.FocusedState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(94, Byte), Integer), CType(CType(148, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtMaintenanceEquipmentRecord.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.txtMaintenanceEquipmentRecord.HoverState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(94, Byte), Integer), CType(CType(148, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtMaintenanceEquipmentRecord.Location = New System.Drawing.Point(235, 173)
        Me.txtMaintenanceEquipmentRecord.MaxLength = 60
        Me.txtMaintenanceEquipmentRecord.Name = "txtMaintenanceEquipmentRecord"
        Me.txtMaintenanceEquipmentRecord.PlaceholderText = ""
        Me.txtMaintenanceEquipmentRecord.SelectedText = ""
        Me.txtMaintenanceEquipmentRecord.Size = New System.Drawing.Size(274, 36)
        Me.txtMaintenanceEquipmentRecord.TabIndex = 112
        '
        'cmbMaintenancePlan
        '
        Me.cmbMaintenancePlan.BackColor = System.Drawing.Color.Transparent
        Me.cmbMaintenancePlan.BorderRadius = 5
        Me.cmbMaintenancePlan.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.cmbMaintenancePlan.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbMaintenancePlan.FocusedColor = System.Drawing.Color.FromArgb(CType(CType(94, Byte), Integer), CType(CType(148, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.cmbMaintenancePlan.FocusedState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(94, Byte), Integer), CType(CType(148, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.cmbMaintenancePlan.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.cmbMaintenancePlan.ForeColor = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(88, Byte), Integer), CType(CType(112, Byte), Integer))
        Me.cmbMaintenancePlan.ItemHeight = 30
        Me.cmbMaintenancePlan.Location = New System.Drawing.Point(235, 131)
        Me.cmbMaintenancePlan.Name = "cmbMaintenancePlan"
        Me.cmbMaintenancePlan.Size = New System.Drawing.Size(274, 36)
        Me.cmbMaintenancePlan.TabIndex = 116
        '
        'txtMaintenancePerformedBy
        '
        Me.txtMaintenancePerformedBy.Animated = True
        Me.txtMaintenancePerformedBy.BorderRadius = 5
        Me.txtMaintenancePerformedBy.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtMaintenancePerformedBy.DefaultText = ""
        Me.txtMaintenancePerformedBy.DisabledState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(208, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(208, Byte), Integer))
        Me.txtMaintenancePerformedBy.DisabledState.FillColor = System.Drawing.Color.FromArgb(CType(CType(226, Byte), Integer), CType(CType(226, Byte), Integer), CType(CType(226, Byte), Integer))
        Me.txtMaintenancePerformedBy.DisabledState.ForeColor = System.Drawing.Color.FromArgb(CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer))
        Me.txtMaintenancePerformedBy.DisabledState.PlaceholderForeColor = System.Drawing.Color.FromArgb(CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer))
        Me.txtMaintenancePerformedBy.FocusedState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(94, Byte), Integer), CType(CType(148, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtMaintenancePerformedBy.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.txtMaintenancePerformedBy.HoverState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(94, Byte), Integer), CType(CType(148, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtMaintenancePerformedBy.Location = New System.Drawing.Point(235, 215)
        Me.txtMaintenancePerformedBy.MaxLength = 60
        Me.txtMaintenancePerformedBy.Name = "txtMaintenancePerformedBy"
        Me.txtMaintenancePerformedBy.PlaceholderText = ""
        Me.txtMaintenancePerformedBy.SelectedText = ""
        Me.txtMaintenancePerformedBy.Size = New System.Drawing.Size(274, 36)
        Me.txtMaintenancePerformedBy.TabIndex = 112
        '
        'txtMaintenanceRecordNotes
        '
        Me.txtMaintenanceRecordNotes.Animated = True
        Me.txtMaintenanceRecordNotes.BorderRadius = 5
        Me.txtMaintenanceRecordNotes.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtMaintenanceRecordNotes.DefaultText = ""
        Me.txtMaintenanceRecordNotes.DisabledState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(208, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(208, Byte), Integer))
        Me.txtMaintenanceRecordNotes.DisabledState.FillColor = System.Drawing.Color.FromArgb(CType(CType(226, Byte), Integer), CType(CType(226, Byte), Integer), CType(CType(226, Byte), Integer))
        Me.txtMaintenanceRecordNotes.DisabledState.ForeColor = System.Drawing.Color.FromArgb(CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer))
        Me.txtMaintenanceRecordNotes.DisabledState.PlaceholderForeColor = System.Drawing.Color.FromArgb(CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer))
        Me.txtMaintenanceRecordNotes.FocusedState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(94, Byte), Integer), CType(CType(148, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtMaintenanceRecordNotes.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.txtMaintenanceRecordNotes.HoverState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(94, Byte), Integer), CType(CType(148, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtMaintenanceRecordNotes.Location = New System.Drawing.Point(235, 424)
        Me.txtMaintenanceRecordNotes.MaxLength = 60
        Me.txtMaintenanceRecordNotes.Name = "txtMaintenanceRecordNotes"
        Me.txtMaintenanceRecordNotes.PlaceholderText = ""
        Me.txtMaintenanceRecordNotes.SelectedText = ""
        Me.txtMaintenanceRecordNotes.Size = New System.Drawing.Size(274, 36)
        Me.txtMaintenanceRecordNotes.TabIndex = 112
        '
        'txtMaintenanceVerifiedBy
        '
        Me.txtMaintenanceVerifiedBy.Animated = True
        Me.txtMaintenanceVerifiedBy.BorderRadius = 5
        Me.txtMaintenanceVerifiedBy.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtMaintenanceVerifiedBy.DefaultText = ""
        Me.txtMaintenanceVerifiedBy.DisabledState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(208, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(208, Byte), Integer))
        Me.txtMaintenanceVerifiedBy.DisabledState.FillColor = System.Drawing.Color.FromArgb(CType(CType(226, Byte), Integer), CType(CType(226, Byte), Integer), CType(CType(226, Byte), Integer))
        Me.txtMaintenanceVerifiedBy.DisabledState.ForeColor = System.Drawing.Color.FromArgb(CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer))
        Me.txtMaintenanceVerifiedBy.DisabledState.PlaceholderForeColor = System.Drawing.Color.FromArgb(CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer))
        Me.txtMaintenanceVerifiedBy.FocusedState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(94, Byte), Integer), CType(CType(148, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtMaintenanceVerifiedBy.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.txtMaintenanceVerifiedBy.HoverState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(94, Byte), Integer), CType(CType(148, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtMaintenanceVerifiedBy.Location = New System.Drawing.Point(235, 382)
        Me.txtMaintenanceVerifiedBy.MaxLength = 60
        Me.txtMaintenanceVerifiedBy.Name = "txtMaintenanceVerifiedBy"
        Me.txtMaintenanceVerifiedBy.PlaceholderText = ""
        Me.txtMaintenanceVerifiedBy.SelectedText = ""
        Me.txtMaintenanceVerifiedBy.Size = New System.Drawing.Size(274, 36)
        Me.txtMaintenanceVerifiedBy.TabIndex = 112
        '
        'txtMaintenanceWorkPerformed
        '
        Me.txtMaintenanceWorkPerformed.Animated = True
        Me.txtMaintenanceWorkPerformed.BorderRadius = 5
        Me.txtMaintenanceWorkPerformed.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtMaintenanceWorkPerformed.DefaultText = ""
        Me.txtMaintenanceWorkPerformed.DisabledState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(208, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(208, Byte), Integer))
        Me.txtMaintenanceWorkPerformed.DisabledState.FillColor = System.Drawing.Color.FromArgb(CType(CType(226, Byte), Integer), CType(CType(226, Byte), Integer), CType(CType(226, Byte), Integer))
        Me.txtMaintenanceWorkPerformed.DisabledState.ForeColor = System.Drawing.Color.FromArgb(CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer))
        Me.txtMaintenanceWorkPerformed.DisabledState.PlaceholderForeColor = System.Drawing.Color.FromArgb(CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer))
        Me.txtMaintenanceWorkPerformed.FocusedState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(94, Byte), Integer), CType(CType(148, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtMaintenanceWorkPerformed.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.txtMaintenanceWorkPerformed.HoverState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(94, Byte), Integer), CType(CType(148, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtMaintenanceWorkPerformed.Location = New System.Drawing.Point(235, 257)
        Me.txtMaintenanceWorkPerformed.MaxLength = 60
        Me.txtMaintenanceWorkPerformed.Name = "txtMaintenanceWorkPerformed"
        Me.txtMaintenanceWorkPerformed.PlaceholderText = ""
        Me.txtMaintenanceWorkPerformed.SelectedText = ""
        Me.txtMaintenanceWorkPerformed.Size = New System.Drawing.Size(274, 36)
        Me.txtMaintenanceWorkPerformed.TabIndex = 112
        '
        'Guna2DataGridViewMaintenanceRecords
        '
        Me.Guna2DataGridViewMaintenanceRecords.AllowUserToAddRows = False
        Me.Guna2DataGridViewMaintenanceRecords.AllowUserToDeleteRows = False
        DataGridViewCellStyle4.BackColor = System.Drawing.Color.White
        Me.Guna2DataGridViewMaintenanceRecords.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle4
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle5.BackColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(88, Byte), Integer), CType(CType(255, Byte), Integer))
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        DataGridViewCellStyle5.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle5.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Guna2DataGridViewMaintenanceRecords.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle5
        Me.Guna2DataGridViewMaintenanceRecords.ColumnHeadersHeight = 30
        Me.Guna2DataGridViewMaintenanceRecords.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.EnableResizing
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle6.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        DataGridViewCellStyle6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(71, Byte), Integer), CType(CType(69, Byte), Integer), CType(CType(94, Byte), Integer))
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(231, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(255, Byte), Integer))
        DataGridViewCellStyle6.SelectionForeColor = System.Drawing.Color.FromArgb(CType(CType(71, Byte), Integer), CType(CType(69, Byte), Integer), CType(CType(94, Byte), Integer))
        DataGridViewCellStyle6.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Guna2DataGridViewMaintenanceRecords.DefaultCellStyle = DataGridViewCellStyle6
        Me.Guna2DataGridViewMaintenanceRecords.GridColor = System.Drawing.Color.FromArgb(CType(CType(231, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Guna2DataGridViewMaintenanceRecords.Location = New System.Drawing.Point(0, 116)
        Me.Guna2DataGridViewMaintenanceRecords.Name = "Guna2DataGridViewMaintenanceRecords"
        Me.Guna2DataGridViewMaintenanceRecords.ReadOnly = True
        Me.Guna2DataGridViewMaintenanceRecords.RowHeadersVisible = False
        Me.Guna2DataGridViewMaintenanceRecords.Size = New System.Drawing.Size(1370, 800)
        Me.Guna2DataGridViewMaintenanceRecords.TabIndex = 120
        Me.Guna2DataGridViewMaintenanceRecords.ThemeStyle.AlternatingRowsStyle.BackColor = System.Drawing.Color.White
        Me.Guna2DataGridViewMaintenanceRecords.ThemeStyle.AlternatingRowsStyle.Font = Nothing
        Me.Guna2DataGridViewMaintenanceRecords.ThemeStyle.AlternatingRowsStyle.ForeColor = System.Drawing.Color.Empty
        Me.Guna2DataGridViewMaintenanceRecords.ThemeStyle.AlternatingRowsStyle.SelectionBackColor = System.Drawing.Color.Empty
        Me.Guna2DataGridViewMaintenanceRecords.ThemeStyle.AlternatingRowsStyle.SelectionForeColor = System.Drawing.Color.Empty
        Me.Guna2DataGridViewMaintenanceRecords.ThemeStyle.BackColor = System.Drawing.Color.White
        Me.Guna2DataGridViewMaintenanceRecords.ThemeStyle.GridColor = System.Drawing.Color.FromArgb(CType(CType(231, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Guna2DataGridViewMaintenanceRecords.ThemeStyle.HeaderStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(88, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Guna2DataGridViewMaintenanceRecords.ThemeStyle.HeaderStyle.BorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        Me.Guna2DataGridViewMaintenanceRecords.ThemeStyle.HeaderStyle.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Guna2DataGridViewMaintenanceRecords.ThemeStyle.HeaderStyle.ForeColor = System.Drawing.Color.White
        Me.Guna2DataGridViewMaintenanceRecords.ThemeStyle.HeaderStyle.HeaightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.EnableResizing
        Me.Guna2DataGridViewMaintenanceRecords.ThemeStyle.HeaderStyle.Height = 30
        Me.Guna2DataGridViewMaintenanceRecords.ThemeStyle.ReadOnly = True
        Me.Guna2DataGridViewMaintenanceRecords.ThemeStyle.RowsStyle.BackColor = System.Drawing.Color.White
        Me.Guna2DataGridViewMaintenanceRecords.ThemeStyle.RowsStyle.BorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.SingleHorizontal
        Me.Guna2DataGridViewMaintenanceRecords.ThemeStyle.RowsStyle.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Guna2DataGridViewMaintenanceRecords.ThemeStyle.RowsStyle.ForeColor = System.Drawing.Color.FromArgb(CType(CType(71, Byte), Integer), CType(CType(69, Byte), Integer), CType(CType(94, Byte), Integer))
        Me.Guna2DataGridViewMaintenanceRecords.ThemeStyle.RowsStyle.Height = 22
        Me.Guna2DataGridViewMaintenanceRecords.ThemeStyle.RowsStyle.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(231, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Guna2DataGridViewMaintenanceRecords.ThemeStyle.RowsStyle.SelectionForeColor = System.Drawing.Color.FromArgb(CType(CType(71, Byte), Integer), CType(CType(69, Byte), Integer), CType(CType(94, Byte), Integer))
        Me.Guna2DataGridViewMaintenanceRecords.Visible = False
        '
        'btnMaintenanceRecords
        '
        Me.btnMaintenanceRecords.Animated = True
        Me.btnMaintenanceRecords.BackColor = System.Drawing.Color.Transparent
        Me.btnMaintenanceRecords.BorderRadius = 5
        Me.btnMaintenanceRecords.DisabledState.BorderColor = System.Drawing.Color.DarkGray
        Me.btnMaintenanceRecords.DisabledState.CustomBorderColor = System.Drawing.Color.DarkGray
        Me.btnMaintenanceRecords.DisabledState.FillColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.btnMaintenanceRecords.DisabledState.ForeColor = System.Drawing.Color.FromArgb(CType(CType(141, Byte), Integer), CType(CType(141, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.btnMaintenanceRecords.FillColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btnMaintenanceRecords.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.btnMaintenanceRecords.ForeColor = System.Drawing.Color.White
        Me.btnMaintenanceRecords.Location = New System.Drawing.Point(367, 9)
        Me.btnMaintenanceRecords.Name = "btnMaintenanceRecords"
        Me.btnMaintenanceRecords.Size = New System.Drawing.Size(180, 45)
        Me.btnMaintenanceRecords.TabIndex = 118
        Me.btnMaintenanceRecords.Text = "Show Maintenance Records"
        Me.btnMaintenanceRecords.UseTransparentBackground = True
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.Label24)
        Me.Panel1.Controls.Add(Me.Label26)
        Me.Panel1.Controls.Add(Me.Label25)
        Me.Panel1.Controls.Add(Me.Label23)
        Me.Panel1.Controls.Add(Me.dtMaintenanceRecordTo)
        Me.Panel1.Controls.Add(Me.dtMaintenanceRecordFrom)
        Me.Panel1.Controls.Add(Me.cmbMaintenanceRecordStatusFilter)
        Me.Panel1.Controls.Add(Me.cmbMaintenanceRecordResultFilter)
        Me.Panel1.Controls.Add(Me.txtMaintenanceRecordSearch)
        Me.Panel1.Location = New System.Drawing.Point(0, 70)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1315, 40)
        Me.Panel1.TabIndex = 121
        Me.Panel1.Visible = False
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.BackColor = System.Drawing.Color.Transparent
        Me.Label24.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label24.ForeColor = System.Drawing.Color.Black
        Me.Label24.Location = New System.Drawing.Point(288, 9)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(28, 21)
        Me.Label24.TabIndex = 111
        Me.Label24.Text = "To:"
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.BackColor = System.Drawing.Color.Transparent
        Me.Label26.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label26.ForeColor = System.Drawing.Color.Black
        Me.Label26.Location = New System.Drawing.Point(776, 9)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(55, 21)
        Me.Label26.TabIndex = 111
        Me.Label26.Text = "Status:"
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.BackColor = System.Drawing.Color.Transparent
        Me.Label25.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label25.ForeColor = System.Drawing.Color.Black
        Me.Label25.Location = New System.Drawing.Point(536, 9)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(60, 21)
        Me.Label25.TabIndex = 111
        Me.Label25.Text = "Result: "
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.BackColor = System.Drawing.Color.Transparent
        Me.Label23.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label23.ForeColor = System.Drawing.Color.Black
        Me.Label23.Location = New System.Drawing.Point(12, 9)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(54, 21)
        Me.Label23.TabIndex = 111
        Me.Label23.Text = "From: "
        '
        'dtMaintenanceRecordTo
        '
        Me.dtMaintenanceRecordTo.Animated = True
        Me.dtMaintenanceRecordTo.BackColor = System.Drawing.Color.Transparent
        Me.dtMaintenanceRecordTo.BorderRadius = 5
        Me.dtMaintenanceRecordTo.Checked = True
        Me.dtMaintenanceRecordTo.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.dtMaintenanceRecordTo.Format = System.Windows.Forms.DateTimePickerFormat.[Long]
        Me.dtMaintenanceRecordTo.Location = New System.Drawing.Point(317, 3)
        Me.dtMaintenanceRecordTo.MaxDate = New Date(9998, 12, 31, 0, 0, 0, 0)
        Me.dtMaintenanceRecordTo.MinDate = New Date(1753, 1, 1, 0, 0, 0, 0)
        Me.dtMaintenanceRecordTo.Name = "dtMaintenanceRecordTo"
        Me.dtMaintenanceRecordTo.Size = New System.Drawing.Size(217, 36)
        Me.dtMaintenanceRecordTo.TabIndex = 119
        Me.dtMaintenanceRecordTo.UseTransparentBackground = True
        Me.dtMaintenanceRecordTo.Value = New Date(2026, 9, 15, 10, 52, 27, 52)
        '
        'dtMaintenanceRecordFrom
        '
        Me.dtMaintenanceRecordFrom.Animated = True
        Me.dtMaintenanceRecordFrom.BackColor = System.Drawing.Color.Transparent
        Me.dtMaintenanceRecordFrom.BorderRadius = 5
        Me.dtMaintenanceRecordFrom.Checked = True
        Me.dtMaintenanceRecordFrom.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.dtMaintenanceRecordFrom.Format = System.Windows.Forms.DateTimePickerFormat.[Long]
        Me.dtMaintenanceRecordFrom.Location = New System.Drawing.Point(69, 3)
        Me.dtMaintenanceRecordFrom.MaxDate = New Date(9998, 12, 31, 0, 0, 0, 0)
        Me.dtMaintenanceRecordFrom.MinDate = New Date(1753, 1, 1, 0, 0, 0, 0)
        Me.dtMaintenanceRecordFrom.Name = "dtMaintenanceRecordFrom"
        Me.dtMaintenanceRecordFrom.Size = New System.Drawing.Size(217, 36)
        Me.dtMaintenanceRecordFrom.TabIndex = 119
        Me.dtMaintenanceRecordFrom.UseTransparentBackground = True
        Me.dtMaintenanceRecordFrom.Value = New Date(2026, 9, 15, 10, 52, 27, 52)
        '
        'cmbMaintenanceRecordStatusFilter
        '
        Me.cmbMaintenanceRecordStatusFilter.BackColor = System.Drawing.Color.Transparent
        Me.cmbMaintenanceRecordStatusFilter.BorderRadius = 5
        Me.cmbMaintenanceRecordStatusFilter.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.cmbMaintenanceRecordStatusFilter.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbMaintenanceRecordStatusFilter.FocusedColor = System.Drawing.Color.FromArgb(CType(CType(94, Byte), Integer), CType(CType(148, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.cmbMaintenanceRecordStatusFilter.FocusedState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(94, Byte), Integer), CType(CType(148, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.cmbMaintenanceRecordStatusFilter.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.cmbMaintenanceRecordStatusFilter.ForeColor = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(88, Byte), Integer), CType(CType(112, Byte), Integer))
        Me.cmbMaintenanceRecordStatusFilter.ItemHeight = 30
        Me.cmbMaintenanceRecordStatusFilter.Location = New System.Drawing.Point(834, 3)
        Me.cmbMaintenanceRecordStatusFilter.Name = "cmbMaintenanceRecordStatusFilter"
        Me.cmbMaintenanceRecordStatusFilter.Size = New System.Drawing.Size(172, 36)
        Me.cmbMaintenanceRecordStatusFilter.TabIndex = 116
        '
        'cmbMaintenanceRecordResultFilter
        '
        Me.cmbMaintenanceRecordResultFilter.BackColor = System.Drawing.Color.Transparent
        Me.cmbMaintenanceRecordResultFilter.BorderRadius = 5
        Me.cmbMaintenanceRecordResultFilter.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.cmbMaintenanceRecordResultFilter.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbMaintenanceRecordResultFilter.FocusedColor = System.Drawing.Color.FromArgb(CType(CType(94, Byte), Integer), CType(CType(148, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.cmbMaintenanceRecordResultFilter.FocusedState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(94, Byte), Integer), CType(CType(148, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.cmbMaintenanceRecordResultFilter.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.cmbMaintenanceRecordResultFilter.ForeColor = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(88, Byte), Integer), CType(CType(112, Byte), Integer))
        Me.cmbMaintenanceRecordResultFilter.ItemHeight = 30
        Me.cmbMaintenanceRecordResultFilter.Location = New System.Drawing.Point(598, 3)
        Me.cmbMaintenanceRecordResultFilter.Name = "cmbMaintenanceRecordResultFilter"
        Me.cmbMaintenanceRecordResultFilter.Size = New System.Drawing.Size(172, 36)
        Me.cmbMaintenanceRecordResultFilter.TabIndex = 116
        '
        'txtMaintenanceRecordSearch
        '
        Me.txtMaintenanceRecordSearch.Animated = True
        Me.txtMaintenanceRecordSearch.BorderRadius = 5
        Me.txtMaintenanceRecordSearch.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtMaintenanceRecordSearch.DefaultText = ""
        Me.txtMaintenanceRecordSearch.DisabledState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(208, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(208, Byte), Integer))
        Me.txtMaintenanceRecordSearch.DisabledState.FillColor = System.Drawing.Color.FromArgb(CType(CType(226, Byte), Integer), CType(CType(226, Byte), Integer), CType(CType(226, Byte), Integer))
        Me.txtMaintenanceRecordSearch.DisabledState.ForeColor = System.Drawing.Color.FromArgb(CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer))
        Me.txtMaintenanceRecordSearch.DisabledState.PlaceholderForeColor = System.Drawing.Color.FromArgb(CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer))
        Me.txtMaintenanceRecordSearch.FocusedState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(94, Byte), Integer), CType(CType(148, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtMaintenanceRecordSearch.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.txtMaintenanceRecordSearch.HoverState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(94, Byte), Integer), CType(CType(148, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtMaintenanceRecordSearch.Location = New System.Drawing.Point(1012, 3)
        Me.txtMaintenanceRecordSearch.MaxLength = 60
        Me.txtMaintenanceRecordSearch.Name = "txtMaintenanceRecordSearch"
        Me.txtMaintenanceRecordSearch.PlaceholderText = "Search"
        Me.txtMaintenanceRecordSearch.SelectedText = ""
        Me.txtMaintenanceRecordSearch.Size = New System.Drawing.Size(274, 36)
        Me.txtMaintenanceRecordSearch.TabIndex = 112
        '
        'btnExportPDF
        '
        Me.btnExportPDF.Animated = True
        Me.btnExportPDF.BackColor = System.Drawing.Color.Transparent
        Me.btnExportPDF.BorderRadius = 5
        Me.btnExportPDF.DisabledState.BorderColor = System.Drawing.Color.DarkGray
        Me.btnExportPDF.DisabledState.CustomBorderColor = System.Drawing.Color.DarkGray
        Me.btnExportPDF.DisabledState.FillColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.btnExportPDF.DisabledState.ForeColor = System.Drawing.Color.FromArgb(CType(CType(141, Byte), Integer), CType(CType(141, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.btnExportPDF.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.btnExportPDF.ForeColor = System.Drawing.Color.White
        Me.btnExportPDF.Location = New System.Drawing.Point(654, 9)
        Me.btnExportPDF.Name = "btnExportPDF"
        Me.btnExportPDF.Size = New System.Drawing.Size(103, 45)
        Me.btnExportPDF.TabIndex = 118
        Me.btnExportPDF.Text = "Export PDF"
        Me.btnExportPDF.UseTransparentBackground = True
        '
        'UC_MaintenanceCalibration
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(249, Byte), Integer), CType(CType(251, Byte), Integer))
        Me.Controls.Add(Me.maintenance_record_panel)
        Me.Controls.Add(Me.maintenance_plan_panel)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Guna2DataGridViewMaintenanceRecords)
        Me.Controls.Add(Me.btnMaintenanceRecords)
        Me.Controls.Add(Me.btnExportPDF)
        Me.Controls.Add(Me.btnPrint)
        Me.Controls.Add(Me.Guna2Button1)
        Me.Controls.Add(Me.Guna2DataGridViewMaintenancePlan)
        Me.Controls.Add(Me.cmbMaintenanceStatusFilter)
        Me.Controls.Add(Me.cmbMaintenanceFrequencyFilter)
        Me.Controls.Add(Me.cmbMaintenanceTypeFilter)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.txtMaintenanceSearch)
        Me.Name = "UC_MaintenanceCalibration"
        Me.Size = New System.Drawing.Size(1370, 916)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Guna2DataGridViewMaintenancePlan, System.ComponentModel.ISupportInitialize).EndInit()
        Me.maintenance_plan_panel.ResumeLayout(False)
        Me.maintenance_plan_panel.PerformLayout()
        Me.maintenance_record_panel.ResumeLayout(False)
        Me.maintenance_record_panel.PerformLayout()
        CType(Me.Guna2DataGridViewMaintenanceRecords, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
