Partial Class SanitaryExaminationForm
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(SanitaryExaminationForm))
        Me.Label1 = New System.Windows.Forms.Label()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.guna2ControlBox1 = New Guna.UI2.WinForms.Guna2ControlBox()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.t2 = New Guna.UI2.WinForms.Guna2Panel()
        Me.tab1 = New Guna.UI2.WinForms.Guna2Panel()
        Me.t3 = New Guna.UI2.WinForms.Guna2Panel()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Guna2Panel3 = New Guna.UI2.WinForms.Guna2Panel()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.flpMicrobiology = New System.Windows.Forms.FlowLayoutPanel()
        Me.Guna2Button1 = New Guna.UI2.WinForms.Guna2Button()
        Me.MICROBIOLOGICALpanel = New System.Windows.Forms.Panel()
        Me.cmbParasitesResult = New Guna.UI2.WinForms.Guna2ComboBox()
        Me.cmbStoolResult = New Guna.UI2.WinForms.Guna2ComboBox()
        Me.cmbThroatResult = New Guna.UI2.WinForms.Guna2ComboBox()
        Me.cmbNoseResult = New Guna.UI2.WinForms.Guna2ComboBox()
        Me.txtParasitesProtocol = New Guna.UI2.WinForms.Guna2TextBox()
        Me.txtThroatProtocol = New Guna.UI2.WinForms.Guna2TextBox()
        Me.txtStoolProtocol = New Guna.UI2.WinForms.Guna2TextBox()
        Me.txtNoseProtocol = New Guna.UI2.WinForms.Guna2TextBox()
        Me.txtNotes = New Guna.UI2.WinForms.Guna2TextBox()
        Me.txtInstitution = New Guna.UI2.WinForms.Guna2TextBox()
        Me.txtProtocolNumber = New Guna.UI2.WinForms.Guna2TextBox()
        Me.dtpExaminationDate = New Guna.UI2.WinForms.Guna2DateTimePicker()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Guna2Button5 = New Guna.UI2.WinForms.Guna2Button()
        Me.Guna2Button4 = New Guna.UI2.WinForms.Guna2Button()
        Me.Clinical_Findingspanel = New System.Windows.Forms.Panel()
        Me.Guna2Button7 = New Guna.UI2.WinForms.Guna2Button()
        Me.cmbExamination = New Guna.UI2.WinForms.Guna2ComboBox()
        Me.flpClinicalFindings = New System.Windows.Forms.FlowLayoutPanel()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Guna2Panel4 = New Guna.UI2.WinForms.Guna2Panel()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.clinicaladdbtn = New Guna.UI2.WinForms.Guna2Button()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Guna2Button8 = New Guna.UI2.WinForms.Guna2Button()
        Me.dtpRestrictionUntil = New Guna.UI2.WinForms.Guna2DateTimePicker()
        Me.txtMedicalNotes = New Guna.UI2.WinForms.Guna2TextBox()
        Me.txtDoctorTitle = New Guna.UI2.WinForms.Guna2TextBox()
        Me.txtDoctorName = New Guna.UI2.WinForms.Guna2TextBox()
        Me.cmbFitnessStatus = New Guna.UI2.WinForms.Guna2ComboBox()
        Me.cmbMedicalExamination = New Guna.UI2.WinForms.Guna2ComboBox()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.lblRestrictionUntil = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.cmbMicrobiologyFilter = New Guna.UI2.WinForms.Guna2ComboBox()
        Me.Guna2BorderlessForm1 = New Guna.UI2.WinForms.Guna2BorderlessForm(Me.components)
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Guna2Button2 = New Guna.UI2.WinForms.Guna2Button()
        Me.Guna2Button3 = New Guna.UI2.WinForms.Guna2Button()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Guna2Panel3.SuspendLayout()
        Me.MICROBIOLOGICALpanel.SuspendLayout()
        Me.Clinical_Findingspanel.SuspendLayout()
        Me.Guna2Panel4.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Segoe UI Semibold", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(54, 20)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(180, 21)
        Me.Label1.TabIndex = 3
        Me.Label1.Text = "Sanitary Book Manager"
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(7, 12)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(41, 41)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1.TabIndex = 2
        Me.PictureBox1.TabStop = False
        '
        'guna2ControlBox1
        '
        Me.guna2ControlBox1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.guna2ControlBox1.FillColor = System.Drawing.Color.FromArgb(CType(CType(139, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(166, Byte), Integer))
        Me.guna2ControlBox1.IconColor = System.Drawing.Color.White
        Me.guna2ControlBox1.Location = New System.Drawing.Point(905, 12)
        Me.guna2ControlBox1.Name = "guna2ControlBox1"
        Me.guna2ControlBox1.Size = New System.Drawing.Size(45, 29)
        Me.guna2ControlBox1.TabIndex = 50
        '
        'Label43
        '
        Me.Label43.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label43.BackColor = System.Drawing.Color.Transparent
        Me.Label43.Font = New System.Drawing.Font("Segoe UI Semibold", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label43.ForeColor = System.Drawing.Color.Black
        Me.Label43.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label43.Location = New System.Drawing.Point(19, 86)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(220, 24)
        Me.Label43.TabIndex = 77
        Me.Label43.Text = "Microbiological Examination"
        Me.Label43.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label2
        '
        Me.Label2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Segoe UI Semibold", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label2.Location = New System.Drawing.Point(268, 86)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(128, 24)
        Me.Label2.TabIndex = 78
        Me.Label2.Text = "Clinical Findings"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        't2
        '
        Me.t2.BorderRadius = 3
        Me.t2.FillColor = System.Drawing.Color.DeepPink
        Me.t2.Location = New System.Drawing.Point(258, 113)
        Me.t2.Name = "t2"
        Me.t2.Size = New System.Drawing.Size(135, 4)
        Me.t2.TabIndex = 79
        Me.t2.Visible = False
        '
        'tab1
        '
        Me.tab1.BorderRadius = 3
        Me.tab1.FillColor = System.Drawing.Color.DeepPink
        Me.tab1.Location = New System.Drawing.Point(18, 113)
        Me.tab1.Name = "tab1"
        Me.tab1.Size = New System.Drawing.Size(218, 4)
        Me.tab1.TabIndex = 80
        '
        't3
        '
        Me.t3.BorderRadius = 3
        Me.t3.FillColor = System.Drawing.Color.DeepPink
        Me.t3.Location = New System.Drawing.Point(420, 113)
        Me.t3.Name = "t3"
        Me.t3.Size = New System.Drawing.Size(162, 4)
        Me.t3.TabIndex = 79
        Me.t3.Visible = False
        '
        'Label3
        '
        Me.Label3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("Segoe UI Semibold", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Black
        Me.Label3.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label3.Location = New System.Drawing.Point(420, 86)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(158, 24)
        Me.Label3.TabIndex = 78
        Me.Label3.Text = "Medical Assessment"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Guna2Panel3
        '
        Me.Guna2Panel3.BackColor = System.Drawing.Color.Transparent
        Me.Guna2Panel3.BorderColor = System.Drawing.Color.Silver
        Me.Guna2Panel3.BorderRadius = 10
        Me.Guna2Panel3.BorderThickness = 1
        Me.Guna2Panel3.Controls.Add(Me.Label7)
        Me.Guna2Panel3.Controls.Add(Me.Label6)
        Me.Guna2Panel3.Controls.Add(Me.Label5)
        Me.Guna2Panel3.FillColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(249, Byte), Integer), CType(CType(251, Byte), Integer))
        Me.Guna2Panel3.Location = New System.Drawing.Point(18, 138)
        Me.Guna2Panel3.Name = "Guna2Panel3"
        Me.Guna2Panel3.Size = New System.Drawing.Size(932, 42)
        Me.Guna2Panel3.TabIndex = 152
        '
        'Label7
        '
        Me.Label7.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.Black
        Me.Label7.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label7.Location = New System.Drawing.Point(788, 9)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(60, 24)
        Me.Label7.TabIndex = 78
        Me.Label7.Text = "Result"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label6
        '
        Me.Label6.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Black
        Me.Label6.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label6.Location = New System.Drawing.Point(431, 9)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(100, 24)
        Me.Label6.TabIndex = 78
        Me.Label6.Text = "Protocol No."
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label5
        '
        Me.Label5.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Black
        Me.Label5.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label5.Location = New System.Drawing.Point(46, 9)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(158, 24)
        Me.Label5.TabIndex = 78
        Me.Label5.Text = "Examination"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'flpMicrobiology
        '
        Me.flpMicrobiology.FlowDirection = System.Windows.Forms.FlowDirection.TopDown
        Me.flpMicrobiology.Location = New System.Drawing.Point(18, 186)
        Me.flpMicrobiology.Name = "flpMicrobiology"
        Me.flpMicrobiology.Size = New System.Drawing.Size(932, 462)
        Me.flpMicrobiology.TabIndex = 153
        Me.flpMicrobiology.WrapContents = False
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
        Me.Guna2Button1.Location = New System.Drawing.Point(278, 12)
        Me.Guna2Button1.Name = "Guna2Button1"
        Me.Guna2Button1.Size = New System.Drawing.Size(118, 38)
        Me.Guna2Button1.TabIndex = 154
        Me.Guna2Button1.Text = "Add new"
        Me.Guna2Button1.UseTransparentBackground = True
        '
        'MICROBIOLOGICALpanel
        '
        Me.MICROBIOLOGICALpanel.AutoScroll = True
        Me.MICROBIOLOGICALpanel.Controls.Add(Me.cmbParasitesResult)
        Me.MICROBIOLOGICALpanel.Controls.Add(Me.cmbStoolResult)
        Me.MICROBIOLOGICALpanel.Controls.Add(Me.cmbThroatResult)
        Me.MICROBIOLOGICALpanel.Controls.Add(Me.cmbNoseResult)
        Me.MICROBIOLOGICALpanel.Controls.Add(Me.txtParasitesProtocol)
        Me.MICROBIOLOGICALpanel.Controls.Add(Me.txtThroatProtocol)
        Me.MICROBIOLOGICALpanel.Controls.Add(Me.txtStoolProtocol)
        Me.MICROBIOLOGICALpanel.Controls.Add(Me.txtNoseProtocol)
        Me.MICROBIOLOGICALpanel.Controls.Add(Me.txtNotes)
        Me.MICROBIOLOGICALpanel.Controls.Add(Me.txtInstitution)
        Me.MICROBIOLOGICALpanel.Controls.Add(Me.txtProtocolNumber)
        Me.MICROBIOLOGICALpanel.Controls.Add(Me.dtpExaminationDate)
        Me.MICROBIOLOGICALpanel.Controls.Add(Me.Label30)
        Me.MICROBIOLOGICALpanel.Controls.Add(Me.Label26)
        Me.MICROBIOLOGICALpanel.Controls.Add(Me.Label25)
        Me.MICROBIOLOGICALpanel.Controls.Add(Me.Label24)
        Me.MICROBIOLOGICALpanel.Controls.Add(Me.Label23)
        Me.MICROBIOLOGICALpanel.Controls.Add(Me.Label22)
        Me.MICROBIOLOGICALpanel.Controls.Add(Me.Label14)
        Me.MICROBIOLOGICALpanel.Controls.Add(Me.Label13)
        Me.MICROBIOLOGICALpanel.Controls.Add(Me.Label12)
        Me.MICROBIOLOGICALpanel.Controls.Add(Me.Label11)
        Me.MICROBIOLOGICALpanel.Controls.Add(Me.Label10)
        Me.MICROBIOLOGICALpanel.Controls.Add(Me.Label9)
        Me.MICROBIOLOGICALpanel.Controls.Add(Me.Label8)
        Me.MICROBIOLOGICALpanel.Controls.Add(Me.Guna2Button5)
        Me.MICROBIOLOGICALpanel.Controls.Add(Me.Guna2Button4)
        Me.MICROBIOLOGICALpanel.Location = New System.Drawing.Point(-1, 123)
        Me.MICROBIOLOGICALpanel.Name = "MICROBIOLOGICALpanel"
        Me.MICROBIOLOGICALpanel.Size = New System.Drawing.Size(962, 573)
        Me.MICROBIOLOGICALpanel.TabIndex = 155
        Me.MICROBIOLOGICALpanel.Visible = False
        '
        'cmbParasitesResult
        '
        Me.cmbParasitesResult.BackColor = System.Drawing.Color.Transparent
        Me.cmbParasitesResult.BorderRadius = 5
        Me.cmbParasitesResult.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.cmbParasitesResult.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbParasitesResult.FocusedColor = System.Drawing.Color.FromArgb(CType(CType(94, Byte), Integer), CType(CType(148, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.cmbParasitesResult.FocusedState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(94, Byte), Integer), CType(CType(148, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.cmbParasitesResult.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.cmbParasitesResult.ForeColor = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(88, Byte), Integer), CType(CType(112, Byte), Integer))
        Me.cmbParasitesResult.ItemHeight = 30
        Me.cmbParasitesResult.Location = New System.Drawing.Point(193, 532)
        Me.cmbParasitesResult.Name = "cmbParasitesResult"
        Me.cmbParasitesResult.Size = New System.Drawing.Size(272, 36)
        Me.cmbParasitesResult.TabIndex = 158
        '
        'cmbStoolResult
        '
        Me.cmbStoolResult.BackColor = System.Drawing.Color.Transparent
        Me.cmbStoolResult.BorderRadius = 5
        Me.cmbStoolResult.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.cmbStoolResult.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbStoolResult.FocusedColor = System.Drawing.Color.FromArgb(CType(CType(94, Byte), Integer), CType(CType(148, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.cmbStoolResult.FocusedState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(94, Byte), Integer), CType(CType(148, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.cmbStoolResult.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.cmbStoolResult.ForeColor = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(88, Byte), Integer), CType(CType(112, Byte), Integer))
        Me.cmbStoolResult.ItemHeight = 30
        Me.cmbStoolResult.Location = New System.Drawing.Point(193, 448)
        Me.cmbStoolResult.Name = "cmbStoolResult"
        Me.cmbStoolResult.Size = New System.Drawing.Size(272, 36)
        Me.cmbStoolResult.TabIndex = 158
        '
        'cmbThroatResult
        '
        Me.cmbThroatResult.BackColor = System.Drawing.Color.Transparent
        Me.cmbThroatResult.BorderRadius = 5
        Me.cmbThroatResult.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.cmbThroatResult.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbThroatResult.FocusedColor = System.Drawing.Color.FromArgb(CType(CType(94, Byte), Integer), CType(CType(148, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.cmbThroatResult.FocusedState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(94, Byte), Integer), CType(CType(148, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.cmbThroatResult.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.cmbThroatResult.ForeColor = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(88, Byte), Integer), CType(CType(112, Byte), Integer))
        Me.cmbThroatResult.ItemHeight = 30
        Me.cmbThroatResult.Location = New System.Drawing.Point(193, 360)
        Me.cmbThroatResult.Name = "cmbThroatResult"
        Me.cmbThroatResult.Size = New System.Drawing.Size(272, 36)
        Me.cmbThroatResult.TabIndex = 158
        '
        'cmbNoseResult
        '
        Me.cmbNoseResult.BackColor = System.Drawing.Color.Transparent
        Me.cmbNoseResult.BorderRadius = 5
        Me.cmbNoseResult.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.cmbNoseResult.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbNoseResult.FocusedColor = System.Drawing.Color.FromArgb(CType(CType(94, Byte), Integer), CType(CType(148, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.cmbNoseResult.FocusedState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(94, Byte), Integer), CType(CType(148, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.cmbNoseResult.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.cmbNoseResult.ForeColor = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(88, Byte), Integer), CType(CType(112, Byte), Integer))
        Me.cmbNoseResult.ItemHeight = 30
        Me.cmbNoseResult.Location = New System.Drawing.Point(193, 273)
        Me.cmbNoseResult.Name = "cmbNoseResult"
        Me.cmbNoseResult.Size = New System.Drawing.Size(272, 36)
        Me.cmbNoseResult.TabIndex = 158
        '
        'txtParasitesProtocol
        '
        Me.txtParasitesProtocol.Animated = True
        Me.txtParasitesProtocol.BorderRadius = 5
        Me.txtParasitesProtocol.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtParasitesProtocol.DefaultText = ""
        Me.txtParasitesProtocol.DisabledState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(208, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(208, Byte), Integer))
        Me.txtParasitesProtocol.DisabledState.FillColor = System.Drawing.Color.FromArgb(CType(CType(226, Byte), Integer), CType(CType(226, Byte), Integer), CType(CType(226, Byte), Integer))
        Me.txtParasitesProtocol.DisabledState.ForeColor = System.Drawing.Color.FromArgb(CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer))
        Me.txtParasitesProtocol.DisabledState.PlaceholderForeColor = System.Drawing.Color.FromArgb(CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer))
        Me.txtParasitesProtocol.FocusedState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(94, Byte), Integer), CType(CType(148, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtParasitesProtocol.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.txtParasitesProtocol.HoverState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(94, Byte), Integer), CType(CType(148, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtParasitesProtocol.Location = New System.Drawing.Point(193, 490)
        Me.txtParasitesProtocol.MaxLength = 200
        Me.txtParasitesProtocol.Name = "txtParasitesProtocol"
        Me.txtParasitesProtocol.PlaceholderText = ""
        Me.txtParasitesProtocol.SelectedText = ""
        Me.txtParasitesProtocol.Size = New System.Drawing.Size(272, 36)
        Me.txtParasitesProtocol.TabIndex = 157
        '
        'txtThroatProtocol
        '
        Me.txtThroatProtocol.Animated = True
        Me.txtThroatProtocol.BorderRadius = 5
        Me.txtThroatProtocol.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtThroatProtocol.DefaultText = ""
        Me.txtThroatProtocol.DisabledState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(208, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(208, Byte), Integer))
        Me.txtThroatProtocol.DisabledState.FillColor = System.Drawing.Color.FromArgb(CType(CType(226, Byte), Integer), CType(CType(226, Byte), Integer), CType(CType(226, Byte), Integer))
        Me.txtThroatProtocol.DisabledState.ForeColor = System.Drawing.Color.FromArgb(CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer))
        Me.txtThroatProtocol.DisabledState.PlaceholderForeColor = System.Drawing.Color.FromArgb(CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer))
        Me.txtThroatProtocol.FocusedState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(94, Byte), Integer), CType(CType(148, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtThroatProtocol.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.txtThroatProtocol.HoverState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(94, Byte), Integer), CType(CType(148, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtThroatProtocol.Location = New System.Drawing.Point(193, 315)
        Me.txtThroatProtocol.MaxLength = 200
        Me.txtThroatProtocol.Name = "txtThroatProtocol"
        Me.txtThroatProtocol.PlaceholderText = ""
        Me.txtThroatProtocol.SelectedText = ""
        Me.txtThroatProtocol.Size = New System.Drawing.Size(272, 36)
        Me.txtThroatProtocol.TabIndex = 157
        '
        'txtStoolProtocol
        '
        Me.txtStoolProtocol.Animated = True
        Me.txtStoolProtocol.BorderRadius = 5
        Me.txtStoolProtocol.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtStoolProtocol.DefaultText = ""
        Me.txtStoolProtocol.DisabledState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(208, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(208, Byte), Integer))
        Me.txtStoolProtocol.DisabledState.FillColor = System.Drawing.Color.FromArgb(CType(CType(226, Byte), Integer), CType(CType(226, Byte), Integer), CType(CType(226, Byte), Integer))
        Me.txtStoolProtocol.DisabledState.ForeColor = System.Drawing.Color.FromArgb(CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer))
        Me.txtStoolProtocol.DisabledState.PlaceholderForeColor = System.Drawing.Color.FromArgb(CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer))
        Me.txtStoolProtocol.FocusedState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(94, Byte), Integer), CType(CType(148, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtStoolProtocol.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.txtStoolProtocol.HoverState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(94, Byte), Integer), CType(CType(148, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtStoolProtocol.Location = New System.Drawing.Point(193, 405)
        Me.txtStoolProtocol.MaxLength = 200
        Me.txtStoolProtocol.Name = "txtStoolProtocol"
        Me.txtStoolProtocol.PlaceholderText = ""
        Me.txtStoolProtocol.SelectedText = ""
        Me.txtStoolProtocol.Size = New System.Drawing.Size(272, 36)
        Me.txtStoolProtocol.TabIndex = 157
        '
        'txtNoseProtocol
        '
        Me.txtNoseProtocol.Animated = True
        Me.txtNoseProtocol.BorderRadius = 5
        Me.txtNoseProtocol.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtNoseProtocol.DefaultText = ""
        Me.txtNoseProtocol.DisabledState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(208, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(208, Byte), Integer))
        Me.txtNoseProtocol.DisabledState.FillColor = System.Drawing.Color.FromArgb(CType(CType(226, Byte), Integer), CType(CType(226, Byte), Integer), CType(CType(226, Byte), Integer))
        Me.txtNoseProtocol.DisabledState.ForeColor = System.Drawing.Color.FromArgb(CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer))
        Me.txtNoseProtocol.DisabledState.PlaceholderForeColor = System.Drawing.Color.FromArgb(CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer))
        Me.txtNoseProtocol.FocusedState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(94, Byte), Integer), CType(CType(148, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtNoseProtocol.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.txtNoseProtocol.HoverState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(94, Byte), Integer), CType(CType(148, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtNoseProtocol.Location = New System.Drawing.Point(193, 229)
        Me.txtNoseProtocol.MaxLength = 200
        Me.txtNoseProtocol.Name = "txtNoseProtocol"
        Me.txtNoseProtocol.PlaceholderText = ""
        Me.txtNoseProtocol.SelectedText = ""
        Me.txtNoseProtocol.Size = New System.Drawing.Size(272, 36)
        Me.txtNoseProtocol.TabIndex = 157
        '
        'txtNotes
        '
        Me.txtNotes.Animated = True
        Me.txtNotes.BorderRadius = 5
        Me.txtNotes.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtNotes.DefaultText = ""
        Me.txtNotes.DisabledState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(208, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(208, Byte), Integer))
        Me.txtNotes.DisabledState.FillColor = System.Drawing.Color.FromArgb(CType(CType(226, Byte), Integer), CType(CType(226, Byte), Integer), CType(CType(226, Byte), Integer))
        Me.txtNotes.DisabledState.ForeColor = System.Drawing.Color.FromArgb(CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer))
        Me.txtNotes.DisabledState.PlaceholderForeColor = System.Drawing.Color.FromArgb(CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer))
        Me.txtNotes.FocusedState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(94, Byte), Integer), CType(CType(148, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtNotes.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.txtNotes.HoverState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(94, Byte), Integer), CType(CType(148, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtNotes.Location = New System.Drawing.Point(193, 186)
        Me.txtNotes.MaxLength = 200
        Me.txtNotes.Name = "txtNotes"
        Me.txtNotes.PlaceholderText = ""
        Me.txtNotes.SelectedText = ""
        Me.txtNotes.Size = New System.Drawing.Size(272, 36)
        Me.txtNotes.TabIndex = 157
        '
        'txtInstitution
        '
        Me.txtInstitution.Animated = True
        Me.txtInstitution.BorderRadius = 5
        Me.txtInstitution.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtInstitution.DefaultText = ""
        Me.txtInstitution.DisabledState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(208, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(208, Byte), Integer))
        Me.txtInstitution.DisabledState.FillColor = System.Drawing.Color.FromArgb(CType(CType(226, Byte), Integer), CType(CType(226, Byte), Integer), CType(CType(226, Byte), Integer))
        Me.txtInstitution.DisabledState.ForeColor = System.Drawing.Color.FromArgb(CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer))
        Me.txtInstitution.DisabledState.PlaceholderForeColor = System.Drawing.Color.FromArgb(CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer))
        Me.txtInstitution.FocusedState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(94, Byte), Integer), CType(CType(148, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtInstitution.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.txtInstitution.HoverState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(94, Byte), Integer), CType(CType(148, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtInstitution.Location = New System.Drawing.Point(193, 143)
        Me.txtInstitution.MaxLength = 50
        Me.txtInstitution.Name = "txtInstitution"
        Me.txtInstitution.PlaceholderText = ""
        Me.txtInstitution.SelectedText = ""
        Me.txtInstitution.Size = New System.Drawing.Size(272, 36)
        Me.txtInstitution.TabIndex = 157
        '
        'txtProtocolNumber
        '
        Me.txtProtocolNumber.Animated = True
        Me.txtProtocolNumber.BorderRadius = 5
        Me.txtProtocolNumber.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtProtocolNumber.DefaultText = ""
        Me.txtProtocolNumber.DisabledState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(208, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(208, Byte), Integer))
        Me.txtProtocolNumber.DisabledState.FillColor = System.Drawing.Color.FromArgb(CType(CType(226, Byte), Integer), CType(CType(226, Byte), Integer), CType(CType(226, Byte), Integer))
        Me.txtProtocolNumber.DisabledState.ForeColor = System.Drawing.Color.FromArgb(CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer))
        Me.txtProtocolNumber.DisabledState.PlaceholderForeColor = System.Drawing.Color.FromArgb(CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer))
        Me.txtProtocolNumber.FocusedState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(94, Byte), Integer), CType(CType(148, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtProtocolNumber.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.txtProtocolNumber.HoverState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(94, Byte), Integer), CType(CType(148, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtProtocolNumber.Location = New System.Drawing.Point(193, 98)
        Me.txtProtocolNumber.MaxLength = 20
        Me.txtProtocolNumber.Name = "txtProtocolNumber"
        Me.txtProtocolNumber.PlaceholderText = ""
        Me.txtProtocolNumber.SelectedText = ""
        Me.txtProtocolNumber.Size = New System.Drawing.Size(272, 36)
        Me.txtProtocolNumber.TabIndex = 157
        '
        'dtpExaminationDate
        '
        Me.dtpExaminationDate.Animated = True
        Me.dtpExaminationDate.BackColor = System.Drawing.Color.Transparent
        Me.dtpExaminationDate.BorderRadius = 5
        Me.dtpExaminationDate.Checked = True
        Me.dtpExaminationDate.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.dtpExaminationDate.Format = System.Windows.Forms.DateTimePickerFormat.[Long]
        Me.dtpExaminationDate.Location = New System.Drawing.Point(193, 57)
        Me.dtpExaminationDate.MaxDate = New Date(9998, 12, 31, 0, 0, 0, 0)
        Me.dtpExaminationDate.MinDate = New Date(1753, 1, 1, 0, 0, 0, 0)
        Me.dtpExaminationDate.Name = "dtpExaminationDate"
        Me.dtpExaminationDate.Size = New System.Drawing.Size(272, 30)
        Me.dtpExaminationDate.TabIndex = 156
        Me.dtpExaminationDate.UseTransparentBackground = True
        Me.dtpExaminationDate.Value = New Date(2026, 8, 24, 9, 5, 2, 525)
        '
        'Label30
        '
        Me.Label30.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label30.BackColor = System.Drawing.Color.Transparent
        Me.Label30.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label30.ForeColor = System.Drawing.Color.Black
        Me.Label30.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label30.Location = New System.Drawing.Point(521, 644)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(144, 20)
        Me.Label30.TabIndex = 155
        Me.Label30.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label26
        '
        Me.Label26.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label26.BackColor = System.Drawing.Color.Transparent
        Me.Label26.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label26.ForeColor = System.Drawing.Color.Black
        Me.Label26.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label26.Location = New System.Drawing.Point(35, 541)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(144, 20)
        Me.Label26.TabIndex = 155
        Me.Label26.Text = "Parasites Result:"
        Me.Label26.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label25
        '
        Me.Label25.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label25.BackColor = System.Drawing.Color.Transparent
        Me.Label25.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label25.ForeColor = System.Drawing.Color.Black
        Me.Label25.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label25.Location = New System.Drawing.Point(35, 499)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(144, 20)
        Me.Label25.TabIndex = 155
        Me.Label25.Text = "Parasites Protocol:"
        Me.Label25.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label24
        '
        Me.Label24.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label24.BackColor = System.Drawing.Color.Transparent
        Me.Label24.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label24.ForeColor = System.Drawing.Color.Black
        Me.Label24.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label24.Location = New System.Drawing.Point(35, 458)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(123, 20)
        Me.Label24.TabIndex = 155
        Me.Label24.Text = "Stool Result:"
        Me.Label24.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label23
        '
        Me.Label23.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label23.BackColor = System.Drawing.Color.Transparent
        Me.Label23.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label23.ForeColor = System.Drawing.Color.Black
        Me.Label23.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label23.Location = New System.Drawing.Point(35, 413)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(123, 20)
        Me.Label23.TabIndex = 155
        Me.Label23.Text = "Stool Protocol:"
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label22
        '
        Me.Label22.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label22.BackColor = System.Drawing.Color.Transparent
        Me.Label22.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label22.ForeColor = System.Drawing.Color.Black
        Me.Label22.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label22.Location = New System.Drawing.Point(34, 368)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(123, 20)
        Me.Label22.TabIndex = 155
        Me.Label22.Text = "Throat Result:"
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label14
        '
        Me.Label14.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label14.BackColor = System.Drawing.Color.Transparent
        Me.Label14.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label14.ForeColor = System.Drawing.Color.Black
        Me.Label14.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label14.Location = New System.Drawing.Point(35, 324)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(123, 20)
        Me.Label14.TabIndex = 155
        Me.Label14.Text = "Throat Protocol:"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label13
        '
        Me.Label13.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label13.BackColor = System.Drawing.Color.Transparent
        Me.Label13.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.Black
        Me.Label13.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label13.Location = New System.Drawing.Point(35, 274)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(102, 36)
        Me.Label13.TabIndex = 155
        Me.Label13.Text = "Nose Result:"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label12
        '
        Me.Label12.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label12.BackColor = System.Drawing.Color.Transparent
        Me.Label12.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.Black
        Me.Label12.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label12.Location = New System.Drawing.Point(34, 232)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(132, 35)
        Me.Label12.TabIndex = 155
        Me.Label12.Text = "Nose Protocol:"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label11
        '
        Me.Label11.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.Black
        Me.Label11.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label11.Location = New System.Drawing.Point(34, 195)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(76, 20)
        Me.Label11.TabIndex = 155
        Me.Label11.Text = "Notes:"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label10
        '
        Me.Label10.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.Black
        Me.Label10.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label10.Location = New System.Drawing.Point(35, 143)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(147, 35)
        Me.Label10.TabIndex = 155
        Me.Label10.Text = "Institution:"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label9
        '
        Me.Label9.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.Black
        Me.Label9.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label9.Location = New System.Drawing.Point(35, 98)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(147, 36)
        Me.Label9.TabIndex = 155
        Me.Label9.Text = "Protocol Number:"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label8
        '
        Me.Label8.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.Black
        Me.Label8.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label8.Location = New System.Drawing.Point(35, 59)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(147, 20)
        Me.Label8.TabIndex = 155
        Me.Label8.Text = "Examination Date:"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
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
        Me.Guna2Button5.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Guna2Button5.ForeColor = System.Drawing.Color.White
        Me.Guna2Button5.Location = New System.Drawing.Point(688, 595)
        Me.Guna2Button5.Name = "Guna2Button5"
        Me.Guna2Button5.Size = New System.Drawing.Size(118, 38)
        Me.Guna2Button5.TabIndex = 154
        Me.Guna2Button5.Text = "Close"
        Me.Guna2Button5.UseTransparentBackground = True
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
        Me.Guna2Button4.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Guna2Button4.ForeColor = System.Drawing.Color.White
        Me.Guna2Button4.Location = New System.Drawing.Point(807, 595)
        Me.Guna2Button4.Name = "Guna2Button4"
        Me.Guna2Button4.Size = New System.Drawing.Size(118, 38)
        Me.Guna2Button4.TabIndex = 154
        Me.Guna2Button4.Text = "Save"
        Me.Guna2Button4.UseTransparentBackground = True
        '
        'Clinical_Findingspanel
        '
        Me.Clinical_Findingspanel.Controls.Add(Me.Guna2Button7)
        Me.Clinical_Findingspanel.Controls.Add(Me.cmbExamination)
        Me.Clinical_Findingspanel.Controls.Add(Me.flpClinicalFindings)
        Me.Clinical_Findingspanel.Controls.Add(Me.Label18)
        Me.Clinical_Findingspanel.Controls.Add(Me.Guna2Panel4)
        Me.Clinical_Findingspanel.Location = New System.Drawing.Point(-1, 123)
        Me.Clinical_Findingspanel.Name = "Clinical_Findingspanel"
        Me.Clinical_Findingspanel.Size = New System.Drawing.Size(962, 575)
        Me.Clinical_Findingspanel.TabIndex = 156
        Me.Clinical_Findingspanel.Visible = False
        '
        'Guna2Button7
        '
        Me.Guna2Button7.Animated = True
        Me.Guna2Button7.BackColor = System.Drawing.Color.Transparent
        Me.Guna2Button7.BorderRadius = 5
        Me.Guna2Button7.DisabledState.BorderColor = System.Drawing.Color.DarkGray
        Me.Guna2Button7.DisabledState.CustomBorderColor = System.Drawing.Color.DarkGray
        Me.Guna2Button7.DisabledState.FillColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.Guna2Button7.DisabledState.ForeColor = System.Drawing.Color.FromArgb(CType(CType(141, Byte), Integer), CType(CType(141, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.Guna2Button7.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Guna2Button7.ForeColor = System.Drawing.Color.White
        Me.Guna2Button7.Location = New System.Drawing.Point(819, 522)
        Me.Guna2Button7.Name = "Guna2Button7"
        Me.Guna2Button7.Size = New System.Drawing.Size(118, 38)
        Me.Guna2Button7.TabIndex = 154
        Me.Guna2Button7.Text = "Save"
        Me.Guna2Button7.UseTransparentBackground = True
        Me.Guna2Button7.Visible = False
        '
        'cmbExamination
        '
        Me.cmbExamination.BackColor = System.Drawing.Color.Transparent
        Me.cmbExamination.BorderRadius = 5
        Me.cmbExamination.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.cmbExamination.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbExamination.FocusedColor = System.Drawing.Color.FromArgb(CType(CType(94, Byte), Integer), CType(CType(148, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.cmbExamination.FocusedState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(94, Byte), Integer), CType(CType(148, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.cmbExamination.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.cmbExamination.ForeColor = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(88, Byte), Integer), CType(CType(112, Byte), Integer))
        Me.cmbExamination.ItemHeight = 30
        Me.cmbExamination.Location = New System.Drawing.Point(125, 8)
        Me.cmbExamination.Name = "cmbExamination"
        Me.cmbExamination.Size = New System.Drawing.Size(425, 36)
        Me.cmbExamination.TabIndex = 155
        '
        'flpClinicalFindings
        '
        Me.flpClinicalFindings.AutoScroll = True
        Me.flpClinicalFindings.Location = New System.Drawing.Point(15, 96)
        Me.flpClinicalFindings.Name = "flpClinicalFindings"
        Me.flpClinicalFindings.Size = New System.Drawing.Size(934, 416)
        Me.flpClinicalFindings.TabIndex = 154
        '
        'Label18
        '
        Me.Label18.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label18.BackColor = System.Drawing.Color.Transparent
        Me.Label18.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label18.ForeColor = System.Drawing.Color.Black
        Me.Label18.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label18.Location = New System.Drawing.Point(20, 15)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(101, 24)
        Me.Label18.TabIndex = 78
        Me.Label18.Text = "Examination"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Guna2Panel4
        '
        Me.Guna2Panel4.BackColor = System.Drawing.Color.Transparent
        Me.Guna2Panel4.BorderColor = System.Drawing.Color.Silver
        Me.Guna2Panel4.BorderRadius = 10
        Me.Guna2Panel4.BorderThickness = 1
        Me.Guna2Panel4.Controls.Add(Me.Label15)
        Me.Guna2Panel4.Controls.Add(Me.Label16)
        Me.Guna2Panel4.Controls.Add(Me.Label17)
        Me.Guna2Panel4.FillColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(249, Byte), Integer), CType(CType(251, Byte), Integer))
        Me.Guna2Panel4.Location = New System.Drawing.Point(17, 48)
        Me.Guna2Panel4.Name = "Guna2Panel4"
        Me.Guna2Panel4.Size = New System.Drawing.Size(932, 42)
        Me.Guna2Panel4.TabIndex = 153
        '
        'Label15
        '
        Me.Label15.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label15.BackColor = System.Drawing.Color.Transparent
        Me.Label15.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label15.ForeColor = System.Drawing.Color.Black
        Me.Label15.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label15.Location = New System.Drawing.Point(674, 9)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(60, 24)
        Me.Label15.TabIndex = 78
        Me.Label15.Text = "Notes"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label16
        '
        Me.Label16.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label16.BackColor = System.Drawing.Color.Transparent
        Me.Label16.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label16.ForeColor = System.Drawing.Color.Black
        Me.Label16.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label16.Location = New System.Drawing.Point(349, 9)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(126, 24)
        Me.Label16.TabIndex = 78
        Me.Label16.Text = "Clinical Finding"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label17
        '
        Me.Label17.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label17.BackColor = System.Drawing.Color.Transparent
        Me.Label17.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label17.ForeColor = System.Drawing.Color.Black
        Me.Label17.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label17.Location = New System.Drawing.Point(46, 9)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(158, 24)
        Me.Label17.TabIndex = 78
        Me.Label17.Text = "Disease / Carrier"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'clinicaladdbtn
        '
        Me.clinicaladdbtn.Animated = True
        Me.clinicaladdbtn.BackColor = System.Drawing.Color.Transparent
        Me.clinicaladdbtn.BorderRadius = 5
        Me.clinicaladdbtn.DisabledState.BorderColor = System.Drawing.Color.DarkGray
        Me.clinicaladdbtn.DisabledState.CustomBorderColor = System.Drawing.Color.DarkGray
        Me.clinicaladdbtn.DisabledState.FillColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.clinicaladdbtn.DisabledState.ForeColor = System.Drawing.Color.FromArgb(CType(CType(141, Byte), Integer), CType(CType(141, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.clinicaladdbtn.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.clinicaladdbtn.ForeColor = System.Drawing.Color.White
        Me.clinicaladdbtn.Location = New System.Drawing.Point(280, 12)
        Me.clinicaladdbtn.Name = "clinicaladdbtn"
        Me.clinicaladdbtn.Size = New System.Drawing.Size(118, 38)
        Me.clinicaladdbtn.TabIndex = 154
        Me.clinicaladdbtn.Text = "Add new"
        Me.clinicaladdbtn.UseTransparentBackground = True
        Me.clinicaladdbtn.Visible = False
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.Guna2Button8)
        Me.Panel2.Controls.Add(Me.dtpRestrictionUntil)
        Me.Panel2.Controls.Add(Me.txtMedicalNotes)
        Me.Panel2.Controls.Add(Me.txtDoctorTitle)
        Me.Panel2.Controls.Add(Me.txtDoctorName)
        Me.Panel2.Controls.Add(Me.cmbFitnessStatus)
        Me.Panel2.Controls.Add(Me.cmbMedicalExamination)
        Me.Panel2.Controls.Add(Me.Label29)
        Me.Panel2.Controls.Add(Me.Label28)
        Me.Panel2.Controls.Add(Me.Label27)
        Me.Panel2.Controls.Add(Me.lblRestrictionUntil)
        Me.Panel2.Controls.Add(Me.Label19)
        Me.Panel2.Controls.Add(Me.Label4)
        Me.Panel2.Location = New System.Drawing.Point(-1, 123)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(962, 563)
        Me.Panel2.TabIndex = 158
        Me.Panel2.Visible = False
        '
        'Guna2Button8
        '
        Me.Guna2Button8.Animated = True
        Me.Guna2Button8.BackColor = System.Drawing.Color.Transparent
        Me.Guna2Button8.BorderRadius = 5
        Me.Guna2Button8.DisabledState.BorderColor = System.Drawing.Color.DarkGray
        Me.Guna2Button8.DisabledState.CustomBorderColor = System.Drawing.Color.DarkGray
        Me.Guna2Button8.DisabledState.FillColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.Guna2Button8.DisabledState.ForeColor = System.Drawing.Color.FromArgb(CType(CType(141, Byte), Integer), CType(CType(141, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.Guna2Button8.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Guna2Button8.ForeColor = System.Drawing.Color.White
        Me.Guna2Button8.Location = New System.Drawing.Point(829, 499)
        Me.Guna2Button8.Name = "Guna2Button8"
        Me.Guna2Button8.Size = New System.Drawing.Size(96, 45)
        Me.Guna2Button8.TabIndex = 83
        Me.Guna2Button8.Text = "Save"
        Me.Guna2Button8.UseTransparentBackground = True
        Me.Guna2Button8.Visible = False
        '
        'dtpRestrictionUntil
        '
        Me.dtpRestrictionUntil.Animated = True
        Me.dtpRestrictionUntil.BackColor = System.Drawing.Color.Transparent
        Me.dtpRestrictionUntil.BorderRadius = 5
        Me.dtpRestrictionUntil.Checked = True
        Me.dtpRestrictionUntil.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.dtpRestrictionUntil.Format = System.Windows.Forms.DateTimePickerFormat.[Long]
        Me.dtpRestrictionUntil.Location = New System.Drawing.Point(163, 120)
        Me.dtpRestrictionUntil.MaxDate = New Date(9998, 12, 31, 0, 0, 0, 0)
        Me.dtpRestrictionUntil.MinDate = New Date(1753, 1, 1, 0, 0, 0, 0)
        Me.dtpRestrictionUntil.Name = "dtpRestrictionUntil"
        Me.dtpRestrictionUntil.Size = New System.Drawing.Size(270, 36)
        Me.dtpRestrictionUntil.TabIndex = 82
        Me.dtpRestrictionUntil.UseTransparentBackground = True
        Me.dtpRestrictionUntil.Value = New Date(2026, 8, 24, 13, 50, 6, 947)
        '
        'txtMedicalNotes
        '
        Me.txtMedicalNotes.Animated = True
        Me.txtMedicalNotes.BorderRadius = 5
        Me.txtMedicalNotes.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtMedicalNotes.DefaultText = ""
        Me.txtMedicalNotes.DisabledState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(208, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(208, Byte), Integer))
        Me.txtMedicalNotes.DisabledState.FillColor = System.Drawing.Color.FromArgb(CType(CType(226, Byte), Integer), CType(CType(226, Byte), Integer), CType(CType(226, Byte), Integer))
        Me.txtMedicalNotes.DisabledState.ForeColor = System.Drawing.Color.FromArgb(CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer))
        Me.txtMedicalNotes.DisabledState.PlaceholderForeColor = System.Drawing.Color.FromArgb(CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer))
        Me.txtMedicalNotes.FocusedState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(94, Byte), Integer), CType(CType(148, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtMedicalNotes.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.txtMedicalNotes.HoverState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(94, Byte), Integer), CType(CType(148, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtMedicalNotes.Location = New System.Drawing.Point(163, 249)
        Me.txtMedicalNotes.Name = "txtMedicalNotes"
        Me.txtMedicalNotes.PlaceholderText = ""
        Me.txtMedicalNotes.SelectedText = ""
        Me.txtMedicalNotes.Size = New System.Drawing.Size(270, 36)
        Me.txtMedicalNotes.TabIndex = 81
        '
        'txtDoctorTitle
        '
        Me.txtDoctorTitle.Animated = True
        Me.txtDoctorTitle.BorderRadius = 5
        Me.txtDoctorTitle.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtDoctorTitle.DefaultText = ""
        Me.txtDoctorTitle.DisabledState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(208, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(208, Byte), Integer))
        Me.txtDoctorTitle.DisabledState.FillColor = System.Drawing.Color.FromArgb(CType(CType(226, Byte), Integer), CType(CType(226, Byte), Integer), CType(CType(226, Byte), Integer))
        Me.txtDoctorTitle.DisabledState.ForeColor = System.Drawing.Color.FromArgb(CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer))
        Me.txtDoctorTitle.DisabledState.PlaceholderForeColor = System.Drawing.Color.FromArgb(CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer))
        Me.txtDoctorTitle.FocusedState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(94, Byte), Integer), CType(CType(148, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtDoctorTitle.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.txtDoctorTitle.HoverState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(94, Byte), Integer), CType(CType(148, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtDoctorTitle.Location = New System.Drawing.Point(163, 207)
        Me.txtDoctorTitle.Name = "txtDoctorTitle"
        Me.txtDoctorTitle.PlaceholderText = ""
        Me.txtDoctorTitle.SelectedText = ""
        Me.txtDoctorTitle.Size = New System.Drawing.Size(270, 36)
        Me.txtDoctorTitle.TabIndex = 81
        '
        'txtDoctorName
        '
        Me.txtDoctorName.Animated = True
        Me.txtDoctorName.BorderRadius = 5
        Me.txtDoctorName.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtDoctorName.DefaultText = ""
        Me.txtDoctorName.DisabledState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(208, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(208, Byte), Integer))
        Me.txtDoctorName.DisabledState.FillColor = System.Drawing.Color.FromArgb(CType(CType(226, Byte), Integer), CType(CType(226, Byte), Integer), CType(CType(226, Byte), Integer))
        Me.txtDoctorName.DisabledState.ForeColor = System.Drawing.Color.FromArgb(CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer))
        Me.txtDoctorName.DisabledState.PlaceholderForeColor = System.Drawing.Color.FromArgb(CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer))
        Me.txtDoctorName.FocusedState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(94, Byte), Integer), CType(CType(148, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtDoctorName.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.txtDoctorName.HoverState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(94, Byte), Integer), CType(CType(148, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtDoctorName.Location = New System.Drawing.Point(163, 165)
        Me.txtDoctorName.Name = "txtDoctorName"
        Me.txtDoctorName.PlaceholderText = ""
        Me.txtDoctorName.SelectedText = ""
        Me.txtDoctorName.Size = New System.Drawing.Size(270, 36)
        Me.txtDoctorName.TabIndex = 81
        '
        'cmbFitnessStatus
        '
        Me.cmbFitnessStatus.BackColor = System.Drawing.Color.Transparent
        Me.cmbFitnessStatus.BorderRadius = 5
        Me.cmbFitnessStatus.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.cmbFitnessStatus.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbFitnessStatus.FocusedColor = System.Drawing.Color.FromArgb(CType(CType(94, Byte), Integer), CType(CType(148, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.cmbFitnessStatus.FocusedState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(94, Byte), Integer), CType(CType(148, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.cmbFitnessStatus.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.cmbFitnessStatus.ForeColor = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(88, Byte), Integer), CType(CType(112, Byte), Integer))
        Me.cmbFitnessStatus.ItemHeight = 30
        Me.cmbFitnessStatus.Location = New System.Drawing.Point(163, 73)
        Me.cmbFitnessStatus.Name = "cmbFitnessStatus"
        Me.cmbFitnessStatus.Size = New System.Drawing.Size(270, 36)
        Me.cmbFitnessStatus.TabIndex = 80
        '
        'cmbMedicalExamination
        '
        Me.cmbMedicalExamination.BackColor = System.Drawing.Color.Transparent
        Me.cmbMedicalExamination.BorderRadius = 5
        Me.cmbMedicalExamination.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.cmbMedicalExamination.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbMedicalExamination.FocusedColor = System.Drawing.Color.FromArgb(CType(CType(94, Byte), Integer), CType(CType(148, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.cmbMedicalExamination.FocusedState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(94, Byte), Integer), CType(CType(148, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.cmbMedicalExamination.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.cmbMedicalExamination.ForeColor = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(88, Byte), Integer), CType(CType(112, Byte), Integer))
        Me.cmbMedicalExamination.ItemHeight = 30
        Me.cmbMedicalExamination.Location = New System.Drawing.Point(163, 31)
        Me.cmbMedicalExamination.Name = "cmbMedicalExamination"
        Me.cmbMedicalExamination.Size = New System.Drawing.Size(270, 36)
        Me.cmbMedicalExamination.TabIndex = 80
        '
        'Label29
        '
        Me.Label29.BackColor = System.Drawing.Color.Transparent
        Me.Label29.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label29.ForeColor = System.Drawing.Color.Black
        Me.Label29.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label29.Location = New System.Drawing.Point(20, 253)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(138, 24)
        Me.Label29.TabIndex = 79
        Me.Label29.Text = "Medical Notes:"
        Me.Label29.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label28
        '
        Me.Label28.BackColor = System.Drawing.Color.Transparent
        Me.Label28.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label28.ForeColor = System.Drawing.Color.Black
        Me.Label28.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label28.Location = New System.Drawing.Point(20, 214)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(109, 24)
        Me.Label28.TabIndex = 79
        Me.Label28.Text = "Specialization:"
        Me.Label28.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label27
        '
        Me.Label27.BackColor = System.Drawing.Color.Transparent
        Me.Label27.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label27.ForeColor = System.Drawing.Color.Black
        Me.Label27.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label27.Location = New System.Drawing.Point(20, 171)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(143, 24)
        Me.Label27.TabIndex = 79
        Me.Label27.Text = "Doctor / Examiner:"
        Me.Label27.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblRestrictionUntil
        '
        Me.lblRestrictionUntil.BackColor = System.Drawing.Color.Transparent
        Me.lblRestrictionUntil.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblRestrictionUntil.ForeColor = System.Drawing.Color.Black
        Me.lblRestrictionUntil.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblRestrictionUntil.Location = New System.Drawing.Point(20, 123)
        Me.lblRestrictionUntil.Name = "lblRestrictionUntil"
        Me.lblRestrictionUntil.Size = New System.Drawing.Size(124, 24)
        Me.lblRestrictionUntil.TabIndex = 79
        Me.lblRestrictionUntil.Text = "Restricted Until:"
        Me.lblRestrictionUntil.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label19
        '
        Me.Label19.BackColor = System.Drawing.Color.Transparent
        Me.Label19.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label19.ForeColor = System.Drawing.Color.Black
        Me.Label19.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label19.Location = New System.Drawing.Point(20, 77)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(109, 24)
        Me.Label19.TabIndex = 79
        Me.Label19.Text = "Fitness Status:"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Black
        Me.Label4.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label4.Location = New System.Drawing.Point(22, 36)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(101, 24)
        Me.Label4.TabIndex = 79
        Me.Label4.Text = "Examination:"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbMicrobiologyFilter
        '
        Me.cmbMicrobiologyFilter.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbMicrobiologyFilter.BackColor = System.Drawing.Color.Transparent
        Me.cmbMicrobiologyFilter.BorderRadius = 5
        Me.cmbMicrobiologyFilter.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.cmbMicrobiologyFilter.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbMicrobiologyFilter.FocusedColor = System.Drawing.Color.FromArgb(CType(CType(94, Byte), Integer), CType(CType(148, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.cmbMicrobiologyFilter.FocusedState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(94, Byte), Integer), CType(CType(148, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.cmbMicrobiologyFilter.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.cmbMicrobiologyFilter.ForeColor = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(88, Byte), Integer), CType(CType(112, Byte), Integer))
        Me.cmbMicrobiologyFilter.ItemHeight = 30
        Me.cmbMicrobiologyFilter.Location = New System.Drawing.Point(652, 654)
        Me.cmbMicrobiologyFilter.Name = "cmbMicrobiologyFilter"
        Me.cmbMicrobiologyFilter.Size = New System.Drawing.Size(296, 36)
        Me.cmbMicrobiologyFilter.TabIndex = 160
        '
        'Guna2BorderlessForm1
        '
        Me.Guna2BorderlessForm1.ContainerControl = Me
        Me.Guna2BorderlessForm1.DockIndicatorTransparencyValue = 0.6R
        Me.Guna2BorderlessForm1.TransparentWhileDrag = True
        '
        'Label20
        '
        Me.Label20.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label20.BackColor = System.Drawing.Color.Transparent
        Me.Label20.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label20.ForeColor = System.Drawing.Color.Black
        Me.Label20.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label20.Location = New System.Drawing.Point(593, 659)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(52, 24)
        Me.Label20.TabIndex = 78
        Me.Label20.Text = "Filter: "
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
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
        Me.Guna2Button2.FillColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Guna2Button2.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Guna2Button2.ForeColor = System.Drawing.Color.White
        Me.Guna2Button2.Location = New System.Drawing.Point(401, 12)
        Me.Guna2Button2.Name = "Guna2Button2"
        Me.Guna2Button2.Size = New System.Drawing.Size(180, 38)
        Me.Guna2Button2.TabIndex = 161
        Me.Guna2Button2.Text = "View Uploaded Documents"
        Me.Guna2Button2.UseTransparentBackground = True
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
        Me.Guna2Button3.Location = New System.Drawing.Point(585, 12)
        Me.Guna2Button3.Name = "Guna2Button3"
        Me.Guna2Button3.Size = New System.Drawing.Size(82, 38)
        Me.Guna2Button3.TabIndex = 162
        Me.Guna2Button3.Text = "Show"
        Me.Guna2Button3.UseTransparentBackground = True
        '
        'SanitaryExaminationForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(249, Byte), Integer), CType(CType(251, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(962, 698)
        Me.Controls.Add(Me.Guna2Button3)
        Me.Controls.Add(Me.Guna2Button2)
        Me.Controls.Add(Me.clinicaladdbtn)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Clinical_Findingspanel)
        Me.Controls.Add(Me.MICROBIOLOGICALpanel)
        Me.Controls.Add(Me.Guna2Button1)
        Me.Controls.Add(Me.flpMicrobiology)
        Me.Controls.Add(Me.Guna2Panel3)
        Me.Controls.Add(Me.Label43)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.t3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.t2)
        Me.Controls.Add(Me.tab1)
        Me.Controls.Add(Me.guna2ControlBox1)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.cmbMicrobiologyFilter)
        Me.Controls.Add(Me.Label20)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximumSize = New System.Drawing.Size(962, 698)
        Me.MinimumSize = New System.Drawing.Size(962, 698)
        Me.Name = "SanitaryExaminationForm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Sanitary Examination"
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Guna2Panel3.ResumeLayout(False)
        Me.MICROBIOLOGICALpanel.ResumeLayout(False)
        Me.Clinical_Findingspanel.ResumeLayout(False)
        Me.Guna2Panel4.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
