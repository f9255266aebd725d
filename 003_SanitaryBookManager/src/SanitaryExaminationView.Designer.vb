<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class SanitaryExaminationView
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(SanitaryExaminationView))
        Me.Label1 = New System.Windows.Forms.Label()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.guna2ControlBox1 = New Guna.UI2.WinForms.Guna2ControlBox()
        Me.pnlMain = New Guna.UI2.WinForms.Guna2Panel()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.lblGeneralNotes = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.lblInstitution = New System.Windows.Forms.Label()
        Me.lblProtocolNumber = New System.Windows.Forms.Label()
        Me.lblExaminationDate = New System.Windows.Forms.Label()
        Me.lblEmployee = New System.Windows.Forms.Label()
        Me.Label51 = New System.Windows.Forms.Label()
        Me.Guna2Panel1 = New Guna.UI2.WinForms.Guna2Panel()
        Me.licencewarning = New System.Windows.Forms.PictureBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Guna2Panel3 = New Guna.UI2.WinForms.Guna2Panel()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.lblNoseResult = New System.Windows.Forms.Label()
        Me.lblThroatResult = New System.Windows.Forms.Label()
        Me.lblNoseProtocol = New System.Windows.Forms.Label()
        Me.lblThroatProtocol = New System.Windows.Forms.Label()
        Me.lblStoolResult = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.lblStoolProtocol = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.lblParasitesProtocol = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Guna2Panel2 = New Guna.UI2.WinForms.Guna2Panel()
        Me.flpViewClinical = New System.Windows.Forms.FlowLayoutPanel()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Guna2Panel4 = New Guna.UI2.WinForms.Guna2Panel()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.Guna2AnimateWindow1 = New Guna.UI2.WinForms.Guna2AnimateWindow(Me.components)
        Me.Guna2BorderlessForm1 = New Guna.UI2.WinForms.Guna2BorderlessForm(Me.components)
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Guna2Panel5 = New Guna.UI2.WinForms.Guna2Panel()
        Me.lblMedicalNotes = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.lblDoctorTitle = New System.Windows.Forms.Label()
        Me.lblDoctorName = New System.Windows.Forms.Label()
        Me.lblRestrictionUntil = New System.Windows.Forms.Label()
        Me.lblFitnessStatus = New System.Windows.Forms.Label()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.uploadmorepanel = New Guna.UI2.WinForms.Guna2Panel()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Guna2Button1 = New Guna.UI2.WinForms.Guna2Button()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlMain.SuspendLayout()
        Me.Guna2Panel1.SuspendLayout()
        CType(Me.licencewarning, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Guna2Panel3.SuspendLayout()
        Me.Guna2Panel2.SuspendLayout()
        Me.Guna2Panel4.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.Guna2Panel5.SuspendLayout()
        Me.uploadmorepanel.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Segoe UI Semibold", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(55, 22)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(180, 21)
        Me.Label1.TabIndex = 5
        Me.Label1.Text = "Sanitary Book Manager"
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(8, 14)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(41, 41)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1.TabIndex = 4
        Me.PictureBox1.TabStop = False
        '
        'guna2ControlBox1
        '
        Me.guna2ControlBox1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.guna2ControlBox1.FillColor = System.Drawing.Color.FromArgb(CType(CType(139, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(166, Byte), Integer))
        Me.guna2ControlBox1.IconColor = System.Drawing.Color.White
        Me.guna2ControlBox1.Location = New System.Drawing.Point(937, 14)
        Me.guna2ControlBox1.Name = "guna2ControlBox1"
        Me.guna2ControlBox1.Size = New System.Drawing.Size(45, 29)
        Me.guna2ControlBox1.TabIndex = 51
        '
        'pnlMain
        '
        Me.pnlMain.BackColor = System.Drawing.Color.Transparent
        Me.pnlMain.BorderColor = System.Drawing.Color.Silver
        Me.pnlMain.BorderRadius = 10
        Me.pnlMain.BorderThickness = 1
        Me.pnlMain.Controls.Add(Me.Label4)
        Me.pnlMain.Controls.Add(Me.lblGeneralNotes)
        Me.pnlMain.Controls.Add(Me.Label6)
        Me.pnlMain.Controls.Add(Me.Label5)
        Me.pnlMain.Controls.Add(Me.Label3)
        Me.pnlMain.Controls.Add(Me.Label2)
        Me.pnlMain.Controls.Add(Me.lblInstitution)
        Me.pnlMain.Controls.Add(Me.lblProtocolNumber)
        Me.pnlMain.Controls.Add(Me.lblExaminationDate)
        Me.pnlMain.Controls.Add(Me.lblEmployee)
        Me.pnlMain.Controls.Add(Me.Label51)
        Me.pnlMain.FillColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(249, Byte), Integer), CType(CType(251, Byte), Integer))
        Me.pnlMain.Location = New System.Drawing.Point(7, 22)
        Me.pnlMain.Name = "pnlMain"
        Me.pnlMain.Size = New System.Drawing.Size(974, 304)
        Me.pnlMain.TabIndex = 52
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(249, Byte), Integer), CType(CType(251, Byte), Integer))
        Me.Label4.Font = New System.Drawing.Font("Segoe UI Semibold", 15.75!, System.Drawing.FontStyle.Bold)
        Me.Label4.Image = CType(resources.GetObject("Label4.Image"), System.Drawing.Image)
        Me.Label4.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label4.Location = New System.Drawing.Point(16, 17)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(251, 30)
        Me.Label4.TabIndex = 74
        Me.Label4.Text = "      Sanitary Examination"
        '
        'lblGeneralNotes
        '
        Me.lblGeneralNotes.BackColor = System.Drawing.Color.Transparent
        Me.lblGeneralNotes.Font = New System.Drawing.Font("Segoe UI Semibold", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblGeneralNotes.ForeColor = System.Drawing.Color.Black
        Me.lblGeneralNotes.Location = New System.Drawing.Point(177, 197)
        Me.lblGeneralNotes.Name = "lblGeneralNotes"
        Me.lblGeneralNotes.Size = New System.Drawing.Size(514, 62)
        Me.lblGeneralNotes.TabIndex = 76
        Me.lblGeneralNotes.Text = "Total users"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Font = New System.Drawing.Font("Segoe UI", 12.0!)
        Me.Label6.ForeColor = System.Drawing.Color.Black
        Me.Label6.Location = New System.Drawing.Point(34, 197)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(62, 21)
        Me.Label6.TabIndex = 76
        Me.Label6.Text = "Notes:  "
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Font = New System.Drawing.Font("Segoe UI", 12.0!)
        Me.Label5.ForeColor = System.Drawing.Color.Black
        Me.Label5.Location = New System.Drawing.Point(34, 164)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(83, 21)
        Me.Label5.TabIndex = 76
        Me.Label5.Text = "Institution:"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("Segoe UI", 12.0!)
        Me.Label3.ForeColor = System.Drawing.Color.Black
        Me.Label3.Location = New System.Drawing.Point(34, 132)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(99, 21)
        Me.Label3.TabIndex = 76
        Me.Label3.Text = "Protocol No.:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Segoe UI", 12.0!)
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.Location = New System.Drawing.Point(34, 102)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(134, 21)
        Me.Label2.TabIndex = 76
        Me.Label2.Text = "Examination Date:"
        '
        'lblInstitution
        '
        Me.lblInstitution.AutoSize = True
        Me.lblInstitution.BackColor = System.Drawing.Color.Transparent
        Me.lblInstitution.Font = New System.Drawing.Font("Segoe UI Semibold", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblInstitution.ForeColor = System.Drawing.Color.Black
        Me.lblInstitution.Location = New System.Drawing.Point(177, 164)
        Me.lblInstitution.Name = "lblInstitution"
        Me.lblInstitution.Size = New System.Drawing.Size(86, 21)
        Me.lblInstitution.TabIndex = 76
        Me.lblInstitution.Text = "Employee:"
        '
        'lblProtocolNumber
        '
        Me.lblProtocolNumber.AutoSize = True
        Me.lblProtocolNumber.BackColor = System.Drawing.Color.Transparent
        Me.lblProtocolNumber.Font = New System.Drawing.Font("Segoe UI Semibold", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblProtocolNumber.ForeColor = System.Drawing.Color.Black
        Me.lblProtocolNumber.Location = New System.Drawing.Point(177, 132)
        Me.lblProtocolNumber.Name = "lblProtocolNumber"
        Me.lblProtocolNumber.Size = New System.Drawing.Size(86, 21)
        Me.lblProtocolNumber.TabIndex = 76
        Me.lblProtocolNumber.Text = "Employee:"
        '
        'lblExaminationDate
        '
        Me.lblExaminationDate.AutoSize = True
        Me.lblExaminationDate.BackColor = System.Drawing.Color.Transparent
        Me.lblExaminationDate.Font = New System.Drawing.Font("Segoe UI Semibold", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblExaminationDate.ForeColor = System.Drawing.Color.Black
        Me.lblExaminationDate.Location = New System.Drawing.Point(177, 102)
        Me.lblExaminationDate.Name = "lblExaminationDate"
        Me.lblExaminationDate.Size = New System.Drawing.Size(86, 21)
        Me.lblExaminationDate.TabIndex = 76
        Me.lblExaminationDate.Text = "Employee:"
        '
        'lblEmployee
        '
        Me.lblEmployee.AutoSize = True
        Me.lblEmployee.BackColor = System.Drawing.Color.Transparent
        Me.lblEmployee.Font = New System.Drawing.Font("Segoe UI Semibold", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblEmployee.ForeColor = System.Drawing.Color.Black
        Me.lblEmployee.Location = New System.Drawing.Point(177, 68)
        Me.lblEmployee.Name = "lblEmployee"
        Me.lblEmployee.Size = New System.Drawing.Size(86, 21)
        Me.lblEmployee.TabIndex = 76
        Me.lblEmployee.Text = "Employee:"
        '
        'Label51
        '
        Me.Label51.AutoSize = True
        Me.Label51.BackColor = System.Drawing.Color.Transparent
        Me.Label51.Font = New System.Drawing.Font("Segoe UI", 12.0!)
        Me.Label51.ForeColor = System.Drawing.Color.Black
        Me.Label51.Location = New System.Drawing.Point(34, 67)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(81, 21)
        Me.Label51.TabIndex = 76
        Me.Label51.Text = "Employee:"
        '
        'Guna2Panel1
        '
        Me.Guna2Panel1.BackColor = System.Drawing.Color.Transparent
        Me.Guna2Panel1.BorderColor = System.Drawing.Color.Silver
        Me.Guna2Panel1.BorderRadius = 10
        Me.Guna2Panel1.BorderThickness = 1
        Me.Guna2Panel1.Controls.Add(Me.licencewarning)
        Me.Guna2Panel1.Controls.Add(Me.Label15)
        Me.Guna2Panel1.Controls.Add(Me.uploadmorepanel)
        Me.Guna2Panel1.Controls.Add(Me.Guna2Panel3)
        Me.Guna2Panel1.Controls.Add(Me.lblNoseResult)
        Me.Guna2Panel1.Controls.Add(Me.lblThroatResult)
        Me.Guna2Panel1.Controls.Add(Me.lblNoseProtocol)
        Me.Guna2Panel1.Controls.Add(Me.lblThroatProtocol)
        Me.Guna2Panel1.Controls.Add(Me.lblStoolResult)
        Me.Guna2Panel1.Controls.Add(Me.Label10)
        Me.Guna2Panel1.Controls.Add(Me.lblStoolProtocol)
        Me.Guna2Panel1.Controls.Add(Me.Label19)
        Me.Guna2Panel1.Controls.Add(Me.Label12)
        Me.Guna2Panel1.Controls.Add(Me.lblParasitesProtocol)
        Me.Guna2Panel1.Controls.Add(Me.Label13)
        Me.Guna2Panel1.Controls.Add(Me.Label14)
        Me.Guna2Panel1.FillColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(249, Byte), Integer), CType(CType(251, Byte), Integer))
        Me.Guna2Panel1.Location = New System.Drawing.Point(7, 332)
        Me.Guna2Panel1.Name = "Guna2Panel1"
        Me.Guna2Panel1.Size = New System.Drawing.Size(975, 322)
        Me.Guna2Panel1.TabIndex = 52
        '
        'licencewarning
        '
        Me.licencewarning.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.licencewarning.BackColor = System.Drawing.Color.Transparent
        Me.licencewarning.Image = My.Resources.Resources.ic_error
        Me.licencewarning.Location = New System.Drawing.Point(404, 19)
        Me.licencewarning.Name = "licencewarning"
        Me.licencewarning.Size = New System.Drawing.Size(36, 32)
        Me.licencewarning.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.licencewarning.TabIndex = 106
        Me.licencewarning.TabStop = False
        Me.licencewarning.Visible = False
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.BackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(249, Byte), Integer), CType(CType(251, Byte), Integer))
        Me.Label15.Font = New System.Drawing.Font("Segoe UI Semibold", 15.75!, System.Drawing.FontStyle.Bold)
        Me.Label15.Image = CType(resources.GetObject("Label15.Image"), System.Drawing.Image)
        Me.Label15.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label15.Location = New System.Drawing.Point(16, 19)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(382, 30)
        Me.Label15.TabIndex = 74
        Me.Label15.Text = "      MICROBIOLOGICAL EXAMINATION"
        '
        'Guna2Panel3
        '
        Me.Guna2Panel3.BackColor = System.Drawing.Color.Transparent
        Me.Guna2Panel3.BorderColor = System.Drawing.Color.Silver
        Me.Guna2Panel3.BorderRadius = 10
        Me.Guna2Panel3.BorderThickness = 1
        Me.Guna2Panel3.Controls.Add(Me.Label9)
        Me.Guna2Panel3.Controls.Add(Me.Label7)
        Me.Guna2Panel3.Controls.Add(Me.Label8)
        Me.Guna2Panel3.FillColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(249, Byte), Integer), CType(CType(251, Byte), Integer))
        Me.Guna2Panel3.Location = New System.Drawing.Point(12, 70)
        Me.Guna2Panel3.Name = "Guna2Panel3"
        Me.Guna2Panel3.Size = New System.Drawing.Size(937, 49)
        Me.Guna2Panel3.TabIndex = 3
        '
        'Label9
        '
        Me.Label9.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold)
        Me.Label9.ForeColor = System.Drawing.Color.Black
        Me.Label9.Location = New System.Drawing.Point(798, 19)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(45, 17)
        Me.Label9.TabIndex = 76
        Me.Label9.Text = "Result"
        '
        'Label7
        '
        Me.Label7.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold)
        Me.Label7.ForeColor = System.Drawing.Color.Black
        Me.Label7.Location = New System.Drawing.Point(28, 19)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(55, 17)
        Me.Label7.TabIndex = 76
        Me.Label7.Text = "Notes:  "
        '
        'Label8
        '
        Me.Label8.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold)
        Me.Label8.ForeColor = System.Drawing.Color.Black
        Me.Label8.Location = New System.Drawing.Point(381, 19)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(88, 17)
        Me.Label8.TabIndex = 76
        Me.Label8.Text = "Protocol No. "
        '
        'lblNoseResult
        '
        Me.lblNoseResult.BackColor = System.Drawing.Color.Transparent
        Me.lblNoseResult.Font = New System.Drawing.Font("Segoe UI", 12.0!)
        Me.lblNoseResult.ForeColor = System.Drawing.Color.Black
        Me.lblNoseResult.Location = New System.Drawing.Point(798, 140)
        Me.lblNoseResult.Name = "lblNoseResult"
        Me.lblNoseResult.Size = New System.Drawing.Size(110, 28)
        Me.lblNoseResult.TabIndex = 76
        Me.lblNoseResult.Text = "Employee:"
        '
        'lblThroatResult
        '
        Me.lblThroatResult.BackColor = System.Drawing.Color.Transparent
        Me.lblThroatResult.Font = New System.Drawing.Font("Segoe UI", 12.0!)
        Me.lblThroatResult.ForeColor = System.Drawing.Color.Black
        Me.lblThroatResult.Location = New System.Drawing.Point(798, 172)
        Me.lblThroatResult.Name = "lblThroatResult"
        Me.lblThroatResult.Size = New System.Drawing.Size(110, 28)
        Me.lblThroatResult.TabIndex = 76
        Me.lblThroatResult.Text = "Employee:"
        '
        'lblNoseProtocol
        '
        Me.lblNoseProtocol.BackColor = System.Drawing.Color.Transparent
        Me.lblNoseProtocol.Font = New System.Drawing.Font("Segoe UI", 12.0!)
        Me.lblNoseProtocol.ForeColor = System.Drawing.Color.Black
        Me.lblNoseProtocol.Location = New System.Drawing.Point(393, 140)
        Me.lblNoseProtocol.Name = "lblNoseProtocol"
        Me.lblNoseProtocol.Size = New System.Drawing.Size(81, 21)
        Me.lblNoseProtocol.TabIndex = 76
        Me.lblNoseProtocol.Text = "Employee:"
        '
        'lblThroatProtocol
        '
        Me.lblThroatProtocol.BackColor = System.Drawing.Color.Transparent
        Me.lblThroatProtocol.Font = New System.Drawing.Font("Segoe UI", 12.0!)
        Me.lblThroatProtocol.ForeColor = System.Drawing.Color.Black
        Me.lblThroatProtocol.Location = New System.Drawing.Point(393, 172)
        Me.lblThroatProtocol.Name = "lblThroatProtocol"
        Me.lblThroatProtocol.Size = New System.Drawing.Size(81, 21)
        Me.lblThroatProtocol.TabIndex = 76
        Me.lblThroatProtocol.Text = "Employee:"
        '
        'lblStoolResult
        '
        Me.lblStoolResult.BackColor = System.Drawing.Color.Transparent
        Me.lblStoolResult.Font = New System.Drawing.Font("Segoe UI", 12.0!)
        Me.lblStoolResult.ForeColor = System.Drawing.Color.Black
        Me.lblStoolResult.Location = New System.Drawing.Point(798, 202)
        Me.lblStoolResult.Name = "lblStoolResult"
        Me.lblStoolResult.Size = New System.Drawing.Size(110, 28)
        Me.lblStoolResult.TabIndex = 76
        Me.lblStoolResult.Text = "Employee:"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Font = New System.Drawing.Font("Segoe UI", 12.0!)
        Me.Label10.ForeColor = System.Drawing.Color.Black
        Me.Label10.Location = New System.Drawing.Point(31, 140)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(102, 21)
        Me.Label10.TabIndex = 76
        Me.Label10.Text = "Nose swab    "
        '
        'lblStoolProtocol
        '
        Me.lblStoolProtocol.BackColor = System.Drawing.Color.Transparent
        Me.lblStoolProtocol.Font = New System.Drawing.Font("Segoe UI", 12.0!)
        Me.lblStoolProtocol.ForeColor = System.Drawing.Color.Black
        Me.lblStoolProtocol.Location = New System.Drawing.Point(393, 202)
        Me.lblStoolProtocol.Name = "lblStoolProtocol"
        Me.lblStoolProtocol.Size = New System.Drawing.Size(81, 21)
        Me.lblStoolProtocol.TabIndex = 76
        Me.lblStoolProtocol.Text = "Employee:"
        '
        'Label19
        '
        Me.Label19.BackColor = System.Drawing.Color.Transparent
        Me.Label19.Font = New System.Drawing.Font("Segoe UI", 12.0!)
        Me.Label19.ForeColor = System.Drawing.Color.Black
        Me.Label19.Location = New System.Drawing.Point(798, 232)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(110, 28)
        Me.Label19.TabIndex = 76
        Me.Label19.Text = "Employee:"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.Color.Transparent
        Me.Label12.Font = New System.Drawing.Font("Segoe UI", 12.0!)
        Me.Label12.ForeColor = System.Drawing.Color.Black
        Me.Label12.Location = New System.Drawing.Point(31, 172)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(103, 21)
        Me.Label12.TabIndex = 76
        Me.Label12.Text = "Throat swab  "
        '
        'lblParasitesProtocol
        '
        Me.lblParasitesProtocol.BackColor = System.Drawing.Color.Transparent
        Me.lblParasitesProtocol.Font = New System.Drawing.Font("Segoe UI", 12.0!)
        Me.lblParasitesProtocol.ForeColor = System.Drawing.Color.Black
        Me.lblParasitesProtocol.Location = New System.Drawing.Point(393, 232)
        Me.lblParasitesProtocol.Name = "lblParasitesProtocol"
        Me.lblParasitesProtocol.Size = New System.Drawing.Size(81, 21)
        Me.lblParasitesProtocol.TabIndex = 76
        Me.lblParasitesProtocol.Text = "Employee:"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.BackColor = System.Drawing.Color.Transparent
        Me.Label13.Font = New System.Drawing.Font("Segoe UI", 12.0!)
        Me.Label13.ForeColor = System.Drawing.Color.Black
        Me.Label13.Location = New System.Drawing.Point(31, 202)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(97, 21)
        Me.Label13.TabIndex = 76
        Me.Label13.Text = "Stool culture"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.BackColor = System.Drawing.Color.Transparent
        Me.Label14.Font = New System.Drawing.Font("Segoe UI", 12.0!)
        Me.Label14.ForeColor = System.Drawing.Color.Black
        Me.Label14.Location = New System.Drawing.Point(31, 232)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(111, 21)
        Me.Label14.TabIndex = 76
        Me.Label14.Text = "Stool parasites"
        '
        'Guna2Panel2
        '
        Me.Guna2Panel2.BackColor = System.Drawing.Color.Transparent
        Me.Guna2Panel2.BorderColor = System.Drawing.Color.Silver
        Me.Guna2Panel2.BorderRadius = 10
        Me.Guna2Panel2.BorderThickness = 1
        Me.Guna2Panel2.Controls.Add(Me.flpViewClinical)
        Me.Guna2Panel2.Controls.Add(Me.Label16)
        Me.Guna2Panel2.Controls.Add(Me.Guna2Panel4)
        Me.Guna2Panel2.FillColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(249, Byte), Integer), CType(CType(251, Byte), Integer))
        Me.Guna2Panel2.Location = New System.Drawing.Point(7, 660)
        Me.Guna2Panel2.Name = "Guna2Panel2"
        Me.Guna2Panel2.Size = New System.Drawing.Size(974, 401)
        Me.Guna2Panel2.TabIndex = 52
        '
        'flpViewClinical
        '
        Me.flpViewClinical.AutoScroll = True
        Me.flpViewClinical.Location = New System.Drawing.Point(16, 125)
        Me.flpViewClinical.Name = "flpViewClinical"
        Me.flpViewClinical.Size = New System.Drawing.Size(925, 260)
        Me.flpViewClinical.TabIndex = 75
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.BackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(249, Byte), Integer), CType(CType(251, Byte), Integer))
        Me.Label16.Font = New System.Drawing.Font("Segoe UI Semibold", 15.75!, System.Drawing.FontStyle.Bold)
        Me.Label16.Image = CType(resources.GetObject("Label16.Image"), System.Drawing.Image)
        Me.Label16.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label16.Location = New System.Drawing.Point(16, 19)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(201, 30)
        Me.Label16.TabIndex = 74
        Me.Label16.Text = "      Clinical Findings"
        '
        'Guna2Panel4
        '
        Me.Guna2Panel4.BackColor = System.Drawing.Color.Transparent
        Me.Guna2Panel4.BorderColor = System.Drawing.Color.Silver
        Me.Guna2Panel4.BorderRadius = 10
        Me.Guna2Panel4.BorderThickness = 1
        Me.Guna2Panel4.Controls.Add(Me.Label17)
        Me.Guna2Panel4.Controls.Add(Me.Label18)
        Me.Guna2Panel4.Controls.Add(Me.Label20)
        Me.Guna2Panel4.FillColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(249, Byte), Integer), CType(CType(251, Byte), Integer))
        Me.Guna2Panel4.Location = New System.Drawing.Point(16, 70)
        Me.Guna2Panel4.Name = "Guna2Panel4"
        Me.Guna2Panel4.Size = New System.Drawing.Size(925, 49)
        Me.Guna2Panel4.TabIndex = 3
        '
        'Label17
        '
        Me.Label17.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label17.AutoSize = True
        Me.Label17.BackColor = System.Drawing.Color.Transparent
        Me.Label17.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold)
        Me.Label17.ForeColor = System.Drawing.Color.Black
        Me.Label17.Location = New System.Drawing.Point(695, 19)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(48, 17)
        Me.Label17.TabIndex = 76
        Me.Label17.Text = " Notes"
        '
        'Label18
        '
        Me.Label18.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label18.AutoSize = True
        Me.Label18.BackColor = System.Drawing.Color.Transparent
        Me.Label18.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold)
        Me.Label18.ForeColor = System.Drawing.Color.Black
        Me.Label18.Location = New System.Drawing.Point(17, 19)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(106, 17)
        Me.Label18.TabIndex = 76
        Me.Label18.Text = "Disease / Carrier"
        '
        'Label20
        '
        Me.Label20.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label20.AutoSize = True
        Me.Label20.BackColor = System.Drawing.Color.Transparent
        Me.Label20.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold)
        Me.Label20.ForeColor = System.Drawing.Color.Black
        Me.Label20.Location = New System.Drawing.Point(361, 19)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(98, 17)
        Me.Label20.TabIndex = 76
        Me.Label20.Text = "Clinical Finding"
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.BackColor = System.Drawing.Color.Transparent
        Me.Label33.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold)
        Me.Label33.ForeColor = System.Drawing.Color.Black
        Me.Label33.Location = New System.Drawing.Point(882, 1194)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(0, 17)
        Me.Label33.TabIndex = 76
        '
        'Guna2BorderlessForm1
        '
        Me.Guna2BorderlessForm1.ContainerControl = Me
        Me.Guna2BorderlessForm1.DockIndicatorTransparencyValue = 0.6R
        Me.Guna2BorderlessForm1.TransparentWhileDrag = True
        '
        'Panel1
        '
        Me.Panel1.AutoScroll = True
        Me.Panel1.Controls.Add(Me.Guna2Panel5)
        Me.Panel1.Controls.Add(Me.Guna2Panel2)
        Me.Panel1.Controls.Add(Me.Label24)
        Me.Panel1.Controls.Add(Me.pnlMain)
        Me.Panel1.Controls.Add(Me.Guna2Panel1)
        Me.Panel1.Controls.Add(Me.Label21)
        Me.Panel1.Location = New System.Drawing.Point(8, 61)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1002, 744)
        Me.Panel1.TabIndex = 77
        '
        'Guna2Panel5
        '
        Me.Guna2Panel5.BackColor = System.Drawing.Color.Transparent
        Me.Guna2Panel5.BorderColor = System.Drawing.Color.Silver
        Me.Guna2Panel5.BorderRadius = 10
        Me.Guna2Panel5.BorderThickness = 1
        Me.Guna2Panel5.Controls.Add(Me.lblMedicalNotes)
        Me.Guna2Panel5.Controls.Add(Me.Label26)
        Me.Guna2Panel5.Controls.Add(Me.Label27)
        Me.Guna2Panel5.Controls.Add(Me.Label28)
        Me.Guna2Panel5.Controls.Add(Me.Label29)
        Me.Guna2Panel5.Controls.Add(Me.lblDoctorTitle)
        Me.Guna2Panel5.Controls.Add(Me.lblDoctorName)
        Me.Guna2Panel5.Controls.Add(Me.lblRestrictionUntil)
        Me.Guna2Panel5.Controls.Add(Me.lblFitnessStatus)
        Me.Guna2Panel5.Controls.Add(Me.Label35)
        Me.Guna2Panel5.Controls.Add(Me.Label11)
        Me.Guna2Panel5.FillColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(249, Byte), Integer), CType(CType(251, Byte), Integer))
        Me.Guna2Panel5.Location = New System.Drawing.Point(7, 1067)
        Me.Guna2Panel5.Name = "Guna2Panel5"
        Me.Guna2Panel5.Size = New System.Drawing.Size(974, 270)
        Me.Guna2Panel5.TabIndex = 52
        '
        'lblMedicalNotes
        '
        Me.lblMedicalNotes.BackColor = System.Drawing.Color.Transparent
        Me.lblMedicalNotes.Font = New System.Drawing.Font("Segoe UI Semibold", 12.0!, System.Drawing.FontStyle.Bold)
        Me.lblMedicalNotes.ForeColor = System.Drawing.Color.Black
        Me.lblMedicalNotes.Location = New System.Drawing.Point(180, 218)
        Me.lblMedicalNotes.Name = "lblMedicalNotes"
        Me.lblMedicalNotes.Size = New System.Drawing.Size(761, 39)
        Me.lblMedicalNotes.TabIndex = 77
        Me.lblMedicalNotes.Text = "Total users"
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.BackColor = System.Drawing.Color.Transparent
        Me.Label26.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label26.ForeColor = System.Drawing.Color.Black
        Me.Label26.Location = New System.Drawing.Point(31, 218)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(112, 21)
        Me.Label26.TabIndex = 78
        Me.Label26.Text = "Medical Notes:"
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.BackColor = System.Drawing.Color.Transparent
        Me.Label27.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label27.ForeColor = System.Drawing.Color.Black
        Me.Label27.Location = New System.Drawing.Point(31, 185)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(112, 21)
        Me.Label27.TabIndex = 79
        Me.Label27.Text = "Specialization: "
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.BackColor = System.Drawing.Color.Transparent
        Me.Label28.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label28.ForeColor = System.Drawing.Color.Black
        Me.Label28.Location = New System.Drawing.Point(31, 153)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(138, 21)
        Me.Label28.TabIndex = 80
        Me.Label28.Text = "Doctor / Examiner:"
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.BackColor = System.Drawing.Color.Transparent
        Me.Label29.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label29.ForeColor = System.Drawing.Color.Black
        Me.Label29.Location = New System.Drawing.Point(31, 123)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(123, 21)
        Me.Label29.TabIndex = 81
        Me.Label29.Text = "Restricted Until: "
        '
        'lblDoctorTitle
        '
        Me.lblDoctorTitle.AutoSize = True
        Me.lblDoctorTitle.BackColor = System.Drawing.Color.Transparent
        Me.lblDoctorTitle.Font = New System.Drawing.Font("Segoe UI Semibold", 12.0!, System.Drawing.FontStyle.Bold)
        Me.lblDoctorTitle.ForeColor = System.Drawing.Color.Black
        Me.lblDoctorTitle.Location = New System.Drawing.Point(180, 185)
        Me.lblDoctorTitle.Name = "lblDoctorTitle"
        Me.lblDoctorTitle.Size = New System.Drawing.Size(86, 21)
        Me.lblDoctorTitle.TabIndex = 82
        Me.lblDoctorTitle.Text = "Employee:"
        '
        'lblDoctorName
        '
        Me.lblDoctorName.AutoSize = True
        Me.lblDoctorName.BackColor = System.Drawing.Color.Transparent
        Me.lblDoctorName.Font = New System.Drawing.Font("Segoe UI Semibold", 12.0!, System.Drawing.FontStyle.Bold)
        Me.lblDoctorName.ForeColor = System.Drawing.Color.Black
        Me.lblDoctorName.Location = New System.Drawing.Point(180, 153)
        Me.lblDoctorName.Name = "lblDoctorName"
        Me.lblDoctorName.Size = New System.Drawing.Size(86, 21)
        Me.lblDoctorName.TabIndex = 83
        Me.lblDoctorName.Text = "Employee:"
        '
        'lblRestrictionUntil
        '
        Me.lblRestrictionUntil.AutoSize = True
        Me.lblRestrictionUntil.BackColor = System.Drawing.Color.Transparent
        Me.lblRestrictionUntil.Font = New System.Drawing.Font("Segoe UI Semibold", 12.0!, System.Drawing.FontStyle.Bold)
        Me.lblRestrictionUntil.ForeColor = System.Drawing.Color.Black
        Me.lblRestrictionUntil.Location = New System.Drawing.Point(180, 123)
        Me.lblRestrictionUntil.Name = "lblRestrictionUntil"
        Me.lblRestrictionUntil.Size = New System.Drawing.Size(86, 21)
        Me.lblRestrictionUntil.TabIndex = 84
        Me.lblRestrictionUntil.Text = "Employee:"
        '
        'lblFitnessStatus
        '
        Me.lblFitnessStatus.AutoSize = True
        Me.lblFitnessStatus.BackColor = System.Drawing.Color.Transparent
        Me.lblFitnessStatus.Font = New System.Drawing.Font("Segoe UI Semibold", 12.0!, System.Drawing.FontStyle.Bold)
        Me.lblFitnessStatus.ForeColor = System.Drawing.Color.Black
        Me.lblFitnessStatus.Location = New System.Drawing.Point(180, 89)
        Me.lblFitnessStatus.Name = "lblFitnessStatus"
        Me.lblFitnessStatus.Size = New System.Drawing.Size(86, 21)
        Me.lblFitnessStatus.TabIndex = 85
        Me.lblFitnessStatus.Text = "Employee:"
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.BackColor = System.Drawing.Color.Transparent
        Me.Label35.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label35.ForeColor = System.Drawing.Color.Black
        Me.Label35.Location = New System.Drawing.Point(31, 88)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(107, 21)
        Me.Label35.TabIndex = 86
        Me.Label35.Text = "Fitness Status:"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.BackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(249, Byte), Integer), CType(CType(251, Byte), Integer))
        Me.Label11.Font = New System.Drawing.Font("Segoe UI Semibold", 15.75!, System.Drawing.FontStyle.Bold)
        Me.Label11.Image = CType(resources.GetObject("Label11.Image"), System.Drawing.Image)
        Me.Label11.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label11.Location = New System.Drawing.Point(16, 19)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(270, 30)
        Me.Label11.TabIndex = 74
        Me.Label11.Text = "      MEDICAL ASSESSMENT"
        '
        'Label24
        '
        Me.Label24.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label24.AutoSize = True
        Me.Label24.BackColor = System.Drawing.Color.Transparent
        Me.Label24.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold)
        Me.Label24.ForeColor = System.Drawing.Color.Black
        Me.Label24.Location = New System.Drawing.Point(858, 4430)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(98, 17)
        Me.Label24.TabIndex = 76
        Me.Label24.Text = "Clinical Finding"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.BackColor = System.Drawing.Color.Transparent
        Me.Label21.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label21.ForeColor = System.Drawing.Color.Black
        Me.Label21.Location = New System.Drawing.Point(901, 1327)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(0, 21)
        Me.Label21.TabIndex = 83
        '
        'uploadmorepanel
        '
        Me.uploadmorepanel.BackColor = System.Drawing.Color.Transparent
        Me.uploadmorepanel.BorderColor = System.Drawing.Color.Silver
        Me.uploadmorepanel.BorderRadius = 10
        Me.uploadmorepanel.BorderThickness = 1
        Me.uploadmorepanel.Controls.Add(Me.Guna2Button1)
        Me.uploadmorepanel.Controls.Add(Me.Label23)
        Me.uploadmorepanel.FillColor = System.Drawing.Color.Orange
        Me.uploadmorepanel.Location = New System.Drawing.Point(446, 12)
        Me.uploadmorepanel.Name = "uploadmorepanel"
        Me.uploadmorepanel.Size = New System.Drawing.Size(503, 45)
        Me.uploadmorepanel.TabIndex = 3
        Me.uploadmorepanel.Visible = False
        '
        'Label23
        '
        Me.Label23.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label23.AutoSize = True
        Me.Label23.BackColor = System.Drawing.Color.Transparent
        Me.Label23.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold)
        Me.Label23.ForeColor = System.Drawing.Color.Black
        Me.Label23.Location = New System.Drawing.Point(28, 15)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(381, 17)
        Me.Label23.TabIndex = 76
        Me.Label23.Text = "If you have another medical document, please upload it here."
        '
        'Guna2Button1
        '
        Me.Guna2Button1.Animated = True
        Me.Guna2Button1.BorderRadius = 5
        Me.Guna2Button1.DisabledState.BorderColor = System.Drawing.Color.DarkGray
        Me.Guna2Button1.DisabledState.CustomBorderColor = System.Drawing.Color.DarkGray
        Me.Guna2Button1.DisabledState.FillColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.Guna2Button1.DisabledState.ForeColor = System.Drawing.Color.FromArgb(CType(CType(141, Byte), Integer), CType(CType(141, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.Guna2Button1.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Guna2Button1.ForeColor = System.Drawing.Color.White
        Me.Guna2Button1.Location = New System.Drawing.Point(415, 5)
        Me.Guna2Button1.Name = "Guna2Button1"
        Me.Guna2Button1.Size = New System.Drawing.Size(82, 36)
        Me.Guna2Button1.TabIndex = 77
        Me.Guna2Button1.Text = "Upload"
        Me.Guna2Button1.UseTransparentBackground = True
        '
        'SanitaryExaminationView
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(249, Byte), Integer), CType(CType(251, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(1011, 807)
        Me.Controls.Add(Me.guna2ControlBox1)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.Label33)
        Me.Controls.Add(Me.Panel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximumSize = New System.Drawing.Size(1011, 807)
        Me.MinimumSize = New System.Drawing.Size(1011, 807)
        Me.Name = "SanitaryExaminationView"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "SanitaryExaminationView"
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlMain.ResumeLayout(False)
        Me.pnlMain.PerformLayout()
        Me.Guna2Panel1.ResumeLayout(False)
        Me.Guna2Panel1.PerformLayout()
        CType(Me.licencewarning, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Guna2Panel3.ResumeLayout(False)
        Me.Guna2Panel3.PerformLayout()
        Me.Guna2Panel2.ResumeLayout(False)
        Me.Guna2Panel2.PerformLayout()
        Me.Guna2Panel4.ResumeLayout(False)
        Me.Guna2Panel4.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.Guna2Panel5.ResumeLayout(False)
        Me.Guna2Panel5.PerformLayout()
        Me.uploadmorepanel.ResumeLayout(False)
        Me.uploadmorepanel.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Label1 As Label
    Friend WithEvents PictureBox1 As PictureBox
    Private WithEvents guna2ControlBox1 As Guna.UI2.WinForms.Guna2ControlBox
    Friend WithEvents pnlMain As Guna.UI2.WinForms.Guna2Panel
    Friend WithEvents Label4 As Label
    Private WithEvents Label51 As Label
    Private WithEvents lblGeneralNotes As Label
    Private WithEvents Label6 As Label
    Private WithEvents Label5 As Label
    Private WithEvents Label3 As Label
    Private WithEvents Label2 As Label
    Private WithEvents lblInstitution As Label
    Private WithEvents lblProtocolNumber As Label
    Private WithEvents lblExaminationDate As Label
    Private WithEvents lblEmployee As Label
    Private WithEvents Label9 As Label
    Private WithEvents Label8 As Label
    Private WithEvents Label7 As Label
    Friend WithEvents Guna2Panel1 As Guna.UI2.WinForms.Guna2Panel
    Friend WithEvents Guna2Panel3 As Guna.UI2.WinForms.Guna2Panel
    Private WithEvents lblNoseResult As Label
    Private WithEvents lblThroatResult As Label
    Private WithEvents lblNoseProtocol As Label
    Private WithEvents lblThroatProtocol As Label
    Private WithEvents lblStoolResult As Label
    Private WithEvents Label10 As Label
    Private WithEvents lblStoolProtocol As Label
    Private WithEvents Label12 As Label
    Private WithEvents lblParasitesProtocol As Label
    Private WithEvents Label13 As Label
    Private WithEvents Label14 As Label
    Private WithEvents Label19 As Label
    Friend WithEvents Label15 As Label
    Friend WithEvents Guna2Panel2 As Guna.UI2.WinForms.Guna2Panel
    Friend WithEvents Label16 As Label
    Friend WithEvents Guna2Panel4 As Guna.UI2.WinForms.Guna2Panel
    Private WithEvents Label17 As Label
    Private WithEvents Label18 As Label
    Private WithEvents Label20 As Label
    Private WithEvents Label33 As Label
    Friend WithEvents flpViewClinical As FlowLayoutPanel
    Friend WithEvents Guna2AnimateWindow1 As Guna.UI2.WinForms.Guna2AnimateWindow
    Friend WithEvents Guna2BorderlessForm1 As Guna.UI2.WinForms.Guna2BorderlessForm
    Friend WithEvents Panel1 As Panel
    Friend WithEvents Guna2Panel5 As Guna.UI2.WinForms.Guna2Panel
    Private WithEvents lblMedicalNotes As Label
    Private WithEvents Label26 As Label
    Private WithEvents Label27 As Label
    Private WithEvents Label28 As Label
    Private WithEvents Label29 As Label
    Private WithEvents lblDoctorTitle As Label
    Private WithEvents lblDoctorName As Label
    Private WithEvents lblRestrictionUntil As Label
    Private WithEvents lblFitnessStatus As Label
    Private WithEvents Label35 As Label
    Friend WithEvents Label11 As Label
    Private WithEvents Label24 As Label
    Private WithEvents Label21 As Label
    Friend WithEvents licencewarning As PictureBox
    Friend WithEvents uploadmorepanel As Guna.UI2.WinForms.Guna2Panel
    Friend WithEvents Guna2Button1 As Guna.UI2.WinForms.Guna2Button
    Private WithEvents Label23 As Label
End Class
