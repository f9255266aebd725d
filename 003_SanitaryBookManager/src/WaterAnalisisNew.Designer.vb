Partial Class WaterAnalisisNew
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        components = New ComponentModel.Container()
        Guna2BorderlessForm1 = New Guna.UI2.WinForms.Guna2BorderlessForm(components)
        OpenFileDialog1 = New OpenFileDialog()
        PictureBox1 = New PictureBox()
        label13da = New Label()
        Label1 = New Label()
        txtDocName = New Guna.UI2.WinForms.Guna2TextBox()
        Label2 = New Label()
        dtSample = New Guna.UI2.WinForms.Guna2DateTimePicker()
        Label3 = New Label()
        chkExpire = New Guna.UI2.WinForms.Guna2CustomCheckBox()
        Label4 = New Label()
        dtValidUntil = New Guna.UI2.WinForms.Guna2DateTimePicker()
        Label5 = New Label()
        txtDaysLeft = New Guna.UI2.WinForms.Guna2TextBox()
        Label6 = New Label()
        txtStatus = New Guna.UI2.WinForms.Guna2TextBox()
        Label7 = New Label()
        cmbprio = New Guna.UI2.WinForms.Guna2ComboBox()
        Label10 = New Label()
        txtoperation = New Guna.UI2.WinForms.Guna2TextBox()
        Label11 = New Label()
        txtnotes = New Guna.UI2.WinForms.Guna2TextBox()
        Label12 = New Label()
        txtFileAttached = New Guna.UI2.WinForms.Guna2TextBox()
        btnuploadattach = New Guna.UI2.WinForms.Guna2Button()
        Guna2Button3 = New Guna.UI2.WinForms.Guna2Button()
        btnsavedata = New Guna.UI2.WinForms.Guna2Button()
        PictureBox3 = New PictureBox()
        Label8 = New Label()
        hstatus = New TextBox()
        Label13 = New Label()
        hdocname = New Guna.UI2.WinForms.Guna2TextBox()
        Label14 = New Label()
        hdatetimepicker = New Guna.UI2.WinForms.Guna2DateTimePicker()
        Label15 = New Label()
        hprioritet = New Guna.UI2.WinForms.Guna2ComboBox()
        Label16 = New Label()
        hoperater = New Guna.UI2.WinForms.Guna2TextBox()
        Label21 = New Label()
        hnotes = New Guna.UI2.WinForms.Guna2TextBox()
        Label22 = New Label()
        hfile = New Guna.UI2.WinForms.Guna2TextBox()
        Guna2Button1 = New Guna.UI2.WinForms.Guna2Button()
        Guna2Button2 = New Guna.UI2.WinForms.Guna2Button()
        Guna2Button4 = New Guna.UI2.WinForms.Guna2Button()
        haccp_plan_panel = New Guna.UI2.WinForms.Guna2Panel()
        PictureBox4 = New PictureBox()
        Label25 = New Label()
        TextBox1 = New TextBox()
        Label17 = New Label()
        Guna2TextBox4 = New Guna.UI2.WinForms.Guna2TextBox()
        Label18 = New Label()
        recort_datapicker = New Guna.UI2.WinForms.Guna2DateTimePicker()
        Label19 = New Label()
        Guna2ComboBox1 = New Guna.UI2.WinForms.Guna2ComboBox()
        Label20 = New Label()
        operatortxt = New Guna.UI2.WinForms.Guna2TextBox()
        Label23 = New Label()
        Guna2TextBox3 = New Guna.UI2.WinForms.Guna2TextBox()
        Label24 = New Label()
        txhacprecinsert = New Guna.UI2.WinForms.Guna2TextBox()
        Guna2Button5 = New Guna.UI2.WinForms.Guna2Button()
        Guna2Button6 = New Guna.UI2.WinForms.Guna2Button()
        Guna2Button7 = New Guna.UI2.WinForms.Guna2Button()
        hacpp_record_panel = New Guna.UI2.WinForms.Guna2Panel()
        PictureBox5 = New PictureBox()
        Label32 = New Label()
        TextBox2 = New TextBox()
        Label26 = New Label()
        licname = New Guna.UI2.WinForms.Guna2TextBox()
        Label27 = New Label()
        txtLicenceNumber = New Guna.UI2.WinForms.Guna2TextBox()
        Label28 = New Label()
        issuedby = New Guna.UI2.WinForms.Guna2TextBox()
        Label29 = New Label()
        issueddata = New Guna.UI2.WinForms.Guna2DateTimePicker()
        validuntil = New Guna.UI2.WinForms.Guna2DateTimePicker()
        Label30 = New Label()
        status = New Guna.UI2.WinForms.Guna2ComboBox()
        Label31 = New Label()
        licnotes = New Guna.UI2.WinForms.Guna2TextBox()
        Label33 = New Label()
        mailtxt = New Guna.UI2.WinForms.Guna2TextBox()
        Label34 = New Label()
        upoadlicense = New Guna.UI2.WinForms.Guna2TextBox()
        Guna2Button8 = New Guna.UI2.WinForms.Guna2Button()
        Guna2Button9 = New Guna.UI2.WinForms.Guna2Button()
        Guna2Button10 = New Guna.UI2.WinForms.Guna2Button()
        haccp_operating_license_panel = New Guna.UI2.WinForms.Guna2Panel()
        PictureBox6 = New PictureBox()
        Label47 = New Label()
        TextBox3 = New TextBox()
        Label36 = New Label()
        txtPermitName = New Guna.UI2.WinForms.Guna2TextBox()
        Label37 = New Label()
        txtPermitNumber = New Guna.UI2.WinForms.Guna2TextBox()
        Label38 = New Label()
        txtIssuedby = New Guna.UI2.WinForms.Guna2TextBox()
        Label39 = New Label()
        peritissueddata = New Guna.UI2.WinForms.Guna2DateTimePicker()
        Label40 = New Label()
        permitvaliduntil = New Guna.UI2.WinForms.Guna2DateTimePicker()
        Label41 = New Label()
        permitdaylefts = New Guna.UI2.WinForms.Guna2TextBox()
        Label45 = New Label()
        Label42 = New Label()
        permitstatus = New Guna.UI2.WinForms.Guna2ComboBox()
        Label43 = New Label()
        permitemail = New Guna.UI2.WinForms.Guna2TextBox()
        Label44 = New Label()
        perimtattahfile = New Guna.UI2.WinForms.Guna2TextBox()
        Guna2Button11 = New Guna.UI2.WinForms.Guna2Button()
        Label46 = New Label()
        Label35 = New Label()
        Guna2Button12 = New Guna.UI2.WinForms.Guna2Button()
        Guna2Button13 = New Guna.UI2.WinForms.Guna2Button()
        haccp_health_permin_panel = New Guna.UI2.WinForms.Guna2Panel()
        PictureBox7 = New PictureBox()
        Label58 = New Label()
        TextBox4 = New TextBox()
        Label48 = New Label()
        txtEnvPermitName = New Guna.UI2.WinForms.Guna2TextBox()
        Label49 = New Label()
        dtEnvIssued = New Guna.UI2.WinForms.Guna2DateTimePicker()
        Label52 = New Label()
        dtEnvValidUntil = New Guna.UI2.WinForms.Guna2DateTimePicker()
        Label57 = New Label()
        epfiletxt = New Guna.UI2.WinForms.Guna2TextBox()
        Guna2Button14 = New Guna.UI2.WinForms.Guna2Button()
        Guna2Button15 = New Guna.UI2.WinForms.Guna2Button()
        Guna2Button16 = New Guna.UI2.WinForms.Guna2Button()
        Guna2Panel1 = New Guna.UI2.WinForms.Guna2Panel()
        PictureBox8 = New PictureBox()
        Label50 = New Label()
        TextBox5 = New TextBox()
        Label51 = New Label()
        txtFireCertName = New Guna.UI2.WinForms.Guna2TextBox()
        Label55 = New Label()
        FSissue = New Guna.UI2.WinForms.Guna2TextBox()
        Label53 = New Label()
        dtFireIssued = New Guna.UI2.WinForms.Guna2DateTimePicker()
        Label54 = New Label()
        dtFireValidUntil = New Guna.UI2.WinForms.Guna2DateTimePicker()
        Label56 = New Label()
        FSSTATUS = New Guna.UI2.WinForms.Guna2ComboBox()
        Label59 = New Label()
        fsdayleft = New Guna.UI2.WinForms.Guna2TextBox()
        Label60 = New Label()
        FSattach = New Guna.UI2.WinForms.Guna2TextBox()
        Guna2Button17 = New Guna.UI2.WinForms.Guna2Button()
        Guna2Button18 = New Guna.UI2.WinForms.Guna2Button()
        Guna2Button19 = New Guna.UI2.WinForms.Guna2Button()
        FSCI = New Guna.UI2.WinForms.Guna2Panel()
        PictureBox9 = New PictureBox()
        Label62 = New Label()
        TextBox6 = New TextBox()
        Label63 = New Label()
        txtRiskName = New Guna.UI2.WinForms.Guna2TextBox()
        Label64 = New Label()
        dtRiskDate = New Guna.UI2.WinForms.Guna2DateTimePicker()
        Label65 = New Label()
        dtRiskValidUntil = New Guna.UI2.WinForms.Guna2DateTimePicker()
        Label69 = New Label()
        cmbRiskPriority = New Guna.UI2.WinForms.Guna2ComboBox()
        Label70 = New Label()
        txtRiskNotes = New Guna.UI2.WinForms.Guna2TextBox()
        Label71 = New Label()
        txtRiskFilePath = New Guna.UI2.WinForms.Guna2TextBox()
        Guna2Button20 = New Guna.UI2.WinForms.Guna2Button()
        Guna2Button21 = New Guna.UI2.WinForms.Guna2Button()
        Guna2Button22 = New Guna.UI2.WinForms.Guna2Button()
        RiskAssessmentpanel = New Guna.UI2.WinForms.Guna2Panel()
        haccp_plan_panel.SuspendLayout()
        hacpp_record_panel.SuspendLayout()
        haccp_operating_license_panel.SuspendLayout()
        haccp_health_permin_panel.SuspendLayout()
        Guna2Panel1.SuspendLayout()
        FSCI.SuspendLayout()
        RiskAssessmentpanel.SuspendLayout()
        CType(PictureBox1, ComponentModel.ISupportInitialize).BeginInit()
        CType(PictureBox3, ComponentModel.ISupportInitialize).BeginInit()
        CType(PictureBox4, ComponentModel.ISupportInitialize).BeginInit()
        CType(PictureBox5, ComponentModel.ISupportInitialize).BeginInit()
        CType(PictureBox6, ComponentModel.ISupportInitialize).BeginInit()
        CType(PictureBox7, ComponentModel.ISupportInitialize).BeginInit()
        CType(PictureBox8, ComponentModel.ISupportInitialize).BeginInit()
        CType(PictureBox9, ComponentModel.ISupportInitialize).BeginInit()
        SuspendLayout()
        ' 
        ' Guna2BorderlessForm1
        ' 
        Guna2BorderlessForm1.ContainerControl = Me
        Guna2BorderlessForm1.DockIndicatorTransparencyValue = 0.6R
        Guna2BorderlessForm1.TransparentWhileDrag = True
        ' 
        ' OpenFileDialog1
        ' 
        OpenFileDialog1.FileName = "OpenFileDialog1"
        ' 
        ' PictureBox1
        ' 
        PictureBox1.Location = New Point(20, 16)
        PictureBox1.Name = "PictureBox1"
        PictureBox1.Size = New Size(41, 41)
        PictureBox1.SizeMode = PictureBoxSizeMode.StretchImage
        PictureBox1.TabIndex = 0
        PictureBox1.TabStop = False
        ' 
        ' label13da
        ' 
        label13da.AutoSize = True
        label13da.Font = New Font("Segoe UI Semibold", 14F, FontStyle.Bold, GraphicsUnit.Point, CByte(0))
        label13da.Location = New Point(70, 24)
        label13da.Name = "label13da"
        label13da.Size = New Size(300, 25)
        label13da.TabIndex = 1
        label13da.Text = "Document"
        ' 
        ' Label1
        ' 
        Label1.BackColor = Color.Transparent
        Label1.Font = New Font("Segoe UI", 10F, FontStyle.Regular, GraphicsUnit.Point, CByte(238))
        Label1.Location = New Point(40, 84)
        Label1.Name = "Label1"
        Label1.Size = New Size(165, 28)
        Label1.TabIndex = 2
        Label1.Text = "Document name:"
        Label1.TextAlign = ContentAlignment.MiddleLeft
        ' 
        ' txtDocName
        ' 
        txtDocName.BorderRadius = 5
        txtDocName.Cursor = Cursors.IBeam
        txtDocName.DefaultText = ""
        txtDocName.DisabledState.BorderColor = Color.FromArgb(CByte(208), CByte(208), CByte(208))
        txtDocName.DisabledState.FillColor = Color.FromArgb(CByte(226), CByte(226), CByte(226))
        txtDocName.DisabledState.ForeColor = Color.FromArgb(CByte(138), CByte(138), CByte(138))
        txtDocName.DisabledState.PlaceholderForeColor = Color.FromArgb(CByte(138), CByte(138), CByte(138))
        txtDocName.FocusedState.BorderColor = Color.FromArgb(CByte(94), CByte(148), CByte(255))
        txtDocName.Font = New Font("Segoe UI", 9F)
        txtDocName.HoverState.BorderColor = Color.FromArgb(CByte(94), CByte(148), CByte(255))
        txtDocName.Location = New Point(210, 80)
        txtDocName.Name = "txtDocName"
        txtDocName.PlaceholderText = ""
        txtDocName.SelectedText = ""
        txtDocName.Size = New Size(440, 36)
        txtDocName.TabIndex = 3
        ' 
        ' Label2
        ' 
        Label2.BackColor = Color.Transparent
        Label2.Font = New Font("Segoe UI", 10F, FontStyle.Regular, GraphicsUnit.Point, CByte(238))
        Label2.Location = New Point(40, 130)
        Label2.Name = "Label2"
        Label2.Size = New Size(165, 28)
        Label2.TabIndex = 4
        Label2.Text = "Sample date:"
        Label2.TextAlign = ContentAlignment.MiddleLeft
        ' 
        ' dtSample
        ' 
        dtSample.BorderRadius = 5
        dtSample.Checked = True
        dtSample.FillColor = Color.White
        dtSample.Font = New Font("Segoe UI", 9F)
        dtSample.Format = DateTimePickerFormat.[Long]
        dtSample.Location = New Point(210, 126)
        dtSample.MaxDate = New Date(9998, 12, 31, 0, 0, 0, 0)
        dtSample.MinDate = New Date(1753, 1, 1, 0, 0, 0, 0)
        dtSample.Name = "dtSample"
        dtSample.Size = New Size(440, 36)
        dtSample.TabIndex = 5
        ' 
        ' Label3
        ' 
        Label3.BackColor = Color.Transparent
        Label3.Font = New Font("Segoe UI", 10F, FontStyle.Regular, GraphicsUnit.Point, CByte(238))
        Label3.Location = New Point(40, 176)
        Label3.Name = "Label3"
        Label3.Size = New Size(165, 28)
        Label3.TabIndex = 6
        Label3.Text = "Expires:"
        Label3.TextAlign = ContentAlignment.MiddleLeft
        ' 
        ' chkExpire
        ' 
        chkExpire.Location = New Point(210, 178)
        chkExpire.Name = "chkExpire"
        chkExpire.Size = New Size(24, 24)
        chkExpire.TabIndex = 7
        ' 
        ' Label4
        ' 
        Label4.BackColor = Color.Transparent
        Label4.Font = New Font("Segoe UI", 10F, FontStyle.Regular, GraphicsUnit.Point, CByte(238))
        Label4.Location = New Point(40, 222)
        Label4.Name = "Label4"
        Label4.Size = New Size(165, 28)
        Label4.TabIndex = 8
        Label4.Text = "Valid until:"
        Label4.TextAlign = ContentAlignment.MiddleLeft
        ' 
        ' dtValidUntil
        ' 
        dtValidUntil.BorderRadius = 5
        dtValidUntil.Checked = True
        dtValidUntil.FillColor = Color.White
        dtValidUntil.Font = New Font("Segoe UI", 9F)
        dtValidUntil.Format = DateTimePickerFormat.[Long]
        dtValidUntil.Location = New Point(210, 218)
        dtValidUntil.MaxDate = New Date(9998, 12, 31, 0, 0, 0, 0)
        dtValidUntil.MinDate = New Date(1753, 1, 1, 0, 0, 0, 0)
        dtValidUntil.Name = "dtValidUntil"
        dtValidUntil.Size = New Size(440, 36)
        dtValidUntil.TabIndex = 9
        ' 
        ' Label5
        ' 
        Label5.BackColor = Color.Transparent
        Label5.Font = New Font("Segoe UI", 10F, FontStyle.Regular, GraphicsUnit.Point, CByte(238))
        Label5.Location = New Point(40, 268)
        Label5.Name = "Label5"
        Label5.Size = New Size(165, 28)
        Label5.TabIndex = 10
        Label5.Text = "Days left:"
        Label5.TextAlign = ContentAlignment.MiddleLeft
        ' 
        ' txtDaysLeft
        ' 
        txtDaysLeft.BorderRadius = 5
        txtDaysLeft.Cursor = Cursors.IBeam
        txtDaysLeft.DefaultText = ""
        txtDaysLeft.DisabledState.BorderColor = Color.FromArgb(CByte(208), CByte(208), CByte(208))
        txtDaysLeft.DisabledState.FillColor = Color.FromArgb(CByte(226), CByte(226), CByte(226))
        txtDaysLeft.DisabledState.ForeColor = Color.FromArgb(CByte(138), CByte(138), CByte(138))
        txtDaysLeft.DisabledState.PlaceholderForeColor = Color.FromArgb(CByte(138), CByte(138), CByte(138))
        txtDaysLeft.FocusedState.BorderColor = Color.FromArgb(CByte(94), CByte(148), CByte(255))
        txtDaysLeft.Font = New Font("Segoe UI", 9F)
        txtDaysLeft.HoverState.BorderColor = Color.FromArgb(CByte(94), CByte(148), CByte(255))
        txtDaysLeft.Location = New Point(210, 264)
        txtDaysLeft.Name = "txtDaysLeft"
        txtDaysLeft.PlaceholderText = ""
        txtDaysLeft.ReadOnly = True
        txtDaysLeft.SelectedText = ""
        txtDaysLeft.Size = New Size(120, 36)
        txtDaysLeft.TabIndex = 11
        ' 
        ' Label6
        ' 
        Label6.BackColor = Color.Transparent
        Label6.Font = New Font("Segoe UI", 10F, FontStyle.Regular, GraphicsUnit.Point, CByte(238))
        Label6.Location = New Point(40, 314)
        Label6.Name = "Label6"
        Label6.Size = New Size(165, 28)
        Label6.TabIndex = 12
        Label6.Text = "Status:"
        Label6.TextAlign = ContentAlignment.MiddleLeft
        ' 
        ' txtStatus
        ' 
        txtStatus.BorderRadius = 5
        txtStatus.Cursor = Cursors.IBeam
        txtStatus.DefaultText = ""
        txtStatus.DisabledState.BorderColor = Color.FromArgb(CByte(208), CByte(208), CByte(208))
        txtStatus.DisabledState.FillColor = Color.FromArgb(CByte(226), CByte(226), CByte(226))
        txtStatus.DisabledState.ForeColor = Color.FromArgb(CByte(138), CByte(138), CByte(138))
        txtStatus.DisabledState.PlaceholderForeColor = Color.FromArgb(CByte(138), CByte(138), CByte(138))
        txtStatus.FocusedState.BorderColor = Color.FromArgb(CByte(94), CByte(148), CByte(255))
        txtStatus.Font = New Font("Segoe UI", 9F)
        txtStatus.HoverState.BorderColor = Color.FromArgb(CByte(94), CByte(148), CByte(255))
        txtStatus.Location = New Point(210, 310)
        txtStatus.Name = "txtStatus"
        txtStatus.PlaceholderText = ""
        txtStatus.ReadOnly = True
        txtStatus.SelectedText = ""
        txtStatus.Size = New Size(440, 36)
        txtStatus.TabIndex = 13
        ' 
        ' Label7
        ' 
        Label7.BackColor = Color.Transparent
        Label7.Font = New Font("Segoe UI", 10F, FontStyle.Regular, GraphicsUnit.Point, CByte(238))
        Label7.Location = New Point(40, 360)
        Label7.Name = "Label7"
        Label7.Size = New Size(165, 28)
        Label7.TabIndex = 14
        Label7.Text = "Priority:"
        Label7.TextAlign = ContentAlignment.MiddleLeft
        ' 
        ' cmbprio
        ' 
        cmbprio.BackColor = Color.Transparent
        cmbprio.BorderRadius = 5
        cmbprio.DrawMode = DrawMode.OwnerDrawFixed
        cmbprio.DropDownStyle = ComboBoxStyle.DropDownList
        cmbprio.FocusedColor = Color.FromArgb(CByte(94), CByte(148), CByte(255))
        cmbprio.FocusedState.BorderColor = Color.FromArgb(CByte(94), CByte(148), CByte(255))
        cmbprio.Font = New Font("Segoe UI", 10F)
        cmbprio.ForeColor = Color.FromArgb(CByte(68), CByte(88), CByte(112))
        cmbprio.ItemHeight = 30
        cmbprio.Items.AddRange(New Object() {"Low", "Medium", "High"})
        cmbprio.Location = New Point(210, 356)
        cmbprio.Name = "cmbprio"
        cmbprio.Size = New Size(440, 36)
        cmbprio.TabIndex = 15
        ' 
        ' Label10
        ' 
        Label10.BackColor = Color.Transparent
        Label10.Font = New Font("Segoe UI", 10F, FontStyle.Regular, GraphicsUnit.Point, CByte(238))
        Label10.Location = New Point(40, 406)
        Label10.Name = "Label10"
        Label10.Size = New Size(165, 28)
        Label10.TabIndex = 16
        Label10.Text = "Operator:"
        Label10.TextAlign = ContentAlignment.MiddleLeft
        ' 
        ' txtoperation
        ' 
        txtoperation.BorderRadius = 5
        txtoperation.Cursor = Cursors.IBeam
        txtoperation.DefaultText = ""
        txtoperation.DisabledState.BorderColor = Color.FromArgb(CByte(208), CByte(208), CByte(208))
        txtoperation.DisabledState.FillColor = Color.FromArgb(CByte(226), CByte(226), CByte(226))
        txtoperation.DisabledState.ForeColor = Color.FromArgb(CByte(138), CByte(138), CByte(138))
        txtoperation.DisabledState.PlaceholderForeColor = Color.FromArgb(CByte(138), CByte(138), CByte(138))
        txtoperation.FocusedState.BorderColor = Color.FromArgb(CByte(94), CByte(148), CByte(255))
        txtoperation.Font = New Font("Segoe UI", 9F)
        txtoperation.HoverState.BorderColor = Color.FromArgb(CByte(94), CByte(148), CByte(255))
        txtoperation.Location = New Point(210, 402)
        txtoperation.Name = "txtoperation"
        txtoperation.PlaceholderText = ""
        txtoperation.SelectedText = ""
        txtoperation.Size = New Size(440, 36)
        txtoperation.TabIndex = 17
        ' 
        ' Label11
        ' 
        Label11.BackColor = Color.Transparent
        Label11.Font = New Font("Segoe UI", 10F, FontStyle.Regular, GraphicsUnit.Point, CByte(238))
        Label11.Location = New Point(40, 452)
        Label11.Name = "Label11"
        Label11.Size = New Size(165, 28)
        Label11.TabIndex = 18
        Label11.Text = "Notes:"
        Label11.TextAlign = ContentAlignment.MiddleLeft
        ' 
        ' txtnotes
        ' 
        txtnotes.BorderRadius = 5
        txtnotes.Cursor = Cursors.IBeam
        txtnotes.DefaultText = ""
        txtnotes.DisabledState.BorderColor = Color.FromArgb(CByte(208), CByte(208), CByte(208))
        txtnotes.DisabledState.FillColor = Color.FromArgb(CByte(226), CByte(226), CByte(226))
        txtnotes.DisabledState.ForeColor = Color.FromArgb(CByte(138), CByte(138), CByte(138))
        txtnotes.DisabledState.PlaceholderForeColor = Color.FromArgb(CByte(138), CByte(138), CByte(138))
        txtnotes.FocusedState.BorderColor = Color.FromArgb(CByte(94), CByte(148), CByte(255))
        txtnotes.Font = New Font("Segoe UI", 9F)
        txtnotes.HoverState.BorderColor = Color.FromArgb(CByte(94), CByte(148), CByte(255))
        txtnotes.Location = New Point(210, 448)
        txtnotes.Name = "txtnotes"
        txtnotes.PlaceholderText = ""
        txtnotes.SelectedText = ""
        txtnotes.Size = New Size(440, 36)
        txtnotes.TabIndex = 19
        ' 
        ' Label12
        ' 
        Label12.BackColor = Color.Transparent
        Label12.Font = New Font("Segoe UI", 10F, FontStyle.Regular, GraphicsUnit.Point, CByte(238))
        Label12.Location = New Point(40, 498)
        Label12.Name = "Label12"
        Label12.Size = New Size(165, 28)
        Label12.TabIndex = 20
        Label12.Text = "File attached:"
        Label12.TextAlign = ContentAlignment.MiddleLeft
        ' 
        ' txtFileAttached
        ' 
        txtFileAttached.BorderRadius = 5
        txtFileAttached.Cursor = Cursors.IBeam
        txtFileAttached.DefaultText = ""
        txtFileAttached.DisabledState.BorderColor = Color.FromArgb(CByte(208), CByte(208), CByte(208))
        txtFileAttached.DisabledState.FillColor = Color.FromArgb(CByte(226), CByte(226), CByte(226))
        txtFileAttached.DisabledState.ForeColor = Color.FromArgb(CByte(138), CByte(138), CByte(138))
        txtFileAttached.DisabledState.PlaceholderForeColor = Color.FromArgb(CByte(138), CByte(138), CByte(138))
        txtFileAttached.FocusedState.BorderColor = Color.FromArgb(CByte(94), CByte(148), CByte(255))
        txtFileAttached.Font = New Font("Segoe UI", 9F)
        txtFileAttached.HoverState.BorderColor = Color.FromArgb(CByte(94), CByte(148), CByte(255))
        txtFileAttached.Location = New Point(210, 494)
        txtFileAttached.Name = "txtFileAttached"
        txtFileAttached.PlaceholderText = ""
        txtFileAttached.ReadOnly = True
        txtFileAttached.SelectedText = ""
        txtFileAttached.Size = New Size(390, 36)
        txtFileAttached.TabIndex = 21
        ' 
        ' btnuploadattach
        ' 
        btnuploadattach.BorderRadius = 5
        btnuploadattach.DisabledState.BorderColor = Color.DarkGray
        btnuploadattach.DisabledState.CustomBorderColor = Color.DarkGray
        btnuploadattach.DisabledState.FillColor = Color.FromArgb(CByte(169), CByte(169), CByte(169))
        btnuploadattach.DisabledState.ForeColor = Color.FromArgb(CByte(141), CByte(141), CByte(141))
        btnuploadattach.Font = New Font("Segoe UI", 9F)
        btnuploadattach.ForeColor = Color.White
        btnuploadattach.Location = New Point(606, 494)
        btnuploadattach.Name = "btnuploadattach"
        btnuploadattach.Size = New Size(44, 36)
        btnuploadattach.TabIndex = 22
        btnuploadattach.Text = "..."
        ' 
        ' Guna2Button3
        ' 
        Guna2Button3.BorderRadius = 5
        Guna2Button3.DisabledState.BorderColor = Color.DarkGray
        Guna2Button3.DisabledState.CustomBorderColor = Color.DarkGray
        Guna2Button3.DisabledState.FillColor = Color.FromArgb(CByte(169), CByte(169), CByte(169))
        Guna2Button3.DisabledState.ForeColor = Color.FromArgb(CByte(141), CByte(141), CByte(141))
        Guna2Button3.Font = New Font("Segoe UI", 9F)
        Guna2Button3.ForeColor = Color.White
        Guna2Button3.Location = New Point(374, 570)
        Guna2Button3.Name = "Guna2Button3"
        Guna2Button3.Size = New Size(150, 45)
        Guna2Button3.TabIndex = 23
        Guna2Button3.Text = "Cancel"
        ' 
        ' btnsavedata
        ' 
        btnsavedata.BorderRadius = 5
        btnsavedata.DisabledState.BorderColor = Color.DarkGray
        btnsavedata.DisabledState.CustomBorderColor = Color.DarkGray
        btnsavedata.DisabledState.FillColor = Color.FromArgb(CByte(169), CByte(169), CByte(169))
        btnsavedata.DisabledState.ForeColor = Color.FromArgb(CByte(141), CByte(141), CByte(141))
        btnsavedata.Font = New Font("Segoe UI", 9F)
        btnsavedata.ForeColor = Color.White
        btnsavedata.Location = New Point(530, 570)
        btnsavedata.Name = "btnsavedata"
        btnsavedata.Size = New Size(150, 45)
        btnsavedata.TabIndex = 24
        btnsavedata.Text = "Save"
        ' 
        ' haccp_plan_panel
        ' 
        haccp_plan_panel.Controls.Add(Guna2Button4)
        haccp_plan_panel.Controls.Add(Guna2Button2)
        haccp_plan_panel.Controls.Add(hfile)
        haccp_plan_panel.Controls.Add(Guna2Button1)
        haccp_plan_panel.Controls.Add(Label22)
        haccp_plan_panel.Controls.Add(hnotes)
        haccp_plan_panel.Controls.Add(Label21)
        haccp_plan_panel.Controls.Add(hoperater)
        haccp_plan_panel.Controls.Add(Label16)
        haccp_plan_panel.Controls.Add(hprioritet)
        haccp_plan_panel.Controls.Add(Label15)
        haccp_plan_panel.Controls.Add(hdatetimepicker)
        haccp_plan_panel.Controls.Add(Label14)
        haccp_plan_panel.Controls.Add(hdocname)
        haccp_plan_panel.Controls.Add(Label13)
        haccp_plan_panel.Controls.Add(hstatus)
        haccp_plan_panel.Controls.Add(Label8)
        haccp_plan_panel.Controls.Add(PictureBox3)
        haccp_plan_panel.FillColor = Color.FromArgb(CByte(248), CByte(249), CByte(251))
        haccp_plan_panel.Location = New Point(0, 0)
        haccp_plan_panel.Name = "haccp_plan_panel"
        haccp_plan_panel.Size = New Size(720, 640)
        haccp_plan_panel.TabIndex = 25
        haccp_plan_panel.Visible = False
        ' 
        ' PictureBox3
        ' 
        PictureBox3.Location = New Point(20, 16)
        PictureBox3.Name = "PictureBox3"
        PictureBox3.Size = New Size(41, 41)
        PictureBox3.SizeMode = PictureBoxSizeMode.StretchImage
        PictureBox3.TabIndex = 0
        PictureBox3.TabStop = False
        ' 
        ' Label8
        ' 
        Label8.AutoSize = True
        Label8.Font = New Font("Segoe UI Semibold", 14F, FontStyle.Bold, GraphicsUnit.Point, CByte(0))
        Label8.Location = New Point(70, 24)
        Label8.Name = "Label8"
        Label8.Size = New Size(300, 25)
        Label8.TabIndex = 1
        Label8.Text = "HACCP plan"
        ' 
        ' hstatus
        ' 
        hstatus.BackColor = Color.FromArgb(CByte(248), CByte(249), CByte(251))
        hstatus.BorderStyle = BorderStyle.None
        hstatus.Font = New Font("Segoe UI", 9F)
        hstatus.ForeColor = Color.DimGray
        hstatus.Location = New Point(22, 70)
        hstatus.Multiline = True
        hstatus.Name = "hstatus"
        hstatus.ReadOnly = True
        hstatus.Size = New Size(676, 36)
        hstatus.TabIndex = 2
        hstatus.TabStop = False
        hstatus.Text = "Upload the HACCP plan as a PDF document. Saving a plan under a name that already exists stores it as the next version."
        ' 
        ' Label13
        ' 
        Label13.BackColor = Color.Transparent
        Label13.Font = New Font("Segoe UI", 10F, FontStyle.Regular, GraphicsUnit.Point, CByte(238))
        Label13.Location = New Point(40, 120)
        Label13.Name = "Label13"
        Label13.Size = New Size(165, 28)
        Label13.TabIndex = 3
        Label13.Text = "Document name:"
        Label13.TextAlign = ContentAlignment.MiddleLeft
        ' 
        ' hdocname
        ' 
        hdocname.BorderRadius = 5
        hdocname.Cursor = Cursors.IBeam
        hdocname.DefaultText = ""
        hdocname.DisabledState.BorderColor = Color.FromArgb(CByte(208), CByte(208), CByte(208))
        hdocname.DisabledState.FillColor = Color.FromArgb(CByte(226), CByte(226), CByte(226))
        hdocname.DisabledState.ForeColor = Color.FromArgb(CByte(138), CByte(138), CByte(138))
        hdocname.DisabledState.PlaceholderForeColor = Color.FromArgb(CByte(138), CByte(138), CByte(138))
        hdocname.FocusedState.BorderColor = Color.FromArgb(CByte(94), CByte(148), CByte(255))
        hdocname.Font = New Font("Segoe UI", 9F)
        hdocname.HoverState.BorderColor = Color.FromArgb(CByte(94), CByte(148), CByte(255))
        hdocname.Location = New Point(210, 116)
        hdocname.Name = "hdocname"
        hdocname.PlaceholderText = ""
        hdocname.SelectedText = ""
        hdocname.Size = New Size(440, 36)
        hdocname.TabIndex = 4
        ' 
        ' Label14
        ' 
        Label14.BackColor = Color.Transparent
        Label14.Font = New Font("Segoe UI", 10F, FontStyle.Regular, GraphicsUnit.Point, CByte(238))
        Label14.Location = New Point(40, 166)
        Label14.Name = "Label14"
        Label14.Size = New Size(165, 28)
        Label14.TabIndex = 5
        Label14.Text = "Sample date:"
        Label14.TextAlign = ContentAlignment.MiddleLeft
        ' 
        ' hdatetimepicker
        ' 
        hdatetimepicker.BorderRadius = 5
        hdatetimepicker.Checked = True
        hdatetimepicker.FillColor = Color.White
        hdatetimepicker.Font = New Font("Segoe UI", 9F)
        hdatetimepicker.Format = DateTimePickerFormat.[Long]
        hdatetimepicker.Location = New Point(210, 162)
        hdatetimepicker.MaxDate = New Date(9998, 12, 31, 0, 0, 0, 0)
        hdatetimepicker.MinDate = New Date(1753, 1, 1, 0, 0, 0, 0)
        hdatetimepicker.Name = "hdatetimepicker"
        hdatetimepicker.Size = New Size(440, 36)
        hdatetimepicker.TabIndex = 6
        ' 
        ' Label15
        ' 
        Label15.BackColor = Color.Transparent
        Label15.Font = New Font("Segoe UI", 10F, FontStyle.Regular, GraphicsUnit.Point, CByte(238))
        Label15.Location = New Point(40, 212)
        Label15.Name = "Label15"
        Label15.Size = New Size(165, 28)
        Label15.TabIndex = 7
        Label15.Text = "Priority:"
        Label15.TextAlign = ContentAlignment.MiddleLeft
        ' 
        ' hprioritet
        ' 
        hprioritet.BackColor = Color.Transparent
        hprioritet.BorderRadius = 5
        hprioritet.DrawMode = DrawMode.OwnerDrawFixed
        hprioritet.DropDownStyle = ComboBoxStyle.DropDownList
        hprioritet.FocusedColor = Color.FromArgb(CByte(94), CByte(148), CByte(255))
        hprioritet.FocusedState.BorderColor = Color.FromArgb(CByte(94), CByte(148), CByte(255))
        hprioritet.Font = New Font("Segoe UI", 10F)
        hprioritet.ForeColor = Color.FromArgb(CByte(68), CByte(88), CByte(112))
        hprioritet.ItemHeight = 30
        hprioritet.Items.AddRange(New Object() {"Low", "Medium", "High"})
        hprioritet.Location = New Point(210, 208)
        hprioritet.Name = "hprioritet"
        hprioritet.Size = New Size(440, 36)
        hprioritet.TabIndex = 8
        ' 
        ' Label16
        ' 
        Label16.BackColor = Color.Transparent
        Label16.Font = New Font("Segoe UI", 10F, FontStyle.Regular, GraphicsUnit.Point, CByte(238))
        Label16.Location = New Point(40, 258)
        Label16.Name = "Label16"
        Label16.Size = New Size(165, 28)
        Label16.TabIndex = 9
        Label16.Text = "Operator:"
        Label16.TextAlign = ContentAlignment.MiddleLeft
        ' 
        ' hoperater
        ' 
        hoperater.BorderRadius = 5
        hoperater.Cursor = Cursors.IBeam
        hoperater.DefaultText = ""
        hoperater.DisabledState.BorderColor = Color.FromArgb(CByte(208), CByte(208), CByte(208))
        hoperater.DisabledState.FillColor = Color.FromArgb(CByte(226), CByte(226), CByte(226))
        hoperater.DisabledState.ForeColor = Color.FromArgb(CByte(138), CByte(138), CByte(138))
        hoperater.DisabledState.PlaceholderForeColor = Color.FromArgb(CByte(138), CByte(138), CByte(138))
        hoperater.FocusedState.BorderColor = Color.FromArgb(CByte(94), CByte(148), CByte(255))
        hoperater.Font = New Font("Segoe UI", 9F)
        hoperater.HoverState.BorderColor = Color.FromArgb(CByte(94), CByte(148), CByte(255))
        hoperater.Location = New Point(210, 254)
        hoperater.Name = "hoperater"
        hoperater.PlaceholderText = ""
        hoperater.SelectedText = ""
        hoperater.Size = New Size(440, 36)
        hoperater.TabIndex = 10
        ' 
        ' Label21
        ' 
        Label21.BackColor = Color.Transparent
        Label21.Font = New Font("Segoe UI", 10F, FontStyle.Regular, GraphicsUnit.Point, CByte(238))
        Label21.Location = New Point(40, 304)
        Label21.Name = "Label21"
        Label21.Size = New Size(165, 28)
        Label21.TabIndex = 11
        Label21.Text = "Notes:"
        Label21.TextAlign = ContentAlignment.MiddleLeft
        ' 
        ' hnotes
        ' 
        hnotes.BorderRadius = 5
        hnotes.Cursor = Cursors.IBeam
        hnotes.DefaultText = ""
        hnotes.DisabledState.BorderColor = Color.FromArgb(CByte(208), CByte(208), CByte(208))
        hnotes.DisabledState.FillColor = Color.FromArgb(CByte(226), CByte(226), CByte(226))
        hnotes.DisabledState.ForeColor = Color.FromArgb(CByte(138), CByte(138), CByte(138))
        hnotes.DisabledState.PlaceholderForeColor = Color.FromArgb(CByte(138), CByte(138), CByte(138))
        hnotes.FocusedState.BorderColor = Color.FromArgb(CByte(94), CByte(148), CByte(255))
        hnotes.Font = New Font("Segoe UI", 9F)
        hnotes.HoverState.BorderColor = Color.FromArgb(CByte(94), CByte(148), CByte(255))
        hnotes.Location = New Point(210, 300)
        hnotes.Name = "hnotes"
        hnotes.PlaceholderText = ""
        hnotes.SelectedText = ""
        hnotes.Size = New Size(440, 36)
        hnotes.TabIndex = 12
        ' 
        ' Label22
        ' 
        Label22.BackColor = Color.Transparent
        Label22.Font = New Font("Segoe UI", 10F, FontStyle.Regular, GraphicsUnit.Point, CByte(238))
        Label22.Location = New Point(40, 350)
        Label22.Name = "Label22"
        Label22.Size = New Size(165, 28)
        Label22.TabIndex = 13
        Label22.Text = "PDF document:"
        Label22.TextAlign = ContentAlignment.MiddleLeft
        ' 
        ' hfile
        ' 
        hfile.BorderRadius = 5
        hfile.Cursor = Cursors.IBeam
        hfile.DefaultText = ""
        hfile.DisabledState.BorderColor = Color.FromArgb(CByte(208), CByte(208), CByte(208))
        hfile.DisabledState.FillColor = Color.FromArgb(CByte(226), CByte(226), CByte(226))
        hfile.DisabledState.ForeColor = Color.FromArgb(CByte(138), CByte(138), CByte(138))
        hfile.DisabledState.PlaceholderForeColor = Color.FromArgb(CByte(138), CByte(138), CByte(138))
        hfile.FocusedState.BorderColor = Color.FromArgb(CByte(94), CByte(148), CByte(255))
        hfile.Font = New Font("Segoe UI", 9F)
        hfile.HoverState.BorderColor = Color.FromArgb(CByte(94), CByte(148), CByte(255))
        hfile.Location = New Point(210, 346)
        hfile.Name = "hfile"
        hfile.PlaceholderText = ""
        hfile.ReadOnly = True
        hfile.SelectedText = ""
        hfile.Size = New Size(390, 36)
        hfile.TabIndex = 14
        ' 
        ' Guna2Button1
        ' 
        Guna2Button1.BorderRadius = 5
        Guna2Button1.DisabledState.BorderColor = Color.DarkGray
        Guna2Button1.DisabledState.CustomBorderColor = Color.DarkGray
        Guna2Button1.DisabledState.FillColor = Color.FromArgb(CByte(169), CByte(169), CByte(169))
        Guna2Button1.DisabledState.ForeColor = Color.FromArgb(CByte(141), CByte(141), CByte(141))
        Guna2Button1.Font = New Font("Segoe UI", 9F)
        Guna2Button1.ForeColor = Color.White
        Guna2Button1.Location = New Point(606, 346)
        Guna2Button1.Name = "Guna2Button1"
        Guna2Button1.Size = New Size(44, 36)
        Guna2Button1.TabIndex = 15
        Guna2Button1.Text = "..."
        ' 
        ' Guna2Button2
        ' 
        Guna2Button2.BorderRadius = 5
        Guna2Button2.DisabledState.BorderColor = Color.DarkGray
        Guna2Button2.DisabledState.CustomBorderColor = Color.DarkGray
        Guna2Button2.DisabledState.FillColor = Color.FromArgb(CByte(169), CByte(169), CByte(169))
        Guna2Button2.DisabledState.ForeColor = Color.FromArgb(CByte(141), CByte(141), CByte(141))
        Guna2Button2.Font = New Font("Segoe UI", 9F)
        Guna2Button2.ForeColor = Color.White
        Guna2Button2.Location = New Point(374, 570)
        Guna2Button2.Name = "Guna2Button2"
        Guna2Button2.Size = New Size(150, 45)
        Guna2Button2.TabIndex = 16
        Guna2Button2.Text = "Cancel"
        ' 
        ' Guna2Button4
        ' 
        Guna2Button4.BorderRadius = 5
        Guna2Button4.DisabledState.BorderColor = Color.DarkGray
        Guna2Button4.DisabledState.CustomBorderColor = Color.DarkGray
        Guna2Button4.DisabledState.FillColor = Color.FromArgb(CByte(169), CByte(169), CByte(169))
        Guna2Button4.DisabledState.ForeColor = Color.FromArgb(CByte(141), CByte(141), CByte(141))
        Guna2Button4.Font = New Font("Segoe UI", 9F)
        Guna2Button4.ForeColor = Color.White
        Guna2Button4.Location = New Point(530, 570)
        Guna2Button4.Name = "Guna2Button4"
        Guna2Button4.Size = New Size(150, 45)
        Guna2Button4.TabIndex = 17
        Guna2Button4.Text = "Save"
        ' 
        ' hacpp_record_panel
        ' 
        hacpp_record_panel.Controls.Add(Guna2Button7)
        hacpp_record_panel.Controls.Add(Guna2Button6)
        hacpp_record_panel.Controls.Add(txhacprecinsert)
        hacpp_record_panel.Controls.Add(Guna2Button5)
        hacpp_record_panel.Controls.Add(Label24)
        hacpp_record_panel.Controls.Add(Guna2TextBox3)
        hacpp_record_panel.Controls.Add(Label23)
        hacpp_record_panel.Controls.Add(operatortxt)
        hacpp_record_panel.Controls.Add(Label20)
        hacpp_record_panel.Controls.Add(Guna2ComboBox1)
        hacpp_record_panel.Controls.Add(Label19)
        hacpp_record_panel.Controls.Add(recort_datapicker)
        hacpp_record_panel.Controls.Add(Label18)
        hacpp_record_panel.Controls.Add(Guna2TextBox4)
        hacpp_record_panel.Controls.Add(Label17)
        hacpp_record_panel.Controls.Add(TextBox1)
        hacpp_record_panel.Controls.Add(Label25)
        hacpp_record_panel.Controls.Add(PictureBox4)
        hacpp_record_panel.FillColor = Color.FromArgb(CByte(248), CByte(249), CByte(251))
        hacpp_record_panel.Location = New Point(0, 0)
        hacpp_record_panel.Name = "hacpp_record_panel"
        hacpp_record_panel.Size = New Size(720, 640)
        hacpp_record_panel.TabIndex = 26
        hacpp_record_panel.Visible = False
        ' 
        ' PictureBox4
        ' 
        PictureBox4.Location = New Point(20, 16)
        PictureBox4.Name = "PictureBox4"
        PictureBox4.Size = New Size(41, 41)
        PictureBox4.SizeMode = PictureBoxSizeMode.StretchImage
        PictureBox4.TabIndex = 0
        PictureBox4.TabStop = False
        ' 
        ' Label25
        ' 
        Label25.AutoSize = True
        Label25.Font = New Font("Segoe UI Semibold", 14F, FontStyle.Bold, GraphicsUnit.Point, CByte(0))
        Label25.Location = New Point(70, 24)
        Label25.Name = "Label25"
        Label25.Size = New Size(300, 25)
        Label25.TabIndex = 1
        Label25.Text = "HACCP record"
        ' 
        ' TextBox1
        ' 
        TextBox1.BackColor = Color.FromArgb(CByte(248), CByte(249), CByte(251))
        TextBox1.BorderStyle = BorderStyle.None
        TextBox1.Font = New Font("Segoe UI", 9F)
        TextBox1.ForeColor = Color.DimGray
        TextBox1.Location = New Point(22, 70)
        TextBox1.Multiline = True
        TextBox1.Name = "TextBox1"
        TextBox1.ReadOnly = True
        TextBox1.Size = New Size(676, 36)
        TextBox1.TabIndex = 2
        TextBox1.TabStop = False
        TextBox1.Text = "Add a HACCP record. The attached file is optional."
        ' 
        ' Label17
        ' 
        Label17.BackColor = Color.Transparent
        Label17.Font = New Font("Segoe UI", 10F, FontStyle.Regular, GraphicsUnit.Point, CByte(238))
        Label17.Location = New Point(40, 120)
        Label17.Name = "Label17"
        Label17.Size = New Size(165, 28)
        Label17.TabIndex = 3
        Label17.Text = "Record name:"
        Label17.TextAlign = ContentAlignment.MiddleLeft
        ' 
        ' Guna2TextBox4
        ' 
        Guna2TextBox4.BorderRadius = 5
        Guna2TextBox4.Cursor = Cursors.IBeam
        Guna2TextBox4.DefaultText = ""
        Guna2TextBox4.DisabledState.BorderColor = Color.FromArgb(CByte(208), CByte(208), CByte(208))
        Guna2TextBox4.DisabledState.FillColor = Color.FromArgb(CByte(226), CByte(226), CByte(226))
        Guna2TextBox4.DisabledState.ForeColor = Color.FromArgb(CByte(138), CByte(138), CByte(138))
        Guna2TextBox4.DisabledState.PlaceholderForeColor = Color.FromArgb(CByte(138), CByte(138), CByte(138))
        Guna2TextBox4.FocusedState.BorderColor = Color.FromArgb(CByte(94), CByte(148), CByte(255))
        Guna2TextBox4.Font = New Font("Segoe UI", 9F)
        Guna2TextBox4.HoverState.BorderColor = Color.FromArgb(CByte(94), CByte(148), CByte(255))
        Guna2TextBox4.Location = New Point(210, 116)
        Guna2TextBox4.Name = "Guna2TextBox4"
        Guna2TextBox4.PlaceholderText = ""
        Guna2TextBox4.SelectedText = ""
        Guna2TextBox4.Size = New Size(440, 36)
        Guna2TextBox4.TabIndex = 4
        ' 
        ' Label18
        ' 
        Label18.BackColor = Color.Transparent
        Label18.Font = New Font("Segoe UI", 10F, FontStyle.Regular, GraphicsUnit.Point, CByte(238))
        Label18.Location = New Point(40, 166)
        Label18.Name = "Label18"
        Label18.Size = New Size(165, 28)
        Label18.TabIndex = 5
        Label18.Text = "Date:"
        Label18.TextAlign = ContentAlignment.MiddleLeft
        ' 
        ' recort_datapicker
        ' 
        recort_datapicker.BorderRadius = 5
        recort_datapicker.Checked = True
        recort_datapicker.FillColor = Color.White
        recort_datapicker.Font = New Font("Segoe UI", 9F)
        recort_datapicker.Format = DateTimePickerFormat.[Long]
        recort_datapicker.Location = New Point(210, 162)
        recort_datapicker.MaxDate = New Date(9998, 12, 31, 0, 0, 0, 0)
        recort_datapicker.MinDate = New Date(1753, 1, 1, 0, 0, 0, 0)
        recort_datapicker.Name = "recort_datapicker"
        recort_datapicker.Size = New Size(440, 36)
        recort_datapicker.TabIndex = 6
        ' 
        ' Label19
        ' 
        Label19.BackColor = Color.Transparent
        Label19.Font = New Font("Segoe UI", 10F, FontStyle.Regular, GraphicsUnit.Point, CByte(238))
        Label19.Location = New Point(40, 212)
        Label19.Name = "Label19"
        Label19.Size = New Size(165, 28)
        Label19.TabIndex = 7
        Label19.Text = "Priority:"
        Label19.TextAlign = ContentAlignment.MiddleLeft
        ' 
        ' Guna2ComboBox1
        ' 
        Guna2ComboBox1.BackColor = Color.Transparent
        Guna2ComboBox1.BorderRadius = 5
        Guna2ComboBox1.DrawMode = DrawMode.OwnerDrawFixed
        Guna2ComboBox1.DropDownStyle = ComboBoxStyle.DropDownList
        Guna2ComboBox1.FocusedColor = Color.FromArgb(CByte(94), CByte(148), CByte(255))
        Guna2ComboBox1.FocusedState.BorderColor = Color.FromArgb(CByte(94), CByte(148), CByte(255))
        Guna2ComboBox1.Font = New Font("Segoe UI", 10F)
        Guna2ComboBox1.ForeColor = Color.FromArgb(CByte(68), CByte(88), CByte(112))
        Guna2ComboBox1.ItemHeight = 30
        Guna2ComboBox1.Items.AddRange(New Object() {"Low", "Medium", "High"})
        Guna2ComboBox1.Location = New Point(210, 208)
        Guna2ComboBox1.Name = "Guna2ComboBox1"
        Guna2ComboBox1.Size = New Size(440, 36)
        Guna2ComboBox1.TabIndex = 8
        ' 
        ' Label20
        ' 
        Label20.BackColor = Color.Transparent
        Label20.Font = New Font("Segoe UI", 10F, FontStyle.Regular, GraphicsUnit.Point, CByte(238))
        Label20.Location = New Point(40, 258)
        Label20.Name = "Label20"
        Label20.Size = New Size(165, 28)
        Label20.TabIndex = 9
        Label20.Text = "Operator:"
        Label20.TextAlign = ContentAlignment.MiddleLeft
        ' 
        ' operatortxt
        ' 
        operatortxt.BorderRadius = 5
        operatortxt.Cursor = Cursors.IBeam
        operatortxt.DefaultText = ""
        operatortxt.DisabledState.BorderColor = Color.FromArgb(CByte(208), CByte(208), CByte(208))
        operatortxt.DisabledState.FillColor = Color.FromArgb(CByte(226), CByte(226), CByte(226))
        operatortxt.DisabledState.ForeColor = Color.FromArgb(CByte(138), CByte(138), CByte(138))
        operatortxt.DisabledState.PlaceholderForeColor = Color.FromArgb(CByte(138), CByte(138), CByte(138))
        operatortxt.FocusedState.BorderColor = Color.FromArgb(CByte(94), CByte(148), CByte(255))
        operatortxt.Font = New Font("Segoe UI", 9F)
        operatortxt.HoverState.BorderColor = Color.FromArgb(CByte(94), CByte(148), CByte(255))
        operatortxt.Location = New Point(210, 254)
        operatortxt.Name = "operatortxt"
        operatortxt.PlaceholderText = ""
        operatortxt.SelectedText = ""
        operatortxt.Size = New Size(440, 36)
        operatortxt.TabIndex = 10
        ' 
        ' Label23
        ' 
        Label23.BackColor = Color.Transparent
        Label23.Font = New Font("Segoe UI", 10F, FontStyle.Regular, GraphicsUnit.Point, CByte(238))
        Label23.Location = New Point(40, 304)
        Label23.Name = "Label23"
        Label23.Size = New Size(165, 28)
        Label23.TabIndex = 11
        Label23.Text = "Notes:"
        Label23.TextAlign = ContentAlignment.MiddleLeft
        ' 
        ' Guna2TextBox3
        ' 
        Guna2TextBox3.BorderRadius = 5
        Guna2TextBox3.Cursor = Cursors.IBeam
        Guna2TextBox3.DefaultText = ""
        Guna2TextBox3.DisabledState.BorderColor = Color.FromArgb(CByte(208), CByte(208), CByte(208))
        Guna2TextBox3.DisabledState.FillColor = Color.FromArgb(CByte(226), CByte(226), CByte(226))
        Guna2TextBox3.DisabledState.ForeColor = Color.FromArgb(CByte(138), CByte(138), CByte(138))
        Guna2TextBox3.DisabledState.PlaceholderForeColor = Color.FromArgb(CByte(138), CByte(138), CByte(138))
        Guna2TextBox3.FocusedState.BorderColor = Color.FromArgb(CByte(94), CByte(148), CByte(255))
        Guna2TextBox3.Font = New Font("Segoe UI", 9F)
        Guna2TextBox3.HoverState.BorderColor = Color.FromArgb(CByte(94), CByte(148), CByte(255))
        Guna2TextBox3.Location = New Point(210, 300)
        Guna2TextBox3.Name = "Guna2TextBox3"
        Guna2TextBox3.PlaceholderText = ""
        Guna2TextBox3.SelectedText = ""
        Guna2TextBox3.Size = New Size(440, 36)
        Guna2TextBox3.TabIndex = 12
        ' 
        ' Label24
        ' 
        Label24.BackColor = Color.Transparent
        Label24.Font = New Font("Segoe UI", 10F, FontStyle.Regular, GraphicsUnit.Point, CByte(238))
        Label24.Location = New Point(40, 350)
        Label24.Name = "Label24"
        Label24.Size = New Size(165, 28)
        Label24.TabIndex = 13
        Label24.Text = "File attached:"
        Label24.TextAlign = ContentAlignment.MiddleLeft
        ' 
        ' txhacprecinsert
        ' 
        txhacprecinsert.BorderRadius = 5
        txhacprecinsert.Cursor = Cursors.IBeam
        txhacprecinsert.DefaultText = ""
        txhacprecinsert.DisabledState.BorderColor = Color.FromArgb(CByte(208), CByte(208), CByte(208))
        txhacprecinsert.DisabledState.FillColor = Color.FromArgb(CByte(226), CByte(226), CByte(226))
        txhacprecinsert.DisabledState.ForeColor = Color.FromArgb(CByte(138), CByte(138), CByte(138))
        txhacprecinsert.DisabledState.PlaceholderForeColor = Color.FromArgb(CByte(138), CByte(138), CByte(138))
        txhacprecinsert.FocusedState.BorderColor = Color.FromArgb(CByte(94), CByte(148), CByte(255))
        txhacprecinsert.Font = New Font("Segoe UI", 9F)
        txhacprecinsert.HoverState.BorderColor = Color.FromArgb(CByte(94), CByte(148), CByte(255))
        txhacprecinsert.Location = New Point(210, 346)
        txhacprecinsert.Name = "txhacprecinsert"
        txhacprecinsert.PlaceholderText = ""
        txhacprecinsert.ReadOnly = True
        txhacprecinsert.SelectedText = ""
        txhacprecinsert.Size = New Size(390, 36)
        txhacprecinsert.TabIndex = 14
        ' 
        ' Guna2Button5
        ' 
        Guna2Button5.BorderRadius = 5
        Guna2Button5.DisabledState.BorderColor = Color.DarkGray
        Guna2Button5.DisabledState.CustomBorderColor = Color.DarkGray
        Guna2Button5.DisabledState.FillColor = Color.FromArgb(CByte(169), CByte(169), CByte(169))
        Guna2Button5.DisabledState.ForeColor = Color.FromArgb(CByte(141), CByte(141), CByte(141))
        Guna2Button5.Font = New Font("Segoe UI", 9F)
        Guna2Button5.ForeColor = Color.White
        Guna2Button5.Location = New Point(606, 346)
        Guna2Button5.Name = "Guna2Button5"
        Guna2Button5.Size = New Size(44, 36)
        Guna2Button5.TabIndex = 15
        Guna2Button5.Text = "..."
        ' 
        ' Guna2Button6
        ' 
        Guna2Button6.BorderRadius = 5
        Guna2Button6.DisabledState.BorderColor = Color.DarkGray
        Guna2Button6.DisabledState.CustomBorderColor = Color.DarkGray
        Guna2Button6.DisabledState.FillColor = Color.FromArgb(CByte(169), CByte(169), CByte(169))
        Guna2Button6.DisabledState.ForeColor = Color.FromArgb(CByte(141), CByte(141), CByte(141))
        Guna2Button6.Font = New Font("Segoe UI", 9F)
        Guna2Button6.ForeColor = Color.White
        Guna2Button6.Location = New Point(374, 570)
        Guna2Button6.Name = "Guna2Button6"
        Guna2Button6.Size = New Size(150, 45)
        Guna2Button6.TabIndex = 16
        Guna2Button6.Text = "Cancel"
        ' 
        ' Guna2Button7
        ' 
        Guna2Button7.BorderRadius = 5
        Guna2Button7.DisabledState.BorderColor = Color.DarkGray
        Guna2Button7.DisabledState.CustomBorderColor = Color.DarkGray
        Guna2Button7.DisabledState.FillColor = Color.FromArgb(CByte(169), CByte(169), CByte(169))
        Guna2Button7.DisabledState.ForeColor = Color.FromArgb(CByte(141), CByte(141), CByte(141))
        Guna2Button7.Font = New Font("Segoe UI", 9F)
        Guna2Button7.ForeColor = Color.White
        Guna2Button7.Location = New Point(530, 570)
        Guna2Button7.Name = "Guna2Button7"
        Guna2Button7.Size = New Size(150, 45)
        Guna2Button7.TabIndex = 17
        Guna2Button7.Text = "Save"
        ' 
        ' haccp_operating_license_panel
        ' 
        haccp_operating_license_panel.Controls.Add(Guna2Button10)
        haccp_operating_license_panel.Controls.Add(Guna2Button9)
        haccp_operating_license_panel.Controls.Add(upoadlicense)
        haccp_operating_license_panel.Controls.Add(Guna2Button8)
        haccp_operating_license_panel.Controls.Add(Label34)
        haccp_operating_license_panel.Controls.Add(mailtxt)
        haccp_operating_license_panel.Controls.Add(Label33)
        haccp_operating_license_panel.Controls.Add(licnotes)
        haccp_operating_license_panel.Controls.Add(Label31)
        haccp_operating_license_panel.Controls.Add(status)
        haccp_operating_license_panel.Controls.Add(Label30)
        haccp_operating_license_panel.Controls.Add(validuntil)
        haccp_operating_license_panel.Controls.Add(issueddata)
        haccp_operating_license_panel.Controls.Add(Label29)
        haccp_operating_license_panel.Controls.Add(issuedby)
        haccp_operating_license_panel.Controls.Add(Label28)
        haccp_operating_license_panel.Controls.Add(txtLicenceNumber)
        haccp_operating_license_panel.Controls.Add(Label27)
        haccp_operating_license_panel.Controls.Add(licname)
        haccp_operating_license_panel.Controls.Add(Label26)
        haccp_operating_license_panel.Controls.Add(TextBox2)
        haccp_operating_license_panel.Controls.Add(Label32)
        haccp_operating_license_panel.Controls.Add(PictureBox5)
        haccp_operating_license_panel.FillColor = Color.FromArgb(CByte(248), CByte(249), CByte(251))
        haccp_operating_license_panel.Location = New Point(0, 0)
        haccp_operating_license_panel.Name = "haccp_operating_license_panel"
        haccp_operating_license_panel.Size = New Size(720, 640)
        haccp_operating_license_panel.TabIndex = 27
        haccp_operating_license_panel.Visible = False
        ' 
        ' PictureBox5
        ' 
        PictureBox5.Location = New Point(20, 16)
        PictureBox5.Name = "PictureBox5"
        PictureBox5.Size = New Size(41, 41)
        PictureBox5.SizeMode = PictureBoxSizeMode.StretchImage
        PictureBox5.TabIndex = 0
        PictureBox5.TabStop = False
        ' 
        ' Label32
        ' 
        Label32.AutoSize = True
        Label32.Font = New Font("Segoe UI Semibold", 14F, FontStyle.Bold, GraphicsUnit.Point, CByte(0))
        Label32.Location = New Point(70, 24)
        Label32.Name = "Label32"
        Label32.Size = New Size(300, 25)
        Label32.TabIndex = 1
        Label32.Text = "Operating licence"
        ' 
        ' TextBox2
        ' 
        TextBox2.BackColor = Color.FromArgb(CByte(248), CByte(249), CByte(251))
        TextBox2.BorderStyle = BorderStyle.None
        TextBox2.Font = New Font("Segoe UI", 9F)
        TextBox2.ForeColor = Color.DimGray
        TextBox2.Location = New Point(22, 70)
        TextBox2.Multiline = True
        TextBox2.Name = "TextBox2"
        TextBox2.ReadOnly = True
        TextBox2.Size = New Size(676, 36)
        TextBox2.TabIndex = 2
        TextBox2.TabStop = False
        TextBox2.Text = "Add an operating licence with its PDF document. Expiry reminders are sent to the e-mail address given here."
        ' 
        ' Label26
        ' 
        Label26.BackColor = Color.Transparent
        Label26.Font = New Font("Segoe UI", 10F, FontStyle.Regular, GraphicsUnit.Point, CByte(238))
        Label26.Location = New Point(40, 120)
        Label26.Name = "Label26"
        Label26.Size = New Size(165, 28)
        Label26.TabIndex = 3
        Label26.Text = "Licence name:"
        Label26.TextAlign = ContentAlignment.MiddleLeft
        ' 
        ' licname
        ' 
        licname.BorderRadius = 5
        licname.Cursor = Cursors.IBeam
        licname.DefaultText = ""
        licname.DisabledState.BorderColor = Color.FromArgb(CByte(208), CByte(208), CByte(208))
        licname.DisabledState.FillColor = Color.FromArgb(CByte(226), CByte(226), CByte(226))
        licname.DisabledState.ForeColor = Color.FromArgb(CByte(138), CByte(138), CByte(138))
        licname.DisabledState.PlaceholderForeColor = Color.FromArgb(CByte(138), CByte(138), CByte(138))
        licname.FocusedState.BorderColor = Color.FromArgb(CByte(94), CByte(148), CByte(255))
        licname.Font = New Font("Segoe UI", 9F)
        licname.HoverState.BorderColor = Color.FromArgb(CByte(94), CByte(148), CByte(255))
        licname.Location = New Point(210, 116)
        licname.Name = "licname"
        licname.PlaceholderText = ""
        licname.SelectedText = ""
        licname.Size = New Size(440, 36)
        licname.TabIndex = 4
        ' 
        ' Label27
        ' 
        Label27.BackColor = Color.Transparent
        Label27.Font = New Font("Segoe UI", 10F, FontStyle.Regular, GraphicsUnit.Point, CByte(238))
        Label27.Location = New Point(40, 166)
        Label27.Name = "Label27"
        Label27.Size = New Size(165, 28)
        Label27.TabIndex = 5
        Label27.Text = "Licence number:"
        Label27.TextAlign = ContentAlignment.MiddleLeft
        ' 
        ' txtLicenceNumber
        ' 
        txtLicenceNumber.BorderRadius = 5
        txtLicenceNumber.Cursor = Cursors.IBeam
        txtLicenceNumber.DefaultText = ""
        txtLicenceNumber.DisabledState.BorderColor = Color.FromArgb(CByte(208), CByte(208), CByte(208))
        txtLicenceNumber.DisabledState.FillColor = Color.FromArgb(CByte(226), CByte(226), CByte(226))
        txtLicenceNumber.DisabledState.ForeColor = Color.FromArgb(CByte(138), CByte(138), CByte(138))
        txtLicenceNumber.DisabledState.PlaceholderForeColor = Color.FromArgb(CByte(138), CByte(138), CByte(138))
        txtLicenceNumber.FocusedState.BorderColor = Color.FromArgb(CByte(94), CByte(148), CByte(255))
        txtLicenceNumber.Font = New Font("Segoe UI", 9F)
        txtLicenceNumber.HoverState.BorderColor = Color.FromArgb(CByte(94), CByte(148), CByte(255))
        txtLicenceNumber.Location = New Point(210, 162)
        txtLicenceNumber.Name = "txtLicenceNumber"
        txtLicenceNumber.PlaceholderText = ""
        txtLicenceNumber.SelectedText = ""
        txtLicenceNumber.Size = New Size(440, 36)
        txtLicenceNumber.TabIndex = 6
        ' 
        ' Label28
        ' 
        Label28.BackColor = Color.Transparent
        Label28.Font = New Font("Segoe UI", 10F, FontStyle.Regular, GraphicsUnit.Point, CByte(238))
        Label28.Location = New Point(40, 212)
        Label28.Name = "Label28"
        Label28.Size = New Size(165, 28)
        Label28.TabIndex = 7
        Label28.Text = "Issued by:"
        Label28.TextAlign = ContentAlignment.MiddleLeft
        ' 
        ' issuedby
        ' 
        issuedby.BorderRadius = 5
        issuedby.Cursor = Cursors.IBeam
        issuedby.DefaultText = ""
        issuedby.DisabledState.BorderColor = Color.FromArgb(CByte(208), CByte(208), CByte(208))
        issuedby.DisabledState.FillColor = Color.FromArgb(CByte(226), CByte(226), CByte(226))
        issuedby.DisabledState.ForeColor = Color.FromArgb(CByte(138), CByte(138), CByte(138))
        issuedby.DisabledState.PlaceholderForeColor = Color.FromArgb(CByte(138), CByte(138), CByte(138))
        issuedby.FocusedState.BorderColor = Color.FromArgb(CByte(94), CByte(148), CByte(255))
        issuedby.Font = New Font("Segoe UI", 9F)
        issuedby.HoverState.BorderColor = Color.FromArgb(CByte(94), CByte(148), CByte(255))
        issuedby.Location = New Point(210, 208)
        issuedby.Name = "issuedby"
        issuedby.PlaceholderText = ""
        issuedby.SelectedText = ""
        issuedby.Size = New Size(440, 36)
        issuedby.TabIndex = 8
        ' 
        ' Label29
        ' 
        Label29.BackColor = Color.Transparent
        Label29.Font = New Font("Segoe UI", 10F, FontStyle.Regular, GraphicsUnit.Point, CByte(238))
        Label29.Location = New Point(40, 258)
        Label29.Name = "Label29"
        Label29.Size = New Size(165, 28)
        Label29.TabIndex = 9
        Label29.Text = "Issued / valid until:"
        Label29.TextAlign = ContentAlignment.MiddleLeft
        ' 
        ' issueddata
        ' 
        issueddata.BorderRadius = 5
        issueddata.Checked = True
        issueddata.FillColor = Color.White
        issueddata.Font = New Font("Segoe UI", 9F)
        issueddata.Format = DateTimePickerFormat.[Long]
        issueddata.Location = New Point(210, 254)
        issueddata.MaxDate = New Date(9998, 12, 31, 0, 0, 0, 0)
        issueddata.MinDate = New Date(1753, 1, 1, 0, 0, 0, 0)
        issueddata.Name = "issueddata"
        issueddata.Size = New Size(215, 36)
        issueddata.TabIndex = 10
        ' 
        ' validuntil
        ' 
        validuntil.BorderRadius = 5
        validuntil.Checked = True
        validuntil.FillColor = Color.White
        validuntil.Font = New Font("Segoe UI", 9F)
        validuntil.Format = DateTimePickerFormat.[Long]
        validuntil.Location = New Point(435, 254)
        validuntil.MaxDate = New Date(9998, 12, 31, 0, 0, 0, 0)
        validuntil.MinDate = New Date(1753, 1, 1, 0, 0, 0, 0)
        validuntil.Name = "validuntil"
        validuntil.Size = New Size(215, 36)
        validuntil.TabIndex = 11
        ' 
        ' Label30
        ' 
        Label30.BackColor = Color.Transparent
        Label30.Font = New Font("Segoe UI", 10F, FontStyle.Regular, GraphicsUnit.Point, CByte(238))
        Label30.Location = New Point(40, 304)
        Label30.Name = "Label30"
        Label30.Size = New Size(165, 28)
        Label30.TabIndex = 12
        Label30.Text = "Status:"
        Label30.TextAlign = ContentAlignment.MiddleLeft
        ' 
        ' status
        ' 
        status.BackColor = Color.Transparent
        status.BorderRadius = 5
        status.DrawMode = DrawMode.OwnerDrawFixed
        status.DropDownStyle = ComboBoxStyle.DropDownList
        status.FocusedColor = Color.FromArgb(CByte(94), CByte(148), CByte(255))
        status.FocusedState.BorderColor = Color.FromArgb(CByte(94), CByte(148), CByte(255))
        status.Font = New Font("Segoe UI", 10F)
        status.ForeColor = Color.FromArgb(CByte(68), CByte(88), CByte(112))
        status.ItemHeight = 30
        status.Location = New Point(210, 300)
        status.Name = "status"
        status.Size = New Size(440, 36)
        status.TabIndex = 13
        ' 
        ' Label31
        ' 
        Label31.BackColor = Color.Transparent
        Label31.Font = New Font("Segoe UI", 10F, FontStyle.Regular, GraphicsUnit.Point, CByte(238))
        Label31.Location = New Point(40, 350)
        Label31.Name = "Label31"
        Label31.Size = New Size(165, 28)
        Label31.TabIndex = 14
        Label31.Text = "Notes:"
        Label31.TextAlign = ContentAlignment.MiddleLeft
        ' 
        ' licnotes
        ' 
        licnotes.BorderRadius = 5
        licnotes.Cursor = Cursors.IBeam
        licnotes.DefaultText = ""
        licnotes.DisabledState.BorderColor = Color.FromArgb(CByte(208), CByte(208), CByte(208))
        licnotes.DisabledState.FillColor = Color.FromArgb(CByte(226), CByte(226), CByte(226))
        licnotes.DisabledState.ForeColor = Color.FromArgb(CByte(138), CByte(138), CByte(138))
        licnotes.DisabledState.PlaceholderForeColor = Color.FromArgb(CByte(138), CByte(138), CByte(138))
        licnotes.FocusedState.BorderColor = Color.FromArgb(CByte(94), CByte(148), CByte(255))
        licnotes.Font = New Font("Segoe UI", 9F)
        licnotes.HoverState.BorderColor = Color.FromArgb(CByte(94), CByte(148), CByte(255))
        licnotes.Location = New Point(210, 346)
        licnotes.Name = "licnotes"
        licnotes.PlaceholderText = ""
        licnotes.SelectedText = ""
        licnotes.Size = New Size(440, 36)
        licnotes.TabIndex = 15
        ' 
        ' Label33
        ' 
        Label33.BackColor = Color.Transparent
        Label33.Font = New Font("Segoe UI", 10F, FontStyle.Regular, GraphicsUnit.Point, CByte(238))
        Label33.Location = New Point(40, 396)
        Label33.Name = "Label33"
        Label33.Size = New Size(165, 28)
        Label33.TabIndex = 16
        Label33.Text = "E-mail:"
        Label33.TextAlign = ContentAlignment.MiddleLeft
        ' 
        ' mailtxt
        ' 
        mailtxt.BorderRadius = 5
        mailtxt.Cursor = Cursors.IBeam
        mailtxt.DefaultText = ""
        mailtxt.DisabledState.BorderColor = Color.FromArgb(CByte(208), CByte(208), CByte(208))
        mailtxt.DisabledState.FillColor = Color.FromArgb(CByte(226), CByte(226), CByte(226))
        mailtxt.DisabledState.ForeColor = Color.FromArgb(CByte(138), CByte(138), CByte(138))
        mailtxt.DisabledState.PlaceholderForeColor = Color.FromArgb(CByte(138), CByte(138), CByte(138))
        mailtxt.FocusedState.BorderColor = Color.FromArgb(CByte(94), CByte(148), CByte(255))
        mailtxt.Font = New Font("Segoe UI", 9F)
        mailtxt.HoverState.BorderColor = Color.FromArgb(CByte(94), CByte(148), CByte(255))
        mailtxt.Location = New Point(210, 392)
        mailtxt.Name = "mailtxt"
        mailtxt.PlaceholderText = ""
        mailtxt.SelectedText = ""
        mailtxt.Size = New Size(440, 36)
        mailtxt.TabIndex = 17
        ' 
        ' Label34
        ' 
        Label34.BackColor = Color.Transparent
        Label34.Font = New Font("Segoe UI", 10F, FontStyle.Regular, GraphicsUnit.Point, CByte(238))
        Label34.Location = New Point(40, 442)
        Label34.Name = "Label34"
        Label34.Size = New Size(165, 28)
        Label34.TabIndex = 18
        Label34.Text = "PDF document:"
        Label34.TextAlign = ContentAlignment.MiddleLeft
        ' 
        ' upoadlicense
        ' 
        upoadlicense.BorderRadius = 5
        upoadlicense.Cursor = Cursors.IBeam
        upoadlicense.DefaultText = ""
        upoadlicense.DisabledState.BorderColor = Color.FromArgb(CByte(208), CByte(208), CByte(208))
        upoadlicense.DisabledState.FillColor = Color.FromArgb(CByte(226), CByte(226), CByte(226))
        upoadlicense.DisabledState.ForeColor = Color.FromArgb(CByte(138), CByte(138), CByte(138))
        upoadlicense.DisabledState.PlaceholderForeColor = Color.FromArgb(CByte(138), CByte(138), CByte(138))
        upoadlicense.FocusedState.BorderColor = Color.FromArgb(CByte(94), CByte(148), CByte(255))
        upoadlicense.Font = New Font("Segoe UI", 9F)
        upoadlicense.HoverState.BorderColor = Color.FromArgb(CByte(94), CByte(148), CByte(255))
        upoadlicense.Location = New Point(210, 438)
        upoadlicense.Name = "upoadlicense"
        upoadlicense.PlaceholderText = ""
        upoadlicense.ReadOnly = True
        upoadlicense.SelectedText = ""
        upoadlicense.Size = New Size(390, 36)
        upoadlicense.TabIndex = 19
        ' 
        ' Guna2Button8
        ' 
        Guna2Button8.BorderRadius = 5
        Guna2Button8.DisabledState.BorderColor = Color.DarkGray
        Guna2Button8.DisabledState.CustomBorderColor = Color.DarkGray
        Guna2Button8.DisabledState.FillColor = Color.FromArgb(CByte(169), CByte(169), CByte(169))
        Guna2Button8.DisabledState.ForeColor = Color.FromArgb(CByte(141), CByte(141), CByte(141))
        Guna2Button8.Font = New Font("Segoe UI", 9F)
        Guna2Button8.ForeColor = Color.White
        Guna2Button8.Location = New Point(606, 438)
        Guna2Button8.Name = "Guna2Button8"
        Guna2Button8.Size = New Size(44, 36)
        Guna2Button8.TabIndex = 20
        Guna2Button8.Text = "..."
        ' 
        ' Guna2Button9
        ' 
        Guna2Button9.BorderRadius = 5
        Guna2Button9.DisabledState.BorderColor = Color.DarkGray
        Guna2Button9.DisabledState.CustomBorderColor = Color.DarkGray
        Guna2Button9.DisabledState.FillColor = Color.FromArgb(CByte(169), CByte(169), CByte(169))
        Guna2Button9.DisabledState.ForeColor = Color.FromArgb(CByte(141), CByte(141), CByte(141))
        Guna2Button9.Font = New Font("Segoe UI", 9F)
        Guna2Button9.ForeColor = Color.White
        Guna2Button9.Location = New Point(374, 570)
        Guna2Button9.Name = "Guna2Button9"
        Guna2Button9.Size = New Size(150, 45)
        Guna2Button9.TabIndex = 21
        Guna2Button9.Text = "Cancel"
        ' 
        ' Guna2Button10
        ' 
        Guna2Button10.BorderRadius = 5
        Guna2Button10.DisabledState.BorderColor = Color.DarkGray
        Guna2Button10.DisabledState.CustomBorderColor = Color.DarkGray
        Guna2Button10.DisabledState.FillColor = Color.FromArgb(CByte(169), CByte(169), CByte(169))
        Guna2Button10.DisabledState.ForeColor = Color.FromArgb(CByte(141), CByte(141), CByte(141))
        Guna2Button10.Font = New Font("Segoe UI", 9F)
        Guna2Button10.ForeColor = Color.White
        Guna2Button10.Location = New Point(530, 570)
        Guna2Button10.Name = "Guna2Button10"
        Guna2Button10.Size = New Size(150, 45)
        Guna2Button10.TabIndex = 22
        Guna2Button10.Text = "Save"
        ' 
        ' haccp_health_permin_panel
        ' 
        haccp_health_permin_panel.Controls.Add(Guna2Button13)
        haccp_health_permin_panel.Controls.Add(Guna2Button12)
        haccp_health_permin_panel.Controls.Add(Label35)
        haccp_health_permin_panel.Controls.Add(Label46)
        haccp_health_permin_panel.Controls.Add(perimtattahfile)
        haccp_health_permin_panel.Controls.Add(Guna2Button11)
        haccp_health_permin_panel.Controls.Add(Label44)
        haccp_health_permin_panel.Controls.Add(permitemail)
        haccp_health_permin_panel.Controls.Add(Label43)
        haccp_health_permin_panel.Controls.Add(permitstatus)
        haccp_health_permin_panel.Controls.Add(Label42)
        haccp_health_permin_panel.Controls.Add(Label45)
        haccp_health_permin_panel.Controls.Add(permitdaylefts)
        haccp_health_permin_panel.Controls.Add(Label41)
        haccp_health_permin_panel.Controls.Add(permitvaliduntil)
        haccp_health_permin_panel.Controls.Add(Label40)
        haccp_health_permin_panel.Controls.Add(peritissueddata)
        haccp_health_permin_panel.Controls.Add(Label39)
        haccp_health_permin_panel.Controls.Add(txtIssuedby)
        haccp_health_permin_panel.Controls.Add(Label38)
        haccp_health_permin_panel.Controls.Add(txtPermitNumber)
        haccp_health_permin_panel.Controls.Add(Label37)
        haccp_health_permin_panel.Controls.Add(txtPermitName)
        haccp_health_permin_panel.Controls.Add(Label36)
        haccp_health_permin_panel.Controls.Add(TextBox3)
        haccp_health_permin_panel.Controls.Add(Label47)
        haccp_health_permin_panel.Controls.Add(PictureBox6)
        haccp_health_permin_panel.FillColor = Color.FromArgb(CByte(248), CByte(249), CByte(251))
        haccp_health_permin_panel.Location = New Point(0, 0)
        haccp_health_permin_panel.Name = "haccp_health_permin_panel"
        haccp_health_permin_panel.Size = New Size(720, 640)
        haccp_health_permin_panel.TabIndex = 28
        haccp_health_permin_panel.Visible = False
        ' 
        ' PictureBox6
        ' 
        PictureBox6.Location = New Point(20, 16)
        PictureBox6.Name = "PictureBox6"
        PictureBox6.Size = New Size(41, 41)
        PictureBox6.SizeMode = PictureBoxSizeMode.StretchImage
        PictureBox6.TabIndex = 0
        PictureBox6.TabStop = False
        ' 
        ' Label47
        ' 
        Label47.AutoSize = True
        Label47.Font = New Font("Segoe UI Semibold", 14F, FontStyle.Bold, GraphicsUnit.Point, CByte(0))
        Label47.Location = New Point(70, 24)
        Label47.Name = "Label47"
        Label47.Size = New Size(300, 25)
        Label47.TabIndex = 1
        Label47.Text = "Health permit"
        ' 
        ' TextBox3
        ' 
        TextBox3.BackColor = Color.FromArgb(CByte(248), CByte(249), CByte(251))
        TextBox3.BorderStyle = BorderStyle.None
        TextBox3.Font = New Font("Segoe UI", 9F)
        TextBox3.ForeColor = Color.DimGray
        TextBox3.Location = New Point(22, 70)
        TextBox3.Multiline = True
        TextBox3.Name = "TextBox3"
        TextBox3.ReadOnly = True
        TextBox3.Size = New Size(676, 36)
        TextBox3.TabIndex = 2
        TextBox3.TabStop = False
        TextBox3.Text = "Add a health permit with its document. The new permit replaces the current one, which is kept in the archive."
        ' 
        ' Label36
        ' 
        Label36.BackColor = Color.Transparent
        Label36.Font = New Font("Segoe UI", 10F, FontStyle.Regular, GraphicsUnit.Point, CByte(238))
        Label36.Location = New Point(40, 120)
        Label36.Name = "Label36"
        Label36.Size = New Size(165, 28)
        Label36.TabIndex = 3
        Label36.Text = "Permit name: *"
        Label36.TextAlign = ContentAlignment.MiddleLeft
        ' 
        ' txtPermitName
        ' 
        txtPermitName.BorderRadius = 5
        txtPermitName.Cursor = Cursors.IBeam
        txtPermitName.DefaultText = ""
        txtPermitName.DisabledState.BorderColor = Color.FromArgb(CByte(208), CByte(208), CByte(208))
        txtPermitName.DisabledState.FillColor = Color.FromArgb(CByte(226), CByte(226), CByte(226))
        txtPermitName.DisabledState.ForeColor = Color.FromArgb(CByte(138), CByte(138), CByte(138))
        txtPermitName.DisabledState.PlaceholderForeColor = Color.FromArgb(CByte(138), CByte(138), CByte(138))
        txtPermitName.FocusedState.BorderColor = Color.FromArgb(CByte(94), CByte(148), CByte(255))
        txtPermitName.Font = New Font("Segoe UI", 9F)
        txtPermitName.HoverState.BorderColor = Color.FromArgb(CByte(94), CByte(148), CByte(255))
        txtPermitName.Location = New Point(210, 116)
        txtPermitName.Name = "txtPermitName"
        txtPermitName.PlaceholderText = ""
        txtPermitName.SelectedText = ""
        txtPermitName.Size = New Size(440, 36)
        txtPermitName.TabIndex = 4
        ' 
        ' Label37
        ' 
        Label37.BackColor = Color.Transparent
        Label37.Font = New Font("Segoe UI", 10F, FontStyle.Regular, GraphicsUnit.Point, CByte(238))
        Label37.Location = New Point(40, 166)
        Label37.Name = "Label37"
        Label37.Size = New Size(165, 28)
        Label37.TabIndex = 5
        Label37.Text = "Permit number:"
        Label37.TextAlign = ContentAlignment.MiddleLeft
        ' 
        ' txtPermitNumber
        ' 
        txtPermitNumber.BorderRadius = 5
        txtPermitNumber.Cursor = Cursors.IBeam
        txtPermitNumber.DefaultText = ""
        txtPermitNumber.DisabledState.BorderColor = Color.FromArgb(CByte(208), CByte(208), CByte(208))
        txtPermitNumber.DisabledState.FillColor = Color.FromArgb(CByte(226), CByte(226), CByte(226))
        txtPermitNumber.DisabledState.ForeColor = Color.FromArgb(CByte(138), CByte(138), CByte(138))
        txtPermitNumber.DisabledState.PlaceholderForeColor = Color.FromArgb(CByte(138), CByte(138), CByte(138))
        txtPermitNumber.FocusedState.BorderColor = Color.FromArgb(CByte(94), CByte(148), CByte(255))
        txtPermitNumber.Font = New Font("Segoe UI", 9F)
        txtPermitNumber.HoverState.BorderColor = Color.FromArgb(CByte(94), CByte(148), CByte(255))
        txtPermitNumber.Location = New Point(210, 162)
        txtPermitNumber.Name = "txtPermitNumber"
        txtPermitNumber.PlaceholderText = ""
        txtPermitNumber.SelectedText = ""
        txtPermitNumber.Size = New Size(440, 36)
        txtPermitNumber.TabIndex = 6
        ' 
        ' Label38
        ' 
        Label38.BackColor = Color.Transparent
        Label38.Font = New Font("Segoe UI", 10F, FontStyle.Regular, GraphicsUnit.Point, CByte(238))
        Label38.Location = New Point(40, 212)
        Label38.Name = "Label38"
        Label38.Size = New Size(165, 28)
        Label38.TabIndex = 7
        Label38.Text = "Issued by:"
        Label38.TextAlign = ContentAlignment.MiddleLeft
        ' 
        ' txtIssuedby
        ' 
        txtIssuedby.BorderRadius = 5
        txtIssuedby.Cursor = Cursors.IBeam
        txtIssuedby.DefaultText = ""
        txtIssuedby.DisabledState.BorderColor = Color.FromArgb(CByte(208), CByte(208), CByte(208))
        txtIssuedby.DisabledState.FillColor = Color.FromArgb(CByte(226), CByte(226), CByte(226))
        txtIssuedby.DisabledState.ForeColor = Color.FromArgb(CByte(138), CByte(138), CByte(138))
        txtIssuedby.DisabledState.PlaceholderForeColor = Color.FromArgb(CByte(138), CByte(138), CByte(138))
        txtIssuedby.FocusedState.BorderColor = Color.FromArgb(CByte(94), CByte(148), CByte(255))
        txtIssuedby.Font = New Font("Segoe UI", 9F)
        txtIssuedby.HoverState.BorderColor = Color.FromArgb(CByte(94), CByte(148), CByte(255))
        txtIssuedby.Location = New Point(210, 208)
        txtIssuedby.Name = "txtIssuedby"
        txtIssuedby.PlaceholderText = ""
        txtIssuedby.SelectedText = ""
        txtIssuedby.Size = New Size(440, 36)
        txtIssuedby.TabIndex = 8
        ' 
        ' Label39
        ' 
        Label39.BackColor = Color.Transparent
        Label39.Font = New Font("Segoe UI", 10F, FontStyle.Regular, GraphicsUnit.Point, CByte(238))
        Label39.Location = New Point(40, 258)
        Label39.Name = "Label39"
        Label39.Size = New Size(165, 28)
        Label39.TabIndex = 9
        Label39.Text = "Issue date:"
        Label39.TextAlign = ContentAlignment.MiddleLeft
        ' 
        ' peritissueddata
        ' 
        peritissueddata.BorderRadius = 5
        peritissueddata.Checked = True
        peritissueddata.FillColor = Color.White
        peritissueddata.Font = New Font("Segoe UI", 9F)
        peritissueddata.Format = DateTimePickerFormat.[Long]
        peritissueddata.Location = New Point(210, 254)
        peritissueddata.MaxDate = New Date(9998, 12, 31, 0, 0, 0, 0)
        peritissueddata.MinDate = New Date(1753, 1, 1, 0, 0, 0, 0)
        peritissueddata.Name = "peritissueddata"
        peritissueddata.Size = New Size(440, 36)
        peritissueddata.TabIndex = 10
        ' 
        ' Label40
        ' 
        Label40.BackColor = Color.Transparent
        Label40.Font = New Font("Segoe UI", 10F, FontStyle.Regular, GraphicsUnit.Point, CByte(238))
        Label40.Location = New Point(40, 304)
        Label40.Name = "Label40"
        Label40.Size = New Size(165, 28)
        Label40.TabIndex = 11
        Label40.Text = "Valid until:"
        Label40.TextAlign = ContentAlignment.MiddleLeft
        ' 
        ' permitvaliduntil
        ' 
        permitvaliduntil.BorderRadius = 5
        permitvaliduntil.Checked = True
        permitvaliduntil.FillColor = Color.White
        permitvaliduntil.Font = New Font("Segoe UI", 9F)
        permitvaliduntil.Format = DateTimePickerFormat.[Long]
        permitvaliduntil.Location = New Point(210, 300)
        permitvaliduntil.MaxDate = New Date(9998, 12, 31, 0, 0, 0, 0)
        permitvaliduntil.MinDate = New Date(1753, 1, 1, 0, 0, 0, 0)
        permitvaliduntil.Name = "permitvaliduntil"
        permitvaliduntil.Size = New Size(440, 36)
        permitvaliduntil.TabIndex = 12
        ' 
        ' Label41
        ' 
        Label41.BackColor = Color.Transparent
        Label41.Font = New Font("Segoe UI", 10F, FontStyle.Regular, GraphicsUnit.Point, CByte(238))
        Label41.Location = New Point(40, 350)
        Label41.Name = "Label41"
        Label41.Size = New Size(165, 28)
        Label41.TabIndex = 13
        Label41.Text = "Days left:"
        Label41.TextAlign = ContentAlignment.MiddleLeft
        ' 
        ' permitdaylefts
        ' 
        permitdaylefts.BorderRadius = 5
        permitdaylefts.Cursor = Cursors.IBeam
        permitdaylefts.DefaultText = ""
        permitdaylefts.DisabledState.BorderColor = Color.FromArgb(CByte(208), CByte(208), CByte(208))
        permitdaylefts.DisabledState.FillColor = Color.FromArgb(CByte(226), CByte(226), CByte(226))
        permitdaylefts.DisabledState.ForeColor = Color.FromArgb(CByte(138), CByte(138), CByte(138))
        permitdaylefts.DisabledState.PlaceholderForeColor = Color.FromArgb(CByte(138), CByte(138), CByte(138))
        permitdaylefts.FocusedState.BorderColor = Color.FromArgb(CByte(94), CByte(148), CByte(255))
        permitdaylefts.Font = New Font("Segoe UI", 9F)
        permitdaylefts.HoverState.BorderColor = Color.FromArgb(CByte(94), CByte(148), CByte(255))
        permitdaylefts.Location = New Point(210, 346)
        permitdaylefts.Name = "permitdaylefts"
        permitdaylefts.PlaceholderText = ""
        permitdaylefts.ReadOnly = True
        permitdaylefts.SelectedText = ""
        permitdaylefts.Size = New Size(120, 36)
        permitdaylefts.TabIndex = 14
        ' 
        ' Label45
        ' 
        Label45.BackColor = Color.Transparent
        Label45.Font = New Font("Segoe UI", 10F, FontStyle.Regular, GraphicsUnit.Point, CByte(238))
        Label45.Location = New Point(340, 350)
        Label45.Name = "Label45"
        Label45.Size = New Size(60, 28)
        Label45.TabIndex = 15
        Label45.Text = "days"
        Label45.TextAlign = ContentAlignment.MiddleLeft
        ' 
        ' Label42
        ' 
        Label42.BackColor = Color.Transparent
        Label42.Font = New Font("Segoe UI", 10F, FontStyle.Regular, GraphicsUnit.Point, CByte(238))
        Label42.Location = New Point(40, 396)
        Label42.Name = "Label42"
        Label42.Size = New Size(165, 28)
        Label42.TabIndex = 16
        Label42.Text = "Status:"
        Label42.TextAlign = ContentAlignment.MiddleLeft
        ' 
        ' permitstatus
        ' 
        permitstatus.BackColor = Color.Transparent
        permitstatus.BorderRadius = 5
        permitstatus.DrawMode = DrawMode.OwnerDrawFixed
        permitstatus.DropDownStyle = ComboBoxStyle.DropDownList
        permitstatus.FocusedColor = Color.FromArgb(CByte(94), CByte(148), CByte(255))
        permitstatus.FocusedState.BorderColor = Color.FromArgb(CByte(94), CByte(148), CByte(255))
        permitstatus.Font = New Font("Segoe UI", 10F)
        permitstatus.ForeColor = Color.FromArgb(CByte(68), CByte(88), CByte(112))
        permitstatus.ItemHeight = 30
        permitstatus.Location = New Point(210, 392)
        permitstatus.Name = "permitstatus"
        permitstatus.Size = New Size(440, 36)
        permitstatus.TabIndex = 17
        ' 
        ' Label43
        ' 
        Label43.BackColor = Color.Transparent
        Label43.Font = New Font("Segoe UI", 10F, FontStyle.Regular, GraphicsUnit.Point, CByte(238))
        Label43.Location = New Point(40, 442)
        Label43.Name = "Label43"
        Label43.Size = New Size(165, 28)
        Label43.TabIndex = 18
        Label43.Text = "E-mail:"
        Label43.TextAlign = ContentAlignment.MiddleLeft
        ' 
        ' permitemail
        ' 
        permitemail.BorderRadius = 5
        permitemail.Cursor = Cursors.IBeam
        permitemail.DefaultText = ""
        permitemail.DisabledState.BorderColor = Color.FromArgb(CByte(208), CByte(208), CByte(208))
        permitemail.DisabledState.FillColor = Color.FromArgb(CByte(226), CByte(226), CByte(226))
        permitemail.DisabledState.ForeColor = Color.FromArgb(CByte(138), CByte(138), CByte(138))
        permitemail.DisabledState.PlaceholderForeColor = Color.FromArgb(CByte(138), CByte(138), CByte(138))
        permitemail.FocusedState.BorderColor = Color.FromArgb(CByte(94), CByte(148), CByte(255))
        permitemail.Font = New Font("Segoe UI", 9F)
        permitemail.HoverState.BorderColor = Color.FromArgb(CByte(94), CByte(148), CByte(255))
        permitemail.Location = New Point(210, 438)
        permitemail.Name = "permitemail"
        permitemail.PlaceholderText = ""
        permitemail.SelectedText = ""
        permitemail.Size = New Size(440, 36)
        permitemail.TabIndex = 19
        ' 
        ' Label44
        ' 
        Label44.BackColor = Color.Transparent
        Label44.Font = New Font("Segoe UI", 10F, FontStyle.Regular, GraphicsUnit.Point, CByte(238))
        Label44.Location = New Point(40, 488)
        Label44.Name = "Label44"
        Label44.Size = New Size(165, 28)
        Label44.TabIndex = 20
        Label44.Text = "Document: *"
        Label44.TextAlign = ContentAlignment.MiddleLeft
        ' 
        ' perimtattahfile
        ' 
        perimtattahfile.BorderRadius = 5
        perimtattahfile.Cursor = Cursors.IBeam
        perimtattahfile.DefaultText = ""
        perimtattahfile.DisabledState.BorderColor = Color.FromArgb(CByte(208), CByte(208), CByte(208))
        perimtattahfile.DisabledState.FillColor = Color.FromArgb(CByte(226), CByte(226), CByte(226))
        perimtattahfile.DisabledState.ForeColor = Color.FromArgb(CByte(138), CByte(138), CByte(138))
        perimtattahfile.DisabledState.PlaceholderForeColor = Color.FromArgb(CByte(138), CByte(138), CByte(138))
        perimtattahfile.FocusedState.BorderColor = Color.FromArgb(CByte(94), CByte(148), CByte(255))
        perimtattahfile.Font = New Font("Segoe UI", 9F)
        perimtattahfile.HoverState.BorderColor = Color.FromArgb(CByte(94), CByte(148), CByte(255))
        perimtattahfile.Location = New Point(210, 484)
        perimtattahfile.Name = "perimtattahfile"
        perimtattahfile.PlaceholderText = ""
        perimtattahfile.ReadOnly = True
        perimtattahfile.SelectedText = ""
        perimtattahfile.Size = New Size(390, 36)
        perimtattahfile.TabIndex = 21
        ' 
        ' Guna2Button11
        ' 
        Guna2Button11.BorderRadius = 5
        Guna2Button11.DisabledState.BorderColor = Color.DarkGray
        Guna2Button11.DisabledState.CustomBorderColor = Color.DarkGray
        Guna2Button11.DisabledState.FillColor = Color.FromArgb(CByte(169), CByte(169), CByte(169))
        Guna2Button11.DisabledState.ForeColor = Color.FromArgb(CByte(141), CByte(141), CByte(141))
        Guna2Button11.Font = New Font("Segoe UI", 9F)
        Guna2Button11.ForeColor = Color.White
        Guna2Button11.Location = New Point(606, 484)
        Guna2Button11.Name = "Guna2Button11"
        Guna2Button11.Size = New Size(44, 36)
        Guna2Button11.TabIndex = 22
        Guna2Button11.Text = "..."
        ' 
        ' Label46
        ' 
        Label46.BackColor = Color.Transparent
        Label46.Font = New Font("Segoe UI", 8.25F, FontStyle.Regular, GraphicsUnit.Point, CByte(238))
        Label46.ForeColor = Color.FromArgb(CByte(255), CByte(128), CByte(0))
        Label46.Location = New Point(210, 522)
        Label46.Name = "Label46"
        Label46.Size = New Size(200, 17)
        Label46.TabIndex = 23
        Label46.Text = "Max 15 MB per file"
        Label46.TextAlign = ContentAlignment.MiddleLeft
        ' 
        ' Label35
        ' 
        Label35.BackColor = Color.Transparent
        Label35.Font = New Font("Segoe UI", 8.25F, FontStyle.Regular, GraphicsUnit.Point, CByte(238))
        Label35.ForeColor = Color.FromArgb(CByte(255), CByte(128), CByte(0))
        Label35.Location = New Point(40, 584)
        Label35.Name = "Label35"
        Label35.Size = New Size(300, 17)
        Label35.TabIndex = 24
        Label35.Text = "* Permit name and document are required."
        Label35.TextAlign = ContentAlignment.MiddleLeft
        ' 
        ' Guna2Button12
        ' 
        Guna2Button12.BorderRadius = 5
        Guna2Button12.DisabledState.BorderColor = Color.DarkGray
        Guna2Button12.DisabledState.CustomBorderColor = Color.DarkGray
        Guna2Button12.DisabledState.FillColor = Color.FromArgb(CByte(169), CByte(169), CByte(169))
        Guna2Button12.DisabledState.ForeColor = Color.FromArgb(CByte(141), CByte(141), CByte(141))
        Guna2Button12.Font = New Font("Segoe UI", 9F)
        Guna2Button12.ForeColor = Color.White
        Guna2Button12.Location = New Point(374, 570)
        Guna2Button12.Name = "Guna2Button12"
        Guna2Button12.Size = New Size(150, 45)
        Guna2Button12.TabIndex = 25
        Guna2Button12.Text = "Cancel"
        ' 
        ' Guna2Button13
        ' 
        Guna2Button13.BorderRadius = 5
        Guna2Button13.DisabledState.BorderColor = Color.DarkGray
        Guna2Button13.DisabledState.CustomBorderColor = Color.DarkGray
        Guna2Button13.DisabledState.FillColor = Color.FromArgb(CByte(169), CByte(169), CByte(169))
        Guna2Button13.DisabledState.ForeColor = Color.FromArgb(CByte(141), CByte(141), CByte(141))
        Guna2Button13.Font = New Font("Segoe UI", 9F)
        Guna2Button13.ForeColor = Color.White
        Guna2Button13.Location = New Point(530, 570)
        Guna2Button13.Name = "Guna2Button13"
        Guna2Button13.Size = New Size(150, 45)
        Guna2Button13.TabIndex = 26
        Guna2Button13.Text = "Save"
        ' 
        ' Guna2Panel1
        ' 
        Guna2Panel1.Controls.Add(Guna2Button16)
        Guna2Panel1.Controls.Add(Guna2Button15)
        Guna2Panel1.Controls.Add(epfiletxt)
        Guna2Panel1.Controls.Add(Guna2Button14)
        Guna2Panel1.Controls.Add(Label57)
        Guna2Panel1.Controls.Add(dtEnvValidUntil)
        Guna2Panel1.Controls.Add(Label52)
        Guna2Panel1.Controls.Add(dtEnvIssued)
        Guna2Panel1.Controls.Add(Label49)
        Guna2Panel1.Controls.Add(txtEnvPermitName)
        Guna2Panel1.Controls.Add(Label48)
        Guna2Panel1.Controls.Add(TextBox4)
        Guna2Panel1.Controls.Add(Label58)
        Guna2Panel1.Controls.Add(PictureBox7)
        Guna2Panel1.FillColor = Color.FromArgb(CByte(248), CByte(249), CByte(251))
        Guna2Panel1.Location = New Point(0, 0)
        Guna2Panel1.Name = "Guna2Panel1"
        Guna2Panel1.Size = New Size(720, 640)
        Guna2Panel1.TabIndex = 29
        Guna2Panel1.Visible = False
        ' 
        ' PictureBox7
        ' 
        PictureBox7.Location = New Point(20, 16)
        PictureBox7.Name = "PictureBox7"
        PictureBox7.Size = New Size(41, 41)
        PictureBox7.SizeMode = PictureBoxSizeMode.StretchImage
        PictureBox7.TabIndex = 0
        PictureBox7.TabStop = False
        ' 
        ' Label58
        ' 
        Label58.AutoSize = True
        Label58.Font = New Font("Segoe UI Semibold", 14F, FontStyle.Bold, GraphicsUnit.Point, CByte(0))
        Label58.Location = New Point(70, 24)
        Label58.Name = "Label58"
        Label58.Size = New Size(300, 25)
        Label58.TabIndex = 1
        Label58.Text = "Environmental permit"
        ' 
        ' TextBox4
        ' 
        TextBox4.BackColor = Color.FromArgb(CByte(248), CByte(249), CByte(251))
        TextBox4.BorderStyle = BorderStyle.None
        TextBox4.Font = New Font("Segoe UI", 9F)
        TextBox4.ForeColor = Color.DimGray
        TextBox4.Location = New Point(22, 70)
        TextBox4.Multiline = True
        TextBox4.Name = "TextBox4"
        TextBox4.ReadOnly = True
        TextBox4.Size = New Size(676, 36)
        TextBox4.TabIndex = 2
        TextBox4.TabStop = False
        TextBox4.Text = "Add an environmental permit with its document. Saving a permit under a name that already exists stores it as the next version."
        ' 
        ' Label48
        ' 
        Label48.BackColor = Color.Transparent
        Label48.Font = New Font("Segoe UI", 10F, FontStyle.Regular, GraphicsUnit.Point, CByte(238))
        Label48.Location = New Point(40, 120)
        Label48.Name = "Label48"
        Label48.Size = New Size(165, 28)
        Label48.TabIndex = 3
        Label48.Text = "Permit name:"
        Label48.TextAlign = ContentAlignment.MiddleLeft
        ' 
        ' txtEnvPermitName
        ' 
        txtEnvPermitName.BorderRadius = 5
        txtEnvPermitName.Cursor = Cursors.IBeam
        txtEnvPermitName.DefaultText = ""
        txtEnvPermitName.DisabledState.BorderColor = Color.FromArgb(CByte(208), CByte(208), CByte(208))
        txtEnvPermitName.DisabledState.FillColor = Color.FromArgb(CByte(226), CByte(226), CByte(226))
        txtEnvPermitName.DisabledState.ForeColor = Color.FromArgb(CByte(138), CByte(138), CByte(138))
        txtEnvPermitName.DisabledState.PlaceholderForeColor = Color.FromArgb(CByte(138), CByte(138), CByte(138))
        txtEnvPermitName.FocusedState.BorderColor = Color.FromArgb(CByte(94), CByte(148), CByte(255))
        txtEnvPermitName.Font = New Font("Segoe UI", 9F)
        txtEnvPermitName.HoverState.BorderColor = Color.FromArgb(CByte(94), CByte(148), CByte(255))
        txtEnvPermitName.Location = New Point(210, 116)
        txtEnvPermitName.Name = "txtEnvPermitName"
        txtEnvPermitName.PlaceholderText = ""
        txtEnvPermitName.SelectedText = ""
        txtEnvPermitName.Size = New Size(440, 36)
        txtEnvPermitName.TabIndex = 4
        ' 
        ' Label49
        ' 
        Label49.BackColor = Color.Transparent
        Label49.Font = New Font("Segoe UI", 10F, FontStyle.Regular, GraphicsUnit.Point, CByte(238))
        Label49.Location = New Point(40, 166)
        Label49.Name = "Label49"
        Label49.Size = New Size(165, 28)
        Label49.TabIndex = 5
        Label49.Text = "Issue date:"
        Label49.TextAlign = ContentAlignment.MiddleLeft
        ' 
        ' dtEnvIssued
        ' 
        dtEnvIssued.BorderRadius = 5
        dtEnvIssued.Checked = True
        dtEnvIssued.FillColor = Color.White
        dtEnvIssued.Font = New Font("Segoe UI", 9F)
        dtEnvIssued.Format = DateTimePickerFormat.[Long]
        dtEnvIssued.Location = New Point(210, 162)
        dtEnvIssued.MaxDate = New Date(9998, 12, 31, 0, 0, 0, 0)
        dtEnvIssued.MinDate = New Date(1753, 1, 1, 0, 0, 0, 0)
        dtEnvIssued.Name = "dtEnvIssued"
        dtEnvIssued.Size = New Size(440, 36)
        dtEnvIssued.TabIndex = 6
        ' 
        ' Label52
        ' 
        Label52.BackColor = Color.Transparent
        Label52.Font = New Font("Segoe UI", 10F, FontStyle.Regular, GraphicsUnit.Point, CByte(238))
        Label52.Location = New Point(40, 212)
        Label52.Name = "Label52"
        Label52.Size = New Size(165, 28)
        Label52.TabIndex = 7
        Label52.Text = "Valid until:"
        Label52.TextAlign = ContentAlignment.MiddleLeft
        ' 
        ' dtEnvValidUntil
        ' 
        dtEnvValidUntil.BorderRadius = 5
        dtEnvValidUntil.Checked = True
        dtEnvValidUntil.FillColor = Color.White
        dtEnvValidUntil.Font = New Font("Segoe UI", 9F)
        dtEnvValidUntil.Format = DateTimePickerFormat.[Long]
        dtEnvValidUntil.Location = New Point(210, 208)
        dtEnvValidUntil.MaxDate = New Date(9998, 12, 31, 0, 0, 0, 0)
        dtEnvValidUntil.MinDate = New Date(1753, 1, 1, 0, 0, 0, 0)
        dtEnvValidUntil.Name = "dtEnvValidUntil"
        dtEnvValidUntil.Size = New Size(440, 36)
        dtEnvValidUntil.TabIndex = 8
        ' 
        ' Label57
        ' 
        Label57.BackColor = Color.Transparent
        Label57.Font = New Font("Segoe UI", 10F, FontStyle.Regular, GraphicsUnit.Point, CByte(238))
        Label57.Location = New Point(40, 258)
        Label57.Name = "Label57"
        Label57.Size = New Size(165, 28)
        Label57.TabIndex = 9
        Label57.Text = "Document:"
        Label57.TextAlign = ContentAlignment.MiddleLeft
        ' 
        ' epfiletxt
        ' 
        epfiletxt.BorderRadius = 5
        epfiletxt.Cursor = Cursors.IBeam
        epfiletxt.DefaultText = ""
        epfiletxt.DisabledState.BorderColor = Color.FromArgb(CByte(208), CByte(208), CByte(208))
        epfiletxt.DisabledState.FillColor = Color.FromArgb(CByte(226), CByte(226), CByte(226))
        epfiletxt.DisabledState.ForeColor = Color.FromArgb(CByte(138), CByte(138), CByte(138))
        epfiletxt.DisabledState.PlaceholderForeColor = Color.FromArgb(CByte(138), CByte(138), CByte(138))
        epfiletxt.FocusedState.BorderColor = Color.FromArgb(CByte(94), CByte(148), CByte(255))
        epfiletxt.Font = New Font("Segoe UI", 9F)
        epfiletxt.HoverState.BorderColor = Color.FromArgb(CByte(94), CByte(148), CByte(255))
        epfiletxt.Location = New Point(210, 254)
        epfiletxt.Name = "epfiletxt"
        epfiletxt.PlaceholderText = ""
        epfiletxt.ReadOnly = True
        epfiletxt.SelectedText = ""
        epfiletxt.Size = New Size(390, 36)
        epfiletxt.TabIndex = 10
        ' 
        ' Guna2Button14
        ' 
        Guna2Button14.BorderRadius = 5
        Guna2Button14.DisabledState.BorderColor = Color.DarkGray
        Guna2Button14.DisabledState.CustomBorderColor = Color.DarkGray
        Guna2Button14.DisabledState.FillColor = Color.FromArgb(CByte(169), CByte(169), CByte(169))
        Guna2Button14.DisabledState.ForeColor = Color.FromArgb(CByte(141), CByte(141), CByte(141))
        Guna2Button14.Font = New Font("Segoe UI", 9F)
        Guna2Button14.ForeColor = Color.White
        Guna2Button14.Location = New Point(606, 254)
        Guna2Button14.Name = "Guna2Button14"
        Guna2Button14.Size = New Size(44, 36)
        Guna2Button14.TabIndex = 11
        Guna2Button14.Text = "..."
        ' 
        ' Guna2Button15
        ' 
        Guna2Button15.BorderRadius = 5
        Guna2Button15.DisabledState.BorderColor = Color.DarkGray
        Guna2Button15.DisabledState.CustomBorderColor = Color.DarkGray
        Guna2Button15.DisabledState.FillColor = Color.FromArgb(CByte(169), CByte(169), CByte(169))
        Guna2Button15.DisabledState.ForeColor = Color.FromArgb(CByte(141), CByte(141), CByte(141))
        Guna2Button15.Font = New Font("Segoe UI", 9F)
        Guna2Button15.ForeColor = Color.White
        Guna2Button15.Location = New Point(374, 570)
        Guna2Button15.Name = "Guna2Button15"
        Guna2Button15.Size = New Size(150, 45)
        Guna2Button15.TabIndex = 12
        Guna2Button15.Text = "Cancel"
        ' 
        ' Guna2Button16
        ' 
        Guna2Button16.BorderRadius = 5
        Guna2Button16.DisabledState.BorderColor = Color.DarkGray
        Guna2Button16.DisabledState.CustomBorderColor = Color.DarkGray
        Guna2Button16.DisabledState.FillColor = Color.FromArgb(CByte(169), CByte(169), CByte(169))
        Guna2Button16.DisabledState.ForeColor = Color.FromArgb(CByte(141), CByte(141), CByte(141))
        Guna2Button16.Font = New Font("Segoe UI", 9F)
        Guna2Button16.ForeColor = Color.White
        Guna2Button16.Location = New Point(530, 570)
        Guna2Button16.Name = "Guna2Button16"
        Guna2Button16.Size = New Size(150, 45)
        Guna2Button16.TabIndex = 13
        Guna2Button16.Text = "Save"
        ' 
        ' FSCI
        ' 
        FSCI.Controls.Add(Guna2Button19)
        FSCI.Controls.Add(Guna2Button18)
        FSCI.Controls.Add(FSattach)
        FSCI.Controls.Add(Guna2Button17)
        FSCI.Controls.Add(Label60)
        FSCI.Controls.Add(fsdayleft)
        FSCI.Controls.Add(Label59)
        FSCI.Controls.Add(FSSTATUS)
        FSCI.Controls.Add(Label56)
        FSCI.Controls.Add(dtFireValidUntil)
        FSCI.Controls.Add(Label54)
        FSCI.Controls.Add(dtFireIssued)
        FSCI.Controls.Add(Label53)
        FSCI.Controls.Add(FSissue)
        FSCI.Controls.Add(Label55)
        FSCI.Controls.Add(txtFireCertName)
        FSCI.Controls.Add(Label51)
        FSCI.Controls.Add(TextBox5)
        FSCI.Controls.Add(Label50)
        FSCI.Controls.Add(PictureBox8)
        FSCI.FillColor = Color.FromArgb(CByte(248), CByte(249), CByte(251))
        FSCI.Location = New Point(0, 0)
        FSCI.Name = "FSCI"
        FSCI.Size = New Size(720, 640)
        FSCI.TabIndex = 30
        FSCI.Visible = False
        ' 
        ' PictureBox8
        ' 
        PictureBox8.Location = New Point(20, 16)
        PictureBox8.Name = "PictureBox8"
        PictureBox8.Size = New Size(41, 41)
        PictureBox8.SizeMode = PictureBoxSizeMode.StretchImage
        PictureBox8.TabIndex = 0
        PictureBox8.TabStop = False
        ' 
        ' Label50
        ' 
        Label50.AutoSize = True
        Label50.Font = New Font("Segoe UI Semibold", 14F, FontStyle.Bold, GraphicsUnit.Point, CByte(0))
        Label50.Location = New Point(70, 24)
        Label50.Name = "Label50"
        Label50.Size = New Size(300, 25)
        Label50.TabIndex = 1
        Label50.Text = "Fire safety certificate"
        ' 
        ' TextBox5
        ' 
        TextBox5.BackColor = Color.FromArgb(CByte(248), CByte(249), CByte(251))
        TextBox5.BorderStyle = BorderStyle.None
        TextBox5.Font = New Font("Segoe UI", 9F)
        TextBox5.ForeColor = Color.DimGray
        TextBox5.Location = New Point(22, 70)
        TextBox5.Multiline = True
        TextBox5.Name = "TextBox5"
        TextBox5.ReadOnly = True
        TextBox5.Size = New Size(676, 36)
        TextBox5.TabIndex = 2
        TextBox5.TabStop = False
        TextBox5.Text = "Add a fire safety certificate with its document. Saving a certificate under a name that already exists stores it as the next version."
        ' 
        ' Label51
        ' 
        Label51.BackColor = Color.Transparent
        Label51.Font = New Font("Segoe UI", 10F, FontStyle.Regular, GraphicsUnit.Point, CByte(238))
        Label51.Location = New Point(40, 120)
        Label51.Name = "Label51"
        Label51.Size = New Size(165, 28)
        Label51.TabIndex = 3
        Label51.Text = "Certificate name:"
        Label51.TextAlign = ContentAlignment.MiddleLeft
        ' 
        ' txtFireCertName
        ' 
        txtFireCertName.BorderRadius = 5
        txtFireCertName.Cursor = Cursors.IBeam
        txtFireCertName.DefaultText = ""
        txtFireCertName.DisabledState.BorderColor = Color.FromArgb(CByte(208), CByte(208), CByte(208))
        txtFireCertName.DisabledState.FillColor = Color.FromArgb(CByte(226), CByte(226), CByte(226))
        txtFireCertName.DisabledState.ForeColor = Color.FromArgb(CByte(138), CByte(138), CByte(138))
        txtFireCertName.DisabledState.PlaceholderForeColor = Color.FromArgb(CByte(138), CByte(138), CByte(138))
        txtFireCertName.FocusedState.BorderColor = Color.FromArgb(CByte(94), CByte(148), CByte(255))
        txtFireCertName.Font = New Font("Segoe UI", 9F)
        txtFireCertName.HoverState.BorderColor = Color.FromArgb(CByte(94), CByte(148), CByte(255))
        txtFireCertName.Location = New Point(210, 116)
        txtFireCertName.Name = "txtFireCertName"
        txtFireCertName.PlaceholderText = ""
        txtFireCertName.SelectedText = ""
        txtFireCertName.Size = New Size(440, 36)
        txtFireCertName.TabIndex = 4
        ' 
        ' Label55
        ' 
        Label55.BackColor = Color.Transparent
        Label55.Font = New Font("Segoe UI", 10F, FontStyle.Regular, GraphicsUnit.Point, CByte(238))
        Label55.Location = New Point(40, 166)
        Label55.Name = "Label55"
        Label55.Size = New Size(165, 28)
        Label55.TabIndex = 5
        Label55.Text = "Issued by:"
        Label55.TextAlign = ContentAlignment.MiddleLeft
        ' 
        ' FSissue
        ' 
        FSissue.BorderRadius = 5
        FSissue.Cursor = Cursors.IBeam
        FSissue.DefaultText = ""
        FSissue.DisabledState.BorderColor = Color.FromArgb(CByte(208), CByte(208), CByte(208))
        FSissue.DisabledState.FillColor = Color.FromArgb(CByte(226), CByte(226), CByte(226))
        FSissue.DisabledState.ForeColor = Color.FromArgb(CByte(138), CByte(138), CByte(138))
        FSissue.DisabledState.PlaceholderForeColor = Color.FromArgb(CByte(138), CByte(138), CByte(138))
        FSissue.FocusedState.BorderColor = Color.FromArgb(CByte(94), CByte(148), CByte(255))
        FSissue.Font = New Font("Segoe UI", 9F)
        FSissue.HoverState.BorderColor = Color.FromArgb(CByte(94), CByte(148), CByte(255))
        FSissue.Location = New Point(210, 162)
        FSissue.Name = "FSissue"
        FSissue.PlaceholderText = ""
        FSissue.SelectedText = ""
        FSissue.Size = New Size(440, 36)
        FSissue.TabIndex = 6
        ' 
        ' Label53
        ' 
        Label53.BackColor = Color.Transparent
        Label53.Font = New Font("Segoe UI", 10F, FontStyle.Regular, GraphicsUnit.Point, CByte(238))
        Label53.Location = New Point(40, 212)
        Label53.Name = "Label53"
        Label53.Size = New Size(165, 28)
        Label53.TabIndex = 7
        Label53.Text = "Issue date:"
        Label53.TextAlign = ContentAlignment.MiddleLeft
        ' 
        ' dtFireIssued
        ' 
        dtFireIssued.BorderRadius = 5
        dtFireIssued.Checked = True
        dtFireIssued.FillColor = Color.White
        dtFireIssued.Font = New Font("Segoe UI", 9F)
        dtFireIssued.Format = DateTimePickerFormat.[Long]
        dtFireIssued.Location = New Point(210, 208)
        dtFireIssued.MaxDate = New Date(9998, 12, 31, 0, 0, 0, 0)
        dtFireIssued.MinDate = New Date(1753, 1, 1, 0, 0, 0, 0)
        dtFireIssued.Name = "dtFireIssued"
        dtFireIssued.Size = New Size(440, 36)
        dtFireIssued.TabIndex = 8
        ' 
        ' Label54
        ' 
        Label54.BackColor = Color.Transparent
        Label54.Font = New Font("Segoe UI", 10F, FontStyle.Regular, GraphicsUnit.Point, CByte(238))
        Label54.Location = New Point(40, 258)
        Label54.Name = "Label54"
        Label54.Size = New Size(165, 28)
        Label54.TabIndex = 9
        Label54.Text = "Valid until:"
        Label54.TextAlign = ContentAlignment.MiddleLeft
        ' 
        ' dtFireValidUntil
        ' 
        dtFireValidUntil.BorderRadius = 5
        dtFireValidUntil.Checked = True
        dtFireValidUntil.FillColor = Color.White
        dtFireValidUntil.Font = New Font("Segoe UI", 9F)
        dtFireValidUntil.Format = DateTimePickerFormat.[Long]
        dtFireValidUntil.Location = New Point(210, 254)
        dtFireValidUntil.MaxDate = New Date(9998, 12, 31, 0, 0, 0, 0)
        dtFireValidUntil.MinDate = New Date(1753, 1, 1, 0, 0, 0, 0)
        dtFireValidUntil.Name = "dtFireValidUntil"
        dtFireValidUntil.Size = New Size(440, 36)
        dtFireValidUntil.TabIndex = 10
        ' 
        ' Label56
        ' 
        Label56.BackColor = Color.Transparent
        Label56.Font = New Font("Segoe UI", 10F, FontStyle.Regular, GraphicsUnit.Point, CByte(238))
        Label56.Location = New Point(40, 304)
        Label56.Name = "Label56"
        Label56.Size = New Size(165, 28)
        Label56.TabIndex = 11
        Label56.Text = "Status:"
        Label56.TextAlign = ContentAlignment.MiddleLeft
        ' 
        ' FSSTATUS
        ' 
        FSSTATUS.BackColor = Color.Transparent
        FSSTATUS.BorderRadius = 5
        FSSTATUS.DrawMode = DrawMode.OwnerDrawFixed
        FSSTATUS.DropDownStyle = ComboBoxStyle.DropDownList
        FSSTATUS.FocusedColor = Color.FromArgb(CByte(94), CByte(148), CByte(255))
        FSSTATUS.FocusedState.BorderColor = Color.FromArgb(CByte(94), CByte(148), CByte(255))
        FSSTATUS.Font = New Font("Segoe UI", 10F)
        FSSTATUS.ForeColor = Color.FromArgb(CByte(68), CByte(88), CByte(112))
        FSSTATUS.ItemHeight = 30
        FSSTATUS.Location = New Point(210, 300)
        FSSTATUS.Name = "FSSTATUS"
        FSSTATUS.Size = New Size(440, 36)
        FSSTATUS.TabIndex = 12
        ' 
        ' Label59
        ' 
        Label59.BackColor = Color.Transparent
        Label59.Font = New Font("Segoe UI", 10F, FontStyle.Regular, GraphicsUnit.Point, CByte(238))
        Label59.Location = New Point(40, 350)
        Label59.Name = "Label59"
        Label59.Size = New Size(165, 28)
        Label59.TabIndex = 13
        Label59.Text = "Days left:"
        Label59.TextAlign = ContentAlignment.MiddleLeft
        ' 
        ' fsdayleft
        ' 
        fsdayleft.BorderRadius = 5
        fsdayleft.Cursor = Cursors.IBeam
        fsdayleft.DefaultText = ""
        fsdayleft.DisabledState.BorderColor = Color.FromArgb(CByte(208), CByte(208), CByte(208))
        fsdayleft.DisabledState.FillColor = Color.FromArgb(CByte(226), CByte(226), CByte(226))
        fsdayleft.DisabledState.ForeColor = Color.FromArgb(CByte(138), CByte(138), CByte(138))
        fsdayleft.DisabledState.PlaceholderForeColor = Color.FromArgb(CByte(138), CByte(138), CByte(138))
        fsdayleft.FocusedState.BorderColor = Color.FromArgb(CByte(94), CByte(148), CByte(255))
        fsdayleft.Font = New Font("Segoe UI", 9F)
        fsdayleft.HoverState.BorderColor = Color.FromArgb(CByte(94), CByte(148), CByte(255))
        fsdayleft.Location = New Point(210, 346)
        fsdayleft.Name = "fsdayleft"
        fsdayleft.PlaceholderText = ""
        fsdayleft.ReadOnly = True
        fsdayleft.SelectedText = ""
        fsdayleft.Size = New Size(120, 36)
        fsdayleft.TabIndex = 14
        ' 
        ' Label60
        ' 
        Label60.BackColor = Color.Transparent
        Label60.Font = New Font("Segoe UI", 10F, FontStyle.Regular, GraphicsUnit.Point, CByte(238))
        Label60.Location = New Point(40, 396)
        Label60.Name = "Label60"
        Label60.Size = New Size(165, 28)
        Label60.TabIndex = 15
        Label60.Text = "Document:"
        Label60.TextAlign = ContentAlignment.MiddleLeft
        ' 
        ' FSattach
        ' 
        FSattach.BorderRadius = 5
        FSattach.Cursor = Cursors.IBeam
        FSattach.DefaultText = ""
        FSattach.DisabledState.BorderColor = Color.FromArgb(CByte(208), CByte(208), CByte(208))
        FSattach.DisabledState.FillColor = Color.FromArgb(CByte(226), CByte(226), CByte(226))
        FSattach.DisabledState.ForeColor = Color.FromArgb(CByte(138), CByte(138), CByte(138))
        FSattach.DisabledState.PlaceholderForeColor = Color.FromArgb(CByte(138), CByte(138), CByte(138))
        FSattach.FocusedState.BorderColor = Color.FromArgb(CByte(94), CByte(148), CByte(255))
        FSattach.Font = New Font("Segoe UI", 9F)
        FSattach.HoverState.BorderColor = Color.FromArgb(CByte(94), CByte(148), CByte(255))
        FSattach.Location = New Point(210, 392)
        FSattach.Name = "FSattach"
        FSattach.PlaceholderText = ""
        FSattach.ReadOnly = True
        FSattach.SelectedText = ""
        FSattach.Size = New Size(390, 36)
        FSattach.TabIndex = 16
        ' 
        ' Guna2Button17
        ' 
        Guna2Button17.BorderRadius = 5
        Guna2Button17.DisabledState.BorderColor = Color.DarkGray
        Guna2Button17.DisabledState.CustomBorderColor = Color.DarkGray
        Guna2Button17.DisabledState.FillColor = Color.FromArgb(CByte(169), CByte(169), CByte(169))
        Guna2Button17.DisabledState.ForeColor = Color.FromArgb(CByte(141), CByte(141), CByte(141))
        Guna2Button17.Font = New Font("Segoe UI", 9F)
        Guna2Button17.ForeColor = Color.White
        Guna2Button17.Location = New Point(606, 392)
        Guna2Button17.Name = "Guna2Button17"
        Guna2Button17.Size = New Size(44, 36)
        Guna2Button17.TabIndex = 17
        Guna2Button17.Text = "..."
        ' 
        ' Guna2Button18
        ' 
        Guna2Button18.BorderRadius = 5
        Guna2Button18.DisabledState.BorderColor = Color.DarkGray
        Guna2Button18.DisabledState.CustomBorderColor = Color.DarkGray
        Guna2Button18.DisabledState.FillColor = Color.FromArgb(CByte(169), CByte(169), CByte(169))
        Guna2Button18.DisabledState.ForeColor = Color.FromArgb(CByte(141), CByte(141), CByte(141))
        Guna2Button18.Font = New Font("Segoe UI", 9F)
        Guna2Button18.ForeColor = Color.White
        Guna2Button18.Location = New Point(374, 570)
        Guna2Button18.Name = "Guna2Button18"
        Guna2Button18.Size = New Size(150, 45)
        Guna2Button18.TabIndex = 18
        Guna2Button18.Text = "Cancel"
        ' 
        ' Guna2Button19
        ' 
        Guna2Button19.BorderRadius = 5
        Guna2Button19.DisabledState.BorderColor = Color.DarkGray
        Guna2Button19.DisabledState.CustomBorderColor = Color.DarkGray
        Guna2Button19.DisabledState.FillColor = Color.FromArgb(CByte(169), CByte(169), CByte(169))
        Guna2Button19.DisabledState.ForeColor = Color.FromArgb(CByte(141), CByte(141), CByte(141))
        Guna2Button19.Font = New Font("Segoe UI", 9F)
        Guna2Button19.ForeColor = Color.White
        Guna2Button19.Location = New Point(530, 570)
        Guna2Button19.Name = "Guna2Button19"
        Guna2Button19.Size = New Size(150, 45)
        Guna2Button19.TabIndex = 19
        Guna2Button19.Text = "Save"
        ' 
        ' RiskAssessmentpanel
        ' 
        RiskAssessmentpanel.Controls.Add(Guna2Button22)
        RiskAssessmentpanel.Controls.Add(Guna2Button21)
        RiskAssessmentpanel.Controls.Add(txtRiskFilePath)
        RiskAssessmentpanel.Controls.Add(Guna2Button20)
        RiskAssessmentpanel.Controls.Add(Label71)
        RiskAssessmentpanel.Controls.Add(txtRiskNotes)
        RiskAssessmentpanel.Controls.Add(Label70)
        RiskAssessmentpanel.Controls.Add(cmbRiskPriority)
        RiskAssessmentpanel.Controls.Add(Label69)
        RiskAssessmentpanel.Controls.Add(dtRiskValidUntil)
        RiskAssessmentpanel.Controls.Add(Label65)
        RiskAssessmentpanel.Controls.Add(dtRiskDate)
        RiskAssessmentpanel.Controls.Add(Label64)
        RiskAssessmentpanel.Controls.Add(txtRiskName)
        RiskAssessmentpanel.Controls.Add(Label63)
        RiskAssessmentpanel.Controls.Add(TextBox6)
        RiskAssessmentpanel.Controls.Add(Label62)
        RiskAssessmentpanel.Controls.Add(PictureBox9)
        RiskAssessmentpanel.FillColor = Color.FromArgb(CByte(248), CByte(249), CByte(251))
        RiskAssessmentpanel.Location = New Point(0, 0)
        RiskAssessmentpanel.Name = "RiskAssessmentpanel"
        RiskAssessmentpanel.Size = New Size(720, 640)
        RiskAssessmentpanel.TabIndex = 31
        RiskAssessmentpanel.Visible = False
        ' 
        ' PictureBox9
        ' 
        PictureBox9.Location = New Point(20, 16)
        PictureBox9.Name = "PictureBox9"
        PictureBox9.Size = New Size(41, 41)
        PictureBox9.SizeMode = PictureBoxSizeMode.StretchImage
        PictureBox9.TabIndex = 0
        PictureBox9.TabStop = False
        ' 
        ' Label62
        ' 
        Label62.AutoSize = True
        Label62.Font = New Font("Segoe UI Semibold", 14F, FontStyle.Bold, GraphicsUnit.Point, CByte(0))
        Label62.Location = New Point(70, 24)
        Label62.Name = "Label62"
        Label62.Size = New Size(300, 25)
        Label62.TabIndex = 1
        Label62.Text = "Risk assessment"
        ' 
        ' TextBox6
        ' 
        TextBox6.BackColor = Color.FromArgb(CByte(248), CByte(249), CByte(251))
        TextBox6.BorderStyle = BorderStyle.None
        TextBox6.Font = New Font("Segoe UI", 9F)
        TextBox6.ForeColor = Color.DimGray
        TextBox6.Location = New Point(22, 70)
        TextBox6.Multiline = True
        TextBox6.Name = "TextBox6"
        TextBox6.ReadOnly = True
        TextBox6.Size = New Size(676, 36)
        TextBox6.TabIndex = 2
        TextBox6.TabStop = False
        TextBox6.Text = "Add a risk assessment as a PDF document. Saving an assessment under a name that already exists stores it as the next version."
        ' 
        ' Label63
        ' 
        Label63.BackColor = Color.Transparent
        Label63.Font = New Font("Segoe UI", 10F, FontStyle.Regular, GraphicsUnit.Point, CByte(238))
        Label63.Location = New Point(40, 120)
        Label63.Name = "Label63"
        Label63.Size = New Size(165, 28)
        Label63.TabIndex = 3
        Label63.Text = "Assessment name:"
        Label63.TextAlign = ContentAlignment.MiddleLeft
        ' 
        ' txtRiskName
        ' 
        txtRiskName.BorderRadius = 5
        txtRiskName.Cursor = Cursors.IBeam
        txtRiskName.DefaultText = ""
        txtRiskName.DisabledState.BorderColor = Color.FromArgb(CByte(208), CByte(208), CByte(208))
        txtRiskName.DisabledState.FillColor = Color.FromArgb(CByte(226), CByte(226), CByte(226))
        txtRiskName.DisabledState.ForeColor = Color.FromArgb(CByte(138), CByte(138), CByte(138))
        txtRiskName.DisabledState.PlaceholderForeColor = Color.FromArgb(CByte(138), CByte(138), CByte(138))
        txtRiskName.FocusedState.BorderColor = Color.FromArgb(CByte(94), CByte(148), CByte(255))
        txtRiskName.Font = New Font("Segoe UI", 9F)
        txtRiskName.HoverState.BorderColor = Color.FromArgb(CByte(94), CByte(148), CByte(255))
        txtRiskName.Location = New Point(210, 116)
        txtRiskName.Name = "txtRiskName"
        txtRiskName.PlaceholderText = ""
        txtRiskName.SelectedText = ""
        txtRiskName.Size = New Size(440, 36)
        txtRiskName.TabIndex = 4
        ' 
        ' Label64
        ' 
        Label64.BackColor = Color.Transparent
        Label64.Font = New Font("Segoe UI", 10F, FontStyle.Regular, GraphicsUnit.Point, CByte(238))
        Label64.Location = New Point(40, 166)
        Label64.Name = "Label64"
        Label64.Size = New Size(165, 28)
        Label64.TabIndex = 5
        Label64.Text = "Assessment date:"
        Label64.TextAlign = ContentAlignment.MiddleLeft
        ' 
        ' dtRiskDate
        ' 
        dtRiskDate.BorderRadius = 5
        dtRiskDate.Checked = True
        dtRiskDate.FillColor = Color.White
        dtRiskDate.Font = New Font("Segoe UI", 9F)
        dtRiskDate.Format = DateTimePickerFormat.[Long]
        dtRiskDate.Location = New Point(210, 162)
        dtRiskDate.MaxDate = New Date(9998, 12, 31, 0, 0, 0, 0)
        dtRiskDate.MinDate = New Date(1753, 1, 1, 0, 0, 0, 0)
        dtRiskDate.Name = "dtRiskDate"
        dtRiskDate.Size = New Size(440, 36)
        dtRiskDate.TabIndex = 6
        ' 
        ' Label65
        ' 
        Label65.BackColor = Color.Transparent
        Label65.Font = New Font("Segoe UI", 10F, FontStyle.Regular, GraphicsUnit.Point, CByte(238))
        Label65.Location = New Point(40, 212)
        Label65.Name = "Label65"
        Label65.Size = New Size(165, 28)
        Label65.TabIndex = 7
        Label65.Text = "Valid until:"
        Label65.TextAlign = ContentAlignment.MiddleLeft
        ' 
        ' dtRiskValidUntil
        ' 
        dtRiskValidUntil.BorderRadius = 5
        dtRiskValidUntil.Checked = True
        dtRiskValidUntil.FillColor = Color.White
        dtRiskValidUntil.Font = New Font("Segoe UI", 9F)
        dtRiskValidUntil.Format = DateTimePickerFormat.[Long]
        dtRiskValidUntil.Location = New Point(210, 208)
        dtRiskValidUntil.MaxDate = New Date(9998, 12, 31, 0, 0, 0, 0)
        dtRiskValidUntil.MinDate = New Date(1753, 1, 1, 0, 0, 0, 0)
        dtRiskValidUntil.Name = "dtRiskValidUntil"
        dtRiskValidUntil.Size = New Size(440, 36)
        dtRiskValidUntil.TabIndex = 8
        ' 
        ' Label69
        ' 
        Label69.BackColor = Color.Transparent
        Label69.Font = New Font("Segoe UI", 10F, FontStyle.Regular, GraphicsUnit.Point, CByte(238))
        Label69.Location = New Point(40, 258)
        Label69.Name = "Label69"
        Label69.Size = New Size(165, 28)
        Label69.TabIndex = 9
        Label69.Text = "Priority:"
        Label69.TextAlign = ContentAlignment.MiddleLeft
        ' 
        ' cmbRiskPriority
        ' 
        cmbRiskPriority.BackColor = Color.Transparent
        cmbRiskPriority.BorderRadius = 5
        cmbRiskPriority.DrawMode = DrawMode.OwnerDrawFixed
        cmbRiskPriority.DropDownStyle = ComboBoxStyle.DropDownList
        cmbRiskPriority.FocusedColor = Color.FromArgb(CByte(94), CByte(148), CByte(255))
        cmbRiskPriority.FocusedState.BorderColor = Color.FromArgb(CByte(94), CByte(148), CByte(255))
        cmbRiskPriority.Font = New Font("Segoe UI", 10F)
        cmbRiskPriority.ForeColor = Color.FromArgb(CByte(68), CByte(88), CByte(112))
        cmbRiskPriority.ItemHeight = 30
        cmbRiskPriority.Items.AddRange(New Object() {"Low", "Medium", "High"})
        cmbRiskPriority.Location = New Point(210, 254)
        cmbRiskPriority.Name = "cmbRiskPriority"
        cmbRiskPriority.Size = New Size(440, 36)
        cmbRiskPriority.TabIndex = 10
        ' 
        ' Label70
        ' 
        Label70.BackColor = Color.Transparent
        Label70.Font = New Font("Segoe UI", 10F, FontStyle.Regular, GraphicsUnit.Point, CByte(238))
        Label70.Location = New Point(40, 304)
        Label70.Name = "Label70"
        Label70.Size = New Size(165, 28)
        Label70.TabIndex = 11
        Label70.Text = "Notes:"
        Label70.TextAlign = ContentAlignment.MiddleLeft
        ' 
        ' txtRiskNotes
        ' 
        txtRiskNotes.BorderRadius = 5
        txtRiskNotes.Cursor = Cursors.IBeam
        txtRiskNotes.DefaultText = ""
        txtRiskNotes.DisabledState.BorderColor = Color.FromArgb(CByte(208), CByte(208), CByte(208))
        txtRiskNotes.DisabledState.FillColor = Color.FromArgb(CByte(226), CByte(226), CByte(226))
        txtRiskNotes.DisabledState.ForeColor = Color.FromArgb(CByte(138), CByte(138), CByte(138))
        txtRiskNotes.DisabledState.PlaceholderForeColor = Color.FromArgb(CByte(138), CByte(138), CByte(138))
        txtRiskNotes.FocusedState.BorderColor = Color.FromArgb(CByte(94), CByte(148), CByte(255))
        txtRiskNotes.Font = New Font("Segoe UI", 9F)
        txtRiskNotes.HoverState.BorderColor = Color.FromArgb(CByte(94), CByte(148), CByte(255))
        txtRiskNotes.Location = New Point(210, 300)
        txtRiskNotes.Name = "txtRiskNotes"
        txtRiskNotes.PlaceholderText = ""
        txtRiskNotes.SelectedText = ""
        txtRiskNotes.Size = New Size(440, 36)
        txtRiskNotes.TabIndex = 12
        ' 
        ' Label71
        ' 
        Label71.BackColor = Color.Transparent
        Label71.Font = New Font("Segoe UI", 10F, FontStyle.Regular, GraphicsUnit.Point, CByte(238))
        Label71.Location = New Point(40, 350)
        Label71.Name = "Label71"
        Label71.Size = New Size(165, 28)
        Label71.TabIndex = 13
        Label71.Text = "PDF document:"
        Label71.TextAlign = ContentAlignment.MiddleLeft
        ' 
        ' txtRiskFilePath
        ' 
        txtRiskFilePath.BorderRadius = 5
        txtRiskFilePath.Cursor = Cursors.IBeam
        txtRiskFilePath.DefaultText = ""
        txtRiskFilePath.DisabledState.BorderColor = Color.FromArgb(CByte(208), CByte(208), CByte(208))
        txtRiskFilePath.DisabledState.FillColor = Color.FromArgb(CByte(226), CByte(226), CByte(226))
        txtRiskFilePath.DisabledState.ForeColor = Color.FromArgb(CByte(138), CByte(138), CByte(138))
        txtRiskFilePath.DisabledState.PlaceholderForeColor = Color.FromArgb(CByte(138), CByte(138), CByte(138))
        txtRiskFilePath.FocusedState.BorderColor = Color.FromArgb(CByte(94), CByte(148), CByte(255))
        txtRiskFilePath.Font = New Font("Segoe UI", 9F)
        txtRiskFilePath.HoverState.BorderColor = Color.FromArgb(CByte(94), CByte(148), CByte(255))
        txtRiskFilePath.Location = New Point(210, 346)
        txtRiskFilePath.Name = "txtRiskFilePath"
        txtRiskFilePath.PlaceholderText = ""
        txtRiskFilePath.ReadOnly = True
        txtRiskFilePath.SelectedText = ""
        txtRiskFilePath.Size = New Size(390, 36)
        txtRiskFilePath.TabIndex = 14
        ' 
        ' Guna2Button20
        ' 
        Guna2Button20.BorderRadius = 5
        Guna2Button20.DisabledState.BorderColor = Color.DarkGray
        Guna2Button20.DisabledState.CustomBorderColor = Color.DarkGray
        Guna2Button20.DisabledState.FillColor = Color.FromArgb(CByte(169), CByte(169), CByte(169))
        Guna2Button20.DisabledState.ForeColor = Color.FromArgb(CByte(141), CByte(141), CByte(141))
        Guna2Button20.Font = New Font("Segoe UI", 9F)
        Guna2Button20.ForeColor = Color.White
        Guna2Button20.Location = New Point(606, 346)
        Guna2Button20.Name = "Guna2Button20"
        Guna2Button20.Size = New Size(44, 36)
        Guna2Button20.TabIndex = 15
        Guna2Button20.Text = "..."
        ' 
        ' Guna2Button21
        ' 
        Guna2Button21.BorderRadius = 5
        Guna2Button21.DisabledState.BorderColor = Color.DarkGray
        Guna2Button21.DisabledState.CustomBorderColor = Color.DarkGray
        Guna2Button21.DisabledState.FillColor = Color.FromArgb(CByte(169), CByte(169), CByte(169))
        Guna2Button21.DisabledState.ForeColor = Color.FromArgb(CByte(141), CByte(141), CByte(141))
        Guna2Button21.Font = New Font("Segoe UI", 9F)
        Guna2Button21.ForeColor = Color.White
        Guna2Button21.Location = New Point(374, 570)
        Guna2Button21.Name = "Guna2Button21"
        Guna2Button21.Size = New Size(150, 45)
        Guna2Button21.TabIndex = 16
        Guna2Button21.Text = "Cancel"
        ' 
        ' Guna2Button22
        ' 
        Guna2Button22.BorderRadius = 5
        Guna2Button22.DisabledState.BorderColor = Color.DarkGray
        Guna2Button22.DisabledState.CustomBorderColor = Color.DarkGray
        Guna2Button22.DisabledState.FillColor = Color.FromArgb(CByte(169), CByte(169), CByte(169))
        Guna2Button22.DisabledState.ForeColor = Color.FromArgb(CByte(141), CByte(141), CByte(141))
        Guna2Button22.Font = New Font("Segoe UI", 9F)
        Guna2Button22.ForeColor = Color.White
        Guna2Button22.Location = New Point(530, 570)
        Guna2Button22.Name = "Guna2Button22"
        Guna2Button22.Size = New Size(150, 45)
        Guna2Button22.TabIndex = 17
        Guna2Button22.Text = "Save"
        ' 
        ' WaterAnalisisNew
        ' 
        AutoScaleDimensions = New SizeF(6F, 13F)
        AutoScaleMode = AutoScaleMode.Font
        BackColor = Color.FromArgb(CByte(248), CByte(249), CByte(251))
        ClientSize = New Size(720, 640)
        Controls.Add(haccp_plan_panel)
        Controls.Add(hacpp_record_panel)
        Controls.Add(haccp_operating_license_panel)
        Controls.Add(haccp_health_permin_panel)
        Controls.Add(Guna2Panel1)
        Controls.Add(FSCI)
        Controls.Add(RiskAssessmentpanel)
        Controls.Add(btnsavedata)
        Controls.Add(Guna2Button3)
        Controls.Add(txtFileAttached)
        Controls.Add(btnuploadattach)
        Controls.Add(Label12)
        Controls.Add(txtnotes)
        Controls.Add(Label11)
        Controls.Add(txtoperation)
        Controls.Add(Label10)
        Controls.Add(cmbprio)
        Controls.Add(Label7)
        Controls.Add(txtStatus)
        Controls.Add(Label6)
        Controls.Add(txtDaysLeft)
        Controls.Add(Label5)
        Controls.Add(dtValidUntil)
        Controls.Add(Label4)
        Controls.Add(chkExpire)
        Controls.Add(Label3)
        Controls.Add(dtSample)
        Controls.Add(Label2)
        Controls.Add(txtDocName)
        Controls.Add(Label1)
        Controls.Add(label13da)
        Controls.Add(PictureBox1)
        FormBorderStyle = FormBorderStyle.None
        Name = "WaterAnalisisNew"
        StartPosition = FormStartPosition.CenterScreen
        Text = "Document"
        haccp_plan_panel.ResumeLayout(False)
        haccp_plan_panel.PerformLayout()
        hacpp_record_panel.ResumeLayout(False)
        hacpp_record_panel.PerformLayout()
        haccp_operating_license_panel.ResumeLayout(False)
        haccp_operating_license_panel.PerformLayout()
        haccp_health_permin_panel.ResumeLayout(False)
        haccp_health_permin_panel.PerformLayout()
        Guna2Panel1.ResumeLayout(False)
        Guna2Panel1.PerformLayout()
        FSCI.ResumeLayout(False)
        FSCI.PerformLayout()
        RiskAssessmentpanel.ResumeLayout(False)
        RiskAssessmentpanel.PerformLayout()
        CType(PictureBox1, ComponentModel.ISupportInitialize).EndInit()
        CType(PictureBox3, ComponentModel.ISupportInitialize).EndInit()
        CType(PictureBox4, ComponentModel.ISupportInitialize).EndInit()
        CType(PictureBox5, ComponentModel.ISupportInitialize).EndInit()
        CType(PictureBox6, ComponentModel.ISupportInitialize).EndInit()
        CType(PictureBox7, ComponentModel.ISupportInitialize).EndInit()
        CType(PictureBox8, ComponentModel.ISupportInitialize).EndInit()
        CType(PictureBox9, ComponentModel.ISupportInitialize).EndInit()
        ResumeLayout(False)
        PerformLayout()
    End Sub

    Friend WithEvents Guna2BorderlessForm1 As Guna.UI2.WinForms.Guna2BorderlessForm
    Private WithEvents label13da As Label
    Friend WithEvents Guna2Button3 As Guna.UI2.WinForms.Guna2Button
    Friend WithEvents btnsavedata As Guna.UI2.WinForms.Guna2Button
    Private WithEvents Label4 As Label
    Private WithEvents Label3 As Label
    Private WithEvents Label2 As Label
    Private WithEvents Label1 As Label
    Friend WithEvents txtFileAttached As Guna.UI2.WinForms.Guna2TextBox
    Friend WithEvents txtStatus As Guna.UI2.WinForms.Guna2TextBox
    Friend WithEvents txtDaysLeft As Guna.UI2.WinForms.Guna2TextBox
    Friend WithEvents txtDocName As Guna.UI2.WinForms.Guna2TextBox
    Private WithEvents Label7 As Label
    Private WithEvents Label6 As Label
    Private WithEvents Label5 As Label
    Friend WithEvents btnuploadattach As Guna.UI2.WinForms.Guna2Button
    Friend WithEvents chkExpire As Guna.UI2.WinForms.Guna2CustomCheckBox
    Friend WithEvents dtValidUntil As Guna.UI2.WinForms.Guna2DateTimePicker
    Friend WithEvents cmbprio As Guna.UI2.WinForms.Guna2ComboBox
    Friend WithEvents txtoperation As Guna.UI2.WinForms.Guna2TextBox
    Private WithEvents Label11 As Label
    Private WithEvents Label10 As Label
    Friend WithEvents txtnotes As Guna.UI2.WinForms.Guna2TextBox
    Private WithEvents Label12 As Label
    Friend WithEvents OpenFileDialog1 As OpenFileDialog
    Friend WithEvents dtSample As Guna.UI2.WinForms.Guna2DateTimePicker
    Friend WithEvents haccp_plan_panel As Guna.UI2.WinForms.Guna2Panel
    Friend WithEvents hdatetimepicker As Guna.UI2.WinForms.Guna2DateTimePicker
    Friend WithEvents hprioritet As Guna.UI2.WinForms.Guna2ComboBox
    Friend WithEvents hfile As Guna.UI2.WinForms.Guna2TextBox
    Friend WithEvents hoperater As Guna.UI2.WinForms.Guna2TextBox
    Friend WithEvents hnotes As Guna.UI2.WinForms.Guna2TextBox
    Friend WithEvents hdocname As Guna.UI2.WinForms.Guna2TextBox
    Private WithEvents Label13 As Label
    Private WithEvents Label14 As Label
    Private WithEvents Label15 As Label
    Private WithEvents Label16 As Label
    Private WithEvents Label21 As Label
    Private WithEvents Label22 As Label
    Friend WithEvents Guna2Button1 As Guna.UI2.WinForms.Guna2Button
    Friend WithEvents Guna2Button2 As Guna.UI2.WinForms.Guna2Button
    Friend WithEvents Guna2Button4 As Guna.UI2.WinForms.Guna2Button
    Private WithEvents Label8 As Label
    Friend WithEvents hstatus As TextBox
    Friend WithEvents haccp_operating_license_panel As Guna.UI2.WinForms.Guna2Panel
    Friend WithEvents TextBox2 As TextBox
    Friend WithEvents issueddata As Guna.UI2.WinForms.Guna2DateTimePicker
    Friend WithEvents status As Guna.UI2.WinForms.Guna2ComboBox
    Friend WithEvents upoadlicense As Guna.UI2.WinForms.Guna2TextBox
    Friend WithEvents licnotes As Guna.UI2.WinForms.Guna2TextBox
    Friend WithEvents licname As Guna.UI2.WinForms.Guna2TextBox
    Private WithEvents Label26 As Label
    Private WithEvents Label27 As Label
    Private WithEvents Label28 As Label
    Private WithEvents Label29 As Label
    Private WithEvents Label30 As Label
    Private WithEvents Label31 As Label
    Friend WithEvents Guna2Button8 As Guna.UI2.WinForms.Guna2Button
    Friend WithEvents Guna2Button9 As Guna.UI2.WinForms.Guna2Button
    Friend WithEvents Guna2Button10 As Guna.UI2.WinForms.Guna2Button
    Private WithEvents Label32 As Label
    Friend WithEvents validuntil As Guna.UI2.WinForms.Guna2DateTimePicker
    Friend WithEvents issuedby As Guna.UI2.WinForms.Guna2TextBox
    Friend WithEvents txtLicenceNumber As Guna.UI2.WinForms.Guna2TextBox
    Private WithEvents Label34 As Label
    Private WithEvents Label33 As Label
    Friend WithEvents mailtxt As Guna.UI2.WinForms.Guna2TextBox
End Class
