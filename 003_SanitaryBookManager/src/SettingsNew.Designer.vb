Partial Class SettingsNew
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        components = New ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(SettingsNew))
        Guna2BorderlessForm1 = New Guna.UI2.WinForms.Guna2BorderlessForm(components)
        guna2ControlBox1 = New Guna.UI2.WinForms.Guna2ControlBox()
        Label1 = New Label()
        majlpanel = New Guna.UI2.WinForms.Guna2Panel()
        memorandum = New Guna.UI2.WinForms.Guna2Panel()
        TextBox3 = New TextBox()
        Guna2Button2 = New Guna.UI2.WinForms.Guna2Button()
        Guna2Button7 = New Guna.UI2.WinForms.Guna2Button()
        Guna2Button6 = New Guna.UI2.WinForms.Guna2Button()
        TextBox1 = New TextBox()
        picLogoPreview = New PictureBox()
        txtCompanyName = New Guna.UI2.WinForms.Guna2TextBox()
        Label40 = New Label()
        Label41 = New Label()
        cbBlockRemote = New Guna.UI2.WinForms.Guna2CheckBox()
        Label33 = New Label()
        Guna2Button4 = New Guna.UI2.WinForms.Guna2Button()
        txtConfirmNewPassword = New Guna.UI2.WinForms.Guna2TextBox()
        txtNewPassword = New Guna.UI2.WinForms.Guna2TextBox()
        txtOldPassword = New Guna.UI2.WinForms.Guna2TextBox()
        pictureBoxProfile = New Guna.UI2.WinForms.Guna2CirclePictureBox()
        LinkLabel3 = New LinkLabel()
        LinkLabel1 = New LinkLabel()
        LinkLabel2 = New LinkLabel()
        Guna2Separator3 = New Guna.UI2.WinForms.Guna2Separator()
        Guna2Separator2 = New Guna.UI2.WinForms.Guna2Separator()
        Guna2Separator1 = New Guna.UI2.WinForms.Guna2Separator()
        Guna2ComboBox1 = New Guna.UI2.WinForms.Guna2ComboBox()
        Label32 = New Label()
        Label13 = New Label()
        g2 = New Guna.UI2.WinForms.Guna2Panel()
        g1 = New Guna.UI2.WinForms.Guna2Panel()
        Label7 = New Label()
        Label39 = New Label()
        Label28 = New Label()
        Label10 = New Label()
        Label9 = New Label()
        Label29 = New Label()
        Label27 = New Label()
        Label8 = New Label()
        Label19ed = New Label()
        t5 = New Guna.UI2.WinForms.Guna2Panel()
        t4 = New Guna.UI2.WinForms.Guna2Panel()
        t3 = New Guna.UI2.WinForms.Guna2Panel()
        t2 = New Guna.UI2.WinForms.Guna2Panel()
        tab1 = New Guna.UI2.WinForms.Guna2Panel()
        Label6 = New Label()
        Label4 = New Label()
        Label3 = New Label()
        Label2 = New Label()
        Label43 = New Label()
        mailpanel = New Guna.UI2.WinForms.Guna2Panel()
        mailmessagepanel = New Guna.UI2.WinForms.Guna2Panel()
        TextBox2 = New TextBox()
        txtCustomMessage = New RichTextBox()
        subtext = New Guna.UI2.WinForms.Guna2TextBox()
        Label36 = New Label()
        lblCharCount1 = New Label()
        lblCharCount = New Label()
        Label37 = New Label()
        Label38 = New Label()
        Label35 = New Label()
        chkUseLocalSmtp = New Guna.UI2.WinForms.Guna2CheckBox()
        Guna2Button3 = New Guna.UI2.WinForms.Guna2Button()
        edit_save = New Guna.UI2.WinForms.Guna2Button()
        btntestsend = New Guna.UI2.WinForms.Guna2Button()
        txtSmtpPort = New Guna.UI2.WinForms.Guna2TextBox()
        txtSmtpPass = New Guna.UI2.WinForms.Guna2TextBox()
        txtSmtpUser = New Guna.UI2.WinForms.Guna2TextBox()
        txtSmtpHost = New Guna.UI2.WinForms.Guna2TextBox()
        txtFromAddress = New Guna.UI2.WinForms.Guna2TextBox()
        b2 = New Guna.UI2.WinForms.Guna2Panel()
        b1 = New Guna.UI2.WinForms.Guna2Panel()
        chkSmtpSsl = New Guna.UI2.WinForms.Guna2CheckBox()
        Label5se = New Label()
        Label8se = New Label()
        Label34 = New Label()
        Label31 = New Label()
        Label6se = New Label()
        Label7se = New Label()
        Label12 = New Label()
        LinkLabel5 = New LinkLabel()
        Label44 = New Label()
        servicepanel = New Guna.UI2.WinForms.Guna2Panel()
        PictureBox2 = New PictureBox()
        Label30 = New Label()
        chkUseAutoSendMail = New Guna.UI2.WinForms.Guna2CheckBox()
        Label11 = New Label()
        Label5 = New Label()
        t6 = New Guna.UI2.WinForms.Guna2Panel()
        updatepanel = New Guna.UI2.WinForms.Guna2Panel()
        Panel2 = New Panel()
        ProgressBar1 = New ProgressBar()
        Label45 = New Label()
        Guna2Button1 = New Guna.UI2.WinForms.Guna2Button()
        Label16 = New Label()
        Label42 = New Label()
        aboutpanel = New Guna.UI2.WinForms.Guna2Panel()
        Panel1 = New Panel()
        Label21 = New Label()
        Label23 = New Label()
        Label20 = New Label()
        Label26 = New Label()
        Label25 = New Label()
        Label24 = New Label()
        Label19 = New Label()
        Label18 = New Label()
        Label22 = New Label()
        Label17 = New Label()
        PictureBox3 = New PictureBox()
        Label14 = New Label()
        Label15 = New Label()
        Guna2RadioButton1 = New Guna.UI2.WinForms.Guna2RadioButton()
        Guna2RadioButton2 = New Guna.UI2.WinForms.Guna2RadioButton()
        Guna2RadioButton3 = New Guna.UI2.WinForms.Guna2RadioButton()
        LinkLabel4 = New LinkLabel()
        login_panel = New Guna.UI2.WinForms.Guna2Panel()
        PictureBox1 = New PictureBox()
        majlpanel.SuspendLayout()
        memorandum.SuspendLayout()
        CType(picLogoPreview, ComponentModel.ISupportInitialize).BeginInit()
        CType(pictureBoxProfile, ComponentModel.ISupportInitialize).BeginInit()
        mailpanel.SuspendLayout()
        mailmessagepanel.SuspendLayout()
        servicepanel.SuspendLayout()
        CType(PictureBox2, ComponentModel.ISupportInitialize).BeginInit()
        updatepanel.SuspendLayout()
        Panel2.SuspendLayout()
        aboutpanel.SuspendLayout()
        Panel1.SuspendLayout()
        CType(PictureBox3, ComponentModel.ISupportInitialize).BeginInit()
        login_panel.SuspendLayout()
        CType(PictureBox1, ComponentModel.ISupportInitialize).BeginInit()
        SuspendLayout()
        ' 
        ' Guna2BorderlessForm1
        ' 
        Guna2BorderlessForm1.ContainerControl = Me
        Guna2BorderlessForm1.DockIndicatorTransparencyValue = 0.6R
        Guna2BorderlessForm1.TransparentWhileDrag = True
        ' 
        ' guna2ControlBox1
        ' 
        guna2ControlBox1.Anchor = AnchorStyles.Top Or AnchorStyles.Right
        guna2ControlBox1.FillColor = Color.FromArgb(CByte(139), CByte(152), CByte(166))
        guna2ControlBox1.IconColor = Color.White
        guna2ControlBox1.Location = New Point(990, 14)
        guna2ControlBox1.Name = "guna2ControlBox1"
        guna2ControlBox1.Size = New Size(45, 29)
        guna2ControlBox1.TabIndex = 47
        ' 
        ' Label1
        ' 
        Label1.AutoSize = True
        Label1.Font = New Font("Segoe UI Semibold", 12F, FontStyle.Bold, GraphicsUnit.Point, CByte(0))
        Label1.Location = New Point(57, 20)
        Label1.Name = "Label1"
        Label1.Size = New Size(180, 21)
        Label1.TabIndex = 49
        Label1.Text = "Sanitary Book Manager"
        ' 
        ' majlpanel
        ' 
        majlpanel.Anchor = AnchorStyles.Top Or AnchorStyles.Bottom Or AnchorStyles.Right
        majlpanel.BackColor = Color.Transparent
        majlpanel.BorderColor = Color.Silver
        majlpanel.BorderRadius = 10
        majlpanel.BorderThickness = 1
        majlpanel.Controls.Add(memorandum)
        majlpanel.Controls.Add(cbBlockRemote)
        majlpanel.Controls.Add(Label33)
        majlpanel.Controls.Add(Guna2Button4)
        majlpanel.Controls.Add(txtConfirmNewPassword)
        majlpanel.Controls.Add(txtNewPassword)
        majlpanel.Controls.Add(txtOldPassword)
        majlpanel.Controls.Add(pictureBoxProfile)
        majlpanel.Controls.Add(LinkLabel3)
        majlpanel.Controls.Add(LinkLabel1)
        majlpanel.Controls.Add(LinkLabel2)
        majlpanel.Controls.Add(Guna2Separator3)
        majlpanel.Controls.Add(Guna2Separator2)
        majlpanel.Controls.Add(Guna2Separator1)
        majlpanel.Controls.Add(Guna2ComboBox1)
        majlpanel.Controls.Add(Label32)
        majlpanel.Controls.Add(Label13)
        majlpanel.Controls.Add(g2)
        majlpanel.Controls.Add(g1)
        majlpanel.Controls.Add(Label7)
        majlpanel.Controls.Add(Label39)
        majlpanel.Controls.Add(Label28)
        majlpanel.Controls.Add(Label10)
        majlpanel.Controls.Add(Label9)
        majlpanel.Controls.Add(Label29)
        majlpanel.Controls.Add(Label27)
        majlpanel.Controls.Add(Label8)
        majlpanel.Controls.Add(Label19ed)
        majlpanel.FillColor = Color.FromArgb(CByte(248), CByte(249), CByte(251))
        majlpanel.Location = New Point(12, 132)
        majlpanel.Name = "majlpanel"
        majlpanel.Size = New Size(1026, 533)
        majlpanel.TabIndex = 50
        ' 
        ' memorandum
        ' 
        memorandum.BackColor = Color.FromArgb(CByte(248), CByte(249), CByte(251))
        memorandum.Controls.Add(TextBox3)
        memorandum.Controls.Add(Guna2Button2)
        memorandum.Controls.Add(Guna2Button7)
        memorandum.Controls.Add(Guna2Button6)
        memorandum.Controls.Add(TextBox1)
        memorandum.Controls.Add(picLogoPreview)
        memorandum.Controls.Add(txtCompanyName)
        memorandum.Controls.Add(Label40)
        memorandum.Controls.Add(Label41)
        memorandum.FillColor = Color.FromArgb(CByte(248), CByte(249), CByte(251))
        memorandum.Location = New Point(3, 64)
        memorandum.Name = "memorandum"
        memorandum.Size = New Size(1019, 456)
        memorandum.TabIndex = 115
        memorandum.Visible = False
        ' 
        ' TextBox3
        ' 
        TextBox3.Location = New Point(323, 16)
        TextBox3.Name = "TextBox3"
        TextBox3.Size = New Size(201, 20)
        TextBox3.TabIndex = 111
        TextBox3.Visible = False
        ' 
        ' Guna2Button2
        ' 
        Guna2Button2.Animated = True
        Guna2Button2.BackColor = Color.Transparent
        Guna2Button2.BorderRadius = 5
        Guna2Button2.DisabledState.BorderColor = Color.DarkGray
        Guna2Button2.DisabledState.CustomBorderColor = Color.DarkGray
        Guna2Button2.DisabledState.FillColor = Color.FromArgb(CByte(169), CByte(169), CByte(169))
        Guna2Button2.DisabledState.ForeColor = Color.FromArgb(CByte(141), CByte(141), CByte(141))
        Guna2Button2.Font = New Font("Segoe UI", 9F)
        Guna2Button2.ForeColor = Color.White
        Guna2Button2.Location = New Point(862, 397)
        Guna2Button2.Name = "Guna2Button2"
        Guna2Button2.Size = New Size(130, 45)
        Guna2Button2.TabIndex = 109
        Guna2Button2.Text = "Save settings"
        Guna2Button2.UseTransparentBackground = True
        ' 
        ' Guna2Button7
        ' 
        Guna2Button7.Animated = True
        Guna2Button7.BackColor = Color.Transparent
        Guna2Button7.BorderRadius = 5
        Guna2Button7.DisabledState.BorderColor = Color.DarkGray
        Guna2Button7.DisabledState.CustomBorderColor = Color.DarkGray
        Guna2Button7.DisabledState.FillColor = Color.FromArgb(CByte(169), CByte(169), CByte(169))
        Guna2Button7.DisabledState.ForeColor = Color.FromArgb(CByte(141), CByte(141), CByte(141))
        Guna2Button7.Font = New Font("Segoe UI", 9F)
        Guna2Button7.ForeColor = Color.White
        Guna2Button7.Location = New Point(748, 397)
        Guna2Button7.Name = "Guna2Button7"
        Guna2Button7.Size = New Size(109, 45)
        Guna2Button7.TabIndex = 110
        Guna2Button7.Text = "Clear data"
        Guna2Button7.UseTransparentBackground = True
        ' 
        ' Guna2Button6
        ' 
        Guna2Button6.Animated = True
        Guna2Button6.BackColor = Color.Transparent
        Guna2Button6.BorderRadius = 5
        Guna2Button6.DisabledState.BorderColor = Color.DarkGray
        Guna2Button6.DisabledState.CustomBorderColor = Color.DarkGray
        Guna2Button6.DisabledState.FillColor = Color.FromArgb(CByte(169), CByte(169), CByte(169))
        Guna2Button6.DisabledState.ForeColor = Color.FromArgb(CByte(141), CByte(141), CByte(141))
        Guna2Button6.Font = New Font("Segoe UI", 9F)
        Guna2Button6.ForeColor = Color.White
        Guna2Button6.Location = New Point(301, 133)
        Guna2Button6.Name = "Guna2Button6"
        Guna2Button6.Size = New Size(130, 45)
        Guna2Button6.TabIndex = 109
        Guna2Button6.Text = "Add logo"
        Guna2Button6.UseTransparentBackground = True
        ' 
        ' TextBox1
        ' 
        TextBox1.Location = New Point(279, 614)
        TextBox1.Name = "TextBox1"
        TextBox1.Size = New Size(100, 20)
        TextBox1.TabIndex = 108
        ' 
        ' picLogoPreview
        ' 
        picLogoPreview.BorderStyle = BorderStyle.Fixed3D
        picLogoPreview.Location = New Point(251, 198)
        picLogoPreview.Name = "picLogoPreview"
        picLogoPreview.Size = New Size(234, 180)
        picLogoPreview.SizeMode = PictureBoxSizeMode.CenterImage
        picLogoPreview.TabIndex = 107
        picLogoPreview.TabStop = False
        ' 
        ' txtCompanyName
        ' 
        txtCompanyName.BorderRadius = 5
        txtCompanyName.Cursor = Cursors.IBeam
        txtCompanyName.DefaultText = ""
        txtCompanyName.DisabledState.BorderColor = Color.FromArgb(CByte(208), CByte(208), CByte(208))
        txtCompanyName.DisabledState.FillColor = Color.FromArgb(CByte(226), CByte(226), CByte(226))
        txtCompanyName.DisabledState.ForeColor = Color.FromArgb(CByte(138), CByte(138), CByte(138))
        txtCompanyName.DisabledState.PlaceholderForeColor = Color.FromArgb(CByte(138), CByte(138), CByte(138))
        txtCompanyName.FocusedState.BorderColor = Color.FromArgb(CByte(94), CByte(148), CByte(255))
        txtCompanyName.Font = New Font("Segoe UI", 9F)
        txtCompanyName.HoverState.BorderColor = Color.FromArgb(CByte(94), CByte(148), CByte(255))
        txtCompanyName.Location = New Point(142, 75)
        txtCompanyName.MaxLength = 60
        txtCompanyName.Name = "txtCompanyName"
        txtCompanyName.PlaceholderText = ""
        txtCompanyName.SelectedText = ""
        txtCompanyName.Size = New Size(442, 35)
        txtCompanyName.TabIndex = 98
        ' 
        ' Label40
        ' 
        Label40.AutoSize = True
        Label40.BackColor = Color.Transparent
        Label40.Font = New Font("Segoe UI Semibold", 15.75F, FontStyle.Bold, GraphicsUnit.Point, CByte(238))
        Label40.Location = New Point(11, 31)
        Label40.Name = "Label40"
        Label40.Size = New Size(240, 30)
        Label40.TabIndex = 97
        Label40.Text = "Add you company logo"
        ' 
        ' Label41
        ' 
        Label41.AutoSize = True
        Label41.BackColor = Color.Transparent
        Label41.Font = New Font("Segoe UI", 12F, FontStyle.Regular, GraphicsUnit.Point, CByte(238))
        Label41.Location = New Point(12, 81)
        Label41.Name = "Label41"
        Label41.Size = New Size(126, 21)
        Label41.TabIndex = 96
        Label41.Text = "Company Name:"
        ' 
        ' cbBlockRemote
        ' 
        cbBlockRemote.AutoSize = True
        cbBlockRemote.CheckedState.BorderColor = Color.FromArgb(CByte(94), CByte(148), CByte(255))
        cbBlockRemote.CheckedState.BorderRadius = 0
        cbBlockRemote.CheckedState.BorderThickness = 0
        cbBlockRemote.CheckedState.FillColor = Color.FromArgb(CByte(94), CByte(148), CByte(255))
        cbBlockRemote.Font = New Font("Segoe UI", 8.25F)
        cbBlockRemote.Location = New Point(15, 486)
        cbBlockRemote.Name = "cbBlockRemote"
        cbBlockRemote.Size = New Size(295, 17)
        cbBlockRemote.TabIndex = 114
        cbBlockRemote.Text = "Prevent this session from being logged out remotely"
        cbBlockRemote.UncheckedState.BorderColor = Color.FromArgb(CByte(125), CByte(137), CByte(149))
        cbBlockRemote.UncheckedState.BorderRadius = 0
        cbBlockRemote.UncheckedState.BorderThickness = 0
        cbBlockRemote.UncheckedState.FillColor = Color.FromArgb(CByte(125), CByte(137), CByte(149))
        ' 
        ' Label33
        ' 
        Label33.AutoSize = True
        Label33.BackColor = Color.Transparent
        Label33.Font = New Font("Segoe UI", 8.25F, FontStyle.Regular, GraphicsUnit.Point, CByte(238))
        Label33.ForeColor = Color.FromArgb(CByte(255), CByte(128), CByte(0))
        Label33.Location = New Point(13, 507)
        Label33.Name = "Label33"
        Label33.Size = New Size(540, 13)
        Label33.TabIndex = 113
        Label33.Text = "When enabled, signing in to your account on another device will not automatically sign out this device."
        ' 
        ' Guna2Button4
        ' 
        Guna2Button4.Animated = True
        Guna2Button4.BorderRadius = 5
        Guna2Button4.DisabledState.BorderColor = Color.DarkGray
        Guna2Button4.DisabledState.CustomBorderColor = Color.DarkGray
        Guna2Button4.DisabledState.FillColor = Color.FromArgb(CByte(169), CByte(169), CByte(169))
        Guna2Button4.DisabledState.ForeColor = Color.FromArgb(CByte(141), CByte(141), CByte(141))
        Guna2Button4.Font = New Font("Segoe UI", 9F)
        Guna2Button4.ForeColor = Color.White
        Guna2Button4.Location = New Point(196, 314)
        Guna2Button4.Name = "Guna2Button4"
        Guna2Button4.Size = New Size(129, 46)
        Guna2Button4.TabIndex = 90
        Guna2Button4.Text = "Change password"
        Guna2Button4.UseTransparentBackground = True
        ' 
        ' txtConfirmNewPassword
        ' 
        txtConfirmNewPassword.Animated = True
        txtConfirmNewPassword.BorderRadius = 5
        txtConfirmNewPassword.Cursor = Cursors.IBeam
        txtConfirmNewPassword.DefaultText = ""
        txtConfirmNewPassword.DisabledState.BorderColor = Color.FromArgb(CByte(208), CByte(208), CByte(208))
        txtConfirmNewPassword.DisabledState.FillColor = Color.FromArgb(CByte(226), CByte(226), CByte(226))
        txtConfirmNewPassword.DisabledState.ForeColor = Color.FromArgb(CByte(138), CByte(138), CByte(138))
        txtConfirmNewPassword.DisabledState.PlaceholderForeColor = Color.FromArgb(CByte(138), CByte(138), CByte(138))
        txtConfirmNewPassword.FocusedState.BorderColor = Color.FromArgb(CByte(94), CByte(148), CByte(255))
        txtConfirmNewPassword.Font = New Font("Segoe UI", 9F)
        txtConfirmNewPassword.HoverState.BorderColor = Color.FromArgb(CByte(94), CByte(148), CByte(255))
        txtConfirmNewPassword.Location = New Point(154, 261)
        txtConfirmNewPassword.Name = "txtConfirmNewPassword"
        txtConfirmNewPassword.PlaceholderText = ""
        txtConfirmNewPassword.SelectedText = ""
        txtConfirmNewPassword.Size = New Size(235, 36)
        txtConfirmNewPassword.TabIndex = 89
        txtConfirmNewPassword.UseSystemPasswordChar = True
        ' 
        ' txtNewPassword
        ' 
        txtNewPassword.Animated = True
        txtNewPassword.BorderRadius = 5
        txtNewPassword.Cursor = Cursors.IBeam
        txtNewPassword.DefaultText = ""
        txtNewPassword.DisabledState.BorderColor = Color.FromArgb(CByte(208), CByte(208), CByte(208))
        txtNewPassword.DisabledState.FillColor = Color.FromArgb(CByte(226), CByte(226), CByte(226))
        txtNewPassword.DisabledState.ForeColor = Color.FromArgb(CByte(138), CByte(138), CByte(138))
        txtNewPassword.DisabledState.PlaceholderForeColor = Color.FromArgb(CByte(138), CByte(138), CByte(138))
        txtNewPassword.FocusedState.BorderColor = Color.FromArgb(CByte(94), CByte(148), CByte(255))
        txtNewPassword.Font = New Font("Segoe UI", 9F)
        txtNewPassword.HoverState.BorderColor = Color.FromArgb(CByte(94), CByte(148), CByte(255))
        txtNewPassword.Location = New Point(154, 219)
        txtNewPassword.Name = "txtNewPassword"
        txtNewPassword.PlaceholderText = ""
        txtNewPassword.SelectedText = ""
        txtNewPassword.Size = New Size(235, 36)
        txtNewPassword.TabIndex = 89
        txtNewPassword.UseSystemPasswordChar = True
        ' 
        ' txtOldPassword
        ' 
        txtOldPassword.Animated = True
        txtOldPassword.BorderRadius = 5
        txtOldPassword.Cursor = Cursors.IBeam
        txtOldPassword.DefaultText = ""
        txtOldPassword.DisabledState.BorderColor = Color.FromArgb(CByte(208), CByte(208), CByte(208))
        txtOldPassword.DisabledState.FillColor = Color.FromArgb(CByte(226), CByte(226), CByte(226))
        txtOldPassword.DisabledState.ForeColor = Color.FromArgb(CByte(138), CByte(138), CByte(138))
        txtOldPassword.DisabledState.PlaceholderForeColor = Color.FromArgb(CByte(138), CByte(138), CByte(138))
        txtOldPassword.FocusedState.BorderColor = Color.FromArgb(CByte(94), CByte(148), CByte(255))
        txtOldPassword.Font = New Font("Segoe UI", 9F)
        txtOldPassword.HoverState.BorderColor = Color.FromArgb(CByte(94), CByte(148), CByte(255))
        txtOldPassword.Location = New Point(154, 177)
        txtOldPassword.Name = "txtOldPassword"
        txtOldPassword.PlaceholderText = ""
        txtOldPassword.SelectedText = ""
        txtOldPassword.Size = New Size(235, 36)
        txtOldPassword.TabIndex = 89
        txtOldPassword.UseSystemPasswordChar = True
        ' 
        ' pictureBoxProfile
        ' 
        pictureBoxProfile.Anchor = AnchorStyles.Top Or AnchorStyles.Right
        pictureBoxProfile.BackColor = Color.Transparent
        pictureBoxProfile.FillColor = Color.FromArgb(CByte(248), CByte(249), CByte(251))
        pictureBoxProfile.ImageRotate = 0F
        pictureBoxProfile.Location = New Point(469, 180)
        pictureBoxProfile.Name = "pictureBoxProfile"
        pictureBoxProfile.ShadowDecoration.Mode = Guna.UI2.WinForms.Enums.ShadowMode.Circle
        pictureBoxProfile.Size = New Size(95, 86)
        pictureBoxProfile.SizeMode = PictureBoxSizeMode.Zoom
        pictureBoxProfile.TabIndex = 88
        pictureBoxProfile.TabStop = False
        ' 
        ' LinkLabel3
        ' 
        LinkLabel3.Anchor = AnchorStyles.Top Or AnchorStyles.Right
        LinkLabel3.AutoSize = True
        LinkLabel3.Font = New Font("Segoe UI Semibold", 9.75F, FontStyle.Bold, GraphicsUnit.Point, CByte(238))
        LinkLabel3.LinkColor = Color.Indigo
        LinkLabel3.Location = New Point(115, 388)
        LinkLabel3.Name = "LinkLabel3"
        LinkLabel3.Size = New Size(62, 17)
        LinkLabel3.TabIndex = 75
        LinkLabel3.TabStop = True
        LinkLabel3.Text = "Add new"
        ' 
        ' LinkLabel1
        ' 
        LinkLabel1.Anchor = AnchorStyles.Top Or AnchorStyles.Right
        LinkLabel1.AutoSize = True
        LinkLabel1.Font = New Font("Segoe UI Semibold", 9.75F, FontStyle.Bold, GraphicsUnit.Point, CByte(238))
        LinkLabel1.LinkColor = Color.Indigo
        LinkLabel1.Location = New Point(518, 148)
        LinkLabel1.Name = "LinkLabel1"
        LinkLabel1.Size = New Size(95, 17)
        LinkLabel1.TabIndex = 75
        LinkLabel1.TabStop = True
        LinkLabel1.Text = "Change image"
        ' 
        ' LinkLabel2
        ' 
        LinkLabel2.Anchor = AnchorStyles.Top Or AnchorStyles.Right
        LinkLabel2.AutoSize = True
        LinkLabel2.Font = New Font("Segoe UI Semibold", 9.75F, FontStyle.Bold, GraphicsUnit.Point, CByte(238))
        LinkLabel2.LinkColor = Color.Indigo
        LinkLabel2.Location = New Point(367, 74)
        LinkLabel2.Name = "LinkLabel2"
        LinkLabel2.Size = New Size(72, 17)
        LinkLabel2.TabIndex = 75
        LinkLabel2.TabStop = True
        LinkLabel2.Text = "View more"
        ' 
        ' Guna2Separator3
        ' 
        Guna2Separator3.Location = New Point(-3, 448)
        Guna2Separator3.Name = "Guna2Separator3"
        Guna2Separator3.Size = New Size(1022, 10)
        Guna2Separator3.TabIndex = 77
        ' 
        ' Guna2Separator2
        ' 
        Guna2Separator2.Location = New Point(2, 374)
        Guna2Separator2.Name = "Guna2Separator2"
        Guna2Separator2.Size = New Size(1022, 10)
        Guna2Separator2.TabIndex = 77
        ' 
        ' Guna2Separator1
        ' 
        Guna2Separator1.Location = New Point(15, 117)
        Guna2Separator1.Name = "Guna2Separator1"
        Guna2Separator1.Size = New Size(1022, 10)
        Guna2Separator1.TabIndex = 77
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
        Guna2ComboBox1.Items.AddRange(New Object() {"English (default)"})
        Guna2ComboBox1.Location = New Point(161, 64)
        Guna2ComboBox1.Name = "Guna2ComboBox1"
        Guna2ComboBox1.Size = New Size(199, 36)
        Guna2ComboBox1.TabIndex = 75
        ' 
        ' Label32
        ' 
        Label32.AutoSize = True
        Label32.BackColor = Color.Transparent
        Label32.Font = New Font("Segoe UI", 12F, FontStyle.Bold, GraphicsUnit.Point, CByte(238))
        Label32.Location = New Point(11, 461)
        Label32.Name = "Label32"
        Label32.Size = New Size(190, 21)
        Label32.TabIndex = 74
        Label32.Text = "Prevent Remote Logout"
        ' 
        ' Label13
        ' 
        Label13.AutoSize = True
        Label13.BackColor = Color.Transparent
        Label13.Font = New Font("Segoe UI", 12F, FontStyle.Bold, GraphicsUnit.Point, CByte(238))
        Label13.Location = New Point(11, 385)
        Label13.Name = "Label13"
        Label13.Size = New Size(97, 21)
        Label13.TabIndex = 74
        Label13.Text = "Workgroup"
        ' 
        ' g2
        ' 
        g2.BorderRadius = 3
        g2.FillColor = Color.DeepPink
        g2.Location = New Point(161, 45)
        g2.Name = "g2"
        g2.Size = New Size(161, 4)
        g2.TabIndex = 76
        g2.Visible = False
        ' 
        ' g1
        ' 
        g1.BorderRadius = 3
        g1.FillColor = Color.DeepPink
        g1.Location = New Point(14, 45)
        g1.Name = "g1"
        g1.Size = New Size(113, 4)
        g1.TabIndex = 76
        ' 
        ' Label7
        ' 
        Label7.AutoSize = True
        Label7.BackColor = Color.Transparent
        Label7.Font = New Font("Segoe UI", 12F, FontStyle.Bold, GraphicsUnit.Point, CByte(238))
        Label7.Location = New Point(11, 145)
        Label7.Name = "Label7"
        Label7.Size = New Size(101, 21)
        Label7.TabIndex = 74
        Label7.Text = "My Account"
        ' 
        ' Label39
        ' 
        Label39.Anchor = AnchorStyles.Top Or AnchorStyles.Right
        Label39.BackColor = Color.Transparent
        Label39.Font = New Font("Segoe UI Semibold", 12F, FontStyle.Bold, GraphicsUnit.Point, CByte(238))
        Label39.ForeColor = Color.Black
        Label39.ImageAlign = ContentAlignment.MiddleLeft
        Label39.Location = New Point(158, 18)
        Label39.Name = "Label39"
        Label39.Size = New Size(182, 24)
        Label39.TabIndex = 73
        Label39.Text = "Company information"
        Label39.TextAlign = ContentAlignment.MiddleLeft
        ' 
        ' Label28
        ' 
        Label28.Anchor = AnchorStyles.Top Or AnchorStyles.Right
        Label28.BackColor = Color.Transparent
        Label28.Font = New Font("Segoe UI Semibold", 12F, FontStyle.Bold, GraphicsUnit.Point, CByte(238))
        Label28.ForeColor = Color.Black
        Label28.ImageAlign = ContentAlignment.MiddleLeft
        Label28.Location = New Point(12, 18)
        Label28.Name = "Label28"
        Label28.Size = New Size(126, 24)
        Label28.TabIndex = 73
        Label28.Text = "Global Settings"
        Label28.TextAlign = ContentAlignment.MiddleLeft
        ' 
        ' Label10
        ' 
        Label10.AutoSize = True
        Label10.BackColor = Color.Transparent
        Label10.Font = New Font("Segoe UI", 12F, FontStyle.Regular, GraphicsUnit.Point, CByte(238))
        Label10.Location = New Point(11, 267)
        Label10.Name = "Label10"
        Label10.Size = New Size(141, 21)
        Label10.TabIndex = 74
        Label10.Text = "Confirm password:"
        ' 
        ' Label9
        ' 
        Label9.AutoSize = True
        Label9.BackColor = Color.Transparent
        Label9.Font = New Font("Segoe UI", 12F, FontStyle.Regular, GraphicsUnit.Point, CByte(238))
        Label9.Location = New Point(11, 226)
        Label9.Name = "Label9"
        Label9.Size = New Size(116, 21)
        Label9.TabIndex = 74
        Label9.Text = "New password:"
        ' 
        ' Label29
        ' 
        Label29.AutoSize = True
        Label29.BackColor = Color.Transparent
        Label29.Font = New Font("Segoe UI", 12F, FontStyle.Regular, GraphicsUnit.Point, CByte(238))
        Label29.Location = New Point(11, 419)
        Label29.Name = "Label29"
        Label29.Size = New Size(647, 21)
        Label29.TabIndex = 74
        Label29.Text = "Add users to collaborate in a workgroup, manage user records, HACCP standards, and more."
        ' 
        ' Label27
        ' 
        Label27.AutoSize = True
        Label27.BackColor = Color.Transparent
        Label27.Font = New Font("Segoe UI", 12F, FontStyle.Regular, GraphicsUnit.Point, CByte(238))
        Label27.Location = New Point(11, 70)
        Label27.Name = "Label27"
        Label27.Size = New Size(149, 21)
        Label27.TabIndex = 74
        Label27.Text = "Displayed language:"
        ' 
        ' Label8
        ' 
        Label8.AutoSize = True
        Label8.BackColor = Color.Transparent
        Label8.Font = New Font("Segoe UI", 12F, FontStyle.Regular, GraphicsUnit.Point, CByte(238))
        Label8.Location = New Point(11, 185)
        Label8.Name = "Label8"
        Label8.Size = New Size(109, 21)
        Label8.TabIndex = 74
        Label8.Text = "Old password:"
        ' 
        ' Label19ed
        ' 
        Label19ed.AutoSize = True
        Label19ed.BackColor = Color.Transparent
        Label19ed.Font = New Font("Segoe UI", 12F, FontStyle.Regular, GraphicsUnit.Point, CByte(238))
        Label19ed.Location = New Point(405, 145)
        Label19ed.Name = "Label19ed"
        Label19ed.Size = New Size(102, 21)
        Label19ed.TabIndex = 74
        Label19ed.Text = "Profile image"
        ' 
        ' t5
        ' 
        t5.BorderRadius = 3
        t5.FillColor = Color.DeepPink
        t5.Location = New Point(789, 122)
        t5.Name = "t5"
        t5.Size = New Size(69, 4)
        t5.TabIndex = 76
        t5.Visible = False
        ' 
        ' t4
        ' 
        t4.BorderRadius = 3
        t4.FillColor = Color.DeepPink
        t4.Location = New Point(596, 122)
        t4.Name = "t4"
        t4.Size = New Size(135, 4)
        t4.TabIndex = 76
        t4.Visible = False
        ' 
        ' t3
        ' 
        t3.BorderRadius = 3
        t3.FillColor = Color.DeepPink
        t3.Location = New Point(409, 122)
        t3.Name = "t3"
        t3.Size = New Size(135, 4)
        t3.TabIndex = 76
        t3.Visible = False
        ' 
        ' t2
        ' 
        t2.BorderRadius = 3
        t2.FillColor = Color.DeepPink
        t2.Location = New Point(208, 122)
        t2.Name = "t2"
        t2.Size = New Size(144, 4)
        t2.TabIndex = 76
        t2.Visible = False
        ' 
        ' tab1
        ' 
        tab1.BorderRadius = 3
        tab1.FillColor = Color.DeepPink
        tab1.Location = New Point(37, 122)
        tab1.Name = "tab1"
        tab1.Size = New Size(109, 4)
        tab1.TabIndex = 76
        ' 
        ' Label6
        ' 
        Label6.Anchor = AnchorStyles.Top Or AnchorStyles.Right
        Label6.BackColor = Color.Transparent
        Label6.Font = New Font("Segoe UI Semibold", 12F, FontStyle.Bold, GraphicsUnit.Point, CByte(238))
        Label6.ForeColor = Color.Black
        Label6.ImageAlign = ContentAlignment.MiddleLeft
        Label6.Location = New Point(789, 95)
        Label6.Name = "Label6"
        Label6.Size = New Size(65, 24)
        Label6.TabIndex = 73
        Label6.Text = "Update"
        Label6.TextAlign = ContentAlignment.MiddleLeft
        ' 
        ' Label4
        ' 
        Label4.Anchor = AnchorStyles.Top Or AnchorStyles.Right
        Label4.BackColor = Color.Transparent
        Label4.Font = New Font("Segoe UI Semibold", 12F, FontStyle.Bold, GraphicsUnit.Point, CByte(238))
        Label4.ForeColor = Color.Black
        Label4.ImageAlign = ContentAlignment.MiddleLeft
        Label4.Location = New Point(606, 95)
        Label4.Name = "Label4"
        Label4.Size = New Size(117, 24)
        Label4.TabIndex = 73
        Label4.Text = "Login Settings"
        Label4.TextAlign = ContentAlignment.MiddleLeft
        ' 
        ' Label3
        ' 
        Label3.Anchor = AnchorStyles.Top Or AnchorStyles.Right
        Label3.BackColor = Color.Transparent
        Label3.Font = New Font("Segoe UI Semibold", 12F, FontStyle.Bold, GraphicsUnit.Point, CByte(238))
        Label3.ForeColor = Color.Black
        Label3.ImageAlign = ContentAlignment.MiddleLeft
        Label3.Location = New Point(412, 95)
        Label3.Name = "Label3"
        Label3.Size = New Size(128, 24)
        Label3.TabIndex = 73
        Label3.Text = "Automatic Scan"
        Label3.TextAlign = ContentAlignment.MiddleLeft
        ' 
        ' Label2
        ' 
        Label2.Anchor = AnchorStyles.Top Or AnchorStyles.Right
        Label2.BackColor = Color.Transparent
        Label2.Font = New Font("Segoe UI Semibold", 12F, FontStyle.Bold, GraphicsUnit.Point, CByte(238))
        Label2.ForeColor = Color.Black
        Label2.ImageAlign = ContentAlignment.MiddleLeft
        Label2.Location = New Point(205, 95)
        Label2.Name = "Label2"
        Label2.Size = New Size(158, 24)
        Label2.TabIndex = 73
        Label2.Text = "Email Alert Settings"
        Label2.TextAlign = ContentAlignment.MiddleLeft
        ' 
        ' Label43
        ' 
        Label43.Anchor = AnchorStyles.Top Or AnchorStyles.Right
        Label43.BackColor = Color.Transparent
        Label43.Font = New Font("Segoe UI Semibold", 12F, FontStyle.Bold, GraphicsUnit.Point, CByte(238))
        Label43.ForeColor = Color.Black
        Label43.ImageAlign = ContentAlignment.MiddleLeft
        Label43.Location = New Point(33, 95)
        Label43.Name = "Label43"
        Label43.Size = New Size(126, 24)
        Label43.TabIndex = 73
        Label43.Text = "Global Settings"
        Label43.TextAlign = ContentAlignment.MiddleLeft
        ' 
        ' mailpanel
        ' 
        mailpanel.Anchor = AnchorStyles.Top Or AnchorStyles.Bottom Or AnchorStyles.Right
        mailpanel.BackColor = Color.Transparent
        mailpanel.BorderColor = Color.Silver
        mailpanel.BorderRadius = 10
        mailpanel.BorderThickness = 1
        mailpanel.Controls.Add(mailmessagepanel)
        mailpanel.Controls.Add(chkUseLocalSmtp)
        mailpanel.Controls.Add(Guna2Button3)
        mailpanel.Controls.Add(edit_save)
        mailpanel.Controls.Add(btntestsend)
        mailpanel.Controls.Add(txtSmtpPort)
        mailpanel.Controls.Add(txtSmtpPass)
        mailpanel.Controls.Add(txtSmtpUser)
        mailpanel.Controls.Add(txtSmtpHost)
        mailpanel.Controls.Add(txtFromAddress)
        mailpanel.Controls.Add(b2)
        mailpanel.Controls.Add(b1)
        mailpanel.Controls.Add(chkSmtpSsl)
        mailpanel.Controls.Add(Label5se)
        mailpanel.Controls.Add(Label8se)
        mailpanel.Controls.Add(Label34)
        mailpanel.Controls.Add(Label31)
        mailpanel.Controls.Add(Label6se)
        mailpanel.Controls.Add(Label7se)
        mailpanel.Controls.Add(Label12)
        mailpanel.Controls.Add(LinkLabel5)
        mailpanel.Controls.Add(Label44)
        mailpanel.FillColor = Color.FromArgb(CByte(248), CByte(249), CByte(251))
        mailpanel.Location = New Point(12, 132)
        mailpanel.Name = "mailpanel"
        mailpanel.Size = New Size(1026, 533)
        mailpanel.TabIndex = 51
        mailpanel.Visible = False
        ' 
        ' mailmessagepanel
        ' 
        mailmessagepanel.Anchor = AnchorStyles.Top Or AnchorStyles.Bottom Or AnchorStyles.Right
        mailmessagepanel.BackColor = Color.Transparent
        mailmessagepanel.BorderColor = Color.Silver
        mailmessagepanel.BorderRadius = 10
        mailmessagepanel.Controls.Add(TextBox2)
        mailmessagepanel.Controls.Add(txtCustomMessage)
        mailmessagepanel.Controls.Add(subtext)
        mailmessagepanel.Controls.Add(Label36)
        mailmessagepanel.Controls.Add(lblCharCount1)
        mailmessagepanel.Controls.Add(lblCharCount)
        mailmessagepanel.Controls.Add(Label37)
        mailmessagepanel.Controls.Add(Label38)
        mailmessagepanel.Controls.Add(Label35)
        mailmessagepanel.FillColor = Color.FromArgb(CByte(248), CByte(249), CByte(251))
        mailmessagepanel.Location = New Point(6, 50)
        mailmessagepanel.Name = "mailmessagepanel"
        mailmessagepanel.Size = New Size(1011, 472)
        mailmessagepanel.TabIndex = 77
        mailmessagepanel.Visible = False
        ' 
        ' TextBox2
        ' 
        TextBox2.Location = New Point(778, 143)
        TextBox2.Name = "TextBox2"
        TextBox2.Size = New Size(144, 20)
        TextBox2.TabIndex = 116
        TextBox2.Visible = False
        ' 
        ' txtCustomMessage
        ' 
        txtCustomMessage.Font = New Font("Segoe UI", 12F)
        txtCustomMessage.Location = New Point(24, 234)
        txtCustomMessage.MaxLength = 500
        txtCustomMessage.Name = "txtCustomMessage"
        txtCustomMessage.Size = New Size(665, 132)
        txtCustomMessage.TabIndex = 115
        txtCustomMessage.Text = ""
        ' 
        ' subtext
        ' 
        subtext.BorderRadius = 5
        subtext.Cursor = Cursors.IBeam
        subtext.DefaultText = ""
        subtext.DisabledState.BorderColor = Color.FromArgb(CByte(208), CByte(208), CByte(208))
        subtext.DisabledState.FillColor = Color.FromArgb(CByte(226), CByte(226), CByte(226))
        subtext.DisabledState.ForeColor = Color.FromArgb(CByte(138), CByte(138), CByte(138))
        subtext.DisabledState.PlaceholderForeColor = Color.FromArgb(CByte(138), CByte(138), CByte(138))
        subtext.FocusedState.BorderColor = Color.FromArgb(CByte(94), CByte(148), CByte(255))
        subtext.Font = New Font("Segoe UI", 9F)
        subtext.HoverState.BorderColor = Color.FromArgb(CByte(94), CByte(148), CByte(255))
        subtext.Location = New Point(82, 142)
        subtext.MaxLength = 20
        subtext.Name = "subtext"
        subtext.PlaceholderText = ""
        subtext.SelectedText = ""
        subtext.Size = New Size(607, 35)
        subtext.TabIndex = 112
        ' 
        ' Label36
        ' 
        Label36.AutoSize = True
        Label36.BackColor = Color.Transparent
        Label36.Font = New Font("Segoe UI Semibold", 15.75F, FontStyle.Bold, GraphicsUnit.Point, CByte(238))
        Label36.Location = New Point(14, 97)
        Label36.Name = "Label36"
        Label36.Size = New Size(261, 30)
        Label36.TabIndex = 111
        Label36.Text = "Send auto message client:"
        ' 
        ' lblCharCount1
        ' 
        lblCharCount1.AutoSize = True
        lblCharCount1.BackColor = Color.Transparent
        lblCharCount1.Font = New Font("Segoe UI", 12F, FontStyle.Regular, GraphicsUnit.Point, CByte(238))
        lblCharCount1.ForeColor = SystemColors.ControlDarkDark
        lblCharCount1.Location = New Point(637, 180)
        lblCharCount1.Name = "lblCharCount1"
        lblCharCount1.Size = New Size(43, 21)
        lblCharCount1.TabIndex = 107
        lblCharCount1.Text = "0/20"
        ' 
        ' lblCharCount
        ' 
        lblCharCount.AutoSize = True
        lblCharCount.BackColor = Color.Transparent
        lblCharCount.Font = New Font("Segoe UI", 12F, FontStyle.Regular, GraphicsUnit.Point, CByte(238))
        lblCharCount.ForeColor = SystemColors.ControlDarkDark
        lblCharCount.Location = New Point(628, 374)
        lblCharCount.Name = "lblCharCount"
        lblCharCount.Size = New Size(52, 21)
        lblCharCount.TabIndex = 108
        lblCharCount.Text = "0/500"
        ' 
        ' Label37
        ' 
        Label37.AutoSize = True
        Label37.BackColor = Color.Transparent
        Label37.Font = New Font("Segoe UI", 12F, FontStyle.Regular, GraphicsUnit.Point, CByte(238))
        Label37.Location = New Point(20, 149)
        Label37.Name = "Label37"
        Label37.Size = New Size(68, 21)
        Label37.TabIndex = 109
        Label37.Text = "Subject: "
        ' 
        ' Label38
        ' 
        Label38.AutoSize = True
        Label38.BackColor = Color.Transparent
        Label38.Font = New Font("Segoe UI", 12F, FontStyle.Regular, GraphicsUnit.Point, CByte(238))
        Label38.Location = New Point(20, 196)
        Label38.Name = "Label38"
        Label38.Size = New Size(112, 21)
        Label38.TabIndex = 110
        Label38.Text = "Mail message: "
        ' 
        ' Label35
        ' 
        Label35.BackColor = Color.Transparent
        Label35.Font = New Font("Segoe UI", 12F, FontStyle.Regular, GraphicsUnit.Point, CByte(238))
        Label35.Location = New Point(12, 24)
        Label35.Name = "Label35"
        Label35.Size = New Size(992, 71)
        Label35.TabIndex = 76
        Label35.Text = resources.GetString("Label35.Text")
        ' 
        ' chkUseLocalSmtp
        ' 
        chkUseLocalSmtp.AutoSize = True
        chkUseLocalSmtp.CheckedState.BorderColor = Color.FromArgb(CByte(94), CByte(148), CByte(255))
        chkUseLocalSmtp.CheckedState.BorderRadius = 0
        chkUseLocalSmtp.CheckedState.BorderThickness = 0
        chkUseLocalSmtp.CheckedState.FillColor = Color.FromArgb(CByte(94), CByte(148), CByte(255))
        chkUseLocalSmtp.Font = New Font("Segoe UI", 8.25F)
        chkUseLocalSmtp.Location = New Point(27, 154)
        chkUseLocalSmtp.Name = "chkUseLocalSmtp"
        chkUseLocalSmtp.Size = New Size(337, 17)
        chkUseLocalSmtp.TabIndex = 129
        chkUseLocalSmtp.Text = "Use your organization’s SMTP mail server for sending emails."
        chkUseLocalSmtp.UncheckedState.BorderColor = Color.FromArgb(CByte(125), CByte(137), CByte(149))
        chkUseLocalSmtp.UncheckedState.BorderRadius = 0
        chkUseLocalSmtp.UncheckedState.BorderThickness = 0
        chkUseLocalSmtp.UncheckedState.FillColor = Color.FromArgb(CByte(125), CByte(137), CByte(149))
        ' 
        ' Guna2Button3
        ' 
        Guna2Button3.Animated = True
        Guna2Button3.BorderRadius = 5
        Guna2Button3.DisabledState.BorderColor = Color.DarkGray
        Guna2Button3.DisabledState.CustomBorderColor = Color.DarkGray
        Guna2Button3.DisabledState.FillColor = Color.FromArgb(CByte(169), CByte(169), CByte(169))
        Guna2Button3.DisabledState.ForeColor = Color.FromArgb(CByte(141), CByte(141), CByte(141))
        Guna2Button3.Font = New Font("Segoe UI", 9F)
        Guna2Button3.ForeColor = Color.White
        Guna2Button3.Location = New Point(789, 466)
        Guna2Button3.Name = "Guna2Button3"
        Guna2Button3.Size = New Size(111, 45)
        Guna2Button3.TabIndex = 128
        Guna2Button3.Text = "Close"
        Guna2Button3.UseTransparentBackground = True
        ' 
        ' edit_save
        ' 
        edit_save.Animated = True
        edit_save.BorderRadius = 5
        edit_save.DisabledState.BorderColor = Color.DarkGray
        edit_save.DisabledState.CustomBorderColor = Color.DarkGray
        edit_save.DisabledState.FillColor = Color.FromArgb(CByte(169), CByte(169), CByte(169))
        edit_save.DisabledState.ForeColor = Color.FromArgb(CByte(141), CByte(141), CByte(141))
        edit_save.Font = New Font("Segoe UI", 9F)
        edit_save.ForeColor = Color.White
        edit_save.Location = New Point(903, 466)
        edit_save.Name = "edit_save"
        edit_save.Size = New Size(111, 45)
        edit_save.TabIndex = 128
        edit_save.Text = "Save settings"
        edit_save.UseTransparentBackground = True
        ' 
        ' btntestsend
        ' 
        btntestsend.Animated = True
        btntestsend.BorderRadius = 5
        btntestsend.DisabledState.BorderColor = Color.DarkGray
        btntestsend.DisabledState.CustomBorderColor = Color.DarkGray
        btntestsend.DisabledState.FillColor = Color.FromArgb(CByte(169), CByte(169), CByte(169))
        btntestsend.DisabledState.ForeColor = Color.FromArgb(CByte(141), CByte(141), CByte(141))
        btntestsend.FillColor = Color.FromArgb(CByte(255), CByte(128), CByte(0))
        btntestsend.Font = New Font("Segoe UI", 9F)
        btntestsend.ForeColor = Color.White
        btntestsend.Location = New Point(175, 384)
        btntestsend.Name = "btntestsend"
        btntestsend.Size = New Size(180, 45)
        btntestsend.TabIndex = 127
        btntestsend.Text = "Test Private server"
        btntestsend.UseTransparentBackground = True
        ' 
        ' txtSmtpPort
        ' 
        txtSmtpPort.BorderRadius = 5
        txtSmtpPort.Cursor = Cursors.IBeam
        txtSmtpPort.DefaultText = ""
        txtSmtpPort.DisabledState.BorderColor = Color.FromArgb(CByte(208), CByte(208), CByte(208))
        txtSmtpPort.DisabledState.FillColor = Color.FromArgb(CByte(226), CByte(226), CByte(226))
        txtSmtpPort.DisabledState.ForeColor = Color.FromArgb(CByte(138), CByte(138), CByte(138))
        txtSmtpPort.DisabledState.PlaceholderForeColor = Color.FromArgb(CByte(138), CByte(138), CByte(138))
        txtSmtpPort.FocusedState.BorderColor = Color.FromArgb(CByte(94), CByte(148), CByte(255))
        txtSmtpPort.Font = New Font("Segoe UI", 9F)
        txtSmtpPort.HoverState.BorderColor = Color.FromArgb(CByte(94), CByte(148), CByte(255))
        txtSmtpPort.Location = New Point(381, 231)
        txtSmtpPort.MaxLength = 5
        txtSmtpPort.Name = "txtSmtpPort"
        txtSmtpPort.PlaceholderText = ""
        txtSmtpPort.SelectedText = ""
        txtSmtpPort.Size = New Size(73, 36)
        txtSmtpPort.TabIndex = 122
        ' 
        ' txtSmtpPass
        ' 
        txtSmtpPass.BorderRadius = 5
        txtSmtpPass.Cursor = Cursors.IBeam
        txtSmtpPass.DefaultText = ""
        txtSmtpPass.DisabledState.BorderColor = Color.FromArgb(CByte(208), CByte(208), CByte(208))
        txtSmtpPass.DisabledState.FillColor = Color.FromArgb(CByte(226), CByte(226), CByte(226))
        txtSmtpPass.DisabledState.ForeColor = Color.FromArgb(CByte(138), CByte(138), CByte(138))
        txtSmtpPass.DisabledState.PlaceholderForeColor = Color.FromArgb(CByte(138), CByte(138), CByte(138))
        txtSmtpPass.FocusedState.BorderColor = Color.FromArgb(CByte(94), CByte(148), CByte(255))
        txtSmtpPass.Font = New Font("Segoe UI", 9F)
        txtSmtpPass.HoverState.BorderColor = Color.FromArgb(CByte(94), CByte(148), CByte(255))
        txtSmtpPass.Location = New Point(175, 311)
        txtSmtpPass.MaxLength = 50
        txtSmtpPass.Name = "txtSmtpPass"
        txtSmtpPass.PlaceholderText = ""
        txtSmtpPass.SelectedText = ""
        txtSmtpPass.Size = New Size(200, 36)
        txtSmtpPass.TabIndex = 123
        txtSmtpPass.UseSystemPasswordChar = True
        ' 
        ' txtSmtpUser
        ' 
        txtSmtpUser.BorderRadius = 5
        txtSmtpUser.Cursor = Cursors.IBeam
        txtSmtpUser.DefaultText = ""
        txtSmtpUser.DisabledState.BorderColor = Color.FromArgb(CByte(208), CByte(208), CByte(208))
        txtSmtpUser.DisabledState.FillColor = Color.FromArgb(CByte(226), CByte(226), CByte(226))
        txtSmtpUser.DisabledState.ForeColor = Color.FromArgb(CByte(138), CByte(138), CByte(138))
        txtSmtpUser.DisabledState.PlaceholderForeColor = Color.FromArgb(CByte(138), CByte(138), CByte(138))
        txtSmtpUser.FocusedState.BorderColor = Color.FromArgb(CByte(94), CByte(148), CByte(255))
        txtSmtpUser.Font = New Font("Segoe UI", 9F)
        txtSmtpUser.HoverState.BorderColor = Color.FromArgb(CByte(94), CByte(148), CByte(255))
        txtSmtpUser.Location = New Point(175, 271)
        txtSmtpUser.MaxLength = 50
        txtSmtpUser.Name = "txtSmtpUser"
        txtSmtpUser.PlaceholderText = ""
        txtSmtpUser.SelectedText = ""
        txtSmtpUser.Size = New Size(200, 36)
        txtSmtpUser.TabIndex = 124
        ' 
        ' txtSmtpHost
        ' 
        txtSmtpHost.BorderRadius = 5
        txtSmtpHost.Cursor = Cursors.IBeam
        txtSmtpHost.DefaultText = ""
        txtSmtpHost.DisabledState.BorderColor = Color.FromArgb(CByte(208), CByte(208), CByte(208))
        txtSmtpHost.DisabledState.FillColor = Color.FromArgb(CByte(226), CByte(226), CByte(226))
        txtSmtpHost.DisabledState.ForeColor = Color.FromArgb(CByte(138), CByte(138), CByte(138))
        txtSmtpHost.DisabledState.PlaceholderForeColor = Color.FromArgb(CByte(138), CByte(138), CByte(138))
        txtSmtpHost.FocusedState.BorderColor = Color.FromArgb(CByte(94), CByte(148), CByte(255))
        txtSmtpHost.Font = New Font("Segoe UI", 9F)
        txtSmtpHost.HoverState.BorderColor = Color.FromArgb(CByte(94), CByte(148), CByte(255))
        txtSmtpHost.Location = New Point(175, 231)
        txtSmtpHost.MaxLength = 50
        txtSmtpHost.Name = "txtSmtpHost"
        txtSmtpHost.PlaceholderText = ""
        txtSmtpHost.SelectedText = ""
        txtSmtpHost.Size = New Size(200, 36)
        txtSmtpHost.TabIndex = 125
        ' 
        ' txtFromAddress
        ' 
        txtFromAddress.BorderRadius = 5
        txtFromAddress.Cursor = Cursors.IBeam
        txtFromAddress.DefaultText = ""
        txtFromAddress.DisabledState.BorderColor = Color.FromArgb(CByte(208), CByte(208), CByte(208))
        txtFromAddress.DisabledState.FillColor = Color.FromArgb(CByte(226), CByte(226), CByte(226))
        txtFromAddress.DisabledState.ForeColor = Color.FromArgb(CByte(138), CByte(138), CByte(138))
        txtFromAddress.DisabledState.PlaceholderForeColor = Color.FromArgb(CByte(138), CByte(138), CByte(138))
        txtFromAddress.FocusedState.BorderColor = Color.FromArgb(CByte(94), CByte(148), CByte(255))
        txtFromAddress.Font = New Font("Segoe UI", 9F)
        txtFromAddress.HoverState.BorderColor = Color.FromArgb(CByte(94), CByte(148), CByte(255))
        txtFromAddress.Location = New Point(175, 191)
        txtFromAddress.MaxLength = 50
        txtFromAddress.Name = "txtFromAddress"
        txtFromAddress.PlaceholderText = ""
        txtFromAddress.SelectedText = ""
        txtFromAddress.Size = New Size(200, 36)
        txtFromAddress.TabIndex = 126
        ' 
        ' b2
        ' 
        b2.BorderRadius = 3
        b2.FillColor = Color.DeepPink
        b2.Location = New Point(161, 40)
        b2.Name = "b2"
        b2.Size = New Size(131, 4)
        b2.TabIndex = 76
        b2.Visible = False
        ' 
        ' b1
        ' 
        b1.BorderRadius = 3
        b1.FillColor = Color.DeepPink
        b1.Location = New Point(15, 40)
        b1.Name = "b1"
        b1.Size = New Size(131, 4)
        b1.TabIndex = 76
        ' 
        ' chkSmtpSsl
        ' 
        chkSmtpSsl.AutoSize = True
        chkSmtpSsl.CheckedState.BorderColor = Color.FromArgb(CByte(94), CByte(148), CByte(255))
        chkSmtpSsl.CheckedState.BorderRadius = 0
        chkSmtpSsl.CheckedState.BorderThickness = 0
        chkSmtpSsl.CheckedState.FillColor = Color.FromArgb(CByte(94), CByte(148), CByte(255))
        chkSmtpSsl.Font = New Font("Microsoft Sans Serif", 8.25F)
        chkSmtpSsl.Location = New Point(460, 240)
        chkSmtpSsl.Name = "chkSmtpSsl"
        chkSmtpSsl.Size = New Size(89, 17)
        chkSmtpSsl.TabIndex = 120
        chkSmtpSsl.Text = "Request SSL"
        chkSmtpSsl.UncheckedState.BorderColor = Color.FromArgb(CByte(125), CByte(137), CByte(149))
        chkSmtpSsl.UncheckedState.BorderRadius = 0
        chkSmtpSsl.UncheckedState.BorderThickness = 0
        chkSmtpSsl.UncheckedState.FillColor = Color.FromArgb(CByte(125), CByte(137), CByte(149))
        ' 
        ' Label5se
        ' 
        Label5se.AutoSize = True
        Label5se.BackColor = Color.Transparent
        Label5se.Font = New Font("Segoe UI", 12F, FontStyle.Regular, GraphicsUnit.Point, CByte(238))
        Label5se.Location = New Point(23, 240)
        Label5se.Name = "Label5se"
        Label5se.Size = New Size(104, 21)
        Label5se.TabIndex = 116
        Label5se.Text = "SMTP server: "
        ' 
        ' Label8se
        ' 
        Label8se.AutoSize = True
        Label8se.BackColor = Color.Transparent
        Label8se.Font = New Font("Segoe UI", 12F, FontStyle.Regular, GraphicsUnit.Point, CByte(238))
        Label8se.Location = New Point(23, 198)
        Label8se.Name = "Label8se"
        Label8se.Size = New Size(149, 21)
        Label8se.TabIndex = 117
        Label8se.Text = "Default admin mail: "
        ' 
        ' Label34
        ' 
        Label34.Anchor = AnchorStyles.Top Or AnchorStyles.Right
        Label34.BackColor = Color.Transparent
        Label34.Font = New Font("Segoe UI Semibold", 12F, FontStyle.Bold, GraphicsUnit.Point, CByte(238))
        Label34.ForeColor = Color.Black
        Label34.ImageAlign = ContentAlignment.MiddleLeft
        Label34.Location = New Point(172, 18)
        Label34.Name = "Label34"
        Label34.Size = New Size(120, 24)
        Label34.TabIndex = 73
        Label34.Text = "Mail Messages"
        Label34.TextAlign = ContentAlignment.MiddleLeft
        ' 
        ' Label31
        ' 
        Label31.Anchor = AnchorStyles.Top Or AnchorStyles.Right
        Label31.BackColor = Color.Transparent
        Label31.Font = New Font("Segoe UI Semibold", 12F, FontStyle.Bold, GraphicsUnit.Point, CByte(238))
        Label31.ForeColor = Color.Black
        Label31.ImageAlign = ContentAlignment.MiddleLeft
        Label31.Location = New Point(12, 18)
        Label31.Name = "Label31"
        Label31.Size = New Size(154, 24)
        Label31.TabIndex = 73
        Label31.Text = "Mail Alert settings"
        Label31.TextAlign = ContentAlignment.MiddleLeft
        ' 
        ' Label6se
        ' 
        Label6se.AutoSize = True
        Label6se.BackColor = Color.Transparent
        Label6se.Font = New Font("Segoe UI", 12F, FontStyle.Regular, GraphicsUnit.Point, CByte(238))
        Label6se.Location = New Point(23, 282)
        Label6se.Name = "Label6se"
        Label6se.Size = New Size(84, 21)
        Label6se.TabIndex = 118
        Label6se.Text = "Username:"
        ' 
        ' Label7se
        ' 
        Label7se.AutoSize = True
        Label7se.BackColor = Color.Transparent
        Label7se.Font = New Font("Segoe UI", 12F, FontStyle.Regular, GraphicsUnit.Point, CByte(238))
        Label7se.Location = New Point(23, 324)
        Label7se.Name = "Label7se"
        Label7se.Size = New Size(79, 21)
        Label7se.TabIndex = 119
        Label7se.Text = "Password:"
        ' 
        ' Label12
        ' 
        Label12.BackColor = Color.Transparent
        Label12.Font = New Font("Segoe UI", 12F, FontStyle.Regular, GraphicsUnit.Point, CByte(238))
        Label12.Location = New Point(11, 70)
        Label12.Name = "Label12"
        Label12.Size = New Size(1004, 71)
        Label12.TabIndex = 76
        Label12.Text = resources.GetString("Label12.Text")
        ' 
        ' LinkLabel5
        ' 
        LinkLabel5.Anchor = AnchorStyles.Bottom
        LinkLabel5.AutoSize = True
        LinkLabel5.Font = New Font("Segoe UI", 9F)
        LinkLabel5.ForeColor = SystemColors.ControlDarkDark
        LinkLabel5.LinkColor = SystemColors.ControlDarkDark
        LinkLabel5.Location = New Point(535, 471)
        LinkLabel5.Name = "LinkLabel5"
        LinkLabel5.Size = New Size(103, 15)
        LinkLabel5.TabIndex = 130
        LinkLabel5.TabStop = True
        LinkLabel5.Text = "Add user or group"
        ' 
        ' Label44
        ' 
        Label44.BackColor = Color.Transparent
        Label44.Font = New Font("Segoe UI", 12F, FontStyle.Regular, GraphicsUnit.Point, CByte(238))
        Label44.Location = New Point(10, 466)
        Label44.Name = "Label44"
        Label44.Size = New Size(539, 37)
        Label44.TabIndex = 76
        Label44.Text = "Note: Add a user or group to view reports and user expiration information."
        ' 
        ' servicepanel
        ' 
        servicepanel.Anchor = AnchorStyles.Top Or AnchorStyles.Bottom Or AnchorStyles.Right
        servicepanel.BackColor = Color.Transparent
        servicepanel.BorderColor = Color.Silver
        servicepanel.BorderRadius = 10
        servicepanel.BorderThickness = 1
        servicepanel.Controls.Add(PictureBox2)
        servicepanel.Controls.Add(Label30)
        servicepanel.Controls.Add(chkUseAutoSendMail)
        servicepanel.Controls.Add(Label11)
        servicepanel.FillColor = Color.FromArgb(CByte(248), CByte(249), CByte(251))
        servicepanel.Location = New Point(12, 132)
        servicepanel.Name = "servicepanel"
        servicepanel.Size = New Size(1028, 533)
        servicepanel.TabIndex = 130
        servicepanel.Visible = False
        ' 
        ' PictureBox2
        ' 
        PictureBox2.Image = CType(resources.GetObject("PictureBox2.Image"), Image)
        PictureBox2.Location = New Point(366, 202)
        PictureBox2.Name = "PictureBox2"
        PictureBox2.Size = New Size(25, 25)
        PictureBox2.SizeMode = PictureBoxSizeMode.AutoSize
        PictureBox2.TabIndex = 131
        PictureBox2.TabStop = False
        ' 
        ' Label30
        ' 
        Label30.BackColor = Color.Transparent
        Label30.Font = New Font("Segoe UI", 12F)
        Label30.ForeColor = Color.Black
        Label30.Location = New Point(17, 25)
        Label30.Name = "Label30"
        Label30.Size = New Size(998, 63)
        Label30.TabIndex = 131
        Label30.Text = resources.GetString("Label30.Text")
        ' 
        ' chkUseAutoSendMail
        ' 
        chkUseAutoSendMail.AutoSize = True
        chkUseAutoSendMail.CheckedState.BorderColor = Color.FromArgb(CByte(94), CByte(148), CByte(255))
        chkUseAutoSendMail.CheckedState.BorderRadius = 0
        chkUseAutoSendMail.CheckedState.BorderThickness = 0
        chkUseAutoSendMail.CheckedState.FillColor = Color.FromArgb(CByte(94), CByte(148), CByte(255))
        chkUseAutoSendMail.Font = New Font("Segoe UI", 8.25F)
        chkUseAutoSendMail.Location = New Point(348, 176)
        chkUseAutoSendMail.Name = "chkUseAutoSendMail"
        chkUseAutoSendMail.Size = New Size(395, 17)
        chkUseAutoSendMail.TabIndex = 130
        chkUseAutoSendMail.Text = "Enabled service for automatic scan database and send alert to end user."
        chkUseAutoSendMail.UncheckedState.BorderColor = Color.FromArgb(CByte(125), CByte(137), CByte(149))
        chkUseAutoSendMail.UncheckedState.BorderRadius = 0
        chkUseAutoSendMail.UncheckedState.BorderThickness = 0
        chkUseAutoSendMail.UncheckedState.FillColor = Color.FromArgb(CByte(125), CByte(137), CByte(149))
        ' 
        ' Label11
        ' 
        Label11.AutoSize = True
        Label11.BackColor = Color.Transparent
        Label11.Font = New Font("Segoe UI", 9F, FontStyle.Regular, GraphicsUnit.Point, CByte(238))
        Label11.ForeColor = Color.FromArgb(CByte(255), CByte(128), CByte(0))
        Label11.Location = New Point(390, 208)
        Label11.Name = "Label11"
        Label11.Size = New Size(337, 15)
        Label11.TabIndex = 117
        Label11.Text = "Run the application as an administrator to manage this option."
        ' 
        ' Label5
        ' 
        Label5.Anchor = AnchorStyles.Top Or AnchorStyles.Right
        Label5.BackColor = Color.Transparent
        Label5.Font = New Font("Segoe UI Semibold", 12F, FontStyle.Bold, GraphicsUnit.Point, CByte(238))
        Label5.ForeColor = Color.Black
        Label5.ImageAlign = ContentAlignment.MiddleLeft
        Label5.Location = New Point(922, 95)
        Label5.Name = "Label5"
        Label5.Size = New Size(65, 24)
        Label5.TabIndex = 73
        Label5.Text = "About"
        Label5.TextAlign = ContentAlignment.MiddleLeft
        ' 
        ' t6
        ' 
        t6.BorderRadius = 3
        t6.FillColor = Color.DeepPink
        t6.Location = New Point(915, 122)
        t6.Name = "t6"
        t6.Size = New Size(69, 4)
        t6.TabIndex = 76
        t6.Visible = False
        ' 
        ' updatepanel
        ' 
        updatepanel.Anchor = AnchorStyles.Top Or AnchorStyles.Bottom Or AnchorStyles.Right
        updatepanel.BackColor = Color.Transparent
        updatepanel.BorderColor = Color.Silver
        updatepanel.BorderRadius = 10
        updatepanel.BorderThickness = 1
        updatepanel.Controls.Add(Panel2)
        updatepanel.Controls.Add(Guna2Button1)
        updatepanel.Controls.Add(Label16)
        updatepanel.Controls.Add(Label42)
        updatepanel.FillColor = Color.FromArgb(CByte(248), CByte(249), CByte(251))
        updatepanel.Location = New Point(12, 132)
        updatepanel.Name = "updatepanel"
        updatepanel.Size = New Size(1026, 533)
        updatepanel.TabIndex = 77
        updatepanel.Visible = False
        ' 
        ' Panel2
        ' 
        Panel2.Controls.Add(ProgressBar1)
        Panel2.Controls.Add(Label45)
        Panel2.Location = New Point(237, 145)
        Panel2.Name = "Panel2"
        Panel2.Size = New Size(571, 181)
        Panel2.TabIndex = 135
        Panel2.Visible = False
        ' 
        ' ProgressBar1
        ' 
        ProgressBar1.Location = New Point(105, 97)
        ProgressBar1.Name = "ProgressBar1"
        ProgressBar1.Size = New Size(377, 23)
        ProgressBar1.Style = ProgressBarStyle.Marquee
        ProgressBar1.TabIndex = 74
        ' 
        ' Label45
        ' 
        Label45.Anchor = AnchorStyles.Top Or AnchorStyles.Right
        Label45.BackColor = Color.Transparent
        Label45.Font = New Font("Segoe UI Semibold", 12F, FontStyle.Bold, GraphicsUnit.Point, CByte(238))
        Label45.ForeColor = Color.Black
        Label45.ImageAlign = ContentAlignment.MiddleLeft
        Label45.Location = New Point(18, 19)
        Label45.Name = "Label45"
        Label45.Size = New Size(158, 24)
        Label45.TabIndex = 73
        Label45.Text = "Updating..."
        Label45.TextAlign = ContentAlignment.MiddleLeft
        ' 
        ' Guna2Button1
        ' 
        Guna2Button1.Animated = True
        Guna2Button1.BorderRadius = 5
        Guna2Button1.DisabledState.BorderColor = Color.DarkGray
        Guna2Button1.DisabledState.CustomBorderColor = Color.DarkGray
        Guna2Button1.DisabledState.FillColor = Color.FromArgb(CByte(169), CByte(169), CByte(169))
        Guna2Button1.DisabledState.ForeColor = Color.FromArgb(CByte(141), CByte(141), CByte(141))
        Guna2Button1.Font = New Font("Segoe UI", 9F)
        Guna2Button1.ForeColor = Color.White
        Guna2Button1.Location = New Point(413, 208)
        Guna2Button1.Name = "Guna2Button1"
        Guna2Button1.Size = New Size(180, 45)
        Guna2Button1.TabIndex = 134
        Guna2Button1.Text = "Check for Updates"
        Guna2Button1.UseTransparentBackground = True
        ' 
        ' Label16
        ' 
        Label16.BackColor = Color.Transparent
        Label16.Font = New Font("Segoe UI", 12F)
        Label16.ForeColor = Color.Black
        Label16.Location = New Point(17, 40)
        Label16.Name = "Label16"
        Label16.Size = New Size(998, 60)
        Label16.TabIndex = 133
        Label16.Text = "It is always important to keep all software up to date to ensure better security, proper functionality, improved performance, and access to the latest features."
        ' 
        ' Label42
        ' 
        Label42.AutoSize = True
        Label42.BackColor = Color.Transparent
        Label42.Font = New Font("Segoe UI", 12F)
        Label42.ForeColor = Color.FromArgb(CByte(255), CByte(128), CByte(0))
        Label42.Location = New Point(280, 267)
        Label42.Name = "Label42"
        Label42.Size = New Size(462, 21)
        Label42.TabIndex = 132
        Label42.Text = "Important: You must run this app as an administrator to update it."
        ' 
        ' aboutpanel
        ' 
        aboutpanel.Anchor = AnchorStyles.Top Or AnchorStyles.Bottom Or AnchorStyles.Right
        aboutpanel.BackColor = Color.Transparent
        aboutpanel.BorderColor = Color.Silver
        aboutpanel.BorderRadius = 10
        aboutpanel.BorderThickness = 1
        aboutpanel.Controls.Add(Panel1)
        aboutpanel.Controls.Add(Label23)
        aboutpanel.Controls.Add(Label20)
        aboutpanel.Controls.Add(Label26)
        aboutpanel.Controls.Add(Label25)
        aboutpanel.Controls.Add(Label24)
        aboutpanel.Controls.Add(Label19)
        aboutpanel.Controls.Add(Label18)
        aboutpanel.Controls.Add(Label22)
        aboutpanel.Controls.Add(Label17)
        aboutpanel.Controls.Add(PictureBox3)
        aboutpanel.FillColor = Color.FromArgb(CByte(248), CByte(249), CByte(251))
        aboutpanel.Location = New Point(9, 132)
        aboutpanel.Name = "aboutpanel"
        aboutpanel.Size = New Size(1031, 533)
        aboutpanel.TabIndex = 77
        aboutpanel.Visible = False
        ' 
        ' Panel1
        ' 
        Panel1.AutoScroll = True
        Panel1.Controls.Add(Label21)
        Panel1.Location = New Point(21, 369)
        Panel1.Name = "Panel1"
        Panel1.Size = New Size(1001, 139)
        Panel1.TabIndex = 134
        ' 
        ' Label21
        ' 
        Label21.BackColor = Color.Transparent
        Label21.Font = New Font("Segoe UI", 12F)
        Label21.ForeColor = Color.Black
        Label21.Location = New Point(3, 15)
        Label21.Name = "Label21"
        Label21.Size = New Size(979, 328)
        Label21.TabIndex = 133
        Label21.Text = resources.GetString("Label21.Text")
        ' 
        ' Label23
        ' 
        Label23.AutoSize = True
        Label23.BackColor = Color.Transparent
        Label23.Font = New Font("Segoe UI", 12F)
        Label23.ForeColor = Color.Black
        Label23.Location = New Point(338, 251)
        Label23.Name = "Label23"
        Label23.Size = New Size(101, 21)
        Label23.TabIndex = 133
        Label23.Text = "Update date: "
        ' 
        ' Label20
        ' 
        Label20.AutoSize = True
        Label20.BackColor = Color.Transparent
        Label20.Font = New Font("Segoe UI", 12F)
        Label20.ForeColor = Color.Black
        Label20.Location = New Point(338, 226)
        Label20.Name = "Label20"
        Label20.Size = New Size(123, 21)
        Label20.TabIndex = 133
        Label20.Text = "Servise Veriosn: "
        ' 
        ' Label26
        ' 
        Label26.AutoSize = True
        Label26.BackColor = Color.Transparent
        Label26.Font = New Font("Segoe UI", 12F)
        Label26.ForeColor = Color.FromArgb(CByte(192), CByte(64), CByte(0))
        Label26.Location = New Point(465, 251)
        Label26.Name = "Label26"
        Label26.Size = New Size(88, 21)
        Label26.TabIndex = 133
        Label26.Text = "01.10.2026"
        ' 
        ' Label25
        ' 
        Label25.AutoSize = True
        Label25.BackColor = Color.Transparent
        Label25.Font = New Font("Segoe UI", 12F)
        Label25.ForeColor = Color.FromArgb(CByte(192), CByte(64), CByte(0))
        Label25.Location = New Point(465, 226)
        Label25.Name = "Label25"
        Label25.Size = New Size(55, 21)
        Label25.TabIndex = 133
        Label25.Text = "1.0.0.3"
        ' 
        ' Label24
        ' 
        Label24.AutoSize = True
        Label24.BackColor = Color.Transparent
        Label24.Font = New Font("Segoe UI", 12F)
        Label24.ForeColor = Color.FromArgb(CByte(192), CByte(64), CByte(0))
        Label24.Location = New Point(465, 200)
        Label24.Name = "Label24"
        Label24.Size = New Size(64, 21)
        Label24.TabIndex = 133
        Label24.Text = "1.3.9.32"
        ' 
        ' Label19
        ' 
        Label19.AutoSize = True
        Label19.BackColor = Color.Transparent
        Label19.Font = New Font("Segoe UI", 12F)
        Label19.ForeColor = Color.Black
        Label19.Location = New Point(338, 202)
        Label19.Name = "Label19"
        Label19.Size = New Size(69, 21)
        Label19.TabIndex = 133
        Label19.Text = "Veriosn: "
        ' 
        ' Label18
        ' 
        Label18.BackColor = Color.Transparent
        Label18.Font = New Font("Segoe UI", 12F)
        Label18.ForeColor = Color.Black
        Label18.Location = New Point(99, 62)
        Label18.Name = "Label18"
        Label18.Size = New Size(373, 46)
        Label18.TabIndex = 133
        Label18.Text = "Comprehensive Sanitary Book Management System" & vbLf & "All-in-One Sanitary Book Management System"
        ' 
        ' Label22
        ' 
        Label22.AutoEllipsis = True
        Label22.AutoSize = True
        Label22.BackColor = Color.Transparent
        Label22.Font = New Font("Segoe UI", 14.25F, FontStyle.Bold, GraphicsUnit.Point, CByte(238))
        Label22.ForeColor = Color.Black
        Label22.Location = New Point(29, 330)
        Label22.Name = "Label22"
        Label22.Size = New Size(164, 25)
        Label22.TabIndex = 133
        Label22.Text = "Copyright Notice"
        ' 
        ' Label17
        ' 
        Label17.AutoEllipsis = True
        Label17.AutoSize = True
        Label17.BackColor = Color.Transparent
        Label17.Font = New Font("Segoe UI", 14.25F, FontStyle.Bold, GraphicsUnit.Point, CByte(238))
        Label17.ForeColor = Color.Black
        Label17.Location = New Point(98, 37)
        Label17.Name = "Label17"
        Label17.Size = New Size(277, 25)
        Label17.TabIndex = 133
        Label17.Text = "Contoso Software Studio"
        ' 
        ' PictureBox3
        ' 
        PictureBox3.Image = CType(resources.GetObject("PictureBox3.Image"), Image)
        PictureBox3.Location = New Point(41, 37)
        PictureBox3.Name = "PictureBox3"
        PictureBox3.Size = New Size(48, 51)
        PictureBox3.SizeMode = PictureBoxSizeMode.StretchImage
        PictureBox3.TabIndex = 48
        PictureBox3.TabStop = False
        ' 
        ' Label14
        ' 
        Label14.BackColor = Color.Transparent
        Label14.Font = New Font("Segoe UI", 12F)
        Label14.ForeColor = Color.Black
        Label14.Location = New Point(11, 20)
        Label14.Name = "Label14"
        Label14.Size = New Size(998, 173)
        Label14.TabIndex = 132
        Label14.Text = resources.GetString("Label14.Text")
        ' 
        ' Label15
        ' 
        Label15.AutoSize = True
        Label15.BackColor = Color.Transparent
        Label15.Font = New Font("Segoe UI", 12F)
        Label15.ForeColor = Color.FromArgb(CByte(255), CByte(128), CByte(0))
        Label15.Location = New Point(22, 208)
        Label15.Name = "Label15"
        Label15.Size = New Size(416, 21)
        Label15.TabIndex = 132
        Label15.Text = "Some options may be disabled or restricted in your region."
        ' 
        ' Guna2RadioButton1
        ' 
        Guna2RadioButton1.AutoSize = True
        Guna2RadioButton1.Checked = True
        Guna2RadioButton1.CheckedState.BorderColor = Color.FromArgb(CByte(94), CByte(148), CByte(255))
        Guna2RadioButton1.CheckedState.BorderThickness = 0
        Guna2RadioButton1.CheckedState.FillColor = Color.FromArgb(CByte(94), CByte(148), CByte(255))
        Guna2RadioButton1.CheckedState.InnerColor = Color.White
        Guna2RadioButton1.CheckedState.InnerOffset = -4
        Guna2RadioButton1.Font = New Font("Microsoft Sans Serif", 8.25F)
        Guna2RadioButton1.Location = New Point(309, 275)
        Guna2RadioButton1.Name = "Guna2RadioButton1"
        Guna2RadioButton1.Size = New Size(313, 17)
        Guna2RadioButton1.TabIndex = 133
        Guna2RadioButton1.TabStop = True
        Guna2RadioButton1.Text = "Basic Login – Sign in using your email address and password."
        Guna2RadioButton1.UncheckedState.BorderColor = Color.FromArgb(CByte(125), CByte(137), CByte(149))
        Guna2RadioButton1.UncheckedState.BorderThickness = 2
        Guna2RadioButton1.UncheckedState.FillColor = Color.Transparent
        Guna2RadioButton1.UncheckedState.InnerColor = Color.Transparent
        ' 
        ' Guna2RadioButton2
        ' 
        Guna2RadioButton2.AutoSize = True
        Guna2RadioButton2.CheckedState.BorderColor = Color.FromArgb(CByte(94), CByte(148), CByte(255))
        Guna2RadioButton2.CheckedState.BorderThickness = 0
        Guna2RadioButton2.CheckedState.FillColor = Color.FromArgb(CByte(94), CByte(148), CByte(255))
        Guna2RadioButton2.CheckedState.InnerColor = Color.White
        Guna2RadioButton2.CheckedState.InnerOffset = -4
        Guna2RadioButton2.Enabled = False
        Guna2RadioButton2.Location = New Point(309, 298)
        Guna2RadioButton2.Name = "Guna2RadioButton2"
        Guna2RadioButton2.Size = New Size(422, 17)
        Guna2RadioButton2.TabIndex = 133
        Guna2RadioButton2.Text = "Certificate Login – Use one registered computer or one certificate on each computer."
        Guna2RadioButton2.UncheckedState.BorderColor = Color.FromArgb(CByte(125), CByte(137), CByte(149))
        Guna2RadioButton2.UncheckedState.BorderThickness = 2
        Guna2RadioButton2.UncheckedState.FillColor = Color.Transparent
        Guna2RadioButton2.UncheckedState.InnerColor = Color.Transparent
        ' 
        ' Guna2RadioButton3
        ' 
        Guna2RadioButton3.AutoSize = True
        Guna2RadioButton3.CheckedState.BorderColor = Color.FromArgb(CByte(94), CByte(148), CByte(255))
        Guna2RadioButton3.CheckedState.BorderThickness = 0
        Guna2RadioButton3.CheckedState.FillColor = Color.FromArgb(CByte(94), CByte(148), CByte(255))
        Guna2RadioButton3.CheckedState.InnerColor = Color.White
        Guna2RadioButton3.CheckedState.InnerOffset = -4
        Guna2RadioButton3.Enabled = False
        Guna2RadioButton3.Location = New Point(309, 321)
        Guna2RadioButton3.Name = "Guna2RadioButton3"
        Guna2RadioButton3.Size = New Size(320, 17)
        Guna2RadioButton3.TabIndex = 133
        Guna2RadioButton3.Text = "Microsoft Authenticator – Sign in using Microsoft Authenticator."
        Guna2RadioButton3.UncheckedState.BorderColor = Color.FromArgb(CByte(125), CByte(137), CByte(149))
        Guna2RadioButton3.UncheckedState.BorderThickness = 2
        Guna2RadioButton3.UncheckedState.FillColor = Color.Transparent
        Guna2RadioButton3.UncheckedState.InnerColor = Color.Transparent
        ' 
        ' LinkLabel4
        ' 
        LinkLabel4.Anchor = AnchorStyles.Top Or AnchorStyles.Right
        LinkLabel4.AutoSize = True
        LinkLabel4.Enabled = False
        LinkLabel4.Font = New Font("Segoe UI Semibold", 9.75F, FontStyle.Bold, GraphicsUnit.Point, CByte(238))
        LinkLabel4.LinkColor = Color.Indigo
        LinkLabel4.Location = New Point(728, 298)
        LinkLabel4.Name = "LinkLabel4"
        LinkLabel4.Size = New Size(198, 17)
        LinkLabel4.TabIndex = 134
        LinkLabel4.TabStop = True
        LinkLabel4.Text = "Request for Certificate Issuance"
        ' 
        ' login_panel
        ' 
        login_panel.Anchor = AnchorStyles.Top Or AnchorStyles.Bottom Or AnchorStyles.Right
        login_panel.BackColor = Color.Transparent
        login_panel.BorderColor = Color.Silver
        login_panel.BorderRadius = 10
        login_panel.BorderThickness = 1
        login_panel.Controls.Add(LinkLabel4)
        login_panel.Controls.Add(Guna2RadioButton3)
        login_panel.Controls.Add(Guna2RadioButton2)
        login_panel.Controls.Add(Guna2RadioButton1)
        login_panel.Controls.Add(Label15)
        login_panel.Controls.Add(Label14)
        login_panel.FillColor = Color.FromArgb(CByte(248), CByte(249), CByte(251))
        login_panel.Location = New Point(9, 132)
        login_panel.Name = "login_panel"
        login_panel.Size = New Size(1031, 533)
        login_panel.TabIndex = 52
        login_panel.Visible = False
        ' 
        ' PictureBox1
        ' 
        PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), Image)
        PictureBox1.Location = New Point(9, 11)
        PictureBox1.Name = "PictureBox1"
        PictureBox1.Size = New Size(41, 41)
        PictureBox1.SizeMode = PictureBoxSizeMode.StretchImage
        PictureBox1.TabIndex = 135
        PictureBox1.TabStop = False
        ' 
        ' SettingsNew
        ' 
        AutoScaleDimensions = New SizeF(6F, 13F)
        AutoScaleMode = AutoScaleMode.Font
        BackColor = Color.FromArgb(CByte(248), CByte(249), CByte(251))
        ClientSize = New Size(1052, 677)
        Controls.Add(PictureBox1)
        Controls.Add(aboutpanel)
        Controls.Add(login_panel)
        Controls.Add(servicepanel)
        Controls.Add(updatepanel)
        Controls.Add(mailpanel)
        Controls.Add(majlpanel)
        Controls.Add(Label1)
        Controls.Add(guna2ControlBox1)
        Controls.Add(t6)
        Controls.Add(Label4)
        Controls.Add(t5)
        Controls.Add(Label43)
        Controls.Add(t4)
        Controls.Add(Label2)
        Controls.Add(t3)
        Controls.Add(Label3)
        Controls.Add(t2)
        Controls.Add(Label6)
        Controls.Add(tab1)
        Controls.Add(Label5)
        FormBorderStyle = FormBorderStyle.None
        MaximizeBox = False
        MaximumSize = New Size(1052, 677)
        MinimizeBox = False
        Name = "SettingsNew"
        StartPosition = FormStartPosition.CenterScreen
        Text = "SettingsNew"
        majlpanel.ResumeLayout(False)
        majlpanel.PerformLayout()
        memorandum.ResumeLayout(False)
        memorandum.PerformLayout()
        CType(picLogoPreview, ComponentModel.ISupportInitialize).EndInit()
        CType(pictureBoxProfile, ComponentModel.ISupportInitialize).EndInit()
        mailpanel.ResumeLayout(False)
        mailpanel.PerformLayout()
        mailmessagepanel.ResumeLayout(False)
        mailmessagepanel.PerformLayout()
        servicepanel.ResumeLayout(False)
        servicepanel.PerformLayout()
        CType(PictureBox2, ComponentModel.ISupportInitialize).EndInit()
        updatepanel.ResumeLayout(False)
        updatepanel.PerformLayout()
        Panel2.ResumeLayout(False)
        aboutpanel.ResumeLayout(False)
        aboutpanel.PerformLayout()
        Panel1.ResumeLayout(False)
        CType(PictureBox3, ComponentModel.ISupportInitialize).EndInit()
        login_panel.ResumeLayout(False)
        login_panel.PerformLayout()
        CType(PictureBox1, ComponentModel.ISupportInitialize).EndInit()
        ResumeLayout(False)
        PerformLayout()
    End Sub

End Class
