Partial Class Settings
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Settings))
        Me.Guna2AnimateWindow1 = New Guna.UI2.WinForms.Guna2AnimateWindow(Me.components)
        Me.Guna2BorderlessForm1 = New Guna.UI2.WinForms.Guna2BorderlessForm(Me.components)
        Me.Label21se = New System.Windows.Forms.Label()
        Me.Label20se = New System.Windows.Forms.Label()
        Me.pictureBox1 = New System.Windows.Forms.PictureBox()
        Me.status_cmb = New Guna.UI2.WinForms.Guna2ComboBox()
        Me.edit_back = New Guna.UI2.WinForms.Guna2Button()
        Me.edit_save = New Guna.UI2.WinForms.Guna2Button()
        Me.Label3se = New System.Windows.Forms.Label()
        Me.Label5se = New System.Windows.Forms.Label()
        Me.Label6se = New System.Windows.Forms.Label()
        Me.Label7se = New System.Windows.Forms.Label()
        Me.Label8se = New System.Windows.Forms.Label()
        Me.mailmessage = New Guna.UI2.WinForms.Guna2Panel()
        Me.statuspanel = New Guna.UI2.WinForms.Guna2Panel()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtCustomMessage = New System.Windows.Forms.RichTextBox()
        Me.Guna2Button3 = New Guna.UI2.WinForms.Guna2Button()
        Me.Guna2Button2 = New Guna.UI2.WinForms.Guna2Button()
        Me.subtext = New Guna.UI2.WinForms.Guna2TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.lblCharCount1 = New System.Windows.Forms.Label()
        Me.lblCharCount = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.admin_mail_warining_btn = New Guna.UI2.WinForms.Guna2Button()
        Me.memorandum = New Guna.UI2.WinForms.Guna2Panel()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.picLogoPreview = New System.Windows.Forms.PictureBox()
        Me.Guna2Button4 = New Guna.UI2.WinForms.Guna2Button()
        Me.Guna2Button1 = New Guna.UI2.WinForms.Guna2Button()
        Me.btnBrowseLogo = New Guna.UI2.WinForms.Guna2Button()
        Me.btnsavelogo = New Guna.UI2.WinForms.Guna2Button()
        Me.txtCompanyName = New Guna.UI2.WinForms.Guna2TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.tab1 = New Guna.UI2.WinForms.Guna2Panel()
        Me.tab2 = New Guna.UI2.WinForms.Guna2Panel()
        Me.tab3 = New Guna.UI2.WinForms.Guna2Panel()
        Me.tab4 = New Guna.UI2.WinForms.Guna2Panel()
        Me.about = New System.Windows.Forms.Panel()
        Me.updatepanel = New System.Windows.Forms.Panel()
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.LinkLabel2 = New System.Windows.Forms.LinkLabel()
        Me.LinkLabel1 = New System.Windows.Forms.LinkLabel()
        Me.Guna2Button6 = New Guna.UI2.WinForms.Guna2Button()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.chcforupdate = New Guna.UI2.WinForms.Guna2Button()
        Me.Guna2Button5 = New Guna.UI2.WinForms.Guna2Button()
        Me.btnkontakt = New Guna.UI2.WinForms.Guna2Button()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.PictureBox3 = New System.Windows.Forms.PictureBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Guna2Separator1 = New Guna.UI2.WinForms.Guna2Separator()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.chkUseLocalSmtp = New Guna.UI2.WinForms.Guna2CheckBox()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.PictureBox4 = New System.Windows.Forms.PictureBox()
        Me.txtSmtpPort = New Guna.UI2.WinForms.Guna2TextBox()
        Me.txtSmtpPass = New Guna.UI2.WinForms.Guna2TextBox()
        Me.txtSmtpUser = New Guna.UI2.WinForms.Guna2TextBox()
        Me.txtSmtpHost = New Guna.UI2.WinForms.Guna2TextBox()
        Me.txtFromAddress = New Guna.UI2.WinForms.Guna2TextBox()
        Me.Guna2Separator5 = New Guna.UI2.WinForms.Guna2Separator()
        Me.Guna2Separator4 = New Guna.UI2.WinForms.Guna2Separator()
        Me.chkUseAutoSendMail = New Guna.UI2.WinForms.Guna2CheckBox()
        Me.btntestsend = New Guna.UI2.WinForms.Guna2Button()
        Me.chkSmtpSsl = New Guna.UI2.WinForms.Guna2CheckBox()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Guna2Button7 = New Guna.UI2.WinForms.Guna2Button()
        Me.LinkLabel3 = New System.Windows.Forms.LinkLabel()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Guna2Separator3 = New Guna.UI2.WinForms.Guna2Separator()
        Me.Guna2CheckBox3 = New Guna.UI2.WinForms.Guna2CheckBox()
        Me.LinkLabel4 = New System.Windows.Forms.LinkLabel()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Guna2Separator6 = New Guna.UI2.WinForms.Guna2Separator()
        Me.label13da = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.cbBlockRemote = New Guna.UI2.WinForms.Guna2CheckBox()
        Me.Guna2Separator2 = New Guna.UI2.WinForms.Guna2Separator()
        CType(Me.pictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.mailmessage.SuspendLayout()
        Me.statuspanel.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.memorandum.SuspendLayout()
        CType(Me.picLogoPreview, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.about.SuspendLayout()
        Me.updatepanel.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel2.SuspendLayout()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Guna2BorderlessForm1
        '
        Me.Guna2BorderlessForm1.BorderRadius = 22
        Me.Guna2BorderlessForm1.ContainerControl = Me
        Me.Guna2BorderlessForm1.DockIndicatorTransparencyValue = 0.6R
        Me.Guna2BorderlessForm1.TransparentWhileDrag = True
        '
        'Label21se
        '
        Me.Label21se.AutoSize = True
        Me.Label21se.BackColor = System.Drawing.Color.Transparent
        Me.Label21se.Font = New System.Drawing.Font("Segoe UI Semibold", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label21se.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Label21se.Location = New System.Drawing.Point(23, 81)
        Me.Label21se.Name = "Label21se"
        Me.Label21se.Size = New System.Drawing.Size(90, 30)
        Me.Label21se.TabIndex = 97
        Me.Label21se.Text = "Settings"
        '
        'Label20se
        '
        Me.Label20se.AutoSize = True
        Me.Label20se.BackColor = System.Drawing.Color.Transparent
        Me.Label20se.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label20se.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Label20se.Location = New System.Drawing.Point(40, 178)
        Me.Label20se.Name = "Label20se"
        Me.Label20se.Size = New System.Drawing.Size(135, 21)
        Me.Label20se.TabIndex = 96
        Me.Label20se.Text = "Default language: "
        '
        'pictureBox1
        '
        Me.pictureBox1.Image = CType(resources.GetObject("pictureBox1.Image"), System.Drawing.Image)
        Me.pictureBox1.Location = New System.Drawing.Point(12, 12)
        Me.pictureBox1.Name = "pictureBox1"
        Me.pictureBox1.Size = New System.Drawing.Size(41, 32)
        Me.pictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.pictureBox1.TabIndex = 99
        Me.pictureBox1.TabStop = False
        '
        'status_cmb
        '
        Me.status_cmb.AutoRoundedCorners = True
        Me.status_cmb.BackColor = System.Drawing.Color.Transparent
        Me.status_cmb.BorderRadius = 17
        Me.status_cmb.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.status_cmb.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.status_cmb.FocusedColor = System.Drawing.Color.FromArgb(CType(CType(94, Byte), Integer), CType(CType(148, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.status_cmb.FocusedState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(94, Byte), Integer), CType(CType(148, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.status_cmb.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.status_cmb.ForeColor = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(88, Byte), Integer), CType(CType(112, Byte), Integer))
        Me.status_cmb.ItemHeight = 30
        Me.status_cmb.Items.AddRange(New Object() {"English (Default)"})
        Me.status_cmb.Location = New System.Drawing.Point(181, 172)
        Me.status_cmb.Name = "status_cmb"
        Me.status_cmb.Size = New System.Drawing.Size(198, 36)
        Me.status_cmb.TabIndex = 100
        '
        'edit_back
        '
        Me.edit_back.AutoRoundedCorners = True
        Me.edit_back.DisabledState.BorderColor = System.Drawing.Color.DarkGray
        Me.edit_back.DisabledState.CustomBorderColor = System.Drawing.Color.DarkGray
        Me.edit_back.DisabledState.FillColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.edit_back.DisabledState.ForeColor = System.Drawing.Color.FromArgb(CType(CType(141, Byte), Integer), CType(CType(141, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.edit_back.FillColor = System.Drawing.Color.MediumPurple
        Me.edit_back.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.edit_back.ForeColor = System.Drawing.Color.White
        Me.edit_back.Location = New System.Drawing.Point(609, 562)
        Me.edit_back.Name = "edit_back"
        Me.edit_back.Size = New System.Drawing.Size(84, 38)
        Me.edit_back.TabIndex = 102
        Me.edit_back.Text = "Back"
        '
        'edit_save
        '
        Me.edit_save.AutoRoundedCorners = True
        Me.edit_save.DisabledState.BorderColor = System.Drawing.Color.DarkGray
        Me.edit_save.DisabledState.CustomBorderColor = System.Drawing.Color.DarkGray
        Me.edit_save.DisabledState.FillColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.edit_save.DisabledState.ForeColor = System.Drawing.Color.FromArgb(CType(CType(141, Byte), Integer), CType(CType(141, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.edit_save.FillColor = System.Drawing.Color.MediumPurple
        Me.edit_save.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.edit_save.ForeColor = System.Drawing.Color.White
        Me.edit_save.Location = New System.Drawing.Point(532, 448)
        Me.edit_save.Name = "edit_save"
        Me.edit_save.Size = New System.Drawing.Size(154, 38)
        Me.edit_save.TabIndex = 101
        Me.edit_save.Text = "Save changes"
        '
        'Label3se
        '
        Me.Label3se.AutoSize = True
        Me.Label3se.BackColor = System.Drawing.Color.Transparent
        Me.Label3se.Font = New System.Drawing.Font("Segoe UI Semibold", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label3se.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Label3se.Location = New System.Drawing.Point(25, 226)
        Me.Label3se.Name = "Label3se"
        Me.Label3se.Size = New System.Drawing.Size(134, 30)
        Me.Label3se.TabIndex = 97
        Me.Label3se.Text = "Mail settings"
        '
        'Label5se
        '
        Me.Label5se.AutoSize = True
        Me.Label5se.BackColor = System.Drawing.Color.Transparent
        Me.Label5se.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label5se.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Label5se.Location = New System.Drawing.Point(27, 307)
        Me.Label5se.Name = "Label5se"
        Me.Label5se.Size = New System.Drawing.Size(104, 21)
        Me.Label5se.TabIndex = 96
        Me.Label5se.Text = "SMTP server: "
        '
        'Label6se
        '
        Me.Label6se.AutoSize = True
        Me.Label6se.BackColor = System.Drawing.Color.Transparent
        Me.Label6se.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label6se.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Label6se.Location = New System.Drawing.Point(27, 349)
        Me.Label6se.Name = "Label6se"
        Me.Label6se.Size = New System.Drawing.Size(84, 21)
        Me.Label6se.TabIndex = 96
        Me.Label6se.Text = "Username:"
        '
        'Label7se
        '
        Me.Label7se.AutoSize = True
        Me.Label7se.BackColor = System.Drawing.Color.Transparent
        Me.Label7se.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label7se.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Label7se.Location = New System.Drawing.Point(27, 391)
        Me.Label7se.Name = "Label7se"
        Me.Label7se.Size = New System.Drawing.Size(79, 21)
        Me.Label7se.TabIndex = 96
        Me.Label7se.Text = "Password:"
        '
        'Label8se
        '
        Me.Label8se.AutoSize = True
        Me.Label8se.BackColor = System.Drawing.Color.Transparent
        Me.Label8se.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label8se.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Label8se.Location = New System.Drawing.Point(27, 265)
        Me.Label8se.Name = "Label8se"
        Me.Label8se.Size = New System.Drawing.Size(149, 21)
        Me.Label8se.TabIndex = 96
        Me.Label8se.Text = "Default admin mail: "
        '
        'mailmessage
        '
        Me.mailmessage.Controls.Add(Me.statuspanel)
        Me.mailmessage.Controls.Add(Me.txtCustomMessage)
        Me.mailmessage.Controls.Add(Me.Guna2Button3)
        Me.mailmessage.Controls.Add(Me.Guna2Button2)
        Me.mailmessage.Controls.Add(Me.subtext)
        Me.mailmessage.Controls.Add(Me.Label2)
        Me.mailmessage.Controls.Add(Me.lblCharCount1)
        Me.mailmessage.Controls.Add(Me.lblCharCount)
        Me.mailmessage.Controls.Add(Me.Label4)
        Me.mailmessage.Controls.Add(Me.Label1)
        Me.mailmessage.Controls.Add(Me.admin_mail_warining_btn)
        Me.mailmessage.Location = New System.Drawing.Point(0, 114)
        Me.mailmessage.Name = "mailmessage"
        Me.mailmessage.Size = New System.Drawing.Size(709, 504)
        Me.mailmessage.TabIndex = 105
        Me.mailmessage.Visible = False
        '
        'statuspanel
        '
        Me.statuspanel.BackColor = System.Drawing.SystemColors.Control
        Me.statuspanel.BorderRadius = 5
        Me.statuspanel.Controls.Add(Me.PictureBox2)
        Me.statuspanel.Controls.Add(Me.Label6)
        Me.statuspanel.FillColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.statuspanel.Location = New System.Drawing.Point(29, 18)
        Me.statuspanel.Name = "statuspanel"
        Me.statuspanel.Size = New System.Drawing.Size(555, 48)
        Me.statuspanel.TabIndex = 109
        '
        'PictureBox2
        '
        Me.PictureBox2.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox2.Image = CType(resources.GetObject("PictureBox2.Image"), System.Drawing.Image)
        Me.PictureBox2.Location = New System.Drawing.Point(16, 12)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(22, 23)
        Me.PictureBox2.TabIndex = 0
        Me.PictureBox2.TabStop = False
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Black
        Me.Label6.Location = New System.Drawing.Point(44, 13)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(499, 21)
        Me.Label6.TabIndex = 96
        Me.Label6.Text = "If leave blank textbox we automatic use default mail message for client."
        '
        'txtCustomMessage
        '
        Me.txtCustomMessage.Font = New System.Drawing.Font("Segoe UI", 12.0!)
        Me.txtCustomMessage.Location = New System.Drawing.Point(24, 225)
        Me.txtCustomMessage.MaxLength = 500
        Me.txtCustomMessage.Name = "txtCustomMessage"
        Me.txtCustomMessage.Size = New System.Drawing.Size(665, 174)
        Me.txtCustomMessage.TabIndex = 106
        Me.txtCustomMessage.Text = ""
        '
        'Guna2Button3
        '
        Me.Guna2Button3.AutoRoundedCorners = True
        Me.Guna2Button3.DisabledState.BorderColor = System.Drawing.Color.DarkGray
        Me.Guna2Button3.DisabledState.CustomBorderColor = System.Drawing.Color.DarkGray
        Me.Guna2Button3.DisabledState.FillColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.Guna2Button3.DisabledState.ForeColor = System.Drawing.Color.FromArgb(CType(CType(141, Byte), Integer), CType(CType(141, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.Guna2Button3.FillColor = System.Drawing.Color.MediumPurple
        Me.Guna2Button3.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Guna2Button3.ForeColor = System.Drawing.Color.White
        Me.Guna2Button3.Location = New System.Drawing.Point(407, 436)
        Me.Guna2Button3.Name = "Guna2Button3"
        Me.Guna2Button3.Size = New System.Drawing.Size(130, 38)
        Me.Guna2Button3.TabIndex = 103
        Me.Guna2Button3.Text = "Close"
        '
        'Guna2Button2
        '
        Me.Guna2Button2.AutoRoundedCorners = True
        Me.Guna2Button2.DisabledState.BorderColor = System.Drawing.Color.DarkGray
        Me.Guna2Button2.DisabledState.CustomBorderColor = System.Drawing.Color.DarkGray
        Me.Guna2Button2.DisabledState.FillColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.Guna2Button2.DisabledState.ForeColor = System.Drawing.Color.FromArgb(CType(CType(141, Byte), Integer), CType(CType(141, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.Guna2Button2.FillColor = System.Drawing.Color.MediumPurple
        Me.Guna2Button2.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Guna2Button2.ForeColor = System.Drawing.Color.White
        Me.Guna2Button2.Location = New System.Drawing.Point(543, 436)
        Me.Guna2Button2.Name = "Guna2Button2"
        Me.Guna2Button2.Size = New System.Drawing.Size(130, 38)
        Me.Guna2Button2.TabIndex = 103
        Me.Guna2Button2.Text = "Save and close"
        '
        'subtext
        '
        Me.subtext.BorderRadius = 5
        Me.subtext.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.subtext.DefaultText = ""
        Me.subtext.DisabledState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(208, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(208, Byte), Integer))
        Me.subtext.DisabledState.FillColor = System.Drawing.Color.FromArgb(CType(CType(226, Byte), Integer), CType(CType(226, Byte), Integer), CType(CType(226, Byte), Integer))
        Me.subtext.DisabledState.ForeColor = System.Drawing.Color.FromArgb(CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer))
        Me.subtext.DisabledState.PlaceholderForeColor = System.Drawing.Color.FromArgb(CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer))
        Me.subtext.FocusedState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(94, Byte), Integer), CType(CType(148, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.subtext.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.subtext.HoverState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(94, Byte), Integer), CType(CType(148, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.subtext.Location = New System.Drawing.Point(82, 133)
        Me.subtext.MaxLength = 20
        Me.subtext.Name = "subtext"
        Me.subtext.PlaceholderText = ""
        Me.subtext.SelectedText = ""
        Me.subtext.Size = New System.Drawing.Size(607, 35)
        Me.subtext.TabIndex = 98
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Segoe UI Semibold", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Label2.Location = New System.Drawing.Point(14, 88)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(261, 30)
        Me.Label2.TabIndex = 97
        Me.Label2.Text = "Send auto message client:"
        '
        'lblCharCount1
        '
        Me.lblCharCount1.AutoSize = True
        Me.lblCharCount1.BackColor = System.Drawing.Color.Transparent
        Me.lblCharCount1.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblCharCount1.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.lblCharCount1.Location = New System.Drawing.Point(637, 171)
        Me.lblCharCount1.Name = "lblCharCount1"
        Me.lblCharCount1.Size = New System.Drawing.Size(43, 21)
        Me.lblCharCount1.TabIndex = 96
        Me.lblCharCount1.Text = "0/20"
        '
        'lblCharCount
        '
        Me.lblCharCount.AutoSize = True
        Me.lblCharCount.BackColor = System.Drawing.Color.Transparent
        Me.lblCharCount.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblCharCount.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.lblCharCount.Location = New System.Drawing.Point(637, 411)
        Me.lblCharCount.Name = "lblCharCount"
        Me.lblCharCount.Size = New System.Drawing.Size(52, 21)
        Me.lblCharCount.TabIndex = 96
        Me.lblCharCount.Text = "0/500"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Label4.Location = New System.Drawing.Point(20, 140)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(68, 21)
        Me.Label4.TabIndex = 96
        Me.Label4.Text = "Subject: "
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Label1.Location = New System.Drawing.Point(20, 187)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(112, 21)
        Me.Label1.TabIndex = 96
        Me.Label1.Text = "Mail message: "
        '
        'admin_mail_warining_btn
        '
        Me.admin_mail_warining_btn.BorderRadius = 12
        Me.admin_mail_warining_btn.DisabledState.BorderColor = System.Drawing.Color.DarkGray
        Me.admin_mail_warining_btn.DisabledState.CustomBorderColor = System.Drawing.Color.DarkGray
        Me.admin_mail_warining_btn.DisabledState.FillColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.admin_mail_warining_btn.DisabledState.ForeColor = System.Drawing.Color.FromArgb(CType(CType(141, Byte), Integer), CType(CType(141, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.admin_mail_warining_btn.FillColor = System.Drawing.Color.MediumPurple
        Me.admin_mail_warining_btn.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.admin_mail_warining_btn.ForeColor = System.Drawing.Color.White
        Me.admin_mail_warining_btn.Location = New System.Drawing.Point(304, 84)
        Me.admin_mail_warining_btn.Name = "admin_mail_warining_btn"
        Me.admin_mail_warining_btn.Size = New System.Drawing.Size(84, 34)
        Me.admin_mail_warining_btn.TabIndex = 107
        Me.admin_mail_warining_btn.Text = "Add"
        '
        'memorandum
        '
        Me.memorandum.Controls.Add(Me.TextBox1)
        Me.memorandum.Controls.Add(Me.picLogoPreview)
        Me.memorandum.Controls.Add(Me.Guna2Button4)
        Me.memorandum.Controls.Add(Me.Guna2Button1)
        Me.memorandum.Controls.Add(Me.btnBrowseLogo)
        Me.memorandum.Controls.Add(Me.btnsavelogo)
        Me.memorandum.Controls.Add(Me.txtCompanyName)
        Me.memorandum.Controls.Add(Me.Label7)
        Me.memorandum.Controls.Add(Me.Label10)
        Me.memorandum.Location = New System.Drawing.Point(0, 114)
        Me.memorandum.Name = "memorandum"
        Me.memorandum.Size = New System.Drawing.Size(709, 504)
        Me.memorandum.TabIndex = 105
        Me.memorandum.Visible = False
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(279, 614)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(100, 20)
        Me.TextBox1.TabIndex = 108
        '
        'picLogoPreview
        '
        Me.picLogoPreview.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.picLogoPreview.Location = New System.Drawing.Point(251, 198)
        Me.picLogoPreview.Name = "picLogoPreview"
        Me.picLogoPreview.Size = New System.Drawing.Size(234, 180)
        Me.picLogoPreview.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.picLogoPreview.TabIndex = 107
        Me.picLogoPreview.TabStop = False
        '
        'Guna2Button4
        '
        Me.Guna2Button4.AutoRoundedCorners = True
        Me.Guna2Button4.DisabledState.BorderColor = System.Drawing.Color.DarkGray
        Me.Guna2Button4.DisabledState.CustomBorderColor = System.Drawing.Color.DarkGray
        Me.Guna2Button4.DisabledState.FillColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.Guna2Button4.DisabledState.ForeColor = System.Drawing.Color.FromArgb(CType(CType(141, Byte), Integer), CType(CType(141, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.Guna2Button4.FillColor = System.Drawing.Color.MediumPurple
        Me.Guna2Button4.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Guna2Button4.ForeColor = System.Drawing.Color.White
        Me.Guna2Button4.Location = New System.Drawing.Point(431, 425)
        Me.Guna2Button4.Name = "Guna2Button4"
        Me.Guna2Button4.Size = New System.Drawing.Size(130, 38)
        Me.Guna2Button4.TabIndex = 103
        Me.Guna2Button4.Text = "Close"
        '
        'Guna2Button1
        '
        Me.Guna2Button1.AutoRoundedCorners = True
        Me.Guna2Button1.DisabledState.BorderColor = System.Drawing.Color.DarkGray
        Me.Guna2Button1.DisabledState.CustomBorderColor = System.Drawing.Color.DarkGray
        Me.Guna2Button1.DisabledState.FillColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.Guna2Button1.DisabledState.ForeColor = System.Drawing.Color.FromArgb(CType(CType(141, Byte), Integer), CType(CType(141, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.Guna2Button1.FillColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Guna2Button1.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Guna2Button1.ForeColor = System.Drawing.Color.White
        Me.Guna2Button1.Location = New System.Drawing.Point(16, 423)
        Me.Guna2Button1.Name = "Guna2Button1"
        Me.Guna2Button1.Size = New System.Drawing.Size(130, 38)
        Me.Guna2Button1.TabIndex = 103
        Me.Guna2Button1.Text = "Clear data"
        '
        'btnBrowseLogo
        '
        Me.btnBrowseLogo.AutoRoundedCorners = True
        Me.btnBrowseLogo.DisabledState.BorderColor = System.Drawing.Color.DarkGray
        Me.btnBrowseLogo.DisabledState.CustomBorderColor = System.Drawing.Color.DarkGray
        Me.btnBrowseLogo.DisabledState.FillColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.btnBrowseLogo.DisabledState.ForeColor = System.Drawing.Color.FromArgb(CType(CType(141, Byte), Integer), CType(CType(141, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.btnBrowseLogo.FillColor = System.Drawing.Color.MediumPurple
        Me.btnBrowseLogo.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.btnBrowseLogo.ForeColor = System.Drawing.Color.White
        Me.btnBrowseLogo.Location = New System.Drawing.Point(304, 138)
        Me.btnBrowseLogo.Name = "btnBrowseLogo"
        Me.btnBrowseLogo.Size = New System.Drawing.Size(130, 38)
        Me.btnBrowseLogo.TabIndex = 103
        Me.btnBrowseLogo.Text = "Add logo"
        '
        'btnsavelogo
        '
        Me.btnsavelogo.AutoRoundedCorners = True
        Me.btnsavelogo.DisabledState.BorderColor = System.Drawing.Color.DarkGray
        Me.btnsavelogo.DisabledState.CustomBorderColor = System.Drawing.Color.DarkGray
        Me.btnsavelogo.DisabledState.FillColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.btnsavelogo.DisabledState.ForeColor = System.Drawing.Color.FromArgb(CType(CType(141, Byte), Integer), CType(CType(141, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.btnsavelogo.FillColor = System.Drawing.Color.MediumPurple
        Me.btnsavelogo.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.btnsavelogo.ForeColor = System.Drawing.Color.White
        Me.btnsavelogo.Location = New System.Drawing.Point(567, 425)
        Me.btnsavelogo.Name = "btnsavelogo"
        Me.btnsavelogo.Size = New System.Drawing.Size(130, 38)
        Me.btnsavelogo.TabIndex = 103
        Me.btnsavelogo.Text = "Save and close"
        '
        'txtCompanyName
        '
        Me.txtCompanyName.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtCompanyName.DefaultText = ""
        Me.txtCompanyName.DisabledState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(208, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(208, Byte), Integer))
        Me.txtCompanyName.DisabledState.FillColor = System.Drawing.Color.FromArgb(CType(CType(226, Byte), Integer), CType(CType(226, Byte), Integer), CType(CType(226, Byte), Integer))
        Me.txtCompanyName.DisabledState.ForeColor = System.Drawing.Color.FromArgb(CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer))
        Me.txtCompanyName.DisabledState.PlaceholderForeColor = System.Drawing.Color.FromArgb(CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer))
        Me.txtCompanyName.FocusedState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(94, Byte), Integer), CType(CType(148, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtCompanyName.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.txtCompanyName.HoverState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(94, Byte), Integer), CType(CType(148, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtCompanyName.Location = New System.Drawing.Point(142, 75)
        Me.txtCompanyName.MaxLength = 60
        Me.txtCompanyName.Name = "txtCompanyName"
        Me.txtCompanyName.PlaceholderText = ""
        Me.txtCompanyName.SelectedText = ""
        Me.txtCompanyName.Size = New System.Drawing.Size(442, 35)
        Me.txtCompanyName.TabIndex = 98
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Font = New System.Drawing.Font("Segoe UI Semibold", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label7.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Label7.Location = New System.Drawing.Point(11, 31)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(240, 30)
        Me.Label7.TabIndex = 97
        Me.Label7.Text = "Add you company logo"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label10.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Label10.Location = New System.Drawing.Point(12, 81)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(126, 21)
        Me.Label10.TabIndex = 96
        Me.Label10.Text = "Company Name:"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Font = New System.Drawing.Font("Segoe UI Semibold", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Label5.Location = New System.Drawing.Point(144, 81)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(196, 30)
        Me.Label5.TabIndex = 97
        Me.Label5.Text = "My Company Logo"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Font = New System.Drawing.Font("Segoe UI Semibold", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label8.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Label8.Location = New System.Drawing.Point(375, 81)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(142, 30)
        Me.Label8.TabIndex = 97
        Me.Label8.Text = "Mail message"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Font = New System.Drawing.Font("Segoe UI Semibold", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label9.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Label9.Location = New System.Drawing.Point(542, 81)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(73, 30)
        Me.Label9.TabIndex = 97
        Me.Label9.Text = "About"
        '
        'tab1
        '
        Me.tab1.BorderRadius = 3
        Me.tab1.FillColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.tab1.Location = New System.Drawing.Point(23, 108)
        Me.tab1.Name = "tab1"
        Me.tab1.Size = New System.Drawing.Size(94, 3)
        Me.tab1.TabIndex = 106
        '
        'tab2
        '
        Me.tab2.BorderRadius = 3
        Me.tab2.FillColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.tab2.Location = New System.Drawing.Point(149, 108)
        Me.tab2.Name = "tab2"
        Me.tab2.Size = New System.Drawing.Size(183, 3)
        Me.tab2.TabIndex = 107
        Me.tab2.Visible = False
        '
        'tab3
        '
        Me.tab3.BorderRadius = 3
        Me.tab3.FillColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.tab3.Location = New System.Drawing.Point(380, 108)
        Me.tab3.Name = "tab3"
        Me.tab3.Size = New System.Drawing.Size(128, 3)
        Me.tab3.TabIndex = 108
        Me.tab3.Visible = False
        '
        'tab4
        '
        Me.tab4.BorderRadius = 3
        Me.tab4.FillColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.tab4.Location = New System.Drawing.Point(547, 108)
        Me.tab4.Name = "tab4"
        Me.tab4.Size = New System.Drawing.Size(63, 3)
        Me.tab4.TabIndex = 109
        Me.tab4.Visible = False
        '
        'about
        '
        Me.about.Controls.Add(Me.updatepanel)
        Me.about.Controls.Add(Me.Panel1)
        Me.about.Controls.Add(Me.chcforupdate)
        Me.about.Controls.Add(Me.Guna2Button5)
        Me.about.Controls.Add(Me.btnkontakt)
        Me.about.Controls.Add(Me.Label11)
        Me.about.Controls.Add(Me.Label16)
        Me.about.Controls.Add(Me.Label15)
        Me.about.Controls.Add(Me.Label14)
        Me.about.Controls.Add(Me.Label13)
        Me.about.Controls.Add(Me.Label12)
        Me.about.Controls.Add(Me.PictureBox3)
        Me.about.Location = New System.Drawing.Point(0, 114)
        Me.about.Name = "about"
        Me.about.Size = New System.Drawing.Size(709, 504)
        Me.about.TabIndex = 110
        Me.about.Visible = False
        '
        'updatepanel
        '
        Me.updatepanel.Controls.Add(Me.ProgressBar1)
        Me.updatepanel.Controls.Add(Me.Label27)
        Me.updatepanel.Location = New System.Drawing.Point(0, 90)
        Me.updatepanel.Name = "updatepanel"
        Me.updatepanel.Size = New System.Drawing.Size(709, 414)
        Me.updatepanel.TabIndex = 102
        Me.updatepanel.Visible = False
        '
        'ProgressBar1
        '
        Me.ProgressBar1.Location = New System.Drawing.Point(139, 137)
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(445, 23)
        Me.ProgressBar1.Style = System.Windows.Forms.ProgressBarStyle.Marquee
        Me.ProgressBar1.TabIndex = 100
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.BackColor = System.Drawing.Color.Transparent
        Me.Label27.Font = New System.Drawing.Font("Segoe UI Semibold", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label27.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Label27.Location = New System.Drawing.Point(16, 28)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(235, 30)
        Me.Label27.TabIndex = 99
        Me.Label27.Text = "Updating, please wait..."
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.LinkLabel2)
        Me.Panel1.Controls.Add(Me.LinkLabel1)
        Me.Panel1.Controls.Add(Me.Guna2Button6)
        Me.Panel1.Controls.Add(Me.Label17)
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(709, 504)
        Me.Panel1.TabIndex = 101
        Me.Panel1.Visible = False
        '
        'LinkLabel2
        '
        Me.LinkLabel2.AutoSize = True
        Me.LinkLabel2.Font = New System.Drawing.Font("Segoe UI", 12.0!)
        Me.LinkLabel2.Location = New System.Drawing.Point(51, 177)
        Me.LinkLabel2.Name = "LinkLabel2"
        Me.LinkLabel2.Size = New System.Drawing.Size(193, 21)
        Me.LinkLabel2.TabIndex = 100
        Me.LinkLabel2.TabStop = True
        Me.LinkLabel2.Text = "contributor@mail.example"
        '
        'LinkLabel1
        '
        Me.LinkLabel1.AutoSize = True
        Me.LinkLabel1.Font = New System.Drawing.Font("Segoe UI", 12.0!)
        Me.LinkLabel1.Location = New System.Drawing.Point(51, 94)
        Me.LinkLabel1.Name = "LinkLabel1"
        Me.LinkLabel1.Size = New System.Drawing.Size(194, 21)
        Me.LinkLabel1.TabIndex = 100
        Me.LinkLabel1.TabStop = True
        Me.LinkLabel1.Text = "developer@mail.example"
        '
        'Guna2Button6
        '
        Me.Guna2Button6.AutoRoundedCorners = True
        Me.Guna2Button6.DisabledState.BorderColor = System.Drawing.Color.DarkGray
        Me.Guna2Button6.DisabledState.CustomBorderColor = System.Drawing.Color.DarkGray
        Me.Guna2Button6.DisabledState.FillColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.Guna2Button6.DisabledState.ForeColor = System.Drawing.Color.FromArgb(CType(CType(141, Byte), Integer), CType(CType(141, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.Guna2Button6.FillColor = System.Drawing.Color.MediumPurple
        Me.Guna2Button6.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Guna2Button6.ForeColor = System.Drawing.Color.White
        Me.Guna2Button6.Location = New System.Drawing.Point(659, 19)
        Me.Guna2Button6.Name = "Guna2Button6"
        Me.Guna2Button6.Size = New System.Drawing.Size(41, 38)
        Me.Guna2Button6.TabIndex = 100
        Me.Guna2Button6.Text = "X"
        '
        'Label17
        '
        Me.Label17.BackColor = System.Drawing.Color.Transparent
        Me.Label17.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label17.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Label17.Location = New System.Drawing.Point(2, 31)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(703, 276)
        Me.Label17.TabIndex = 99
        Me.Label17.Text = resources.GetString("Label17.Text")
        '
        'chcforupdate
        '
        Me.chcforupdate.AutoRoundedCorners = True
        Me.chcforupdate.DisabledState.BorderColor = System.Drawing.Color.DarkGray
        Me.chcforupdate.DisabledState.CustomBorderColor = System.Drawing.Color.DarkGray
        Me.chcforupdate.DisabledState.FillColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.chcforupdate.DisabledState.ForeColor = System.Drawing.Color.FromArgb(CType(CType(141, Byte), Integer), CType(CType(141, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.chcforupdate.FillColor = System.Drawing.Color.MediumPurple
        Me.chcforupdate.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.chcforupdate.ForeColor = System.Drawing.Color.White
        Me.chcforupdate.Location = New System.Drawing.Point(394, 23)
        Me.chcforupdate.Name = "chcforupdate"
        Me.chcforupdate.Size = New System.Drawing.Size(143, 38)
        Me.chcforupdate.TabIndex = 100
        Me.chcforupdate.Text = "Check for update"
        '
        'Guna2Button5
        '
        Me.Guna2Button5.AutoRoundedCorners = True
        Me.Guna2Button5.DisabledState.BorderColor = System.Drawing.Color.DarkGray
        Me.Guna2Button5.DisabledState.CustomBorderColor = System.Drawing.Color.DarkGray
        Me.Guna2Button5.DisabledState.FillColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.Guna2Button5.DisabledState.ForeColor = System.Drawing.Color.FromArgb(CType(CType(141, Byte), Integer), CType(CType(141, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.Guna2Button5.FillColor = System.Drawing.Color.MediumPurple
        Me.Guna2Button5.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Guna2Button5.ForeColor = System.Drawing.Color.White
        Me.Guna2Button5.Location = New System.Drawing.Point(543, 23)
        Me.Guna2Button5.Name = "Guna2Button5"
        Me.Guna2Button5.Size = New System.Drawing.Size(110, 38)
        Me.Guna2Button5.TabIndex = 100
        Me.Guna2Button5.Text = "Thanks for"
        '
        'btnkontakt
        '
        Me.btnkontakt.AutoRoundedCorners = True
        Me.btnkontakt.DisabledState.BorderColor = System.Drawing.Color.DarkGray
        Me.btnkontakt.DisabledState.CustomBorderColor = System.Drawing.Color.DarkGray
        Me.btnkontakt.DisabledState.FillColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.btnkontakt.DisabledState.ForeColor = System.Drawing.Color.FromArgb(CType(CType(141, Byte), Integer), CType(CType(141, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.btnkontakt.FillColor = System.Drawing.Color.MediumPurple
        Me.btnkontakt.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.btnkontakt.ForeColor = System.Drawing.Color.White
        Me.btnkontakt.Image = CType(resources.GetObject("btnkontakt.Image"), System.Drawing.Image)
        Me.btnkontakt.Location = New System.Drawing.Point(659, 24)
        Me.btnkontakt.Name = "btnkontakt"
        Me.btnkontakt.Size = New System.Drawing.Size(41, 38)
        Me.btnkontakt.TabIndex = 100
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.Font = New System.Drawing.Font("Segoe UI Semibold", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label11.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Label11.Location = New System.Drawing.Point(81, 36)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(238, 30)
        Me.Label11.TabIndex = 99
        Me.Label11.Text = "Sanitary Book Manager"
        '
        'Label16
        '
        Me.Label16.BackColor = System.Drawing.Color.Transparent
        Me.Label16.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label16.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Label16.Location = New System.Drawing.Point(15, 207)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(682, 257)
        Me.Label16.TabIndex = 98
        Me.Label16.Text = resources.GetString("Label16.Text")
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.BackColor = System.Drawing.Color.Transparent
        Me.Label15.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label15.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Label15.Location = New System.Drawing.Point(250, 162)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(175, 21)
        Me.Label15.TabIndex = 98
        Me.Label15.Text = "Last update: 11.03.2026"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.BackColor = System.Drawing.Color.Transparent
        Me.Label14.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label14.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Label14.Location = New System.Drawing.Point(250, 139)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(86, 21)
        Me.Label14.TabIndex = 98
        Me.Label14.Text = "Build date: "
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.BackColor = System.Drawing.Color.Transparent
        Me.Label13.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label13.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Label13.Location = New System.Drawing.Point(250, 114)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(204, 21)
        Me.Label13.TabIndex = 98
        Me.Label13.Text = "Application version: 1.0.1.15"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.Color.Transparent
        Me.Label12.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label12.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Label12.Location = New System.Drawing.Point(89, 62)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(159, 21)
        Me.Label12.TabIndex = 98
        Me.Label12.Text = "by Dravevex IT Solutions"
        '
        'PictureBox3
        '
        Me.PictureBox3.Image = CType(resources.GetObject("PictureBox3.Image"), System.Drawing.Image)
        Me.PictureBox3.Location = New System.Drawing.Point(35, 36)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(40, 43)
        Me.PictureBox3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox3.TabIndex = 99
        Me.PictureBox3.TabStop = False
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.BackColor = System.Drawing.Color.Transparent
        Me.Label18.Font = New System.Drawing.Font("Segoe UI Semibold", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label18.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Label18.Location = New System.Drawing.Point(671, 14)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(26, 30)
        Me.Label18.TabIndex = 97
        Me.Label18.Text = "X"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.BackColor = System.Drawing.Color.Transparent
        Me.Label19.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label19.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Label19.Location = New System.Drawing.Point(15, 18)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(244, 21)
        Me.Label19.TabIndex = 96
        Me.Label19.Text = "Or use your company mail server:"
        '
        'Guna2Separator1
        '
        Me.Guna2Separator1.Location = New System.Drawing.Point(23, 319)
        Me.Guna2Separator1.Name = "Guna2Separator1"
        Me.Guna2Separator1.Size = New System.Drawing.Size(639, 10)
        Me.Guna2Separator1.TabIndex = 111
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.BackColor = System.Drawing.Color.Transparent
        Me.Label20.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label20.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label20.Location = New System.Drawing.Point(26, 281)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(641, 13)
        Me.Label20.TabIndex = 96
        Me.Label20.Text = "You can use Dravevex Mail server for you bussines. Also, you can setup your company" &
    " mail server. All settings will be encripted."
        '
        'chkUseLocalSmtp
        '
        Me.chkUseLocalSmtp.AutoSize = True
        Me.chkUseLocalSmtp.CheckedState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(94, Byte), Integer), CType(CType(148, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.chkUseLocalSmtp.CheckedState.BorderRadius = 0
        Me.chkUseLocalSmtp.CheckedState.BorderThickness = 0
        Me.chkUseLocalSmtp.CheckedState.FillColor = System.Drawing.Color.FromArgb(CType(CType(94, Byte), Integer), CType(CType(148, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.chkUseLocalSmtp.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.chkUseLocalSmtp.Location = New System.Drawing.Point(28, 260)
        Me.chkUseLocalSmtp.Name = "chkUseLocalSmtp"
        Me.chkUseLocalSmtp.Size = New System.Drawing.Size(337, 17)
        Me.chkUseLocalSmtp.TabIndex = 112
        Me.chkUseLocalSmtp.Text = "Use your organization’s SMTP mail server for sending emails."
        Me.chkUseLocalSmtp.UncheckedState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(125, Byte), Integer), CType(CType(137, Byte), Integer), CType(CType(149, Byte), Integer))
        Me.chkUseLocalSmtp.UncheckedState.BorderRadius = 0
        Me.chkUseLocalSmtp.UncheckedState.BorderThickness = 0
        Me.chkUseLocalSmtp.UncheckedState.FillColor = System.Drawing.Color.FromArgb(CType(CType(125, Byte), Integer), CType(CType(137, Byte), Integer), CType(CType(149, Byte), Integer))
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.PictureBox4)
        Me.Panel2.Controls.Add(Me.txtSmtpPort)
        Me.Panel2.Controls.Add(Me.txtSmtpPass)
        Me.Panel2.Controls.Add(Me.txtSmtpUser)
        Me.Panel2.Controls.Add(Me.txtSmtpHost)
        Me.Panel2.Controls.Add(Me.txtFromAddress)
        Me.Panel2.Controls.Add(Me.Guna2Separator5)
        Me.Panel2.Controls.Add(Me.Guna2Separator4)
        Me.Panel2.Controls.Add(Me.chkUseAutoSendMail)
        Me.Panel2.Controls.Add(Me.btntestsend)
        Me.Panel2.Controls.Add(Me.chkSmtpSsl)
        Me.Panel2.Controls.Add(Me.Label30)
        Me.Panel2.Controls.Add(Me.Label24)
        Me.Panel2.Controls.Add(Me.Label19)
        Me.Panel2.Controls.Add(Me.Label5se)
        Me.Panel2.Controls.Add(Me.Label8se)
        Me.Panel2.Controls.Add(Me.Label6se)
        Me.Panel2.Controls.Add(Me.Label7se)
        Me.Panel2.Controls.Add(Me.Guna2Button7)
        Me.Panel2.Controls.Add(Me.edit_save)
        Me.Panel2.Location = New System.Drawing.Point(0, 114)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(709, 504)
        Me.Panel2.TabIndex = 113
        Me.Panel2.Visible = False
        '
        'PictureBox4
        '
        Me.PictureBox4.Image = CType(resources.GetObject("PictureBox4.Image"), System.Drawing.Image)
        Me.PictureBox4.Location = New System.Drawing.Point(127, 203)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New System.Drawing.Size(25, 25)
        Me.PictureBox4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox4.TabIndex = 116
        Me.PictureBox4.TabStop = False
        '
        'txtSmtpPort
        '
        Me.txtSmtpPort.BorderRadius = 5
        Me.txtSmtpPort.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtSmtpPort.DefaultText = ""
        Me.txtSmtpPort.DisabledState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(208, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(208, Byte), Integer))
        Me.txtSmtpPort.DisabledState.FillColor = System.Drawing.Color.FromArgb(CType(CType(226, Byte), Integer), CType(CType(226, Byte), Integer), CType(CType(226, Byte), Integer))
        Me.txtSmtpPort.DisabledState.ForeColor = System.Drawing.Color.FromArgb(CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer))
        Me.txtSmtpPort.DisabledState.PlaceholderForeColor = System.Drawing.Color.FromArgb(CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer))
        Me.txtSmtpPort.FocusedState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(94, Byte), Integer), CType(CType(148, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtSmtpPort.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.txtSmtpPort.HoverState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(94, Byte), Integer), CType(CType(148, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtSmtpPort.Location = New System.Drawing.Point(385, 298)
        Me.txtSmtpPort.MaxLength = 5
        Me.txtSmtpPort.Name = "txtSmtpPort"
        Me.txtSmtpPort.PlaceholderText = ""
        Me.txtSmtpPort.SelectedText = ""
        Me.txtSmtpPort.Size = New System.Drawing.Size(73, 36)
        Me.txtSmtpPort.TabIndex = 115
        '
        'txtSmtpPass
        '
        Me.txtSmtpPass.BorderRadius = 5
        Me.txtSmtpPass.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtSmtpPass.DefaultText = ""
        Me.txtSmtpPass.DisabledState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(208, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(208, Byte), Integer))
        Me.txtSmtpPass.DisabledState.FillColor = System.Drawing.Color.FromArgb(CType(CType(226, Byte), Integer), CType(CType(226, Byte), Integer), CType(CType(226, Byte), Integer))
        Me.txtSmtpPass.DisabledState.ForeColor = System.Drawing.Color.FromArgb(CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer))
        Me.txtSmtpPass.DisabledState.PlaceholderForeColor = System.Drawing.Color.FromArgb(CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer))
        Me.txtSmtpPass.FocusedState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(94, Byte), Integer), CType(CType(148, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtSmtpPass.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.txtSmtpPass.HoverState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(94, Byte), Integer), CType(CType(148, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtSmtpPass.Location = New System.Drawing.Point(179, 378)
        Me.txtSmtpPass.MaxLength = 50
        Me.txtSmtpPass.Name = "txtSmtpPass"
        Me.txtSmtpPass.PlaceholderText = ""
        Me.txtSmtpPass.SelectedText = ""
        Me.txtSmtpPass.Size = New System.Drawing.Size(200, 36)
        Me.txtSmtpPass.TabIndex = 115
        Me.txtSmtpPass.UseSystemPasswordChar = True
        '
        'txtSmtpUser
        '
        Me.txtSmtpUser.BorderRadius = 5
        Me.txtSmtpUser.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtSmtpUser.DefaultText = ""
        Me.txtSmtpUser.DisabledState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(208, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(208, Byte), Integer))
        Me.txtSmtpUser.DisabledState.FillColor = System.Drawing.Color.FromArgb(CType(CType(226, Byte), Integer), CType(CType(226, Byte), Integer), CType(CType(226, Byte), Integer))
        Me.txtSmtpUser.DisabledState.ForeColor = System.Drawing.Color.FromArgb(CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer))
        Me.txtSmtpUser.DisabledState.PlaceholderForeColor = System.Drawing.Color.FromArgb(CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer))
        Me.txtSmtpUser.FocusedState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(94, Byte), Integer), CType(CType(148, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtSmtpUser.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.txtSmtpUser.HoverState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(94, Byte), Integer), CType(CType(148, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtSmtpUser.Location = New System.Drawing.Point(179, 338)
        Me.txtSmtpUser.MaxLength = 50
        Me.txtSmtpUser.Name = "txtSmtpUser"
        Me.txtSmtpUser.PlaceholderText = ""
        Me.txtSmtpUser.SelectedText = ""
        Me.txtSmtpUser.Size = New System.Drawing.Size(200, 36)
        Me.txtSmtpUser.TabIndex = 115
        '
        'txtSmtpHost
        '
        Me.txtSmtpHost.BorderRadius = 5
        Me.txtSmtpHost.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtSmtpHost.DefaultText = ""
        Me.txtSmtpHost.DisabledState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(208, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(208, Byte), Integer))
        Me.txtSmtpHost.DisabledState.FillColor = System.Drawing.Color.FromArgb(CType(CType(226, Byte), Integer), CType(CType(226, Byte), Integer), CType(CType(226, Byte), Integer))
        Me.txtSmtpHost.DisabledState.ForeColor = System.Drawing.Color.FromArgb(CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer))
        Me.txtSmtpHost.DisabledState.PlaceholderForeColor = System.Drawing.Color.FromArgb(CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer))
        Me.txtSmtpHost.FocusedState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(94, Byte), Integer), CType(CType(148, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtSmtpHost.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.txtSmtpHost.HoverState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(94, Byte), Integer), CType(CType(148, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtSmtpHost.Location = New System.Drawing.Point(179, 298)
        Me.txtSmtpHost.MaxLength = 50
        Me.txtSmtpHost.Name = "txtSmtpHost"
        Me.txtSmtpHost.PlaceholderText = ""
        Me.txtSmtpHost.SelectedText = ""
        Me.txtSmtpHost.Size = New System.Drawing.Size(200, 36)
        Me.txtSmtpHost.TabIndex = 115
        '
        'txtFromAddress
        '
        Me.txtFromAddress.BorderRadius = 5
        Me.txtFromAddress.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtFromAddress.DefaultText = ""
        Me.txtFromAddress.DisabledState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(208, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(208, Byte), Integer))
        Me.txtFromAddress.DisabledState.FillColor = System.Drawing.Color.FromArgb(CType(CType(226, Byte), Integer), CType(CType(226, Byte), Integer), CType(CType(226, Byte), Integer))
        Me.txtFromAddress.DisabledState.ForeColor = System.Drawing.Color.FromArgb(CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer))
        Me.txtFromAddress.DisabledState.PlaceholderForeColor = System.Drawing.Color.FromArgb(CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer))
        Me.txtFromAddress.FocusedState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(94, Byte), Integer), CType(CType(148, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtFromAddress.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.txtFromAddress.HoverState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(94, Byte), Integer), CType(CType(148, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtFromAddress.Location = New System.Drawing.Point(179, 258)
        Me.txtFromAddress.MaxLength = 50
        Me.txtFromAddress.Name = "txtFromAddress"
        Me.txtFromAddress.PlaceholderText = ""
        Me.txtFromAddress.SelectedText = ""
        Me.txtFromAddress.Size = New System.Drawing.Size(200, 36)
        Me.txtFromAddress.TabIndex = 115
        '
        'Guna2Separator5
        '
        Me.Guna2Separator5.Location = New System.Drawing.Point(6, 114)
        Me.Guna2Separator5.Name = "Guna2Separator5"
        Me.Guna2Separator5.Size = New System.Drawing.Size(695, 10)
        Me.Guna2Separator5.TabIndex = 114
        '
        'Guna2Separator4
        '
        Me.Guna2Separator4.Location = New System.Drawing.Point(6, 234)
        Me.Guna2Separator4.Name = "Guna2Separator4"
        Me.Guna2Separator4.Size = New System.Drawing.Size(695, 10)
        Me.Guna2Separator4.TabIndex = 114
        '
        'chkUseAutoSendMail
        '
        Me.chkUseAutoSendMail.AutoSize = True
        Me.chkUseAutoSendMail.CheckedState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(94, Byte), Integer), CType(CType(148, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.chkUseAutoSendMail.CheckedState.BorderRadius = 0
        Me.chkUseAutoSendMail.CheckedState.BorderThickness = 0
        Me.chkUseAutoSendMail.CheckedState.FillColor = System.Drawing.Color.FromArgb(CType(CType(94, Byte), Integer), CType(CType(148, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.chkUseAutoSendMail.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.chkUseAutoSendMail.Location = New System.Drawing.Point(158, 207)
        Me.chkUseAutoSendMail.Name = "chkUseAutoSendMail"
        Me.chkUseAutoSendMail.Size = New System.Drawing.Size(395, 17)
        Me.chkUseAutoSendMail.TabIndex = 113
        Me.chkUseAutoSendMail.Text = "Enabled service for automatic scan database and send alert to end user."
        Me.chkUseAutoSendMail.UncheckedState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(125, Byte), Integer), CType(CType(137, Byte), Integer), CType(CType(149, Byte), Integer))
        Me.chkUseAutoSendMail.UncheckedState.BorderRadius = 0
        Me.chkUseAutoSendMail.UncheckedState.BorderThickness = 0
        Me.chkUseAutoSendMail.UncheckedState.FillColor = System.Drawing.Color.FromArgb(CType(CType(125, Byte), Integer), CType(CType(137, Byte), Integer), CType(CType(149, Byte), Integer))
        '
        'btntestsend
        '
        Me.btntestsend.BorderRadius = 18
        Me.btntestsend.DisabledState.BorderColor = System.Drawing.Color.DarkGray
        Me.btntestsend.DisabledState.CustomBorderColor = System.Drawing.Color.DarkGray
        Me.btntestsend.DisabledState.FillColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.btntestsend.DisabledState.ForeColor = System.Drawing.Color.FromArgb(CType(CType(141, Byte), Integer), CType(CType(141, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.btntestsend.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.btntestsend.ForeColor = System.Drawing.Color.White
        Me.btntestsend.Location = New System.Drawing.Point(210, 429)
        Me.btntestsend.Name = "btntestsend"
        Me.btntestsend.Size = New System.Drawing.Size(127, 47)
        Me.btntestsend.TabIndex = 106
        Me.btntestsend.Text = "Send test mail"
        '
        'chkSmtpSsl
        '
        Me.chkSmtpSsl.AutoSize = True
        Me.chkSmtpSsl.CheckedState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(94, Byte), Integer), CType(CType(148, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.chkSmtpSsl.CheckedState.BorderRadius = 0
        Me.chkSmtpSsl.CheckedState.BorderThickness = 0
        Me.chkSmtpSsl.CheckedState.FillColor = System.Drawing.Color.FromArgb(CType(CType(94, Byte), Integer), CType(CType(148, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.chkSmtpSsl.Location = New System.Drawing.Point(464, 307)
        Me.chkSmtpSsl.Name = "chkSmtpSsl"
        Me.chkSmtpSsl.Size = New System.Drawing.Size(89, 17)
        Me.chkSmtpSsl.TabIndex = 105
        Me.chkSmtpSsl.Text = "Request SSL"
        Me.chkSmtpSsl.UncheckedState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(125, Byte), Integer), CType(CType(137, Byte), Integer), CType(CType(149, Byte), Integer))
        Me.chkSmtpSsl.UncheckedState.BorderRadius = 0
        Me.chkSmtpSsl.UncheckedState.BorderThickness = 0
        Me.chkSmtpSsl.UncheckedState.FillColor = System.Drawing.Color.FromArgb(CType(CType(125, Byte), Integer), CType(CType(137, Byte), Integer), CType(CType(149, Byte), Integer))
        '
        'Label30
        '
        Me.Label30.BackColor = System.Drawing.Color.Transparent
        Me.Label30.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label30.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label30.Location = New System.Drawing.Point(19, 135)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(678, 63)
        Me.Label30.TabIndex = 96
        Me.Label30.Text = resources.GetString("Label30.Text")
        '
        'Label24
        '
        Me.Label24.BackColor = System.Drawing.Color.Transparent
        Me.Label24.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label24.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label24.Location = New System.Drawing.Point(16, 53)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(685, 60)
        Me.Label24.TabIndex = 96
        Me.Label24.Text = resources.GetString("Label24.Text")
        '
        'Guna2Button7
        '
        Me.Guna2Button7.AutoRoundedCorners = True
        Me.Guna2Button7.DisabledState.BorderColor = System.Drawing.Color.DarkGray
        Me.Guna2Button7.DisabledState.CustomBorderColor = System.Drawing.Color.DarkGray
        Me.Guna2Button7.DisabledState.FillColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.Guna2Button7.DisabledState.ForeColor = System.Drawing.Color.FromArgb(CType(CType(141, Byte), Integer), CType(CType(141, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.Guna2Button7.FillColor = System.Drawing.Color.MediumPurple
        Me.Guna2Button7.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Guna2Button7.ForeColor = System.Drawing.Color.White
        Me.Guna2Button7.Location = New System.Drawing.Point(435, 448)
        Me.Guna2Button7.Name = "Guna2Button7"
        Me.Guna2Button7.Size = New System.Drawing.Size(94, 38)
        Me.Guna2Button7.TabIndex = 101
        Me.Guna2Button7.Text = "Back"
        '
        'LinkLabel3
        '
        Me.LinkLabel3.AutoSize = True
        Me.LinkLabel3.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.LinkLabel3.Location = New System.Drawing.Point(27, 299)
        Me.LinkLabel3.Name = "LinkLabel3"
        Me.LinkLabel3.Size = New System.Drawing.Size(148, 13)
        Me.LinkLabel3.TabIndex = 114
        Me.LinkLabel3.TabStop = True
        Me.LinkLabel3.Text = "Click here for more settings"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.BackColor = System.Drawing.Color.Transparent
        Me.Label21.Font = New System.Drawing.Font("Segoe UI Semibold", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label21.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Label21.Location = New System.Drawing.Point(25, 328)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(165, 30)
        Me.Label21.TabIndex = 97
        Me.Label21.Text = "Update settings"
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.BackColor = System.Drawing.Color.Transparent
        Me.Label22.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label22.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label22.Location = New System.Drawing.Point(26, 386)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(273, 13)
        Me.Label22.TabIndex = 96
        Me.Label22.Text = "You can also setup your Update file from you server."
        '
        'Guna2Separator3
        '
        Me.Guna2Separator3.Location = New System.Drawing.Point(23, 424)
        Me.Guna2Separator3.Name = "Guna2Separator3"
        Me.Guna2Separator3.Size = New System.Drawing.Size(639, 10)
        Me.Guna2Separator3.TabIndex = 111
        '
        'Guna2CheckBox3
        '
        Me.Guna2CheckBox3.AutoSize = True
        Me.Guna2CheckBox3.CheckedState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(94, Byte), Integer), CType(CType(148, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Guna2CheckBox3.CheckedState.BorderRadius = 0
        Me.Guna2CheckBox3.CheckedState.BorderThickness = 0
        Me.Guna2CheckBox3.CheckedState.FillColor = System.Drawing.Color.FromArgb(CType(CType(94, Byte), Integer), CType(CType(148, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Guna2CheckBox3.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Guna2CheckBox3.Location = New System.Drawing.Point(28, 365)
        Me.Guna2CheckBox3.Name = "Guna2CheckBox3"
        Me.Guna2CheckBox3.Size = New System.Drawing.Size(420, 17)
        Me.Guna2CheckBox3.TabIndex = 112
        Me.Guna2CheckBox3.Text = "Always download update form trusted servers Dravevex Updater (reccomended)"
        Me.Guna2CheckBox3.UncheckedState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(125, Byte), Integer), CType(CType(137, Byte), Integer), CType(CType(149, Byte), Integer))
        Me.Guna2CheckBox3.UncheckedState.BorderRadius = 0
        Me.Guna2CheckBox3.UncheckedState.BorderThickness = 0
        Me.Guna2CheckBox3.UncheckedState.FillColor = System.Drawing.Color.FromArgb(CType(CType(125, Byte), Integer), CType(CType(137, Byte), Integer), CType(CType(149, Byte), Integer))
        '
        'LinkLabel4
        '
        Me.LinkLabel4.AutoSize = True
        Me.LinkLabel4.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.LinkLabel4.Location = New System.Drawing.Point(27, 404)
        Me.LinkLabel4.Name = "LinkLabel4"
        Me.LinkLabel4.Size = New System.Drawing.Size(148, 13)
        Me.LinkLabel4.TabIndex = 114
        Me.LinkLabel4.TabStop = True
        Me.LinkLabel4.Text = "Click here for more settings"
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.BackColor = System.Drawing.Color.Transparent
        Me.Label23.Font = New System.Drawing.Font("Segoe UI Semibold", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label23.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Label23.Location = New System.Drawing.Point(23, 132)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(176, 30)
        Me.Label23.TabIndex = 97
        Me.Label23.Text = "Default language"
        '
        'Guna2Separator6
        '
        Me.Guna2Separator6.Location = New System.Drawing.Point(12, 213)
        Me.Guna2Separator6.Name = "Guna2Separator6"
        Me.Guna2Separator6.Size = New System.Drawing.Size(639, 10)
        Me.Guna2Separator6.TabIndex = 111
        '
        'label13da
        '
        Me.label13da.AutoSize = True
        Me.label13da.BackColor = System.Drawing.Color.Transparent
        Me.label13da.Font = New System.Drawing.Font("Segoe UI Semibold", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.label13da.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.label13da.Location = New System.Drawing.Point(59, 14)
        Me.label13da.Name = "label13da"
        Me.label13da.Size = New System.Drawing.Size(238, 30)
        Me.label13da.TabIndex = 107
        Me.label13da.Text = "Sanitary Book Manager"
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.BackColor = System.Drawing.Color.Transparent
        Me.Label25.Font = New System.Drawing.Font("Segoe UI Semibold", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label25.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Label25.Location = New System.Drawing.Point(25, 434)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(162, 30)
        Me.Label25.TabIndex = 97
        Me.Label25.Text = "Remote Logout"
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.BackColor = System.Drawing.Color.Transparent
        Me.Label26.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label26.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label26.Location = New System.Drawing.Point(26, 501)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(593, 13)
        Me.Label26.TabIndex = 96
        Me.Label26.Text = "This setting protects your account from being automatically logged out when someo" &
    "ne logs in on another device."
        '
        'cbBlockRemote
        '
        Me.cbBlockRemote.AutoSize = True
        Me.cbBlockRemote.CheckedState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(94, Byte), Integer), CType(CType(148, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.cbBlockRemote.CheckedState.BorderRadius = 0
        Me.cbBlockRemote.CheckedState.BorderThickness = 0
        Me.cbBlockRemote.CheckedState.FillColor = System.Drawing.Color.FromArgb(CType(CType(94, Byte), Integer), CType(CType(148, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.cbBlockRemote.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.cbBlockRemote.Location = New System.Drawing.Point(28, 480)
        Me.cbBlockRemote.Name = "cbBlockRemote"
        Me.cbBlockRemote.Size = New System.Drawing.Size(252, 17)
        Me.cbBlockRemote.TabIndex = 112
        Me.cbBlockRemote.Text = "Block remote logout (prevent session hijack)"
        Me.cbBlockRemote.UncheckedState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(125, Byte), Integer), CType(CType(137, Byte), Integer), CType(CType(149, Byte), Integer))
        Me.cbBlockRemote.UncheckedState.BorderRadius = 0
        Me.cbBlockRemote.UncheckedState.BorderThickness = 0
        Me.cbBlockRemote.UncheckedState.FillColor = System.Drawing.Color.FromArgb(CType(CType(125, Byte), Integer), CType(CType(137, Byte), Integer), CType(CType(149, Byte), Integer))
        '
        'Guna2Separator2
        '
        Me.Guna2Separator2.Location = New System.Drawing.Point(23, 528)
        Me.Guna2Separator2.Name = "Guna2Separator2"
        Me.Guna2Separator2.Size = New System.Drawing.Size(639, 10)
        Me.Guna2Separator2.TabIndex = 111
        '
        'Settings
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(709, 618)
        Me.Controls.Add(Me.label13da)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.about)
        Me.Controls.Add(Me.mailmessage)
        Me.Controls.Add(Me.memorandum)
        Me.Controls.Add(Me.LinkLabel4)
        Me.Controls.Add(Me.LinkLabel3)
        Me.Controls.Add(Me.Guna2CheckBox3)
        Me.Controls.Add(Me.cbBlockRemote)
        Me.Controls.Add(Me.chkUseLocalSmtp)
        Me.Controls.Add(Me.Guna2Separator2)
        Me.Controls.Add(Me.Guna2Separator3)
        Me.Controls.Add(Me.Guna2Separator6)
        Me.Controls.Add(Me.Guna2Separator1)
        Me.Controls.Add(Me.tab4)
        Me.Controls.Add(Me.tab3)
        Me.Controls.Add(Me.tab2)
        Me.Controls.Add(Me.tab1)
        Me.Controls.Add(Me.edit_back)
        Me.Controls.Add(Me.status_cmb)
        Me.Controls.Add(Me.pictureBox1)
        Me.Controls.Add(Me.Label21)
        Me.Controls.Add(Me.Label23)
        Me.Controls.Add(Me.Label25)
        Me.Controls.Add(Me.Label3se)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label18)
        Me.Controls.Add(Me.Label22)
        Me.Controls.Add(Me.Label26)
        Me.Controls.Add(Me.Label21se)
        Me.Controls.Add(Me.Label20)
        Me.Controls.Add(Me.Label20se)
        Me.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximumSize = New System.Drawing.Size(709, 618)
        Me.Name = "Settings"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Settings"
        CType(Me.pictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.mailmessage.ResumeLayout(False)
        Me.mailmessage.PerformLayout()
        Me.statuspanel.ResumeLayout(False)
        Me.statuspanel.PerformLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.memorandum.ResumeLayout(False)
        Me.memorandum.PerformLayout()
        CType(Me.picLogoPreview, System.ComponentModel.ISupportInitialize).EndInit()
        Me.about.ResumeLayout(False)
        Me.about.PerformLayout()
        Me.updatepanel.ResumeLayout(False)
        Me.updatepanel.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
