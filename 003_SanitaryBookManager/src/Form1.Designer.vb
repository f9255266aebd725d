Partial Class Form1
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        Me.Guna2AnimateWindow1 = New Guna.UI2.WinForms.Guna2AnimateWindow(Me.components)
        Me.Guna2BorderlessForm1 = New Guna.UI2.WinForms.Guna2BorderlessForm(Me.components)
        Me.database_settings = New System.Windows.Forms.Panel()
        Me.Guna2Button3 = New Guna.UI2.WinForms.Guna2Button()
        Me.Guna2Separator1 = New Guna.UI2.WinForms.Guna2Separator()
        Me.bck_btn1 = New Guna.UI2.WinForms.Guna2Button()
        Me.setdatabase_btn = New Guna.UI2.WinForms.Guna2Button()
        Me.btnTestConnection = New Guna.UI2.WinForms.Guna2Button()
        Me.txtDbPort = New Guna.UI2.WinForms.Guna2TextBox()
        Me.txtAdRequiredGroup = New Guna.UI2.WinForms.Guna2TextBox()
        Me.txtAdServicePass = New Guna.UI2.WinForms.Guna2TextBox()
        Me.txtAdServiceUser = New Guna.UI2.WinForms.Guna2TextBox()
        Me.txtAdDomain = New Guna.UI2.WinForms.Guna2TextBox()
        Me.txtDbPassword = New Guna.UI2.WinForms.Guna2TextBox()
        Me.txtDbUser = New Guna.UI2.WinForms.Guna2TextBox()
        Me.txtDbName = New Guna.UI2.WinForms.Guna2TextBox()
        Me.txtDbServer = New Guna.UI2.WinForms.Guna2TextBox()
        Me.chkSsl = New Guna.UI2.WinForms.Guna2CheckBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.rbtnAD = New Guna.UI2.WinForms.Guna2RadioButton()
        Me.rbtnGlobal = New Guna.UI2.WinForms.Guna2RadioButton()
        Me.label6 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.label10 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.label9 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.label8 = New System.Windows.Forms.Label()
        Me.label7 = New System.Windows.Forms.Label()
        Me.pictureBox1 = New System.Windows.Forms.PictureBox()
        Me.label5 = New System.Windows.Forms.Label()
        Me.login_btn_globaldatabasae = New Guna.UI2.WinForms.Guna2Button()
        Me.label3 = New System.Windows.Forms.Label()
        Me.label2 = New System.Windows.Forms.Label()
        Me.Guna2Panel1 = New Guna.UI2.WinForms.Guna2Panel()
        Me.Guna2ControlBox1 = New Guna.UI2.WinForms.Guna2ControlBox()
        Me.Guna2Button2 = New Guna.UI2.WinForms.Guna2Button()
        Me.create_account_btn = New Guna.UI2.WinForms.Guna2Button()
        Me.label1 = New System.Windows.Forms.Label()
        Me.label4 = New System.Windows.Forms.Label()
        Me.singup = New Guna.UI2.WinForms.Guna2Panel()
        Me.Guna2Button5 = New Guna.UI2.WinForms.Guna2Button()
        Me.txt_confirm_pwd = New Guna.UI2.WinForms.Guna2TextBox()
        Me.txt_password = New Guna.UI2.WinForms.Guna2TextBox()
        Me.txt_email = New Guna.UI2.WinForms.Guna2TextBox()
        Me.txt_lastname = New Guna.UI2.WinForms.Guna2TextBox()
        Me.txt_firstname = New Guna.UI2.WinForms.Guna2TextBox()
        Me.err2_msg = New System.Windows.Forms.Label()
        Me.picProfile = New System.Windows.Forms.PictureBox()
        Me.singup_btn = New Guna.UI2.WinForms.Guna2Button()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.err_msg = New System.Windows.Forms.Label()
        Me.err_timer = New System.Windows.Forms.Timer(Me.components)
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.LinkLabel1 = New System.Windows.Forms.LinkLabel()
        Me.login_metod = New Guna.UI2.WinForms.Guna2ComboBox()
        Me.ad_login_button = New Guna.UI2.WinForms.Guna2Button()
        Me.newbanner = New Guna.UI2.WinForms.Guna2Panel()
        Me.Guna2Button4 = New Guna.UI2.WinForms.Guna2Button()
        Me.newbaner_sec = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.newbanertick = New System.Windows.Forms.Timer(Me.components)
        Me.txtPasswordnew = New Guna.UI2.WinForms.Guna2TextBox()
        Me.cmbmail = New Guna.UI2.WinForms.Guna2TextBox()
        Me.database_settings.SuspendLayout()
        CType(Me.pictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Guna2Panel1.SuspendLayout()
        Me.singup.SuspendLayout()
        CType(Me.picProfile, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.newbanner.SuspendLayout()
        Me.SuspendLayout()
        '
        'Guna2AnimateWindow1
        '
        '
        'Guna2BorderlessForm1
        '
        Me.Guna2BorderlessForm1.ContainerControl = Me
        Me.Guna2BorderlessForm1.DockIndicatorTransparencyValue = 0.6R
        Me.Guna2BorderlessForm1.TransparentWhileDrag = True
        '
        'database_settings
        '
        Me.database_settings.AutoScroll = True
        Me.database_settings.Controls.Add(Me.Guna2Button3)
        Me.database_settings.Controls.Add(Me.Guna2Separator1)
        Me.database_settings.Controls.Add(Me.bck_btn1)
        Me.database_settings.Controls.Add(Me.setdatabase_btn)
        Me.database_settings.Controls.Add(Me.btnTestConnection)
        Me.database_settings.Controls.Add(Me.txtDbPort)
        Me.database_settings.Controls.Add(Me.txtAdRequiredGroup)
        Me.database_settings.Controls.Add(Me.txtAdServicePass)
        Me.database_settings.Controls.Add(Me.txtAdServiceUser)
        Me.database_settings.Controls.Add(Me.txtAdDomain)
        Me.database_settings.Controls.Add(Me.txtDbPassword)
        Me.database_settings.Controls.Add(Me.txtDbUser)
        Me.database_settings.Controls.Add(Me.txtDbName)
        Me.database_settings.Controls.Add(Me.txtDbServer)
        Me.database_settings.Controls.Add(Me.chkSsl)
        Me.database_settings.Controls.Add(Me.Label22)
        Me.database_settings.Controls.Add(Me.rbtnAD)
        Me.database_settings.Controls.Add(Me.rbtnGlobal)
        Me.database_settings.Controls.Add(Me.label6)
        Me.database_settings.Controls.Add(Me.Label20)
        Me.database_settings.Controls.Add(Me.Label19)
        Me.database_settings.Controls.Add(Me.Label15)
        Me.database_settings.Controls.Add(Me.Label16)
        Me.database_settings.Controls.Add(Me.label10)
        Me.database_settings.Controls.Add(Me.Label14)
        Me.database_settings.Controls.Add(Me.Label25)
        Me.database_settings.Controls.Add(Me.Label23)
        Me.database_settings.Controls.Add(Me.Label18)
        Me.database_settings.Controls.Add(Me.Label21)
        Me.database_settings.Controls.Add(Me.label9)
        Me.database_settings.Controls.Add(Me.Label17)
        Me.database_settings.Controls.Add(Me.label8)
        Me.database_settings.Controls.Add(Me.label7)
        Me.database_settings.Location = New System.Drawing.Point(0, 0)
        Me.database_settings.Name = "database_settings"
        Me.database_settings.Size = New System.Drawing.Size(864, 523)
        Me.database_settings.TabIndex = 23
        Me.database_settings.Visible = False
        '
        'Guna2Button3
        '
        Me.Guna2Button3.BorderRadius = 5
        Me.Guna2Button3.DisabledState.BorderColor = System.Drawing.Color.DarkGray
        Me.Guna2Button3.DisabledState.CustomBorderColor = System.Drawing.Color.DarkGray
        Me.Guna2Button3.DisabledState.FillColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.Guna2Button3.DisabledState.ForeColor = System.Drawing.Color.FromArgb(CType(CType(141, Byte), Integer), CType(CType(141, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.Guna2Button3.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Guna2Button3.ForeColor = System.Drawing.Color.White
        Me.Guna2Button3.Location = New System.Drawing.Point(174, 682)
        Me.Guna2Button3.Name = "Guna2Button3"
        Me.Guna2Button3.Size = New System.Drawing.Size(181, 45)
        Me.Guna2Button3.TabIndex = 10
        Me.Guna2Button3.Text = "Test AD account"
        '
        'Guna2Separator1
        '
        Me.Guna2Separator1.Location = New System.Drawing.Point(36, 486)
        Me.Guna2Separator1.Name = "Guna2Separator1"
        Me.Guna2Separator1.Size = New System.Drawing.Size(825, 10)
        Me.Guna2Separator1.TabIndex = 9
        '
        'bck_btn1
        '
        Me.bck_btn1.BorderRadius = 5
        Me.bck_btn1.DisabledState.BorderColor = System.Drawing.Color.DarkGray
        Me.bck_btn1.DisabledState.CustomBorderColor = System.Drawing.Color.DarkGray
        Me.bck_btn1.DisabledState.FillColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.bck_btn1.DisabledState.ForeColor = System.Drawing.Color.FromArgb(CType(CType(141, Byte), Integer), CType(CType(141, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.bck_btn1.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.bck_btn1.ForeColor = System.Drawing.Color.White
        Me.bck_btn1.Location = New System.Drawing.Point(581, 739)
        Me.bck_btn1.Name = "bck_btn1"
        Me.bck_btn1.Size = New System.Drawing.Size(113, 45)
        Me.bck_btn1.TabIndex = 8
        Me.bck_btn1.Text = "Back"
        '
        'setdatabase_btn
        '
        Me.setdatabase_btn.BorderRadius = 5
        Me.setdatabase_btn.DisabledState.BorderColor = System.Drawing.Color.DarkGray
        Me.setdatabase_btn.DisabledState.CustomBorderColor = System.Drawing.Color.DarkGray
        Me.setdatabase_btn.DisabledState.FillColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.setdatabase_btn.DisabledState.ForeColor = System.Drawing.Color.FromArgb(CType(CType(141, Byte), Integer), CType(CType(141, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.setdatabase_btn.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.setdatabase_btn.ForeColor = System.Drawing.Color.White
        Me.setdatabase_btn.Location = New System.Drawing.Point(700, 739)
        Me.setdatabase_btn.Name = "setdatabase_btn"
        Me.setdatabase_btn.Size = New System.Drawing.Size(113, 45)
        Me.setdatabase_btn.TabIndex = 8
        Me.setdatabase_btn.Text = "Save settings"
        '
        'btnTestConnection
        '
        Me.btnTestConnection.BorderRadius = 5
        Me.btnTestConnection.DisabledState.BorderColor = System.Drawing.Color.DarkGray
        Me.btnTestConnection.DisabledState.CustomBorderColor = System.Drawing.Color.DarkGray
        Me.btnTestConnection.DisabledState.FillColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.btnTestConnection.DisabledState.ForeColor = System.Drawing.Color.FromArgb(CType(CType(141, Byte), Integer), CType(CType(141, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.btnTestConnection.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.btnTestConnection.ForeColor = System.Drawing.Color.White
        Me.btnTestConnection.Location = New System.Drawing.Point(174, 390)
        Me.btnTestConnection.Name = "btnTestConnection"
        Me.btnTestConnection.Size = New System.Drawing.Size(180, 45)
        Me.btnTestConnection.TabIndex = 8
        Me.btnTestConnection.Text = "Test database connecton"
        '
        'txtDbPort
        '
        Me.txtDbPort.BorderRadius = 5
        Me.txtDbPort.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtDbPort.DefaultText = ""
        Me.txtDbPort.DisabledState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(208, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(208, Byte), Integer))
        Me.txtDbPort.DisabledState.FillColor = System.Drawing.Color.FromArgb(CType(CType(226, Byte), Integer), CType(CType(226, Byte), Integer), CType(CType(226, Byte), Integer))
        Me.txtDbPort.DisabledState.ForeColor = System.Drawing.Color.FromArgb(CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer))
        Me.txtDbPort.DisabledState.PlaceholderForeColor = System.Drawing.Color.FromArgb(CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer))
        Me.txtDbPort.FocusedState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(94, Byte), Integer), CType(CType(148, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtDbPort.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.txtDbPort.HoverState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(94, Byte), Integer), CType(CType(148, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtDbPort.Location = New System.Drawing.Point(387, 222)
        Me.txtDbPort.Name = "txtDbPort"
        Me.txtDbPort.PlaceholderText = ""
        Me.txtDbPort.SelectedText = ""
        Me.txtDbPort.Size = New System.Drawing.Size(82, 36)
        Me.txtDbPort.TabIndex = 7
        '
        'txtAdRequiredGroup
        '
        Me.txtAdRequiredGroup.BorderRadius = 5
        Me.txtAdRequiredGroup.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtAdRequiredGroup.DefaultText = ""
        Me.txtAdRequiredGroup.DisabledState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(208, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(208, Byte), Integer))
        Me.txtAdRequiredGroup.DisabledState.FillColor = System.Drawing.Color.FromArgb(CType(CType(226, Byte), Integer), CType(CType(226, Byte), Integer), CType(CType(226, Byte), Integer))
        Me.txtAdRequiredGroup.DisabledState.ForeColor = System.Drawing.Color.FromArgb(CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer))
        Me.txtAdRequiredGroup.DisabledState.PlaceholderForeColor = System.Drawing.Color.FromArgb(CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer))
        Me.txtAdRequiredGroup.FocusedState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(94, Byte), Integer), CType(CType(148, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtAdRequiredGroup.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.txtAdRequiredGroup.HoverState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(94, Byte), Integer), CType(CType(148, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtAdRequiredGroup.Location = New System.Drawing.Point(161, 641)
        Me.txtAdRequiredGroup.Name = "txtAdRequiredGroup"
        Me.txtAdRequiredGroup.PlaceholderText = "e.g. smbusergroup"
        Me.txtAdRequiredGroup.SelectedText = ""
        Me.txtAdRequiredGroup.Size = New System.Drawing.Size(218, 36)
        Me.txtAdRequiredGroup.TabIndex = 7
        '
        'txtAdServicePass
        '
        Me.txtAdServicePass.BorderRadius = 5
        Me.txtAdServicePass.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtAdServicePass.DefaultText = ""
        Me.txtAdServicePass.DisabledState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(208, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(208, Byte), Integer))
        Me.txtAdServicePass.DisabledState.FillColor = System.Drawing.Color.FromArgb(CType(CType(226, Byte), Integer), CType(CType(226, Byte), Integer), CType(CType(226, Byte), Integer))
        Me.txtAdServicePass.DisabledState.ForeColor = System.Drawing.Color.FromArgb(CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer))
        Me.txtAdServicePass.DisabledState.PlaceholderForeColor = System.Drawing.Color.FromArgb(CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer))
        Me.txtAdServicePass.FocusedState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(94, Byte), Integer), CType(CType(148, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtAdServicePass.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.txtAdServicePass.HoverState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(94, Byte), Integer), CType(CType(148, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtAdServicePass.Location = New System.Drawing.Point(161, 600)
        Me.txtAdServicePass.Name = "txtAdServicePass"
        Me.txtAdServicePass.PlaceholderText = ""
        Me.txtAdServicePass.SelectedText = ""
        Me.txtAdServicePass.Size = New System.Drawing.Size(218, 36)
        Me.txtAdServicePass.TabIndex = 7
        Me.txtAdServicePass.UseSystemPasswordChar = True
        '
        'txtAdServiceUser
        '
        Me.txtAdServiceUser.BorderRadius = 5
        Me.txtAdServiceUser.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtAdServiceUser.DefaultText = ""
        Me.txtAdServiceUser.DisabledState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(208, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(208, Byte), Integer))
        Me.txtAdServiceUser.DisabledState.FillColor = System.Drawing.Color.FromArgb(CType(CType(226, Byte), Integer), CType(CType(226, Byte), Integer), CType(CType(226, Byte), Integer))
        Me.txtAdServiceUser.DisabledState.ForeColor = System.Drawing.Color.FromArgb(CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer))
        Me.txtAdServiceUser.DisabledState.PlaceholderForeColor = System.Drawing.Color.FromArgb(CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer))
        Me.txtAdServiceUser.FocusedState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(94, Byte), Integer), CType(CType(148, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtAdServiceUser.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.txtAdServiceUser.HoverState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(94, Byte), Integer), CType(CType(148, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtAdServiceUser.Location = New System.Drawing.Point(161, 558)
        Me.txtAdServiceUser.Name = "txtAdServiceUser"
        Me.txtAdServiceUser.PlaceholderText = "e.g. smbadminuser"
        Me.txtAdServiceUser.SelectedText = ""
        Me.txtAdServiceUser.Size = New System.Drawing.Size(218, 36)
        Me.txtAdServiceUser.TabIndex = 7
        '
        'txtAdDomain
        '
        Me.txtAdDomain.BorderRadius = 5
        Me.txtAdDomain.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtAdDomain.DefaultText = ""
        Me.txtAdDomain.DisabledState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(208, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(208, Byte), Integer))
        Me.txtAdDomain.DisabledState.FillColor = System.Drawing.Color.FromArgb(CType(CType(226, Byte), Integer), CType(CType(226, Byte), Integer), CType(CType(226, Byte), Integer))
        Me.txtAdDomain.DisabledState.ForeColor = System.Drawing.Color.FromArgb(CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer))
        Me.txtAdDomain.DisabledState.PlaceholderForeColor = System.Drawing.Color.FromArgb(CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer))
        Me.txtAdDomain.FocusedState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(94, Byte), Integer), CType(CType(148, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtAdDomain.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.txtAdDomain.HoverState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(94, Byte), Integer), CType(CType(148, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtAdDomain.Location = New System.Drawing.Point(161, 516)
        Me.txtAdDomain.Name = "txtAdDomain"
        Me.txtAdDomain.PlaceholderText = "e.g. dravevex.local"
        Me.txtAdDomain.SelectedText = ""
        Me.txtAdDomain.Size = New System.Drawing.Size(218, 36)
        Me.txtAdDomain.TabIndex = 7
        '
        'txtDbPassword
        '
        Me.txtDbPassword.BorderRadius = 5
        Me.txtDbPassword.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtDbPassword.DefaultText = ""
        Me.txtDbPassword.DisabledState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(208, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(208, Byte), Integer))
        Me.txtDbPassword.DisabledState.FillColor = System.Drawing.Color.FromArgb(CType(CType(226, Byte), Integer), CType(CType(226, Byte), Integer), CType(CType(226, Byte), Integer))
        Me.txtDbPassword.DisabledState.ForeColor = System.Drawing.Color.FromArgb(CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer))
        Me.txtDbPassword.DisabledState.PlaceholderForeColor = System.Drawing.Color.FromArgb(CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer))
        Me.txtDbPassword.FocusedState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(94, Byte), Integer), CType(CType(148, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtDbPassword.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.txtDbPassword.HoverState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(94, Byte), Integer), CType(CType(148, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtDbPassword.Location = New System.Drawing.Point(161, 348)
        Me.txtDbPassword.Name = "txtDbPassword"
        Me.txtDbPassword.PlaceholderText = ""
        Me.txtDbPassword.SelectedText = ""
        Me.txtDbPassword.Size = New System.Drawing.Size(218, 36)
        Me.txtDbPassword.TabIndex = 7
        Me.txtDbPassword.UseSystemPasswordChar = True
        '
        'txtDbUser
        '
        Me.txtDbUser.BorderRadius = 5
        Me.txtDbUser.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtDbUser.DefaultText = ""
        Me.txtDbUser.DisabledState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(208, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(208, Byte), Integer))
        Me.txtDbUser.DisabledState.FillColor = System.Drawing.Color.FromArgb(CType(CType(226, Byte), Integer), CType(CType(226, Byte), Integer), CType(CType(226, Byte), Integer))
        Me.txtDbUser.DisabledState.ForeColor = System.Drawing.Color.FromArgb(CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer))
        Me.txtDbUser.DisabledState.PlaceholderForeColor = System.Drawing.Color.FromArgb(CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer))
        Me.txtDbUser.FocusedState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(94, Byte), Integer), CType(CType(148, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtDbUser.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.txtDbUser.HoverState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(94, Byte), Integer), CType(CType(148, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtDbUser.Location = New System.Drawing.Point(161, 306)
        Me.txtDbUser.Name = "txtDbUser"
        Me.txtDbUser.PlaceholderText = ""
        Me.txtDbUser.SelectedText = ""
        Me.txtDbUser.Size = New System.Drawing.Size(218, 36)
        Me.txtDbUser.TabIndex = 7
        '
        'txtDbName
        '
        Me.txtDbName.BorderRadius = 5
        Me.txtDbName.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtDbName.DefaultText = ""
        Me.txtDbName.DisabledState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(208, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(208, Byte), Integer))
        Me.txtDbName.DisabledState.FillColor = System.Drawing.Color.FromArgb(CType(CType(226, Byte), Integer), CType(CType(226, Byte), Integer), CType(CType(226, Byte), Integer))
        Me.txtDbName.DisabledState.ForeColor = System.Drawing.Color.FromArgb(CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer))
        Me.txtDbName.DisabledState.PlaceholderForeColor = System.Drawing.Color.FromArgb(CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer))
        Me.txtDbName.FocusedState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(94, Byte), Integer), CType(CType(148, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtDbName.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.txtDbName.HoverState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(94, Byte), Integer), CType(CType(148, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtDbName.Location = New System.Drawing.Point(161, 264)
        Me.txtDbName.Name = "txtDbName"
        Me.txtDbName.PlaceholderText = ""
        Me.txtDbName.SelectedText = ""
        Me.txtDbName.Size = New System.Drawing.Size(218, 36)
        Me.txtDbName.TabIndex = 7
        '
        'txtDbServer
        '
        Me.txtDbServer.BorderRadius = 5
        Me.txtDbServer.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtDbServer.DefaultText = ""
        Me.txtDbServer.DisabledState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(208, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(208, Byte), Integer))
        Me.txtDbServer.DisabledState.FillColor = System.Drawing.Color.FromArgb(CType(CType(226, Byte), Integer), CType(CType(226, Byte), Integer), CType(CType(226, Byte), Integer))
        Me.txtDbServer.DisabledState.ForeColor = System.Drawing.Color.FromArgb(CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer))
        Me.txtDbServer.DisabledState.PlaceholderForeColor = System.Drawing.Color.FromArgb(CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer))
        Me.txtDbServer.FocusedState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(94, Byte), Integer), CType(CType(148, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtDbServer.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.txtDbServer.HoverState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(94, Byte), Integer), CType(CType(148, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtDbServer.Location = New System.Drawing.Point(161, 222)
        Me.txtDbServer.Name = "txtDbServer"
        Me.txtDbServer.PlaceholderText = ""
        Me.txtDbServer.SelectedText = ""
        Me.txtDbServer.Size = New System.Drawing.Size(218, 36)
        Me.txtDbServer.TabIndex = 7
        '
        'chkSsl
        '
        Me.chkSsl.AutoSize = True
        Me.chkSsl.CheckedState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(94, Byte), Integer), CType(CType(148, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.chkSsl.CheckedState.BorderRadius = 0
        Me.chkSsl.CheckedState.BorderThickness = 0
        Me.chkSsl.CheckedState.FillColor = System.Drawing.Color.FromArgb(CType(CType(94, Byte), Integer), CType(CType(148, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.chkSsl.Location = New System.Drawing.Point(464, 361)
        Me.chkSsl.Name = "chkSsl"
        Me.chkSsl.Size = New System.Drawing.Size(15, 14)
        Me.chkSsl.TabIndex = 6
        Me.chkSsl.UncheckedState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(125, Byte), Integer), CType(CType(137, Byte), Integer), CType(CType(149, Byte), Integer))
        Me.chkSsl.UncheckedState.BorderRadius = 0
        Me.chkSsl.UncheckedState.BorderThickness = 0
        Me.chkSsl.UncheckedState.FillColor = System.Drawing.Color.FromArgb(CType(CType(125, Byte), Integer), CType(CType(137, Byte), Integer), CType(CType(149, Byte), Integer))
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.BackColor = System.Drawing.Color.Transparent
        Me.Label22.Font = New System.Drawing.Font("Segoe UI Light", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label22.Location = New System.Drawing.Point(393, 358)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(65, 17)
        Me.Label22.TabIndex = 5
        Me.Label22.Text = "SSL Mode:"
        '
        'rbtnAD
        '
        Me.rbtnAD.AutoSize = True
        Me.rbtnAD.CheckedState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(94, Byte), Integer), CType(CType(148, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.rbtnAD.CheckedState.BorderThickness = 0
        Me.rbtnAD.CheckedState.FillColor = System.Drawing.Color.FromArgb(CType(CType(94, Byte), Integer), CType(CType(148, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.rbtnAD.CheckedState.InnerColor = System.Drawing.Color.White
        Me.rbtnAD.CheckedState.InnerOffset = -4
        Me.rbtnAD.Font = New System.Drawing.Font("Segoe UI Light", 9.75!)
        Me.rbtnAD.Location = New System.Drawing.Point(56, 130)
        Me.rbtnAD.Name = "rbtnAD"
        Me.rbtnAD.Size = New System.Drawing.Size(244, 21)
        Me.rbtnAD.TabIndex = 3
        Me.rbtnAD.Text = "Use local database and Active Directory"
        Me.rbtnAD.UncheckedState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(125, Byte), Integer), CType(CType(137, Byte), Integer), CType(CType(149, Byte), Integer))
        Me.rbtnAD.UncheckedState.BorderThickness = 2
        Me.rbtnAD.UncheckedState.FillColor = System.Drawing.Color.Transparent
        Me.rbtnAD.UncheckedState.InnerColor = System.Drawing.Color.Transparent
        '
        'rbtnGlobal
        '
        Me.rbtnGlobal.AutoSize = True
        Me.rbtnGlobal.CheckedState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(94, Byte), Integer), CType(CType(148, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.rbtnGlobal.CheckedState.BorderThickness = 0
        Me.rbtnGlobal.CheckedState.FillColor = System.Drawing.Color.FromArgb(CType(CType(94, Byte), Integer), CType(CType(148, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.rbtnGlobal.CheckedState.InnerColor = System.Drawing.Color.White
        Me.rbtnGlobal.CheckedState.InnerOffset = -4
        Me.rbtnGlobal.Font = New System.Drawing.Font("Segoe UI Light", 9.75!)
        Me.rbtnGlobal.Location = New System.Drawing.Point(56, 97)
        Me.rbtnGlobal.Name = "rbtnGlobal"
        Me.rbtnGlobal.Size = New System.Drawing.Size(288, 21)
        Me.rbtnGlobal.TabIndex = 3
        Me.rbtnGlobal.Text = "Recommended: Use the Dravevex database server."
        Me.rbtnGlobal.UncheckedState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(125, Byte), Integer), CType(CType(137, Byte), Integer), CType(CType(149, Byte), Integer))
        Me.rbtnGlobal.UncheckedState.BorderThickness = 2
        Me.rbtnGlobal.UncheckedState.FillColor = System.Drawing.Color.Transparent
        Me.rbtnGlobal.UncheckedState.InnerColor = System.Drawing.Color.Transparent
        '
        'label6
        '
        Me.label6.AutoSize = True
        Me.label6.BackColor = System.Drawing.Color.Transparent
        Me.label6.Font = New System.Drawing.Font("Segoe UI Semibold", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.label6.Location = New System.Drawing.Point(31, 28)
        Me.label6.Name = "label6"
        Me.label6.Size = New System.Drawing.Size(183, 30)
        Me.label6.TabIndex = 1
        Me.label6.Text = "Database settings"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.BackColor = System.Drawing.Color.Transparent
        Me.Label20.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label20.Location = New System.Drawing.Point(40, 178)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(134, 20)
        Me.Label20.TabIndex = 0
        Me.Label20.Text = "Database settings"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.BackColor = System.Drawing.Color.Transparent
        Me.Label19.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Bold)
        Me.Label19.Location = New System.Drawing.Point(40, 463)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(123, 20)
        Me.Label19.TabIndex = 0
        Me.Label19.Text = "Active Directory"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.BackColor = System.Drawing.Color.Transparent
        Me.Label15.Font = New System.Drawing.Font("Segoe UI Light", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label15.Location = New System.Drawing.Point(55, 530)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(58, 17)
        Me.Label15.TabIndex = 0
        Me.Label15.Text = "Domain: "
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.BackColor = System.Drawing.Color.Transparent
        Me.Label16.Font = New System.Drawing.Font("Segoe UI Light", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label16.Location = New System.Drawing.Point(54, 567)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(98, 17)
        Me.Label16.TabIndex = 0
        Me.Label16.Text = "Service account:"
        '
        'label10
        '
        Me.label10.AutoSize = True
        Me.label10.BackColor = System.Drawing.Color.Transparent
        Me.label10.Font = New System.Drawing.Font("Segoe UI Light", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.label10.Location = New System.Drawing.Point(55, 356)
        Me.label10.Name = "label10"
        Me.label10.Size = New System.Drawing.Size(60, 17)
        Me.label10.TabIndex = 0
        Me.label10.Text = "Password:"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.BackColor = System.Drawing.Color.Transparent
        Me.Label14.Font = New System.Drawing.Font("Segoe UI Light", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label14.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Label14.Location = New System.Drawing.Point(630, 778)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(0, 17)
        Me.Label14.TabIndex = 0
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.BackColor = System.Drawing.Color.Transparent
        Me.Label25.Font = New System.Drawing.Font("Segoe UI Light", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label25.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Label25.Location = New System.Drawing.Point(341, 796)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(11, 17)
        Me.Label25.TabIndex = 0
        Me.Label25.Text = "."
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.BackColor = System.Drawing.Color.Transparent
        Me.Label23.Font = New System.Drawing.Font("Segoe UI Light", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label23.Location = New System.Drawing.Point(385, 650)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(216, 17)
        Me.Label23.TabIndex = 0
        Me.Label23.Text = "Create a group in AD and add it here."
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.BackColor = System.Drawing.Color.Transparent
        Me.Label18.Font = New System.Drawing.Font("Segoe UI Light", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label18.Location = New System.Drawing.Point(55, 650)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(77, 17)
        Me.Label18.TabIndex = 0
        Me.Label18.Text = "Service Pass:"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.BackColor = System.Drawing.Color.Transparent
        Me.Label21.Font = New System.Drawing.Font("Segoe UI Light", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label21.Location = New System.Drawing.Point(55, 273)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(96, 17)
        Me.Label21.TabIndex = 0
        Me.Label21.Text = "Database name:"
        '
        'label9
        '
        Me.label9.AutoSize = True
        Me.label9.BackColor = System.Drawing.Color.Transparent
        Me.label9.Font = New System.Drawing.Font("Segoe UI Light", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.label9.Location = New System.Drawing.Point(55, 316)
        Me.label9.Name = "label9"
        Me.label9.Size = New System.Drawing.Size(66, 17)
        Me.label9.TabIndex = 0
        Me.label9.Text = "Username:"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.BackColor = System.Drawing.Color.Transparent
        Me.Label17.Font = New System.Drawing.Font("Segoe UI Light", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label17.Location = New System.Drawing.Point(55, 609)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(105, 17)
        Me.Label17.TabIndex = 0
        Me.Label17.Text = "Service password:"
        '
        'label8
        '
        Me.label8.AutoSize = True
        Me.label8.BackColor = System.Drawing.Color.Transparent
        Me.label8.Font = New System.Drawing.Font("Segoe UI Light", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.label8.Location = New System.Drawing.Point(55, 232)
        Me.label8.Name = "label8"
        Me.label8.Size = New System.Drawing.Size(89, 17)
        Me.label8.TabIndex = 0
        Me.label8.Text = "MySQL server:"
        '
        'label7
        '
        Me.label7.AutoSize = True
        Me.label7.BackColor = System.Drawing.Color.Transparent
        Me.label7.Font = New System.Drawing.Font("Segoe UI Light", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.label7.Location = New System.Drawing.Point(33, 65)
        Me.label7.Name = "label7"
        Me.label7.Size = New System.Drawing.Size(758, 17)
        Me.label7.TabIndex = 0
        Me.label7.Text = "If you are not an expert, please do not change the settings without consulting so" &
    "meone who is qualified, or contact your IT department."
        '
        'pictureBox1
        '
        Me.pictureBox1.Image = CType(resources.GetObject("pictureBox1.Image"), System.Drawing.Image)
        Me.pictureBox1.Location = New System.Drawing.Point(129, 484)
        Me.pictureBox1.Name = "pictureBox1"
        Me.pictureBox1.Size = New System.Drawing.Size(23, 19)
        Me.pictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.pictureBox1.TabIndex = 22
        Me.pictureBox1.TabStop = False
        '
        'label5
        '
        Me.label5.AutoSize = True
        Me.label5.BackColor = System.Drawing.Color.Transparent
        Me.label5.Font = New System.Drawing.Font("Segoe UI Light", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.label5.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.label5.Location = New System.Drawing.Point(19, 484)
        Me.label5.Name = "label5"
        Me.label5.Size = New System.Drawing.Size(104, 17)
        Me.label5.TabIndex = 21
        Me.label5.Text = "Database settings"
        '
        'login_btn_globaldatabasae
        '
        Me.login_btn_globaldatabasae.Animated = True
        Me.login_btn_globaldatabasae.BackColor = System.Drawing.Color.Transparent
        Me.login_btn_globaldatabasae.BorderRadius = 5
        Me.login_btn_globaldatabasae.DisabledState.BorderColor = System.Drawing.Color.DarkGray
        Me.login_btn_globaldatabasae.DisabledState.CustomBorderColor = System.Drawing.Color.DarkGray
        Me.login_btn_globaldatabasae.DisabledState.FillColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.login_btn_globaldatabasae.DisabledState.ForeColor = System.Drawing.Color.FromArgb(CType(CType(141, Byte), Integer), CType(CType(141, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.login_btn_globaldatabasae.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.login_btn_globaldatabasae.ForeColor = System.Drawing.Color.White
        Me.login_btn_globaldatabasae.Location = New System.Drawing.Point(64, 398)
        Me.login_btn_globaldatabasae.Name = "login_btn_globaldatabasae"
        Me.login_btn_globaldatabasae.Size = New System.Drawing.Size(182, 45)
        Me.login_btn_globaldatabasae.TabIndex = 19
        Me.login_btn_globaldatabasae.Text = "SING IN"
        Me.login_btn_globaldatabasae.UseTransparentBackground = True
        '
        'label3
        '
        Me.label3.BackColor = System.Drawing.Color.Transparent
        Me.label3.Font = New System.Drawing.Font("Segoe UI Light", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.label3.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.label3.Location = New System.Drawing.Point(51, 134)
        Me.label3.Name = "label3"
        Me.label3.Size = New System.Drawing.Size(218, 17)
        Me.label3.TabIndex = 15
        Me.label3.Text = "Please insert your email and password"
        Me.label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'label2
        '
        Me.label2.AutoSize = True
        Me.label2.BackColor = System.Drawing.Color.Transparent
        Me.label2.Font = New System.Drawing.Font("Segoe UI Semibold", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.label2.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.label2.Location = New System.Drawing.Point(121, 93)
        Me.label2.Name = "label2"
        Me.label2.Size = New System.Drawing.Size(78, 30)
        Me.label2.TabIndex = 16
        Me.label2.Text = "Sing In"
        '
        'Guna2Panel1
        '
        Me.Guna2Panel1.BorderRadius = 150
        Me.Guna2Panel1.Controls.Add(Me.Guna2ControlBox1)
        Me.Guna2Panel1.Controls.Add(Me.Guna2Button2)
        Me.Guna2Panel1.Controls.Add(Me.create_account_btn)
        Me.Guna2Panel1.Controls.Add(Me.label1)
        Me.Guna2Panel1.Controls.Add(Me.label4)
        Me.Guna2Panel1.FillColor = System.Drawing.Color.SteelBlue
        Me.Guna2Panel1.Location = New System.Drawing.Point(360, -20)
        Me.Guna2Panel1.Name = "Guna2Panel1"
        Me.Guna2Panel1.Size = New System.Drawing.Size(586, 543)
        Me.Guna2Panel1.TabIndex = 14
        '
        'Guna2ControlBox1
        '
        Me.Guna2ControlBox1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Guna2ControlBox1.FillColor = System.Drawing.Color.SteelBlue
        Me.Guna2ControlBox1.IconColor = System.Drawing.Color.White
        Me.Guna2ControlBox1.Location = New System.Drawing.Point(459, 23)
        Me.Guna2ControlBox1.Name = "Guna2ControlBox1"
        Me.Guna2ControlBox1.Size = New System.Drawing.Size(45, 29)
        Me.Guna2ControlBox1.TabIndex = 16
        '
        'Guna2Button2
        '
        Me.Guna2Button2.BackColor = System.Drawing.Color.Transparent
        Me.Guna2Button2.BorderRadius = 5
        Me.Guna2Button2.DisabledState.BorderColor = System.Drawing.Color.DarkGray
        Me.Guna2Button2.DisabledState.CustomBorderColor = System.Drawing.Color.DarkGray
        Me.Guna2Button2.DisabledState.FillColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.Guna2Button2.DisabledState.ForeColor = System.Drawing.Color.FromArgb(CType(CType(141, Byte), Integer), CType(CType(141, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.Guna2Button2.FillColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Guna2Button2.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Guna2Button2.ForeColor = System.Drawing.Color.White
        Me.Guna2Button2.Location = New System.Drawing.Point(186, 418)
        Me.Guna2Button2.Name = "Guna2Button2"
        Me.Guna2Button2.Size = New System.Drawing.Size(180, 45)
        Me.Guna2Button2.TabIndex = 15
        Me.Guna2Button2.Text = "Otvori novi nalog"
        Me.Guna2Button2.UseTransparentBackground = True
        Me.Guna2Button2.Visible = False
        '
        'create_account_btn
        '
        Me.create_account_btn.Animated = True
        Me.create_account_btn.BackColor = System.Drawing.Color.Transparent
        Me.create_account_btn.BorderRadius = 5
        Me.create_account_btn.DisabledState.BorderColor = System.Drawing.Color.DarkGray
        Me.create_account_btn.DisabledState.CustomBorderColor = System.Drawing.Color.DarkGray
        Me.create_account_btn.DisabledState.FillColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.create_account_btn.DisabledState.ForeColor = System.Drawing.Color.FromArgb(CType(CType(141, Byte), Integer), CType(CType(141, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.create_account_btn.FillColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.create_account_btn.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.create_account_btn.ForeColor = System.Drawing.Color.White
        Me.create_account_btn.Location = New System.Drawing.Point(186, 418)
        Me.create_account_btn.Name = "create_account_btn"
        Me.create_account_btn.Size = New System.Drawing.Size(180, 45)
        Me.create_account_btn.TabIndex = 15
        Me.create_account_btn.Text = "Create an Account"
        Me.create_account_btn.UseTransparentBackground = True
        '
        'label1
        '
        Me.label1.BackColor = System.Drawing.Color.Transparent
        Me.label1.Font = New System.Drawing.Font("Segoe UI", 26.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.label1.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.label1.Location = New System.Drawing.Point(58, 113)
        Me.label1.Name = "label1"
        Me.label1.Size = New System.Drawing.Size(419, 58)
        Me.label1.TabIndex = 13
        Me.label1.Text = "Welcome back, user"
        '
        'label4
        '
        Me.label4.BackColor = System.Drawing.Color.Transparent
        Me.label4.Font = New System.Drawing.Font("Segoe UI Light", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.label4.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        Me.label4.Location = New System.Drawing.Point(37, 261)
        Me.label4.Name = "label4"
        Me.label4.Size = New System.Drawing.Size(417, 113)
        Me.label4.TabIndex = 14
        Me.label4.Text = "If you don't have an account, you can open a free trial. During the trial, all fe" &
    "atures are unlocked for 90 days. Microsoft Exchange and other similar services no" &
    "t included in trial mod."
        '
        'singup
        '
        Me.singup.Controls.Add(Me.Guna2Button5)
        Me.singup.Controls.Add(Me.txt_confirm_pwd)
        Me.singup.Controls.Add(Me.txt_password)
        Me.singup.Controls.Add(Me.txt_email)
        Me.singup.Controls.Add(Me.txt_lastname)
        Me.singup.Controls.Add(Me.txt_firstname)
        Me.singup.Controls.Add(Me.err2_msg)
        Me.singup.Controls.Add(Me.picProfile)
        Me.singup.Controls.Add(Me.singup_btn)
        Me.singup.Controls.Add(Me.Label13)
        Me.singup.Controls.Add(Me.Label11)
        Me.singup.Controls.Add(Me.Label12)
        Me.singup.Location = New System.Drawing.Point(-3, -13)
        Me.singup.Name = "singup"
        Me.singup.Size = New System.Drawing.Size(357, 526)
        Me.singup.TabIndex = 24
        Me.singup.Visible = False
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
        Me.Guna2Button5.Location = New System.Drawing.Point(151, 368)
        Me.Guna2Button5.Name = "Guna2Button5"
        Me.Guna2Button5.Size = New System.Drawing.Size(78, 39)
        Me.Guna2Button5.TabIndex = 96
        Me.Guna2Button5.Text = "Upload"
        Me.Guna2Button5.UseTransparentBackground = True
        '
        'txt_confirm_pwd
        '
        Me.txt_confirm_pwd.BorderRadius = 5
        Me.txt_confirm_pwd.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txt_confirm_pwd.DefaultText = ""
        Me.txt_confirm_pwd.DisabledState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(208, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(208, Byte), Integer))
        Me.txt_confirm_pwd.DisabledState.FillColor = System.Drawing.Color.FromArgb(CType(CType(226, Byte), Integer), CType(CType(226, Byte), Integer), CType(CType(226, Byte), Integer))
        Me.txt_confirm_pwd.DisabledState.ForeColor = System.Drawing.Color.FromArgb(CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer))
        Me.txt_confirm_pwd.DisabledState.PlaceholderForeColor = System.Drawing.Color.FromArgb(CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer))
        Me.txt_confirm_pwd.FocusedState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(94, Byte), Integer), CType(CType(148, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txt_confirm_pwd.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.txt_confirm_pwd.HoverState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(94, Byte), Integer), CType(CType(148, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txt_confirm_pwd.Location = New System.Drawing.Point(67, 314)
        Me.txt_confirm_pwd.MaxLength = 15
        Me.txt_confirm_pwd.Name = "txt_confirm_pwd"
        Me.txt_confirm_pwd.PlaceholderText = "Confirm your password"
        Me.txt_confirm_pwd.SelectedText = ""
        Me.txt_confirm_pwd.Size = New System.Drawing.Size(200, 36)
        Me.txt_confirm_pwd.TabIndex = 95
        Me.txt_confirm_pwd.UseSystemPasswordChar = True
        '
        'txt_password
        '
        Me.txt_password.Animated = True
        Me.txt_password.BorderRadius = 5
        Me.txt_password.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txt_password.DefaultText = ""
        Me.txt_password.DisabledState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(208, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(208, Byte), Integer))
        Me.txt_password.DisabledState.FillColor = System.Drawing.Color.FromArgb(CType(CType(226, Byte), Integer), CType(CType(226, Byte), Integer), CType(CType(226, Byte), Integer))
        Me.txt_password.DisabledState.ForeColor = System.Drawing.Color.FromArgb(CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer))
        Me.txt_password.DisabledState.PlaceholderForeColor = System.Drawing.Color.FromArgb(CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer))
        Me.txt_password.FocusedState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(94, Byte), Integer), CType(CType(148, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txt_password.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.txt_password.HoverState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(94, Byte), Integer), CType(CType(148, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txt_password.Location = New System.Drawing.Point(67, 271)
        Me.txt_password.MaxLength = 15
        Me.txt_password.Name = "txt_password"
        Me.txt_password.PlaceholderText = "Your password here"
        Me.txt_password.SelectedText = ""
        Me.txt_password.Size = New System.Drawing.Size(200, 36)
        Me.txt_password.TabIndex = 95
        Me.txt_password.UseSystemPasswordChar = True
        '
        'txt_email
        '
        Me.txt_email.Animated = True
        Me.txt_email.BorderRadius = 5
        Me.txt_email.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txt_email.DefaultText = ""
        Me.txt_email.DisabledState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(208, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(208, Byte), Integer))
        Me.txt_email.DisabledState.FillColor = System.Drawing.Color.FromArgb(CType(CType(226, Byte), Integer), CType(CType(226, Byte), Integer), CType(CType(226, Byte), Integer))
        Me.txt_email.DisabledState.ForeColor = System.Drawing.Color.FromArgb(CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer))
        Me.txt_email.DisabledState.PlaceholderForeColor = System.Drawing.Color.FromArgb(CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer))
        Me.txt_email.FocusedState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(94, Byte), Integer), CType(CType(148, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txt_email.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.txt_email.HoverState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(94, Byte), Integer), CType(CType(148, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txt_email.Location = New System.Drawing.Point(67, 226)
        Me.txt_email.MaxLength = 60
        Me.txt_email.Name = "txt_email"
        Me.txt_email.PlaceholderText = "example@dravevex.org"
        Me.txt_email.SelectedText = ""
        Me.txt_email.Size = New System.Drawing.Size(200, 36)
        Me.txt_email.TabIndex = 95
        '
        'txt_lastname
        '
        Me.txt_lastname.Animated = True
        Me.txt_lastname.BorderRadius = 5
        Me.txt_lastname.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txt_lastname.DefaultText = ""
        Me.txt_lastname.DisabledState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(208, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(208, Byte), Integer))
        Me.txt_lastname.DisabledState.FillColor = System.Drawing.Color.FromArgb(CType(CType(226, Byte), Integer), CType(CType(226, Byte), Integer), CType(CType(226, Byte), Integer))
        Me.txt_lastname.DisabledState.ForeColor = System.Drawing.Color.FromArgb(CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer))
        Me.txt_lastname.DisabledState.PlaceholderForeColor = System.Drawing.Color.FromArgb(CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer))
        Me.txt_lastname.FocusedState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(94, Byte), Integer), CType(CType(148, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txt_lastname.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.txt_lastname.HoverState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(94, Byte), Integer), CType(CType(148, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txt_lastname.Location = New System.Drawing.Point(67, 182)
        Me.txt_lastname.MaxLength = 30
        Me.txt_lastname.Name = "txt_lastname"
        Me.txt_lastname.PlaceholderText = "Markovic"
        Me.txt_lastname.SelectedText = ""
        Me.txt_lastname.Size = New System.Drawing.Size(200, 36)
        Me.txt_lastname.TabIndex = 95
        '
        'txt_firstname
        '
        Me.txt_firstname.Animated = True
        Me.txt_firstname.BorderRadius = 5
        Me.txt_firstname.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txt_firstname.DefaultText = ""
        Me.txt_firstname.DisabledState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(208, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(208, Byte), Integer))
        Me.txt_firstname.DisabledState.FillColor = System.Drawing.Color.FromArgb(CType(CType(226, Byte), Integer), CType(CType(226, Byte), Integer), CType(CType(226, Byte), Integer))
        Me.txt_firstname.DisabledState.ForeColor = System.Drawing.Color.FromArgb(CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer))
        Me.txt_firstname.DisabledState.PlaceholderForeColor = System.Drawing.Color.FromArgb(CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer))
        Me.txt_firstname.FocusedState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(94, Byte), Integer), CType(CType(148, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txt_firstname.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.txt_firstname.HoverState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(94, Byte), Integer), CType(CType(148, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txt_firstname.Location = New System.Drawing.Point(67, 140)
        Me.txt_firstname.MaxLength = 30
        Me.txt_firstname.Name = "txt_firstname"
        Me.txt_firstname.PlaceholderText = "Marko"
        Me.txt_firstname.SelectedText = ""
        Me.txt_firstname.Size = New System.Drawing.Size(200, 36)
        Me.txt_firstname.TabIndex = 24
        '
        'err2_msg
        '
        Me.err2_msg.BackColor = System.Drawing.Color.Transparent
        Me.err2_msg.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.err2_msg.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.err2_msg.Location = New System.Drawing.Point(3, 420)
        Me.err2_msg.Name = "err2_msg"
        Me.err2_msg.Size = New System.Drawing.Size(341, 17)
        Me.err2_msg.TabIndex = 94
        Me.err2_msg.Text = "Email or Password is incorect"
        Me.err2_msg.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.err2_msg.Visible = False
        '
        'picProfile
        '
        Me.picProfile.Location = New System.Drawing.Point(291, 29)
        Me.picProfile.Name = "picProfile"
        Me.picProfile.Size = New System.Drawing.Size(66, 50)
        Me.picProfile.TabIndex = 93
        Me.picProfile.TabStop = False
        Me.picProfile.Visible = False
        '
        'singup_btn
        '
        Me.singup_btn.Animated = True
        Me.singup_btn.BackColor = System.Drawing.Color.Transparent
        Me.singup_btn.BorderRadius = 5
        Me.singup_btn.DisabledState.BorderColor = System.Drawing.Color.DarkGray
        Me.singup_btn.DisabledState.CustomBorderColor = System.Drawing.Color.DarkGray
        Me.singup_btn.DisabledState.FillColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.singup_btn.DisabledState.ForeColor = System.Drawing.Color.FromArgb(CType(CType(141, Byte), Integer), CType(CType(141, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.singup_btn.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.singup_btn.ForeColor = System.Drawing.Color.White
        Me.singup_btn.Location = New System.Drawing.Point(74, 453)
        Me.singup_btn.Name = "singup_btn"
        Me.singup_btn.Size = New System.Drawing.Size(180, 45)
        Me.singup_btn.TabIndex = 25
        Me.singup_btn.Text = "Sing Up"
        Me.singup_btn.UseTransparentBackground = True
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.BackColor = System.Drawing.Color.Transparent
        Me.Label13.Font = New System.Drawing.Font("Segoe UI Light", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label13.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Label13.Location = New System.Drawing.Point(66, 378)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(88, 17)
        Me.Label13.TabIndex = 21
        Me.Label13.Text = "Profile image: "
        '
        'Label11
        '
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.Font = New System.Drawing.Font("Segoe UI Light", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label11.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Label11.Location = New System.Drawing.Point(122, 94)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(122, 17)
        Me.Label11.TabIndex = 21
        Me.Label11.Text = "Please insert all field"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.Color.Transparent
        Me.Label12.Font = New System.Drawing.Font("Segoe UI Semibold", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label12.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Label12.Location = New System.Drawing.Point(140, 49)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(88, 30)
        Me.Label12.TabIndex = 22
        Me.Label12.Text = "Sing Up"
        '
        'err_msg
        '
        Me.err_msg.AutoSize = True
        Me.err_msg.BackColor = System.Drawing.Color.Transparent
        Me.err_msg.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.err_msg.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.err_msg.Location = New System.Drawing.Point(68, 361)
        Me.err_msg.Name = "err_msg"
        Me.err_msg.Size = New System.Drawing.Size(184, 17)
        Me.err_msg.TabIndex = 15
        Me.err_msg.Text = "Email or Password is incorect"
        Me.err_msg.Visible = False
        '
        'err_timer
        '
        Me.err_timer.Interval = 3000
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "Profile image"
        '
        'LinkLabel1
        '
        Me.LinkLabel1.AutoSize = True
        Me.LinkLabel1.Font = New System.Drawing.Font("Segoe UI Light", 9.75!)
        Me.LinkLabel1.LinkColor = System.Drawing.SystemColors.ControlDarkDark
        Me.LinkLabel1.Location = New System.Drawing.Point(105, 448)
        Me.LinkLabel1.Name = "LinkLabel1"
        Me.LinkLabel1.Size = New System.Drawing.Size(96, 17)
        Me.LinkLabel1.TabIndex = 25
        Me.LinkLabel1.TabStop = True
        Me.LinkLabel1.Text = "Forgot Password"
        '
        'login_metod
        '
        Me.login_metod.BackColor = System.Drawing.Color.Transparent
        Me.login_metod.BorderRadius = 8
        Me.login_metod.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.login_metod.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.login_metod.FocusedColor = System.Drawing.Color.FromArgb(CType(CType(94, Byte), Integer), CType(CType(148, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.login_metod.FocusedState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(94, Byte), Integer), CType(CType(148, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.login_metod.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.login_metod.ForeColor = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(88, Byte), Integer), CType(CType(112, Byte), Integer))
        Me.login_metod.ItemHeight = 30
        Me.login_metod.Items.AddRange(New Object() {"Use Application Login", "Use Windows Authentication"})
        Me.login_metod.Location = New System.Drawing.Point(41, 199)
        Me.login_metod.Name = "login_metod"
        Me.login_metod.Size = New System.Drawing.Size(238, 36)
        Me.login_metod.TabIndex = 26
        '
        'ad_login_button
        '
        Me.ad_login_button.Animated = True
        Me.ad_login_button.BackColor = System.Drawing.Color.Transparent
        Me.ad_login_button.BorderRadius = 5
        Me.ad_login_button.DisabledState.BorderColor = System.Drawing.Color.DarkGray
        Me.ad_login_button.DisabledState.CustomBorderColor = System.Drawing.Color.DarkGray
        Me.ad_login_button.DisabledState.FillColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.ad_login_button.DisabledState.ForeColor = System.Drawing.Color.FromArgb(CType(CType(141, Byte), Integer), CType(CType(141, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.ad_login_button.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.ad_login_button.ForeColor = System.Drawing.Color.White
        Me.ad_login_button.Location = New System.Drawing.Point(66, 398)
        Me.ad_login_button.Name = "ad_login_button"
        Me.ad_login_button.Size = New System.Drawing.Size(180, 45)
        Me.ad_login_button.TabIndex = 28
        Me.ad_login_button.Text = "SING IN"
        Me.ad_login_button.UseTransparentBackground = True
        Me.ad_login_button.Visible = False
        '
        'newbanner
        '
        Me.newbanner.BorderRadius = 7
        Me.newbanner.Controls.Add(Me.Guna2Button4)
        Me.newbanner.Controls.Add(Me.newbaner_sec)
        Me.newbanner.Controls.Add(Me.Label24)
        Me.newbanner.FillColor = System.Drawing.Color.ForestGreen
        Me.newbanner.Location = New System.Drawing.Point(22, 32)
        Me.newbanner.Name = "newbanner"
        Me.newbanner.Size = New System.Drawing.Size(309, 58)
        Me.newbanner.TabIndex = 14
        '
        'Guna2Button4
        '
        Me.Guna2Button4.AutoRoundedCorners = True
        Me.Guna2Button4.BackColor = System.Drawing.Color.SteelBlue
        Me.Guna2Button4.DisabledState.BorderColor = System.Drawing.Color.DarkGray
        Me.Guna2Button4.DisabledState.CustomBorderColor = System.Drawing.Color.DarkGray
        Me.Guna2Button4.DisabledState.FillColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.Guna2Button4.DisabledState.ForeColor = System.Drawing.Color.FromArgb(CType(CType(141, Byte), Integer), CType(CType(141, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.Guna2Button4.FillColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Guna2Button4.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Guna2Button4.ForeColor = System.Drawing.Color.White
        Me.Guna2Button4.Location = New System.Drawing.Point(186, 418)
        Me.Guna2Button4.Name = "Guna2Button4"
        Me.Guna2Button4.Size = New System.Drawing.Size(180, 45)
        Me.Guna2Button4.TabIndex = 15
        Me.Guna2Button4.Text = "Create an Account"
        '
        'newbaner_sec
        '
        Me.newbaner_sec.BackColor = System.Drawing.Color.Transparent
        Me.newbaner_sec.Font = New System.Drawing.Font("Segoe UI Light", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.newbaner_sec.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        Me.newbaner_sec.Location = New System.Drawing.Point(16, 60)
        Me.newbaner_sec.Name = "newbaner_sec"
        Me.newbaner_sec.Size = New System.Drawing.Size(246, 17)
        Me.newbaner_sec.TabIndex = 15
        Me.newbaner_sec.Text = "3"
        Me.newbaner_sec.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.newbaner_sec.Visible = False
        '
        'Label24
        '
        Me.Label24.BackColor = System.Drawing.Color.Transparent
        Me.Label24.Font = New System.Drawing.Font("Segoe UI Light", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label24.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        Me.Label24.Location = New System.Drawing.Point(3, 19)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(304, 17)
        Me.Label24.TabIndex = 15
        Me.Label24.Text = "New version 1.0.1.15 has been installed successfully."
        Me.Label24.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'newbanertick
        '
        Me.newbanertick.Interval = 1000
        '
        'txtPasswordnew
        '
        Me.txtPasswordnew.BorderRadius = 5
        Me.txtPasswordnew.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtPasswordnew.DefaultText = ""
        Me.txtPasswordnew.DisabledState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(208, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(208, Byte), Integer))
        Me.txtPasswordnew.DisabledState.FillColor = System.Drawing.Color.FromArgb(CType(CType(226, Byte), Integer), CType(CType(226, Byte), Integer), CType(CType(226, Byte), Integer))
        Me.txtPasswordnew.DisabledState.ForeColor = System.Drawing.Color.FromArgb(CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer))
        Me.txtPasswordnew.DisabledState.PlaceholderForeColor = System.Drawing.Color.FromArgb(CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer))
        Me.txtPasswordnew.FocusedState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(94, Byte), Integer), CType(CType(148, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtPasswordnew.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.txtPasswordnew.HoverState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(94, Byte), Integer), CType(CType(148, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtPasswordnew.IconLeft = CType(resources.GetObject("txtPasswordnew.IconLeft"), System.Drawing.Image)
        Me.txtPasswordnew.Location = New System.Drawing.Point(41, 302)
        Me.txtPasswordnew.MaxLength = 50
        Me.txtPasswordnew.Name = "txtPasswordnew"
        Me.txtPasswordnew.PlaceholderText = ""
        Me.txtPasswordnew.SelectedText = ""
        Me.txtPasswordnew.Size = New System.Drawing.Size(238, 36)
        Me.txtPasswordnew.TabIndex = 95
        Me.txtPasswordnew.UseSystemPasswordChar = True
        '
        'cmbmail
        '
        Me.cmbmail.BorderRadius = 5
        Me.cmbmail.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.cmbmail.DefaultText = ""
        Me.cmbmail.DisabledState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(208, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(208, Byte), Integer))
        Me.cmbmail.DisabledState.FillColor = System.Drawing.Color.FromArgb(CType(CType(226, Byte), Integer), CType(CType(226, Byte), Integer), CType(CType(226, Byte), Integer))
        Me.cmbmail.DisabledState.ForeColor = System.Drawing.Color.FromArgb(CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer))
        Me.cmbmail.DisabledState.PlaceholderForeColor = System.Drawing.Color.FromArgb(CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer))
        Me.cmbmail.FocusedState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(94, Byte), Integer), CType(CType(148, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.cmbmail.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.cmbmail.HoverState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(94, Byte), Integer), CType(CType(148, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.cmbmail.IconLeft = CType(resources.GetObject("cmbmail.IconLeft"), System.Drawing.Image)
        Me.cmbmail.Location = New System.Drawing.Point(41, 259)
        Me.cmbmail.Name = "cmbmail"
        Me.cmbmail.PlaceholderText = "example@dravevex.org"
        Me.cmbmail.SelectedText = ""
        Me.cmbmail.Size = New System.Drawing.Size(238, 36)
        Me.cmbmail.TabIndex = 95
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(249, Byte), Integer), CType(CType(251, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(861, 507)
        Me.Controls.Add(Me.database_settings)
        Me.Controls.Add(Me.singup)
        Me.Controls.Add(Me.cmbmail)
        Me.Controls.Add(Me.txtPasswordnew)
        Me.Controls.Add(Me.login_metod)
        Me.Controls.Add(Me.pictureBox1)
        Me.Controls.Add(Me.label5)
        Me.Controls.Add(Me.login_btn_globaldatabasae)
        Me.Controls.Add(Me.err_msg)
        Me.Controls.Add(Me.label3)
        Me.Controls.Add(Me.label2)
        Me.Controls.Add(Me.Guna2Panel1)
        Me.Controls.Add(Me.LinkLabel1)
        Me.Controls.Add(Me.ad_login_button)
        Me.Controls.Add(Me.newbanner)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximumSize = New System.Drawing.Size(861, 507)
        Me.Name = "Form1"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "LoginForm"
        Me.database_settings.ResumeLayout(False)
        Me.database_settings.PerformLayout()
        CType(Me.pictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Guna2Panel1.ResumeLayout(False)
        Me.singup.ResumeLayout(False)
        Me.singup.PerformLayout()
        CType(Me.picProfile, System.ComponentModel.ISupportInitialize).EndInit()
        Me.newbanner.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
