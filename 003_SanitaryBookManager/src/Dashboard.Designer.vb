Partial Class Dashboard
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        components = New ComponentModel.Container()
        Dim resources As ComponentModel.ComponentResourceManager = New ComponentModel.ComponentResourceManager(GetType(Dashboard))
        Guna2AnimateWindow1 = New Guna.UI2.WinForms.Guna2AnimateWindow(components)
        Guna2BorderlessForm1 = New Guna.UI2.WinForms.Guna2BorderlessForm(components)
        panel1 = New Panel()
        sharelog = New Guna.UI2.WinForms.Guna2Button()
        clearlog = New Guna.UI2.WinForms.Guna2Button()
        download_log = New Guna.UI2.WinForms.Guna2Button()
        log_close_btn = New Guna.UI2.WinForms.Guna2Button()
        btnSendNotifications = New Guna.UI2.WinForms.Guna2Button()
        Guna2Button4 = New Guna.UI2.WinForms.Guna2Button()
        Guna2Button5 = New Guna.UI2.WinForms.Guna2Button()
        guna2Button6 = New Guna.UI2.WinForms.Guna2Button()
        csf_btn = New Guna.UI2.WinForms.Guna2Button()
        refresh_btn = New Guna.UI2.WinForms.Guna2Button()
        guna2Button7 = New Guna.UI2.WinForms.Guna2Button()
        linkLabel2da = New LinkLabel()
        pictureBox1 = New PictureBox()
        database_load = New FlowLayoutPanel()
        pictureBoxProfile = New Guna.UI2.WinForms.Guna2CirclePictureBox()
        guna2Panel5 = New Guna.UI2.WinForms.Guna2Panel()
        Guna2Panel4 = New Guna.UI2.WinForms.Guna2Panel()
        PictureBox5 = New PictureBox()
        prgInvalidBooks = New Guna.UI2.WinForms.Guna2ProgressBar()
        Label16 = New Label()
        lblkliconose = New Label()
        Guna2Panel3 = New Guna.UI2.WinForms.Guna2Panel()
        PictureBox4 = New PictureBox()
        prgExpiredBooks = New Guna.UI2.WinForms.Guna2ProgressBar()
        Label12 = New Label()
        lblExpiredBooks = New Label()
        Guna2Panel2 = New Guna.UI2.WinForms.Guna2Panel()
        PictureBox3 = New PictureBox()
        prgValidBooks = New Guna.UI2.WinForms.Guna2ProgressBar()
        Label7 = New Label()
        lblValidBooks = New Label()
        Guna2Panel1 = New Guna.UI2.WinForms.Guna2Panel()
        PictureBox2 = New PictureBox()
        Label6 = New Label()
        lblTotalBooks = New Label()
        linkLabel1 = New LinkLabel()
        label10 = New Label()
        label11 = New Label()
        Label21 = New Label()
        lblUserName = New Label()
        tab3 = New Guna.UI2.WinForms.Guna2Panel()
        tab2 = New Guna.UI2.WinForms.Guna2Panel()
        tab1 = New Guna.UI2.WinForms.Guna2Panel()
        enddata1 = New Label()
        startdata1 = New Label()
        status1 = New Label()
        lblall = New Label()
        lbl100 = New Label()
        lbl50 = New Label()
        lbl20 = New Label()
        lbl10 = New Label()
        email1 = New Label()
        search_txt = New Guna.UI2.WinForms.Guna2TextBox()
        label3da = New Label()
        label2da = New Label()
        label17 = New Label()
        label1da = New Label()
        label13da = New Label()
        label6da = New Label()
        guna2ControlBox3 = New Guna.UI2.WinForms.Guna2ControlBox()
        guna2ControlBox2 = New Guna.UI2.WinForms.Guna2ControlBox()
        Guna2AnimateWindow2 = New Guna.UI2.WinForms.Guna2AnimateWindow(components)
        Guna2BorderlessForm2 = New Guna.UI2.WinForms.Guna2BorderlessForm(components)
        guna2ControlBox1 = New Guna.UI2.WinForms.Guna2ControlBox()
        name1 = New Label()
        sort = New Guna.UI2.WinForms.Guna2Button()
        log_list = New ListBox()
        Guna2Button1 = New Guna.UI2.WinForms.Guna2Button()
        notif_txt = New Label()
        Label14da = New Label()
        Label23 = New Label()
        LinkLabel3ed = New LinkLabel()
        statuspanel = New Guna.UI2.WinForms.Guna2Panel()
        orgpanel = New Panel()
        Label2 = New Label()
        Label24 = New Label()
        Label14 = New Label()
        Button1 = New Button()
        netTimer = New Timer(components)
        add_new = New Guna.UI2.WinForms.Guna2Button()
        Guna2Button2 = New Guna.UI2.WinForms.Guna2Button()
        btnExportExpired = New Guna.UI2.WinForms.Guna2Button()
        print_btn = New Guna.UI2.WinForms.Guna2Button()
        edit_btn = New Guna.UI2.WinForms.Guna2Button()
        Guna2Button3 = New Guna.UI2.WinForms.Guna2Button()
        lblUpdateInfo = New Label()
        forceLogoutTimer = New Timer(components)
        panelUpdateBanner = New Guna.UI2.WinForms.Guna2Panel()
        PictureBox6 = New PictureBox()
        notif_panel = New Guna.UI2.WinForms.Guna2Panel()
        Guna2Panel6 = New Guna.UI2.WinForms.Guna2Panel()
        taskpanelmenu = New Guna.UI2.WinForms.Guna2Panel()
        Label8 = New Label()
        ToolTip1 = New ToolTip(components)
        notifico = New Guna.UI2.WinForms.Guna2Button()
        Guna2Button10 = New Guna.UI2.WinForms.Guna2Button()
        Guna2Button13 = New Guna.UI2.WinForms.Guna2Button()
        Guna2Button15 = New Guna.UI2.WinForms.Guna2Button()
        Guna2Button9 = New Guna.UI2.WinForms.Guna2Button()
        notifcentar = New Panel()
        marginapanel = New Panel()
        FlowPanelNotif = New FlowLayoutPanel()
        Guna2Button12 = New Guna.UI2.WinForms.Guna2Button()
        Label3 = New Label()
        Guna2NotificationPaint1 = New Guna.UI2.WinForms.Guna2NotificationPaint(components)
        tab4a = New Label()
        tab4 = New Guna.UI2.WinForms.Guna2Panel()
        hidepanel = New Guna.UI2.WinForms.Guna2Panel()
        Guna2Button11 = New Guna.UI2.WinForms.Guna2Button()
        Guna2Button8 = New Guna.UI2.WinForms.Guna2Button()
        Label1 = New Label()
        tab5 = New Guna.UI2.WinForms.Guna2Panel()
        Guna2Panel7 = New Guna.UI2.WinForms.Guna2Panel()
        Label5 = New Label()
        Panel2 = New Panel()
        uccontrolmain = New FlowLayoutPanel()
        TreeView1 = New TreeView()
        Guna2Separator1 = New Guna.UI2.WinForms.Guna2Separator()
        Label18 = New Label()
        Guna2ControlBox4 = New Guna.UI2.WinForms.Guna2ControlBox()
        MyTackPanelControl = New Panel()
        LinkLabel2 = New LinkLabel()
        pnlServiceAdminRequired = New Guna.UI2.WinForms.Guna2Panel()
        Guna2Button14 = New Guna.UI2.WinForms.Guna2Button()
        PictureBox7 = New PictureBox()
        Label9 = New Label()
        panel1.SuspendLayout()
        CType(pictureBox1, ComponentModel.ISupportInitialize).BeginInit()
        CType(pictureBoxProfile, ComponentModel.ISupportInitialize).BeginInit()
        guna2Panel5.SuspendLayout()
        Guna2Panel4.SuspendLayout()
        CType(PictureBox5, ComponentModel.ISupportInitialize).BeginInit()
        Guna2Panel3.SuspendLayout()
        CType(PictureBox4, ComponentModel.ISupportInitialize).BeginInit()
        Guna2Panel2.SuspendLayout()
        CType(PictureBox3, ComponentModel.ISupportInitialize).BeginInit()
        Guna2Panel1.SuspendLayout()
        CType(PictureBox2, ComponentModel.ISupportInitialize).BeginInit()
        statuspanel.SuspendLayout()
        orgpanel.SuspendLayout()
        panelUpdateBanner.SuspendLayout()
        CType(PictureBox6, ComponentModel.ISupportInitialize).BeginInit()
        notif_panel.SuspendLayout()
        Guna2Panel6.SuspendLayout()
        taskpanelmenu.SuspendLayout()
        notifcentar.SuspendLayout()
        hidepanel.SuspendLayout()
        Guna2Panel7.SuspendLayout()
        Panel2.SuspendLayout()
        MyTackPanelControl.SuspendLayout()
        pnlServiceAdminRequired.SuspendLayout()
        CType(PictureBox7, ComponentModel.ISupportInitialize).BeginInit()
        SuspendLayout()
        ' 
        ' Guna2AnimateWindow1
        ' 
        Guna2AnimateWindow1.TargetForm = Me
        ' 
        ' Guna2BorderlessForm1
        ' 
        Guna2BorderlessForm1.BorderRadius = 22
        Guna2BorderlessForm1.ContainerControl = Me
        Guna2BorderlessForm1.DockIndicatorTransparencyValue = 0.6R
        Guna2BorderlessForm1.TransparentWhileDrag = True
        ' 
        ' panel1
        ' 
        panel1.Anchor = AnchorStyles.Top Or AnchorStyles.Bottom Or AnchorStyles.Left
        panel1.BackColor = SystemColors.Control
        panel1.Controls.Add(sharelog)
        panel1.Controls.Add(clearlog)
        panel1.Controls.Add(download_log)
        panel1.Controls.Add(log_close_btn)
        panel1.Controls.Add(btnSendNotifications)
        panel1.Controls.Add(Guna2Button4)
        panel1.Controls.Add(Guna2Button5)
        panel1.Controls.Add(guna2Button6)
        panel1.Controls.Add(csf_btn)
        panel1.Controls.Add(refresh_btn)
        panel1.Location = New Point(-1, 134)
        panel1.Name = "panel1"
        panel1.Size = New Size(56, 749)
        panel1.TabIndex = 77
        ' 
        ' sharelog
        ' 
        sharelog.Anchor = AnchorStyles.Bottom Or AnchorStyles.Left
        sharelog.AutoRoundedCorners = True
        sharelog.BackColor = SystemColors.Control
        sharelog.DisabledState.BorderColor = Color.DarkGray
        sharelog.DisabledState.CustomBorderColor = Color.DarkGray
        sharelog.DisabledState.FillColor = Color.FromArgb(CByte(169), CByte(169), CByte(169))
        sharelog.DisabledState.ForeColor = Color.FromArgb(CByte(141), CByte(141), CByte(141))
        sharelog.FillColor = SystemColors.Control
        sharelog.Font = New Font("Segoe UI", 9.75F, FontStyle.Bold)
        sharelog.ForeColor = Color.Black
        sharelog.Image = CType(resources.GetObject("sharelog.Image"), Image)
        sharelog.Location = New Point(4, 594)
        sharelog.Name = "sharelog"
        sharelog.Size = New Size(50, 38)
        sharelog.TabIndex = 81
        sharelog.Visible = False
        ' 
        ' clearlog
        ' 
        clearlog.Anchor = AnchorStyles.Bottom Or AnchorStyles.Left
        clearlog.AutoRoundedCorners = True
        clearlog.BackColor = SystemColors.Control
        clearlog.DisabledState.BorderColor = Color.DarkGray
        clearlog.DisabledState.CustomBorderColor = Color.DarkGray
        clearlog.DisabledState.FillColor = Color.FromArgb(CByte(169), CByte(169), CByte(169))
        clearlog.DisabledState.ForeColor = Color.FromArgb(CByte(141), CByte(141), CByte(141))
        clearlog.FillColor = SystemColors.Control
        clearlog.Font = New Font("Segoe UI", 9.75F, FontStyle.Bold)
        clearlog.ForeColor = Color.Black
        clearlog.Image = CType(resources.GetObject("clearlog.Image"), Image)
        clearlog.Location = New Point(4, 550)
        clearlog.Name = "clearlog"
        clearlog.Size = New Size(50, 38)
        clearlog.TabIndex = 81
        clearlog.Visible = False
        ' 
        ' download_log
        ' 
        download_log.Anchor = AnchorStyles.Bottom Or AnchorStyles.Left
        download_log.AutoRoundedCorners = True
        download_log.BackColor = SystemColors.Control
        download_log.DisabledState.BorderColor = Color.DarkGray
        download_log.DisabledState.CustomBorderColor = Color.DarkGray
        download_log.DisabledState.FillColor = Color.FromArgb(CByte(169), CByte(169), CByte(169))
        download_log.DisabledState.ForeColor = Color.FromArgb(CByte(141), CByte(141), CByte(141))
        download_log.FillColor = SystemColors.Control
        download_log.Font = New Font("Segoe UI", 9.75F, FontStyle.Bold)
        download_log.ForeColor = Color.Black
        download_log.Image = CType(resources.GetObject("download_log.Image"), Image)
        download_log.Location = New Point(3, 506)
        download_log.Name = "download_log"
        download_log.Size = New Size(51, 38)
        download_log.TabIndex = 81
        download_log.Visible = False
        ' 
        ' log_close_btn
        ' 
        log_close_btn.Anchor = AnchorStyles.Bottom Or AnchorStyles.Left
        log_close_btn.AutoRoundedCorners = True
        log_close_btn.BackColor = SystemColors.Control
        log_close_btn.DisabledState.BorderColor = Color.DarkGray
        log_close_btn.DisabledState.CustomBorderColor = Color.DarkGray
        log_close_btn.DisabledState.FillColor = Color.FromArgb(CByte(169), CByte(169), CByte(169))
        log_close_btn.DisabledState.ForeColor = Color.FromArgb(CByte(141), CByte(141), CByte(141))
        log_close_btn.FillColor = SystemColors.Control
        log_close_btn.Font = New Font("Segoe UI", 9.75F, FontStyle.Bold, GraphicsUnit.Point, CByte(238))
        log_close_btn.ForeColor = Color.Black
        log_close_btn.Location = New Point(4, 462)
        log_close_btn.Name = "log_close_btn"
        log_close_btn.Size = New Size(50, 38)
        log_close_btn.TabIndex = 81
        log_close_btn.Text = "X"
        log_close_btn.Visible = False
        ' 
        ' btnSendNotifications
        ' 
        btnSendNotifications.AutoRoundedCorners = True
        btnSendNotifications.DisabledState.BorderColor = Color.DarkGray
        btnSendNotifications.DisabledState.CustomBorderColor = Color.DarkGray
        btnSendNotifications.DisabledState.FillColor = Color.FromArgb(CByte(169), CByte(169), CByte(169))
        btnSendNotifications.DisabledState.ForeColor = Color.FromArgb(CByte(141), CByte(141), CByte(141))
        btnSendNotifications.FillColor = Color.GhostWhite
        btnSendNotifications.Font = New Font("Segoe UI", 9F)
        btnSendNotifications.ForeColor = Color.White
        btnSendNotifications.Image = CType(resources.GetObject("btnSendNotifications.Image"), Image)
        btnSendNotifications.Location = New Point(4, 103)
        btnSendNotifications.Name = "btnSendNotifications"
        btnSendNotifications.Size = New Size(50, 38)
        btnSendNotifications.TabIndex = 6
        ToolTip1.SetToolTip(btnSendNotifications, "Run Check")
        ' 
        ' Guna2Button4
        ' 
        Guna2Button4.AutoRoundedCorners = True
        Guna2Button4.DisabledState.BorderColor = Color.DarkGray
        Guna2Button4.DisabledState.CustomBorderColor = Color.DarkGray
        Guna2Button4.DisabledState.FillColor = Color.FromArgb(CByte(169), CByte(169), CByte(169))
        Guna2Button4.DisabledState.ForeColor = Color.FromArgb(CByte(141), CByte(141), CByte(141))
        Guna2Button4.FillColor = Color.GhostWhite
        Guna2Button4.Font = New Font("Segoe UI", 9F)
        Guna2Button4.ForeColor = Color.White
        Guna2Button4.Image = CType(resources.GetObject("Guna2Button4.Image"), Image)
        Guna2Button4.Location = New Point(4, 147)
        Guna2Button4.Name = "Guna2Button4"
        Guna2Button4.Size = New Size(50, 38)
        Guna2Button4.TabIndex = 5
        ToolTip1.SetToolTip(Guna2Button4, "Logs and History")
        ' 
        ' Guna2Button5
        ' 
        Guna2Button5.AutoRoundedCorners = True
        Guna2Button5.DisabledState.BorderColor = Color.DarkGray
        Guna2Button5.DisabledState.CustomBorderColor = Color.DarkGray
        Guna2Button5.DisabledState.FillColor = Color.FromArgb(CByte(169), CByte(169), CByte(169))
        Guna2Button5.DisabledState.ForeColor = Color.FromArgb(CByte(141), CByte(141), CByte(141))
        Guna2Button5.FillColor = Color.GhostWhite
        Guna2Button5.Font = New Font("Segoe UI", 9F)
        Guna2Button5.ForeColor = Color.White
        Guna2Button5.Image = CType(resources.GetObject("Guna2Button5.Image"), Image)
        Guna2Button5.Location = New Point(3, 191)
        Guna2Button5.Name = "Guna2Button5"
        Guna2Button5.Size = New Size(50, 38)
        Guna2Button5.TabIndex = 5
        ToolTip1.SetToolTip(Guna2Button5, "Search Result")
        ' 
        ' guna2Button6
        ' 
        guna2Button6.AutoRoundedCorners = True
        guna2Button6.DisabledState.BorderColor = Color.DarkGray
        guna2Button6.DisabledState.CustomBorderColor = Color.DarkGray
        guna2Button6.DisabledState.FillColor = Color.FromArgb(CByte(169), CByte(169), CByte(169))
        guna2Button6.DisabledState.ForeColor = Color.FromArgb(CByte(141), CByte(141), CByte(141))
        guna2Button6.FillColor = Color.GhostWhite
        guna2Button6.Font = New Font("Segoe UI", 9F)
        guna2Button6.ForeColor = Color.White
        guna2Button6.Image = CType(resources.GetObject("guna2Button6.Image"), Image)
        guna2Button6.Location = New Point(4, 236)
        guna2Button6.Name = "guna2Button6"
        guna2Button6.Size = New Size(50, 38)
        guna2Button6.TabIndex = 5
        ToolTip1.SetToolTip(guna2Button6, "Settings")
        ' 
        ' csf_btn
        ' 
        csf_btn.AutoRoundedCorners = True
        csf_btn.DisabledState.BorderColor = Color.DarkGray
        csf_btn.DisabledState.CustomBorderColor = Color.DarkGray
        csf_btn.DisabledState.FillColor = Color.FromArgb(CByte(169), CByte(169), CByte(169))
        csf_btn.DisabledState.ForeColor = Color.FromArgb(CByte(141), CByte(141), CByte(141))
        csf_btn.FillColor = Color.GhostWhite
        csf_btn.Font = New Font("Segoe UI", 9F)
        csf_btn.ForeColor = Color.White
        csf_btn.Image = CType(resources.GetObject("csf_btn.Image"), Image)
        csf_btn.Location = New Point(4, 60)
        csf_btn.Name = "csf_btn"
        csf_btn.Size = New Size(50, 38)
        csf_btn.TabIndex = 5
        ToolTip1.SetToolTip(csf_btn, "Export CSV")
        ' 
        ' refresh_btn
        ' 
        refresh_btn.AutoRoundedCorners = True
        refresh_btn.BorderRadius = 18
        refresh_btn.DisabledState.BorderColor = Color.DarkGray
        refresh_btn.DisabledState.CustomBorderColor = Color.DarkGray
        refresh_btn.DisabledState.FillColor = Color.FromArgb(CByte(169), CByte(169), CByte(169))
        refresh_btn.DisabledState.ForeColor = Color.FromArgb(CByte(141), CByte(141), CByte(141))
        refresh_btn.FillColor = Color.GhostWhite
        refresh_btn.Font = New Font("Segoe UI", 9F)
        refresh_btn.ForeColor = Color.White
        refresh_btn.Image = CType(resources.GetObject("refresh_btn.Image"), Image)
        refresh_btn.Location = New Point(4, 16)
        refresh_btn.Name = "refresh_btn"
        refresh_btn.Size = New Size(50, 38)
        refresh_btn.TabIndex = 5
        ToolTip1.SetToolTip(refresh_btn, "Refresh")
        ' 
        ' guna2Button7
        ' 
        guna2Button7.Anchor = AnchorStyles.Top Or AnchorStyles.Right
        guna2Button7.AutoRoundedCorners = True
        guna2Button7.DisabledState.BorderColor = Color.DarkGray
        guna2Button7.DisabledState.CustomBorderColor = Color.DarkGray
        guna2Button7.DisabledState.FillColor = Color.FromArgb(CByte(169), CByte(169), CByte(169))
        guna2Button7.DisabledState.ForeColor = Color.FromArgb(CByte(141), CByte(141), CByte(141))
        guna2Button7.FillColor = Color.FromArgb(CByte(255), CByte(128), CByte(0))
        guna2Button7.Font = New Font("Segoe UI", 9F)
        guna2Button7.ForeColor = Color.Black
        guna2Button7.Image = CType(resources.GetObject("guna2Button7.Image"), Image)
        guna2Button7.Location = New Point(144, 63)
        guna2Button7.Name = "guna2Button7"
        guna2Button7.Size = New Size(89, 38)
        guna2Button7.TabIndex = 5
        guna2Button7.Text = " Logout"
        ' 
        ' linkLabel2da
        ' 
        linkLabel2da.Anchor = AnchorStyles.Top Or AnchorStyles.Bottom Or AnchorStyles.Right
        linkLabel2da.AutoSize = True
        linkLabel2da.BackColor = Color.Transparent
        linkLabel2da.Font = New Font("Segoe UI Light", 9.75F)
        linkLabel2da.ForeColor = SystemColors.ActiveCaptionText
        linkLabel2da.LinkColor = Color.DimGray
        linkLabel2da.Location = New Point(-35, 96)
        linkLabel2da.Name = "linkLabel2da"
        linkLabel2da.Size = New Size(97, 17)
        linkLabel2da.TabIndex = 73
        linkLabel2da.TabStop = True
        linkLabel2da.Text = "account settings"
        ' 
        ' pictureBox1
        ' 
        pictureBox1.Image = CType(resources.GetObject("pictureBox1.Image"), Image)
        pictureBox1.Location = New Point(7, 8)
        pictureBox1.Name = "pictureBox1"
        pictureBox1.Size = New Size(41, 32)
        pictureBox1.SizeMode = PictureBoxSizeMode.Zoom
        pictureBox1.TabIndex = 76
        pictureBox1.TabStop = False
        ' 
        ' database_load
        ' 
        database_load.Anchor = AnchorStyles.Top Or AnchorStyles.Bottom Or AnchorStyles.Left Or AnchorStyles.Right
        database_load.AutoScroll = True
        database_load.BackColor = Color.Transparent
        database_load.FlowDirection = FlowDirection.TopDown
        database_load.Location = New Point(59, 246)
        database_load.Name = "database_load"
        database_load.Size = New Size(710, 602)
        database_load.TabIndex = 75
        database_load.WrapContents = False
        ' 
        ' pictureBoxProfile
        ' 
        pictureBoxProfile.Anchor = AnchorStyles.Top Or AnchorStyles.Right
        pictureBoxProfile.BackColor = Color.Transparent
        pictureBoxProfile.ImageRotate = 0F
        pictureBoxProfile.Location = New Point(-96, 61)
        pictureBoxProfile.Name = "pictureBoxProfile"
        pictureBoxProfile.ShadowDecoration.Mode = Guna.UI2.WinForms.Enums.ShadowMode.Circle
        pictureBoxProfile.Size = New Size(49, 50)
        pictureBoxProfile.SizeMode = PictureBoxSizeMode.Zoom
        pictureBoxProfile.TabIndex = 45
        pictureBoxProfile.TabStop = False
        ' 
        ' guna2Panel5
        ' 
        guna2Panel5.Anchor = AnchorStyles.Top Or AnchorStyles.Bottom Or AnchorStyles.Right
        guna2Panel5.BorderColor = Color.Red
        guna2Panel5.BorderRadius = 120
        guna2Panel5.Controls.Add(Guna2Panel4)
        guna2Panel5.Controls.Add(guna2Button7)
        guna2Panel5.Controls.Add(Guna2Panel3)
        guna2Panel5.Controls.Add(Guna2Panel2)
        guna2Panel5.Controls.Add(Guna2Panel1)
        guna2Panel5.Controls.Add(linkLabel1)
        guna2Panel5.Controls.Add(label10)
        guna2Panel5.Controls.Add(linkLabel2da)
        guna2Panel5.Controls.Add(label11)
        guna2Panel5.Controls.Add(pictureBoxProfile)
        guna2Panel5.Controls.Add(Label21)
        guna2Panel5.Controls.Add(lblUserName)
        guna2Panel5.CustomBorderColor = Color.Red
        guna2Panel5.FillColor = SystemColors.Control
        guna2Panel5.Location = New Point(1007, 73)
        guna2Panel5.Name = "guna2Panel5"
        guna2Panel5.Size = New Size(413, 775)
        guna2Panel5.TabIndex = 74
        ' 
        ' Guna2Panel4
        ' 
        Guna2Panel4.BackColor = SystemColors.Control
        Guna2Panel4.BorderRadius = 22
        Guna2Panel4.Controls.Add(PictureBox5)
        Guna2Panel4.Controls.Add(prgInvalidBooks)
        Guna2Panel4.Controls.Add(Label16)
        Guna2Panel4.Controls.Add(lblkliconose)
        Guna2Panel4.FillColor = Color.FromArgb(CByte(224), CByte(224), CByte(224))
        Guna2Panel4.Location = New Point(76, 581)
        Guna2Panel4.Name = "Guna2Panel4"
        Guna2Panel4.Size = New Size(405, 94)
        Guna2Panel4.TabIndex = 13
        ' 
        ' PictureBox5
        ' 
        PictureBox5.BackColor = Color.FromArgb(CByte(224), CByte(224), CByte(224))
        PictureBox5.Image = CType(resources.GetObject("PictureBox5.Image"), Image)
        PictureBox5.Location = New Point(18, 20)
        PictureBox5.Name = "PictureBox5"
        PictureBox5.Size = New Size(50, 50)
        PictureBox5.SizeMode = PictureBoxSizeMode.AutoSize
        PictureBox5.TabIndex = 14
        PictureBox5.TabStop = False
        ' 
        ' prgInvalidBooks
        ' 
        prgInvalidBooks.Location = New Point(82, 58)
        prgInvalidBooks.Name = "prgInvalidBooks"
        prgInvalidBooks.Size = New Size(217, 10)
        prgInvalidBooks.TabIndex = 11
        prgInvalidBooks.Text = "Guna2ProgressBar1"
        prgInvalidBooks.TextRenderingHint = Drawing.Text.TextRenderingHint.SystemDefault
        ' 
        ' Label16
        ' 
        Label16.BackColor = Color.Transparent
        Label16.Font = New Font("Segoe UI Semibold", 12F, FontStyle.Bold, GraphicsUnit.Point, CByte(238))
        Label16.ForeColor = SystemColors.ActiveCaptionText
        Label16.Location = New Point(82, 31)
        Label16.Name = "Label16"
        Label16.Size = New Size(122, 24)
        Label16.TabIndex = 11
        Label16.Text = "Infected user: "
        ' 
        ' lblkliconose
        ' 
        lblkliconose.BackColor = Color.Transparent
        lblkliconose.Font = New Font("Segoe UI Semibold", 12F, FontStyle.Bold, GraphicsUnit.Point, CByte(238))
        lblkliconose.ForeColor = Color.FromArgb(CByte(255), CByte(128), CByte(0))
        lblkliconose.Location = New Point(206, 29)
        lblkliconose.Name = "lblkliconose"
        lblkliconose.Size = New Size(119, 24)
        lblkliconose.TabIndex = 9
        lblkliconose.Text = "0"
        lblkliconose.TextAlign = ContentAlignment.MiddleLeft
        ' 
        ' Guna2Panel3
        ' 
        Guna2Panel3.BackColor = SystemColors.Control
        Guna2Panel3.BorderRadius = 22
        Guna2Panel3.Controls.Add(PictureBox4)
        Guna2Panel3.Controls.Add(prgExpiredBooks)
        Guna2Panel3.Controls.Add(Label12)
        Guna2Panel3.Controls.Add(lblExpiredBooks)
        Guna2Panel3.FillColor = Color.FromArgb(CByte(224), CByte(224), CByte(224))
        Guna2Panel3.Location = New Point(76, 481)
        Guna2Panel3.Name = "Guna2Panel3"
        Guna2Panel3.Size = New Size(405, 94)
        Guna2Panel3.TabIndex = 13
        ' 
        ' PictureBox4
        ' 
        PictureBox4.BackColor = Color.FromArgb(CByte(224), CByte(224), CByte(224))
        PictureBox4.Image = CType(resources.GetObject("PictureBox4.Image"), Image)
        PictureBox4.Location = New Point(18, 20)
        PictureBox4.Name = "PictureBox4"
        PictureBox4.Size = New Size(50, 50)
        PictureBox4.SizeMode = PictureBoxSizeMode.AutoSize
        PictureBox4.TabIndex = 14
        PictureBox4.TabStop = False
        ' 
        ' prgExpiredBooks
        ' 
        prgExpiredBooks.Location = New Point(82, 60)
        prgExpiredBooks.Name = "prgExpiredBooks"
        prgExpiredBooks.Size = New Size(216, 10)
        prgExpiredBooks.TabIndex = 11
        prgExpiredBooks.Text = "Guna2ProgressBar1"
        prgExpiredBooks.TextRenderingHint = Drawing.Text.TextRenderingHint.SystemDefault
        ' 
        ' Label12
        ' 
        Label12.BackColor = Color.Transparent
        Label12.Font = New Font("Segoe UI Semibold", 12F, FontStyle.Bold, GraphicsUnit.Point, CByte(238))
        Label12.ForeColor = SystemColors.ActiveCaptionText
        Label12.Location = New Point(78, 33)
        Label12.Name = "Label12"
        Label12.Size = New Size(126, 24)
        Label12.TabIndex = 11
        Label12.Text = "Expired users: "
        ' 
        ' lblExpiredBooks
        ' 
        lblExpiredBooks.BackColor = Color.Transparent
        lblExpiredBooks.Font = New Font("Segoe UI Semibold", 12F, FontStyle.Bold, GraphicsUnit.Point, CByte(238))
        lblExpiredBooks.ForeColor = Color.FromArgb(CByte(255), CByte(128), CByte(0))
        lblExpiredBooks.Location = New Point(206, 31)
        lblExpiredBooks.Name = "lblExpiredBooks"
        lblExpiredBooks.Size = New Size(119, 24)
        lblExpiredBooks.TabIndex = 9
        lblExpiredBooks.Text = "0"
        lblExpiredBooks.TextAlign = ContentAlignment.MiddleLeft
        ' 
        ' Guna2Panel2
        ' 
        Guna2Panel2.BackColor = SystemColors.Control
        Guna2Panel2.BorderRadius = 22
        Guna2Panel2.Controls.Add(PictureBox3)
        Guna2Panel2.Controls.Add(prgValidBooks)
        Guna2Panel2.Controls.Add(Label7)
        Guna2Panel2.Controls.Add(lblValidBooks)
        Guna2Panel2.FillColor = Color.FromArgb(CByte(224), CByte(224), CByte(224))
        Guna2Panel2.Location = New Point(76, 381)
        Guna2Panel2.Name = "Guna2Panel2"
        Guna2Panel2.Size = New Size(405, 94)
        Guna2Panel2.TabIndex = 13
        ' 
        ' PictureBox3
        ' 
        PictureBox3.BackColor = Color.FromArgb(CByte(224), CByte(224), CByte(224))
        PictureBox3.Image = CType(resources.GetObject("PictureBox3.Image"), Image)
        PictureBox3.Location = New Point(18, 18)
        PictureBox3.Name = "PictureBox3"
        PictureBox3.Size = New Size(50, 50)
        PictureBox3.SizeMode = PictureBoxSizeMode.AutoSize
        PictureBox3.TabIndex = 14
        PictureBox3.TabStop = False
        ' 
        ' prgValidBooks
        ' 
        prgValidBooks.Location = New Point(82, 55)
        prgValidBooks.Name = "prgValidBooks"
        prgValidBooks.Size = New Size(216, 10)
        prgValidBooks.TabIndex = 11
        prgValidBooks.Text = "Guna2ProgressBar1"
        prgValidBooks.TextRenderingHint = Drawing.Text.TextRenderingHint.SystemDefault
        ' 
        ' Label7
        ' 
        Label7.BackColor = Color.Transparent
        Label7.Font = New Font("Segoe UI Semibold", 12F, FontStyle.Bold, GraphicsUnit.Point, CByte(238))
        Label7.ForeColor = SystemColors.ActiveCaptionText
        Label7.Location = New Point(78, 32)
        Label7.Name = "Label7"
        Label7.Size = New Size(131, 24)
        Label7.TabIndex = 11
        Label7.Text = "Valid users: "
        ' 
        ' lblValidBooks
        ' 
        lblValidBooks.BackColor = Color.Transparent
        lblValidBooks.Font = New Font("Segoe UI Semibold", 12F, FontStyle.Bold, GraphicsUnit.Point, CByte(238))
        lblValidBooks.ForeColor = Color.FromArgb(CByte(255), CByte(128), CByte(0))
        lblValidBooks.Location = New Point(206, 30)
        lblValidBooks.Name = "lblValidBooks"
        lblValidBooks.Size = New Size(119, 24)
        lblValidBooks.TabIndex = 9
        lblValidBooks.Text = "0"
        lblValidBooks.TextAlign = ContentAlignment.MiddleLeft
        ' 
        ' Guna2Panel1
        ' 
        Guna2Panel1.BackColor = SystemColors.Control
        Guna2Panel1.BorderRadius = 22
        Guna2Panel1.Controls.Add(PictureBox2)
        Guna2Panel1.Controls.Add(Label6)
        Guna2Panel1.Controls.Add(lblTotalBooks)
        Guna2Panel1.FillColor = Color.FromArgb(CByte(224), CByte(224), CByte(224))
        Guna2Panel1.Location = New Point(76, 281)
        Guna2Panel1.Name = "Guna2Panel1"
        Guna2Panel1.Size = New Size(405, 94)
        Guna2Panel1.TabIndex = 13
        ' 
        ' PictureBox2
        ' 
        PictureBox2.BackColor = Color.FromArgb(CByte(224), CByte(224), CByte(224))
        PictureBox2.Image = CType(resources.GetObject("PictureBox2.Image"), Image)
        PictureBox2.Location = New Point(18, 21)
        PictureBox2.Name = "PictureBox2"
        PictureBox2.Size = New Size(50, 50)
        PictureBox2.SizeMode = PictureBoxSizeMode.AutoSize
        PictureBox2.TabIndex = 14
        PictureBox2.TabStop = False
        ' 
        ' Label6
        ' 
        Label6.BackColor = Color.Transparent
        Label6.Font = New Font("Segoe UI Semibold", 12F, FontStyle.Bold, GraphicsUnit.Point, CByte(238))
        Label6.ForeColor = SystemColors.ActiveCaptionText
        Label6.Location = New Point(78, 38)
        Label6.Name = "Label6"
        Label6.Size = New Size(131, 24)
        Label6.TabIndex = 10
        Label6.Text = "Total users: "
        ' 
        ' lblTotalBooks
        ' 
        lblTotalBooks.BackColor = Color.Transparent
        lblTotalBooks.Font = New Font("Segoe UI Semibold", 12F, FontStyle.Bold, GraphicsUnit.Point, CByte(238))
        lblTotalBooks.ForeColor = Color.FromArgb(CByte(255), CByte(128), CByte(0))
        lblTotalBooks.Location = New Point(206, 38)
        lblTotalBooks.Name = "lblTotalBooks"
        lblTotalBooks.Size = New Size(93, 24)
        lblTotalBooks.TabIndex = 9
        lblTotalBooks.Text = "0"
        lblTotalBooks.TextAlign = ContentAlignment.MiddleLeft
        ' 
        ' linkLabel1
        ' 
        linkLabel1.Anchor = AnchorStyles.Bottom Or AnchorStyles.Right
        linkLabel1.AutoSize = True
        linkLabel1.BackColor = SystemColors.Control
        linkLabel1.Font = New Font("Segoe UI Light", 9.75F)
        linkLabel1.ForeColor = Color.Black
        linkLabel1.LinkColor = Color.Black
        linkLabel1.Location = New Point(16, 738)
        linkLabel1.Name = "linkLabel1"
        linkLabel1.Size = New Size(61, 17)
        linkLabel1.TabIndex = 6
        linkLabel1.TabStop = True
        linkLabel1.Text = "dravevex.example"
        ' 
        ' label10
        ' 
        label10.BackColor = Color.Transparent
        label10.Font = New Font("Segoe UI Semibold", 12F, FontStyle.Bold, GraphicsUnit.Point, CByte(238))
        label10.ForeColor = SystemColors.ButtonHighlight
        label10.Image = CType(resources.GetObject("label10.Image"), Image)
        label10.Location = New Point(44, 70)
        label10.Name = "label10"
        label10.Size = New Size(33, 37)
        label10.TabIndex = 2
        ' 
        ' label11
        ' 
        label11.Anchor = AnchorStyles.Bottom Or AnchorStyles.Right
        label11.BackColor = Color.Transparent
        label11.Font = New Font("Segoe UI Light", 9.75F, FontStyle.Regular, GraphicsUnit.Point, CByte(238))
        label11.ForeColor = Color.Black
        label11.Location = New Point(-77, 713)
        label11.Name = "label11"
        label11.Size = New Size(257, 21)
        label11.TabIndex = 2
        label11.Text = "Copyright (c) 2024-2026 Dravevex IT Solutions"
        ' 
        ' Label21
        ' 
        Label21.BackColor = Color.Transparent
        Label21.Font = New Font("Segoe UI", 26.25F, FontStyle.Regular, GraphicsUnit.Point, CByte(238))
        Label21.ForeColor = SystemColors.ActiveCaptionText
        Label21.Location = New Point(29, 164)
        Label21.Name = "Label21"
        Label21.Size = New Size(501, 58)
        Label21.TabIndex = 1
        Label21.Text = "Stats Overview"
        Label21.TextAlign = ContentAlignment.MiddleCenter
        ' 
        ' lblUserName
        ' 
        lblUserName.Anchor = AnchorStyles.Top Or AnchorStyles.Right
        lblUserName.BackColor = Color.Transparent
        lblUserName.Font = New Font("Segoe UI Semibold", 15.75F, FontStyle.Bold, GraphicsUnit.Point, CByte(238))
        lblUserName.ForeColor = SystemColors.ControlDarkDark
        lblUserName.Location = New Point(-41, 67)
        lblUserName.Name = "lblUserName"
        lblUserName.Size = New Size(177, 29)
        lblUserName.TabIndex = 49
        lblUserName.Text = "Unknown user "
        ' 
        ' tab3
        ' 
        tab3.BorderRadius = 3
        tab3.FillColor = Color.FromArgb(CByte(255), CByte(128), CByte(0))
        tab3.Location = New Point(326, 152)
        tab3.Name = "tab3"
        tab3.Size = New Size(102, 3)
        tab3.TabIndex = 72
        tab3.Visible = False
        ' 
        ' tab2
        ' 
        tab2.BorderRadius = 3
        tab2.FillColor = Color.FromArgb(CByte(255), CByte(128), CByte(0))
        tab2.Location = New Point(186, 152)
        tab2.Name = "tab2"
        tab2.Size = New Size(127, 3)
        tab2.TabIndex = 70
        tab2.Visible = False
        ' 
        ' tab1
        ' 
        tab1.BorderRadius = 3
        tab1.FillColor = Color.FromArgb(CByte(255), CByte(128), CByte(0))
        tab1.Location = New Point(81, 152)
        tab1.Name = "tab1"
        tab1.Size = New Size(94, 3)
        tab1.TabIndex = 69
        ' 
        ' enddata1
        ' 
        enddata1.Anchor = AnchorStyles.Top Or AnchorStyles.Left Or AnchorStyles.Right
        enddata1.BackColor = Color.Transparent
        enddata1.Font = New Font("Segoe UI Semibold", 12F, FontStyle.Bold, GraphicsUnit.Point, CByte(238))
        enddata1.ForeColor = SystemColors.ControlDarkDark
        enddata1.Location = New Point(414, 9)
        enddata1.Name = "enddata1"
        enddata1.Size = New Size(32, 24)
        enddata1.TabIndex = 6
        enddata1.Text = "End data"
        ' 
        ' startdata1
        ' 
        startdata1.Anchor = AnchorStyles.Top Or AnchorStyles.Left Or AnchorStyles.Right
        startdata1.BackColor = Color.Transparent
        startdata1.Font = New Font("Segoe UI Semibold", 12F, FontStyle.Bold, GraphicsUnit.Point, CByte(238))
        startdata1.ForeColor = SystemColors.ControlDarkDark
        startdata1.Location = New Point(271, 9)
        startdata1.Name = "startdata1"
        startdata1.Size = New Size(36, 24)
        startdata1.TabIndex = 7
        startdata1.Text = "Start data"
        ' 
        ' status1
        ' 
        status1.Anchor = AnchorStyles.Top Or AnchorStyles.Left Or AnchorStyles.Right
        status1.BackColor = Color.Transparent
        status1.Font = New Font("Segoe UI Semibold", 12F, FontStyle.Bold, GraphicsUnit.Point, CByte(238))
        status1.ForeColor = SystemColors.ControlDarkDark
        status1.Location = New Point(606, 9)
        status1.Name = "status1"
        status1.Size = New Size(19, 24)
        status1.TabIndex = 5
        status1.Text = "Status"
        ' 
        ' lblall
        ' 
        lblall.Anchor = AnchorStyles.Bottom Or AnchorStyles.Right
        lblall.AutoSize = True
        lblall.BackColor = Color.Transparent
        lblall.Font = New Font("Segoe UI", 12F, FontStyle.Regular, GraphicsUnit.Point, CByte(238))
        lblall.ForeColor = SystemColors.ControlDarkDark
        lblall.Location = New Point(675, 6)
        lblall.Name = "lblall"
        lblall.Size = New Size(36, 21)
        lblall.TabIndex = 58
        lblall.Text = "ALL"
        ' 
        ' lbl100
        ' 
        lbl100.Anchor = AnchorStyles.Bottom Or AnchorStyles.Right
        lbl100.AutoSize = True
        lbl100.BackColor = Color.Transparent
        lbl100.Font = New Font("Segoe UI", 12F, FontStyle.Regular, GraphicsUnit.Point, CByte(238))
        lbl100.ForeColor = SystemColors.ControlDarkDark
        lbl100.Location = New Point(632, 6)
        lbl100.Name = "lbl100"
        lbl100.Size = New Size(37, 21)
        lbl100.TabIndex = 57
        lbl100.Text = "100"
        ' 
        ' lbl50
        ' 
        lbl50.Anchor = AnchorStyles.Bottom Or AnchorStyles.Right
        lbl50.AutoSize = True
        lbl50.BackColor = Color.Transparent
        lbl50.Font = New Font("Segoe UI", 12F, FontStyle.Regular, GraphicsUnit.Point, CByte(238))
        lbl50.ForeColor = SystemColors.ControlDarkDark
        lbl50.Location = New Point(598, 6)
        lbl50.Name = "lbl50"
        lbl50.Size = New Size(28, 21)
        lbl50.TabIndex = 56
        lbl50.Text = "50"
        ' 
        ' lbl20
        ' 
        lbl20.Anchor = AnchorStyles.Bottom Or AnchorStyles.Right
        lbl20.AutoSize = True
        lbl20.BackColor = Color.Transparent
        lbl20.Font = New Font("Segoe UI", 12F, FontStyle.Regular, GraphicsUnit.Point, CByte(238))
        lbl20.ForeColor = SystemColors.ControlDarkDark
        lbl20.Location = New Point(564, 6)
        lbl20.Name = "lbl20"
        lbl20.Size = New Size(28, 21)
        lbl20.TabIndex = 55
        lbl20.Text = "20"
        ' 
        ' lbl10
        ' 
        lbl10.Anchor = AnchorStyles.Bottom Or AnchorStyles.Right
        lbl10.AutoSize = True
        lbl10.BackColor = Color.Transparent
        lbl10.Font = New Font("Segoe UI", 12F, FontStyle.Bold, GraphicsUnit.Point, CByte(238))
        lbl10.ForeColor = SystemColors.ControlDarkDark
        lbl10.Location = New Point(531, 6)
        lbl10.Name = "lbl10"
        lbl10.Size = New Size(28, 21)
        lbl10.TabIndex = 54
        lbl10.Text = "10"
        ' 
        ' email1
        ' 
        email1.BackColor = Color.Transparent
        email1.Font = New Font("Segoe UI Semibold", 12F, FontStyle.Bold, GraphicsUnit.Point, CByte(238))
        email1.ForeColor = SystemColors.ControlDarkDark
        email1.Location = New Point(769, 9)
        email1.Name = "email1"
        email1.Size = New Size(56, 24)
        email1.TabIndex = 4
        email1.Text = "Email"
        ' 
        ' search_txt
        ' 
        search_txt.AutoRoundedCorners = True
        search_txt.Cursor = Cursors.IBeam
        search_txt.DefaultText = ""
        search_txt.DisabledState.BorderColor = Color.FromArgb(CByte(208), CByte(208), CByte(208))
        search_txt.DisabledState.FillColor = Color.FromArgb(CByte(226), CByte(226), CByte(226))
        search_txt.DisabledState.ForeColor = Color.FromArgb(CByte(138), CByte(138), CByte(138))
        search_txt.DisabledState.PlaceholderForeColor = Color.FromArgb(CByte(138), CByte(138), CByte(138))
        search_txt.FocusedState.BorderColor = Color.FromArgb(CByte(94), CByte(148), CByte(255))
        search_txt.Font = New Font("Segoe UI", 9F)
        search_txt.HoverState.BorderColor = Color.FromArgb(CByte(94), CByte(148), CByte(255))
        search_txt.IconLeft = CType(resources.GetObject("search_txt.IconLeft"), Image)
        search_txt.Location = New Point(187, 83)
        search_txt.Name = "search_txt"
        search_txt.PlaceholderText = "Search"
        search_txt.SelectedText = ""
        search_txt.Size = New Size(253, 36)
        search_txt.TabIndex = 64
        ' 
        ' label3da
        ' 
        label3da.BackColor = Color.Transparent
        label3da.Font = New Font("Segoe UI", 12F, FontStyle.Regular, GraphicsUnit.Point, CByte(238))
        label3da.ForeColor = SystemColors.ControlDarkDark
        label3da.Location = New Point(319, 128)
        label3da.Name = "label3da"
        label3da.Size = New Size(108, 21)
        label3da.TabIndex = 62
        label3da.Text = "< 30 day left"
        label3da.TextAlign = ContentAlignment.MiddleCenter
        ' 
        ' label2da
        ' 
        label2da.AutoSize = True
        label2da.BackColor = Color.Transparent
        label2da.Font = New Font("Segoe UI", 12F, FontStyle.Regular, GraphicsUnit.Point, CByte(238))
        label2da.ForeColor = SystemColors.ControlDarkDark
        label2da.Location = New Point(182, 128)
        label2da.Name = "label2da"
        label2da.Size = New Size(131, 21)
        label2da.TabIndex = 53
        label2da.Text = "Expired members"
        ' 
        ' label17
        ' 
        label17.Anchor = AnchorStyles.Bottom Or AnchorStyles.Right
        label17.AutoSize = True
        label17.BackColor = Color.Transparent
        label17.Font = New Font("Segoe UI", 12F, FontStyle.Regular, GraphicsUnit.Point, CByte(238))
        label17.ForeColor = SystemColors.ControlDarkDark
        label17.Location = New Point(485, 6)
        label17.Name = "label17"
        label17.Size = New Size(48, 21)
        label17.TabIndex = 61
        label17.Text = "Filter:"
        ' 
        ' label1da
        ' 
        label1da.AutoSize = True
        label1da.BackColor = Color.Transparent
        label1da.Font = New Font("Segoe UI", 12F, FontStyle.Regular, GraphicsUnit.Point, CByte(238))
        label1da.ForeColor = SystemColors.ControlDarkDark
        label1da.Location = New Point(77, 128)
        label1da.Name = "label1da"
        label1da.Size = New Size(98, 21)
        label1da.TabIndex = 51
        label1da.Text = "All members"
        ' 
        ' label13da
        ' 
        label13da.AutoSize = True
        label13da.BackColor = Color.Transparent
        label13da.Font = New Font("Segoe UI", 11.25F, FontStyle.Bold, GraphicsUnit.Point, CByte(238))
        label13da.ForeColor = SystemColors.ControlDarkDark
        label13da.Location = New Point(50, 14)
        label13da.Name = "label13da"
        label13da.Size = New Size(173, 20)
        label13da.TabIndex = 50
        label13da.Text = "Sanitary Book Manager"
        ' 
        ' label6da
        ' 
        label6da.AutoSize = True
        label6da.BackColor = Color.Transparent
        label6da.Font = New Font("Segoe UI Semibold", 15.75F, FontStyle.Bold, GraphicsUnit.Point, CByte(238))
        label6da.ForeColor = SystemColors.ControlDarkDark
        label6da.Location = New Point(77, 85)
        label6da.Name = "label6da"
        label6da.Size = New Size(103, 30)
        label6da.TabIndex = 60
        label6da.Text = "Members"
        ' 
        ' guna2ControlBox3
        ' 
        guna2ControlBox3.Anchor = AnchorStyles.Top Or AnchorStyles.Right
        guna2ControlBox3.ControlBoxType = Guna.UI2.WinForms.Enums.ControlBoxType.MinimizeBox
        guna2ControlBox3.FillColor = Color.FromArgb(CByte(139), CByte(152), CByte(166))
        guna2ControlBox3.IconColor = Color.White
        guna2ControlBox3.Location = New Point(1178, 3)
        guna2ControlBox3.Name = "guna2ControlBox3"
        guna2ControlBox3.Size = New Size(45, 29)
        guna2ControlBox3.TabIndex = 48
        ' 
        ' guna2ControlBox2
        ' 
        guna2ControlBox2.Anchor = AnchorStyles.Top Or AnchorStyles.Right
        guna2ControlBox2.ControlBoxType = Guna.UI2.WinForms.Enums.ControlBoxType.MaximizeBox
        guna2ControlBox2.FillColor = Color.FromArgb(CByte(139), CByte(152), CByte(166))
        guna2ControlBox2.IconColor = Color.White
        guna2ControlBox2.Location = New Point(1218, 3)
        guna2ControlBox2.Name = "guna2ControlBox2"
        guna2ControlBox2.Size = New Size(45, 29)
        guna2ControlBox2.TabIndex = 47
        ' 
        ' Guna2BorderlessForm2
        ' 
        Guna2BorderlessForm2.BorderRadius = 22
        Guna2BorderlessForm2.ContainerControl = Me
        Guna2BorderlessForm2.DockIndicatorTransparencyValue = 0.6R
        Guna2BorderlessForm2.TransparentWhileDrag = True
        ' 
        ' guna2ControlBox1
        ' 
        guna2ControlBox1.Anchor = AnchorStyles.Top Or AnchorStyles.Right
        guna2ControlBox1.FillColor = Color.FromArgb(CByte(139), CByte(152), CByte(166))
        guna2ControlBox1.IconColor = Color.White
        guna2ControlBox1.Location = New Point(1260, 3)
        guna2ControlBox1.Name = "guna2ControlBox1"
        guna2ControlBox1.Size = New Size(45, 29)
        guna2ControlBox1.TabIndex = 46
        ' 
        ' name1
        ' 
        name1.Anchor = AnchorStyles.Top Or AnchorStyles.Left Or AnchorStyles.Right
        name1.BackColor = Color.Transparent
        name1.Font = New Font("Segoe UI Semibold", 12F, FontStyle.Bold, GraphicsUnit.Point, CByte(238))
        name1.ForeColor = SystemColors.ControlDarkDark
        name1.Location = New Point(124, 9)
        name1.Name = "name1"
        name1.Size = New Size(13, 24)
        name1.TabIndex = 8
        name1.Text = "Name"
        ' 
        ' sort
        ' 
        sort.Anchor = AnchorStyles.Top Or AnchorStyles.Right
        sort.AutoRoundedCorners = True
        sort.BackColor = Color.Transparent
        sort.DisabledState.BorderColor = Color.DarkGray
        sort.DisabledState.CustomBorderColor = Color.DarkGray
        sort.DisabledState.FillColor = Color.FromArgb(CByte(169), CByte(169), CByte(169))
        sort.DisabledState.ForeColor = Color.FromArgb(CByte(141), CByte(141), CByte(141))
        sort.FillColor = Color.GhostWhite
        sort.Font = New Font("Segoe UI", 9F)
        sort.ForeColor = Color.White
        sort.Image = CType(resources.GetObject("sort.Image"), Image)
        sort.Location = New Point(1035, 2)
        sort.Name = "sort"
        sort.Size = New Size(50, 38)
        sort.TabIndex = 79
        ' 
        ' log_list
        ' 
        log_list.Anchor = AnchorStyles.Bottom Or AnchorStyles.Left Or AnchorStyles.Right
        log_list.BackColor = Color.WhiteSmoke
        log_list.BorderStyle = BorderStyle.None
        log_list.Font = New Font("Segoe UI", 11.25F, FontStyle.Regular, GraphicsUnit.Point, CByte(238))
        log_list.ForeColor = Color.FromArgb(CByte(64), CByte(64), CByte(64))
        log_list.FormattingEnabled = True
        log_list.ItemHeight = 20
        log_list.Location = New Point(55, 596)
        log_list.Name = "log_list"
        log_list.Size = New Size(1261, 240)
        log_list.TabIndex = 80
        log_list.Visible = False
        ' 
        ' Guna2Button1
        ' 
        Guna2Button1.AutoRoundedCorners = True
        Guna2Button1.BackColor = Color.Transparent
        Guna2Button1.DisabledState.BorderColor = Color.DarkGray
        Guna2Button1.DisabledState.CustomBorderColor = Color.DarkGray
        Guna2Button1.DisabledState.FillColor = Color.FromArgb(CByte(169), CByte(169), CByte(169))
        Guna2Button1.DisabledState.ForeColor = Color.FromArgb(CByte(141), CByte(141), CByte(141))
        Guna2Button1.FillColor = Color.Gray
        Guna2Button1.Font = New Font("Segoe UI", 9F)
        Guna2Button1.ForeColor = Color.White
        Guna2Button1.Location = New Point(408, 10)
        Guna2Button1.Name = "Guna2Button1"
        Guna2Button1.Size = New Size(57, 31)
        Guna2Button1.TabIndex = 82
        Guna2Button1.Text = "Fix"
        ' 
        ' notif_txt
        ' 
        notif_txt.BackColor = Color.Transparent
        notif_txt.Font = New Font("Segoe UI", 9.75F, FontStyle.Bold, GraphicsUnit.Point, CByte(238))
        notif_txt.ForeColor = SystemColors.ButtonHighlight
        notif_txt.Image = CType(resources.GetObject("notif_txt.Image"), Image)
        notif_txt.ImageAlign = ContentAlignment.MiddleLeft
        notif_txt.Location = New Point(16, 12)
        notif_txt.Name = "notif_txt"
        notif_txt.Size = New Size(323, 24)
        notif_txt.TabIndex = 2
        notif_txt.Text = "      Please check you licence, day left: "
        notif_txt.TextAlign = ContentAlignment.MiddleLeft
        ' 
        ' Label14da
        ' 
        Label14da.Anchor = AnchorStyles.Bottom Or AnchorStyles.Right
        Label14da.AutoSize = True
        Label14da.BackColor = Color.Transparent
        Label14da.Font = New Font("Segoe UI", 12F, FontStyle.Regular, GraphicsUnit.Point, CByte(238))
        Label14da.ForeColor = SystemColors.ControlDarkDark
        Label14da.Location = New Point(1016, 7)
        Label14da.Name = "Label14da"
        Label14da.Size = New Size(94, 21)
        Label14da.TabIndex = 61
        Label14da.Text = "Licence left: "
        ' 
        ' Label23
        ' 
        Label23.Anchor = AnchorStyles.Bottom Or AnchorStyles.Right
        Label23.BackColor = Color.Transparent
        Label23.Font = New Font("Segoe UI", 11.25F, FontStyle.Regular, GraphicsUnit.Point, CByte(238))
        Label23.ForeColor = SystemColors.ControlDarkDark
        Label23.Location = New Point(1101, 8)
        Label23.Name = "Label23"
        Label23.Size = New Size(33, 20)
        Label23.TabIndex = 54
        Label23.Text = "365"
        Label23.TextAlign = ContentAlignment.MiddleCenter
        ' 
        ' LinkLabel3ed
        ' 
        LinkLabel3ed.Anchor = AnchorStyles.Bottom Or AnchorStyles.Right
        LinkLabel3ed.AutoSize = True
        LinkLabel3ed.BackColor = Color.Transparent
        LinkLabel3ed.Font = New Font("Segoe UI Light", 9.75F)
        LinkLabel3ed.ForeColor = SystemColors.ActiveCaptionText
        LinkLabel3ed.LinkColor = Color.DimGray
        LinkLabel3ed.Location = New Point(1173, 10)
        LinkLabel3ed.Name = "LinkLabel3ed"
        LinkLabel3ed.Size = New Size(68, 17)
        LinkLabel3ed.TabIndex = 73
        LinkLabel3ed.TabStop = True
        LinkLabel3ed.Text = "View more"
        ' 
        ' statuspanel
        ' 
        statuspanel.Anchor = AnchorStyles.Bottom Or AnchorStyles.Left Or AnchorStyles.Right
        statuspanel.BackColor = SystemColors.Control
        statuspanel.Controls.Add(orgpanel)
        statuspanel.Controls.Add(Label23)
        statuspanel.Controls.Add(Label14da)
        statuspanel.Controls.Add(Label24)
        statuspanel.Controls.Add(LinkLabel3ed)
        statuspanel.Controls.Add(lblall)
        statuspanel.Controls.Add(Label14)
        statuspanel.Controls.Add(label17)
        statuspanel.Controls.Add(lbl10)
        statuspanel.Controls.Add(lbl20)
        statuspanel.Controls.Add(lbl50)
        statuspanel.Controls.Add(lbl100)
        statuspanel.Location = New Point(55, 848)
        statuspanel.Name = "statuspanel"
        statuspanel.Size = New Size(1261, 90)
        statuspanel.TabIndex = 82
        ' 
        ' orgpanel
        ' 
        orgpanel.Anchor = AnchorStyles.Bottom Or AnchorStyles.Right
        orgpanel.Controls.Add(Label2)
        orgpanel.Location = New Point(1183, 3)
        orgpanel.Name = "orgpanel"
        orgpanel.Size = New Size(78, 100)
        orgpanel.TabIndex = 74
        orgpanel.Visible = False
        ' 
        ' Label2
        ' 
        Label2.Anchor = AnchorStyles.Bottom Or AnchorStyles.Right
        Label2.AutoSize = True
        Label2.BackColor = Color.Transparent
        Label2.Font = New Font("Segoe UI", 12F, FontStyle.Regular, GraphicsUnit.Point, CByte(238))
        Label2.ForeColor = SystemColors.ControlDarkDark
        Label2.Image = CType(resources.GetObject("Label2.Image"), Image)
        Label2.ImageAlign = ContentAlignment.MiddleLeft
        Label2.Location = New Point(-235, 5)
        Label2.Name = "Label2"
        Label2.Size = New Size(293, 21)
        Label2.TabIndex = 62
        Label2.Text = "       Licence is linked on you organization"
        ' 
        ' Label24
        ' 
        Label24.Anchor = AnchorStyles.Bottom Or AnchorStyles.Right
        Label24.AutoSize = True
        Label24.BackColor = Color.Transparent
        Label24.Font = New Font("Segoe UI", 11.25F, FontStyle.Regular, GraphicsUnit.Point, CByte(238))
        Label24.ForeColor = SystemColors.ControlDarkDark
        Label24.Location = New Point(1130, 8)
        Label24.Name = "Label24"
        Label24.Size = New Size(39, 20)
        Label24.TabIndex = 54
        Label24.Text = "days"
        ' 
        ' Label14
        ' 
        Label14.Anchor = AnchorStyles.Bottom Or AnchorStyles.Left
        Label14.BackColor = Color.Transparent
        Label14.Font = New Font("Segoe UI", 12F, FontStyle.Regular, GraphicsUnit.Point, CByte(238))
        Label14.ForeColor = SystemColors.ControlDarkDark
        Label14.Image = CType(resources.GetObject("Label14.Image"), Image)
        Label14.ImageAlign = ContentAlignment.MiddleLeft
        Label14.Location = New Point(2, 7)
        Label14.Name = "Label14"
        Label14.Size = New Size(290, 21)
        Label14.TabIndex = 61
        Label14.Text = "Connected with dravevex database"
        Label14.TextAlign = ContentAlignment.MiddleCenter
        ' 
        ' Button1
        ' 
        Button1.Location = New Point(433, 167)
        Button1.Name = "Button1"
        Button1.Size = New Size(75, 23)
        Button1.TabIndex = 83
        Button1.Text = "Button1"
        Button1.UseVisualStyleBackColor = True
        Button1.Visible = False
        ' 
        ' add_new
        ' 
        add_new.BackColor = SystemColors.Control
        add_new.BorderRadius = 9
        add_new.DisabledState.BorderColor = Color.DarkGray
        add_new.DisabledState.CustomBorderColor = Color.DarkGray
        add_new.DisabledState.FillColor = Color.FromArgb(CByte(169), CByte(169), CByte(169))
        add_new.DisabledState.ForeColor = Color.FromArgb(CByte(141), CByte(141), CByte(141))
        add_new.FillColor = Color.Gainsboro
        add_new.Font = New Font("Segoe UI", 9F)
        add_new.ForeColor = Color.Black
        add_new.Location = New Point(80, 161)
        add_new.Name = "add_new"
        add_new.Size = New Size(139, 44)
        add_new.TabIndex = 85
        add_new.Text = "Add new"
        ' 
        ' Guna2Button2
        ' 
        Guna2Button2.BackColor = SystemColors.Control
        Guna2Button2.BorderRadius = 9
        Guna2Button2.DisabledState.BorderColor = Color.DarkGray
        Guna2Button2.DisabledState.CustomBorderColor = Color.DarkGray
        Guna2Button2.DisabledState.FillColor = Color.FromArgb(CByte(169), CByte(169), CByte(169))
        Guna2Button2.DisabledState.ForeColor = Color.FromArgb(CByte(141), CByte(141), CByte(141))
        Guna2Button2.FillColor = Color.Gainsboro
        Guna2Button2.Font = New Font("Segoe UI", 9F)
        Guna2Button2.ForeColor = Color.Black
        Guna2Button2.Location = New Point(222, 161)
        Guna2Button2.Name = "Guna2Button2"
        Guna2Button2.Size = New Size(139, 44)
        Guna2Button2.TabIndex = 85
        Guna2Button2.Text = "Export as PDF"
        ' 
        ' btnExportExpired
        ' 
        btnExportExpired.BackColor = SystemColors.Control
        btnExportExpired.BorderRadius = 9
        btnExportExpired.DisabledState.BorderColor = Color.DarkGray
        btnExportExpired.DisabledState.CustomBorderColor = Color.DarkGray
        btnExportExpired.DisabledState.FillColor = Color.FromArgb(CByte(169), CByte(169), CByte(169))
        btnExportExpired.DisabledState.ForeColor = Color.FromArgb(CByte(141), CByte(141), CByte(141))
        btnExportExpired.FillColor = Color.Gainsboro
        btnExportExpired.Font = New Font("Segoe UI", 9F)
        btnExportExpired.ForeColor = Color.Black
        btnExportExpired.Location = New Point(362, 161)
        btnExportExpired.Name = "btnExportExpired"
        btnExportExpired.Size = New Size(146, 44)
        btnExportExpired.TabIndex = 85
        btnExportExpired.Text = "Export as PDF (Expired user)"
        btnExportExpired.Visible = False
        ' 
        ' print_btn
        ' 
        print_btn.BackColor = SystemColors.Control
        print_btn.BorderRadius = 9
        print_btn.FillColor = Color.Gainsboro
        print_btn.Font = New Font("Segoe UI", 9F)
        print_btn.ForeColor = Color.Black
        print_btn.Location = New Point(512, 161)
        print_btn.Name = "print_btn"
        print_btn.Size = New Size(139, 44)
        print_btn.TabIndex = 85
        print_btn.Text = "Print"
        ' 
        ' edit_btn
        ' 
        edit_btn.BackColor = SystemColors.Control
        edit_btn.BorderRadius = 9
        edit_btn.FillColor = Color.Gainsboro
        edit_btn.Font = New Font("Segoe UI", 9F)
        edit_btn.ForeColor = Color.Black
        edit_btn.Location = New Point(654, 161)
        edit_btn.Name = "edit_btn"
        edit_btn.Size = New Size(170, 44)
        edit_btn.TabIndex = 85
        edit_btn.Text = "Export as PDF (Selected user)"
        ' 
        ' Guna2Button3
        ' 
        Guna2Button3.AutoRoundedCorners = True
        Guna2Button3.BackColor = Color.Transparent
        Guna2Button3.DisabledState.BorderColor = Color.DarkGray
        Guna2Button3.DisabledState.CustomBorderColor = Color.DarkGray
        Guna2Button3.DisabledState.FillColor = Color.FromArgb(CByte(169), CByte(169), CByte(169))
        Guna2Button3.DisabledState.ForeColor = Color.FromArgb(CByte(141), CByte(141), CByte(141))
        Guna2Button3.FillColor = Color.FromArgb(CByte(255), CByte(128), CByte(0))
        Guna2Button3.Font = New Font("Segoe UI", 9F)
        Guna2Button3.ForeColor = Color.White
        Guna2Button3.Location = New Point(464, 8)
        Guna2Button3.Name = "Guna2Button3"
        Guna2Button3.Size = New Size(80, 31)
        Guna2Button3.TabIndex = 82
        Guna2Button3.Text = "Update"
        ' 
        ' lblUpdateInfo
        ' 
        lblUpdateInfo.BackColor = Color.Transparent
        lblUpdateInfo.Font = New Font("Segoe UI", 12F, FontStyle.Regular, GraphicsUnit.Point, CByte(238))
        lblUpdateInfo.ForeColor = Color.Black
        lblUpdateInfo.Location = New Point(54, 13)
        lblUpdateInfo.Name = "lblUpdateInfo"
        lblUpdateInfo.Size = New Size(378, 21)
        lblUpdateInfo.TabIndex = 51
        ' 
        ' forceLogoutTimer
        ' 
        forceLogoutTimer.Interval = 5000
        ' 
        ' panelUpdateBanner
        ' 
        panelUpdateBanner.BackColor = SystemColors.Control
        panelUpdateBanner.BorderRadius = 10
        panelUpdateBanner.Controls.Add(Guna2Button3)
        panelUpdateBanner.Controls.Add(PictureBox6)
        panelUpdateBanner.Controls.Add(lblUpdateInfo)
        panelUpdateBanner.FillColor = Color.Green
        panelUpdateBanner.Location = New Point(326, 8)
        panelUpdateBanner.Name = "panelUpdateBanner"
        panelUpdateBanner.Size = New Size(558, 48)
        panelUpdateBanner.TabIndex = 110
        panelUpdateBanner.Visible = False
        ' 
        ' PictureBox6
        ' 
        PictureBox6.BackColor = Color.Transparent
        PictureBox6.Image = CType(resources.GetObject("PictureBox6.Image"), Image)
        PictureBox6.Location = New Point(18, 9)
        PictureBox6.Name = "PictureBox6"
        PictureBox6.Size = New Size(30, 30)
        PictureBox6.SizeMode = PictureBoxSizeMode.AutoSize
        PictureBox6.TabIndex = 0
        PictureBox6.TabStop = False
        ' 
        ' notif_panel
        ' 
        notif_panel.BackColor = SystemColors.Control
        notif_panel.BorderRadius = 20
        notif_panel.Controls.Add(Guna2Button1)
        notif_panel.Controls.Add(notif_txt)
        notif_panel.FillColor = Color.FromArgb(CByte(255), CByte(128), CByte(0))
        notif_panel.Location = New Point(336, 8)
        notif_panel.Name = "notif_panel"
        notif_panel.Size = New Size(479, 48)
        notif_panel.TabIndex = 110
        notif_panel.Visible = False
        ' 
        ' Guna2Panel6
        ' 
        Guna2Panel6.BorderRadius = 13
        Guna2Panel6.Controls.Add(taskpanelmenu)
        Guna2Panel6.Controls.Add(email1)
        Guna2Panel6.Controls.Add(name1)
        Guna2Panel6.Controls.Add(status1)
        Guna2Panel6.Controls.Add(startdata1)
        Guna2Panel6.Controls.Add(enddata1)
        Guna2Panel6.Controls.Add(sort)
        Guna2Panel6.FillColor = Color.White
        Guna2Panel6.Location = New Point(59, 206)
        Guna2Panel6.Name = "Guna2Panel6"
        Guna2Panel6.Size = New Size(1088, 40)
        Guna2Panel6.TabIndex = 111
        ' 
        ' taskpanelmenu
        ' 
        taskpanelmenu.BorderRadius = 13
        taskpanelmenu.Controls.Add(Label8)
        taskpanelmenu.FillColor = Color.White
        taskpanelmenu.Location = New Point(0, 0)
        taskpanelmenu.Name = "taskpanelmenu"
        taskpanelmenu.Size = New Size(665, 40)
        taskpanelmenu.TabIndex = 111
        taskpanelmenu.Visible = False
        ' 
        ' Label8
        ' 
        Label8.Anchor = AnchorStyles.Top Or AnchorStyles.Left Or AnchorStyles.Right
        Label8.BackColor = Color.Transparent
        Label8.Font = New Font("Segoe UI Semibold", 12F, FontStyle.Bold, GraphicsUnit.Point, CByte(238))
        Label8.ForeColor = SystemColors.ControlDarkDark
        Label8.Location = New Point(124, 9)
        Label8.Name = "Label8"
        Label8.Size = New Size(535, 24)
        Label8.TabIndex = 8
        Label8.Text = "My Task Manager"
        Label8.TextAlign = ContentAlignment.MiddleCenter
        ' 
        ' notifico
        ' 
        notifico.Anchor = AnchorStyles.Top Or AnchorStyles.Right
        notifico.AutoRoundedCorners = True
        notifico.ButtonMode = Guna.UI2.WinForms.Enums.ButtonMode.RadioButton
        notifico.DisabledState.BorderColor = Color.DarkGray
        notifico.DisabledState.CustomBorderColor = Color.DarkGray
        notifico.DisabledState.FillColor = Color.FromArgb(CByte(169), CByte(169), CByte(169))
        notifico.DisabledState.ForeColor = Color.FromArgb(CByte(141), CByte(141), CByte(141))
        notifico.FillColor = Color.Transparent
        notifico.Font = New Font("Segoe UI", 9F)
        notifico.ForeColor = Color.White
        notifico.Image = CType(resources.GetObject("notifico.Image"), Image)
        notifico.Location = New Point(1111, 3)
        notifico.Name = "notifico"
        notifico.Size = New Size(36, 34)
        notifico.TabIndex = 5
        notifico.Text = "    "
        ToolTip1.SetToolTip(notifico, "Notif Centar")
        ' 
        ' Guna2Button10
        ' 
        Guna2Button10.Anchor = AnchorStyles.Top Or AnchorStyles.Right
        Guna2Button10.AutoRoundedCorners = True
        Guna2Button10.ButtonMode = Guna.UI2.WinForms.Enums.ButtonMode.RadioButton
        Guna2Button10.DisabledState.BorderColor = Color.DarkGray
        Guna2Button10.DisabledState.CustomBorderColor = Color.DarkGray
        Guna2Button10.DisabledState.FillColor = Color.FromArgb(CByte(169), CByte(169), CByte(169))
        Guna2Button10.DisabledState.ForeColor = Color.FromArgb(CByte(141), CByte(141), CByte(141))
        Guna2Button10.FillColor = Color.Transparent
        Guna2Button10.Font = New Font("Segoe UI", 9F)
        Guna2Button10.ForeColor = Color.White
        Guna2Button10.Image = CType(resources.GetObject("Guna2Button10.Image"), Image)
        Guna2Button10.Location = New Point(1071, 3)
        Guna2Button10.Name = "Guna2Button10"
        Guna2Button10.Size = New Size(36, 34)
        Guna2Button10.TabIndex = 5
        ToolTip1.SetToolTip(Guna2Button10, "Dravevex Feedback")
        ' 
        ' Guna2Button13
        ' 
        Guna2Button13.Anchor = AnchorStyles.Top Or AnchorStyles.Left Or AnchorStyles.Right
        Guna2Button13.AutoRoundedCorners = True
        Guna2Button13.BackColor = Color.WhiteSmoke
        Guna2Button13.DisabledState.BorderColor = Color.DarkGray
        Guna2Button13.DisabledState.CustomBorderColor = Color.DarkGray
        Guna2Button13.DisabledState.FillColor = Color.FromArgb(CByte(169), CByte(169), CByte(169))
        Guna2Button13.DisabledState.ForeColor = Color.FromArgb(CByte(141), CByte(141), CByte(141))
        Guna2Button13.FillColor = Color.WhiteSmoke
        Guna2Button13.Font = New Font("Segoe UI", 9.75F, FontStyle.Bold, GraphicsUnit.Point, CByte(238))
        Guna2Button13.ForeColor = Color.Black
        Guna2Button13.Image = CType(resources.GetObject("Guna2Button13.Image"), Image)
        Guna2Button13.Location = New Point(460, -3)
        Guna2Button13.Name = "Guna2Button13"
        Guna2Button13.Size = New Size(40, 46)
        Guna2Button13.TabIndex = 81
        Guna2Button13.TextAlign = HorizontalAlignment.Left
        ToolTip1.SetToolTip(Guna2Button13, "Clear all notificatons")
        ' 
        ' Guna2Button15
        ' 
        Guna2Button15.DisabledState.BorderColor = Color.DarkGray
        Guna2Button15.DisabledState.CustomBorderColor = Color.DarkGray
        Guna2Button15.DisabledState.FillColor = Color.FromArgb(CByte(169), CByte(169), CByte(169))
        Guna2Button15.DisabledState.ForeColor = Color.FromArgb(CByte(141), CByte(141), CByte(141))
        Guna2Button15.FillColor = SystemColors.Control
        Guna2Button15.Font = New Font("Segoe UI", 9F)
        Guna2Button15.ForeColor = Color.White
        Guna2Button15.Image = CType(resources.GetObject("Guna2Button15.Image"), Image)
        Guna2Button15.Location = New Point(242, 10)
        Guna2Button15.Name = "Guna2Button15"
        Guna2Button15.Size = New Size(42, 45)
        Guna2Button15.TabIndex = 116
        ToolTip1.SetToolTip(Guna2Button15, "Close MyDocument")
        ' 
        ' Guna2Button9
        ' 
        Guna2Button9.BackColor = SystemColors.Control
        Guna2Button9.BorderRadius = 9
        Guna2Button9.DisabledState.BorderColor = Color.DarkGray
        Guna2Button9.DisabledState.CustomBorderColor = Color.DarkGray
        Guna2Button9.DisabledState.FillColor = Color.FromArgb(CByte(169), CByte(169), CByte(169))
        Guna2Button9.DisabledState.ForeColor = Color.FromArgb(CByte(141), CByte(141), CByte(141))
        Guna2Button9.FillColor = Color.FromArgb(CByte(255), CByte(128), CByte(0))
        Guna2Button9.Font = New Font("Segoe UI", 9F)
        Guna2Button9.ForeColor = Color.Black
        Guna2Button9.Location = New Point(363, 160)
        Guna2Button9.Name = "Guna2Button9"
        Guna2Button9.Size = New Size(146, 44)
        Guna2Button9.TabIndex = 85
        Guna2Button9.Text = "Export as PDF ( after 30 days)"
        Guna2Button9.Visible = False
        ' 
        ' notifcentar
        ' 
        notifcentar.Anchor = AnchorStyles.Top Or AnchorStyles.Bottom Or AnchorStyles.Right
        notifcentar.BackColor = SystemColors.ControlDarkDark
        notifcentar.Controls.Add(marginapanel)
        notifcentar.Controls.Add(FlowPanelNotif)
        notifcentar.Controls.Add(Guna2Button13)
        notifcentar.Controls.Add(Guna2Button12)
        notifcentar.Controls.Add(Label3)
        notifcentar.Location = New Point(769, 183)
        notifcentar.Name = "notifcentar"
        notifcentar.Size = New Size(547, 665)
        notifcentar.TabIndex = 112
        notifcentar.Visible = False
        ' 
        ' marginapanel
        ' 
        marginapanel.Anchor = AnchorStyles.Top Or AnchorStyles.Bottom
        marginapanel.BackColor = Color.FromArgb(CByte(128), CByte(128), CByte(255))
        marginapanel.Location = New Point(0, -5)
        marginapanel.Name = "marginapanel"
        marginapanel.Size = New Size(11, 863)
        marginapanel.TabIndex = 83
        ' 
        ' FlowPanelNotif
        ' 
        FlowPanelNotif.Anchor = AnchorStyles.Top Or AnchorStyles.Bottom Or AnchorStyles.Right
        FlowPanelNotif.AutoScroll = True
        FlowPanelNotif.BackColor = Color.WhiteSmoke
        FlowPanelNotif.Location = New Point(0, 43)
        FlowPanelNotif.Name = "FlowPanelNotif"
        FlowPanelNotif.Size = New Size(547, 622)
        FlowPanelNotif.TabIndex = 82
        ' 
        ' Guna2Button12
        ' 
        Guna2Button12.Anchor = AnchorStyles.Top Or AnchorStyles.Left Or AnchorStyles.Right
        Guna2Button12.AutoRoundedCorners = True
        Guna2Button12.BackColor = Color.WhiteSmoke
        Guna2Button12.DisabledState.BorderColor = Color.DarkGray
        Guna2Button12.DisabledState.CustomBorderColor = Color.DarkGray
        Guna2Button12.DisabledState.FillColor = Color.FromArgb(CByte(169), CByte(169), CByte(169))
        Guna2Button12.DisabledState.ForeColor = Color.FromArgb(CByte(141), CByte(141), CByte(141))
        Guna2Button12.FillColor = Color.WhiteSmoke
        Guna2Button12.Font = New Font("Segoe UI", 9.75F, FontStyle.Bold, GraphicsUnit.Point, CByte(238))
        Guna2Button12.ForeColor = Color.Black
        Guna2Button12.Location = New Point(505, -1)
        Guna2Button12.Name = "Guna2Button12"
        Guna2Button12.Size = New Size(40, 42)
        Guna2Button12.TabIndex = 81
        Guna2Button12.Text = "X"
        ' 
        ' Label3
        ' 
        Label3.Anchor = AnchorStyles.Top Or AnchorStyles.Right
        Label3.BackColor = Color.WhiteSmoke
        Label3.Font = New Font("Segoe UI Semibold", 15.75F, FontStyle.Bold, GraphicsUnit.Point, CByte(238))
        Label3.ForeColor = SystemColors.ControlDarkDark
        Label3.Location = New Point(206, 0)
        Label3.Name = "Label3"
        Label3.Size = New Size(341, 43)
        Label3.TabIndex = 49
        Label3.Text = "Notification Center"
        Label3.TextAlign = ContentAlignment.MiddleCenter
        ' 
        ' Guna2NotificationPaint1
        ' 
        Guna2NotificationPaint1.Font = New Font("Segoe UI Semibold", 8.25F, FontStyle.Bold, GraphicsUnit.Point, CByte(238))
        Guna2NotificationPaint1.Text = "4"
        ' 
        ' tab4a
        ' 
        tab4a.BackColor = Color.Transparent
        tab4a.Font = New Font("Segoe UI", 12F, FontStyle.Regular, GraphicsUnit.Point, CByte(238))
        tab4a.ForeColor = SystemColors.ControlDarkDark
        tab4a.Location = New Point(441, 128)
        tab4a.Name = "tab4a"
        tab4a.Size = New Size(83, 21)
        tab4a.TabIndex = 62
        tab4a.Text = "My Task"
        tab4a.TextAlign = ContentAlignment.MiddleCenter
        ' 
        ' tab4
        ' 
        tab4.BorderRadius = 3
        tab4.FillColor = Color.FromArgb(CByte(255), CByte(128), CByte(0))
        tab4.Location = New Point(446, 152)
        tab4.Name = "tab4"
        tab4.Size = New Size(70, 3)
        tab4.TabIndex = 72
        tab4.Visible = False
        ' 
        ' hidepanel
        ' 
        hidepanel.Controls.Add(Guna2Button11)
        hidepanel.Controls.Add(Guna2Button8)
        hidepanel.Location = New Point(657, 81)
        hidepanel.Name = "hidepanel"
        hidepanel.Size = New Size(284, 44)
        hidepanel.TabIndex = 113
        hidepanel.Visible = False
        ' 
        ' Guna2Button11
        ' 
        Guna2Button11.BorderRadius = 6
        Guna2Button11.DisabledState.BorderColor = Color.DarkGray
        Guna2Button11.DisabledState.CustomBorderColor = Color.DarkGray
        Guna2Button11.DisabledState.FillColor = Color.FromArgb(CByte(169), CByte(169), CByte(169))
        Guna2Button11.DisabledState.ForeColor = Color.FromArgb(CByte(141), CByte(141), CByte(141))
        Guna2Button11.FillColor = Color.FromArgb(CByte(255), CByte(128), CByte(0))
        Guna2Button11.Font = New Font("Segoe UI", 9F)
        Guna2Button11.ForeColor = Color.White
        Guna2Button11.Location = New Point(116, 2)
        Guna2Button11.Name = "Guna2Button11"
        Guna2Button11.Size = New Size(107, 38)
        Guna2Button11.TabIndex = 0
        Guna2Button11.Text = "Delete all"
        ' 
        ' Guna2Button8
        ' 
        Guna2Button8.BorderRadius = 6
        Guna2Button8.DisabledState.BorderColor = Color.DarkGray
        Guna2Button8.DisabledState.CustomBorderColor = Color.DarkGray
        Guna2Button8.DisabledState.FillColor = Color.FromArgb(CByte(169), CByte(169), CByte(169))
        Guna2Button8.DisabledState.ForeColor = Color.FromArgb(CByte(141), CByte(141), CByte(141))
        Guna2Button8.Font = New Font("Segoe UI", 9F)
        Guna2Button8.ForeColor = Color.White
        Guna2Button8.Location = New Point(3, 2)
        Guna2Button8.Name = "Guna2Button8"
        Guna2Button8.Size = New Size(107, 38)
        Guna2Button8.TabIndex = 0
        Guna2Button8.Text = "Create new"
        ' 
        ' Label1
        ' 
        Label1.BackColor = Color.Transparent
        Label1.Font = New Font("Segoe UI", 12F, FontStyle.Regular, GraphicsUnit.Point, CByte(238))
        Label1.ForeColor = SystemColors.ControlDarkDark
        Label1.Location = New Point(522, 128)
        Label1.Name = "Label1"
        Label1.Size = New Size(163, 21)
        Label1.TabIndex = 62
        Label1.Text = "My Documentation"
        Label1.TextAlign = ContentAlignment.MiddleCenter
        ' 
        ' tab5
        ' 
        tab5.BorderRadius = 3
        tab5.FillColor = Color.FromArgb(CByte(255), CByte(128), CByte(0))
        tab5.Location = New Point(536, 152)
        tab5.Name = "tab5"
        tab5.Size = New Size(136, 3)
        tab5.TabIndex = 72
        tab5.Visible = False
        ' 
        ' Guna2Panel7
        ' 
        Guna2Panel7.BorderRadius = 13
        Guna2Panel7.Controls.Add(Label5)
        Guna2Panel7.FillColor = Color.White
        Guna2Panel7.Location = New Point(61, 206)
        Guna2Panel7.Name = "Guna2Panel7"
        Guna2Panel7.Size = New Size(1147, 40)
        Guna2Panel7.TabIndex = 111
        Guna2Panel7.Visible = False
        ' 
        ' Label5
        ' 
        Label5.Anchor = AnchorStyles.Top Or AnchorStyles.Left Or AnchorStyles.Right
        Label5.BackColor = Color.Transparent
        Label5.Font = New Font("Segoe UI Semibold", 12F, FontStyle.Bold, GraphicsUnit.Point, CByte(238))
        Label5.ForeColor = SystemColors.ControlDarkDark
        Label5.Location = New Point(3, 9)
        Label5.Name = "Label5"
        Label5.Size = New Size(1132, 24)
        Label5.TabIndex = 8
        Label5.Text = "My Document"
        Label5.TextAlign = ContentAlignment.MiddleCenter
        ' 
        ' Panel2
        ' 
        Panel2.Anchor = AnchorStyles.Top Or AnchorStyles.Bottom Or AnchorStyles.Left Or AnchorStyles.Right
        Panel2.Controls.Add(Guna2Button15)
        Panel2.Controls.Add(uccontrolmain)
        Panel2.Controls.Add(TreeView1)
        Panel2.Controls.Add(Guna2Separator1)
        Panel2.Controls.Add(Label18)
        Panel2.Controls.Add(Guna2ControlBox4)
        Panel2.Location = New Point(930, 541)
        Panel2.Name = "Panel2"
        Panel2.Size = New Size(386, 310)
        Panel2.TabIndex = 114
        Panel2.Visible = False
        ' 
        ' uccontrolmain
        ' 
        uccontrolmain.Anchor = AnchorStyles.Top Or AnchorStyles.Bottom Or AnchorStyles.Left Or AnchorStyles.Right
        uccontrolmain.AutoScroll = True
        uccontrolmain.Location = New Point(290, 4)
        uccontrolmain.Name = "uccontrolmain"
        uccontrolmain.Size = New Size(118, 303)
        uccontrolmain.TabIndex = 63
        ' 
        ' TreeView1
        ' 
        TreeView1.BackColor = SystemColors.Control
        TreeView1.BorderStyle = BorderStyle.None
        TreeView1.Font = New Font("Segoe UI Semibold", 9.75F, FontStyle.Bold, GraphicsUnit.Point, CByte(238))
        TreeView1.Location = New Point(3, 70)
        TreeView1.Name = "TreeView1"
        TreeView1.Size = New Size(282, 865)
        TreeView1.TabIndex = 62
        ' 
        ' Guna2Separator1
        ' 
        Guna2Separator1.Location = New Point(28, 54)
        Guna2Separator1.Name = "Guna2Separator1"
        Guna2Separator1.Size = New Size(257, 10)
        Guna2Separator1.TabIndex = 61
        ' 
        ' Label18
        ' 
        Label18.AutoSize = True
        Label18.BackColor = Color.Transparent
        Label18.Font = New Font("Segoe UI Semibold", 15.75F, FontStyle.Bold, GraphicsUnit.Point, CByte(238))
        Label18.ForeColor = SystemColors.ControlDarkDark
        Label18.Location = New Point(26, 18)
        Label18.Name = "Label18"
        Label18.Size = New Size(158, 30)
        Label18.TabIndex = 60
        Label18.Text = "My Documents"
        ' 
        ' Guna2ControlBox4
        ' 
        Guna2ControlBox4.Anchor = AnchorStyles.Top Or AnchorStyles.Right
        Guna2ControlBox4.FillColor = Color.FromArgb(CByte(139), CByte(152), CByte(166))
        Guna2ControlBox4.IconColor = Color.White
        Guna2ControlBox4.Location = New Point(333, 8)
        Guna2ControlBox4.Name = "Guna2ControlBox4"
        Guna2ControlBox4.Size = New Size(45, 29)
        Guna2ControlBox4.TabIndex = 46
        ' 
        ' MyTackPanelControl
        ' 
        MyTackPanelControl.Controls.Add(LinkLabel2)
        MyTackPanelControl.Location = New Point(477, 123)
        MyTackPanelControl.Name = "MyTackPanelControl"
        MyTackPanelControl.Size = New Size(198, 34)
        MyTackPanelControl.TabIndex = 115
        MyTackPanelControl.Visible = False
        ' 
        ' LinkLabel2
        ' 
        LinkLabel2.AutoSize = True
        LinkLabel2.Font = New Font("Segoe UI", 12F)
        LinkLabel2.ForeColor = SystemColors.ControlDarkDark
        LinkLabel2.LinkColor = SystemColors.ControlDarkDark
        LinkLabel2.Location = New Point(7, 8)
        LinkLabel2.Name = "LinkLabel2"
        LinkLabel2.Size = New Size(173, 21)
        LinkLabel2.TabIndex = 0
        LinkLabel2.TabStop = True
        LinkLabel2.Text = "Close My Task Manager"
        ' 
        ' pnlServiceAdminRequired
        ' 
        pnlServiceAdminRequired.BackColor = SystemColors.Control
        pnlServiceAdminRequired.BorderRadius = 10
        pnlServiceAdminRequired.Controls.Add(Guna2Button14)
        pnlServiceAdminRequired.Controls.Add(PictureBox7)
        pnlServiceAdminRequired.Controls.Add(Label9)
        pnlServiceAdminRequired.FillColor = Color.MediumPurple
        pnlServiceAdminRequired.Location = New Point(222, 8)
        pnlServiceAdminRequired.Name = "pnlServiceAdminRequired"
        pnlServiceAdminRequired.Size = New Size(851, 48)
        pnlServiceAdminRequired.TabIndex = 110
        ' 
        ' Guna2Button14
        ' 
        Guna2Button14.AutoRoundedCorners = True
        Guna2Button14.BackColor = Color.Transparent
        Guna2Button14.DisabledState.BorderColor = Color.DarkGray
        Guna2Button14.DisabledState.CustomBorderColor = Color.DarkGray
        Guna2Button14.DisabledState.FillColor = Color.FromArgb(CByte(169), CByte(169), CByte(169))
        Guna2Button14.DisabledState.ForeColor = Color.FromArgb(CByte(141), CByte(141), CByte(141))
        Guna2Button14.FillColor = Color.FromArgb(CByte(255), CByte(128), CByte(0))
        Guna2Button14.Font = New Font("Segoe UI", 9F)
        Guna2Button14.ForeColor = Color.White
        Guna2Button14.Location = New Point(661, 8)
        Guna2Button14.Name = "Guna2Button14"
        Guna2Button14.Size = New Size(142, 31)
        Guna2Button14.TabIndex = 82
        Guna2Button14.Text = "Run as Administrator"
        ' 
        ' PictureBox7
        ' 
        PictureBox7.BackColor = Color.Transparent
        PictureBox7.Image = CType(resources.GetObject("PictureBox7.Image"), Image)
        PictureBox7.Location = New Point(18, 12)
        PictureBox7.Name = "PictureBox7"
        PictureBox7.Size = New Size(25, 25)
        PictureBox7.SizeMode = PictureBoxSizeMode.AutoSize
        PictureBox7.TabIndex = 0
        PictureBox7.TabStop = False
        ' 
        ' Label9
        ' 
        Label9.BackColor = Color.Transparent
        Label9.Font = New Font("Segoe UI", 12F, FontStyle.Regular, GraphicsUnit.Point, CByte(238))
        Label9.ForeColor = Color.Black
        Label9.Location = New Point(54, 4)
        Label9.Name = "Label9"
        Label9.Size = New Size(574, 42)
        Label9.TabIndex = 51
        Label9.Text = "Some services are not running. Please run the application as an administrator the first time you launch it."
        ' 
        ' Dashboard
        ' 
        AutoScaleDimensions = New SizeF(6F, 13F)
        AutoScaleMode = AutoScaleMode.Font
        AutoScroll = True
        ClientSize = New Size(1317, 884)
        Controls.Add(Panel2)
        Controls.Add(MyTackPanelControl)
        Controls.Add(hidepanel)
        Controls.Add(notifcentar)
        Controls.Add(guna2Panel5)
        Controls.Add(Guna2Panel6)
        Controls.Add(pnlServiceAdminRequired)
        Controls.Add(panelUpdateBanner)
        Controls.Add(notif_panel)
        Controls.Add(Guna2Button9)
        Controls.Add(btnExportExpired)
        Controls.Add(print_btn)
        Controls.Add(edit_btn)
        Controls.Add(Guna2Button10)
        Controls.Add(notifico)
        Controls.Add(Guna2Button2)
        Controls.Add(add_new)
        Controls.Add(Button1)
        Controls.Add(statuspanel)
        Controls.Add(log_list)
        Controls.Add(pictureBox1)
        Controls.Add(database_load)
        Controls.Add(tab5)
        Controls.Add(tab4)
        Controls.Add(tab3)
        Controls.Add(tab2)
        Controls.Add(tab1)
        Controls.Add(search_txt)
        Controls.Add(Label1)
        Controls.Add(tab4a)
        Controls.Add(label3da)
        Controls.Add(label2da)
        Controls.Add(label1da)
        Controls.Add(label13da)
        Controls.Add(label6da)
        Controls.Add(guna2ControlBox3)
        Controls.Add(guna2ControlBox2)
        Controls.Add(guna2ControlBox1)
        Controls.Add(panel1)
        Controls.Add(Guna2Panel7)
        FormBorderStyle = FormBorderStyle.None
        Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Name = "Dashboard"
        StartPosition = FormStartPosition.CenterScreen
        Text = "Dashboard"
        WindowState = FormWindowState.Maximized
        panel1.ResumeLayout(False)
        CType(pictureBox1, ComponentModel.ISupportInitialize).EndInit()
        CType(pictureBoxProfile, ComponentModel.ISupportInitialize).EndInit()
        guna2Panel5.ResumeLayout(False)
        guna2Panel5.PerformLayout()
        Guna2Panel4.ResumeLayout(False)
        Guna2Panel4.PerformLayout()
        CType(PictureBox5, ComponentModel.ISupportInitialize).EndInit()
        Guna2Panel3.ResumeLayout(False)
        Guna2Panel3.PerformLayout()
        CType(PictureBox4, ComponentModel.ISupportInitialize).EndInit()
        Guna2Panel2.ResumeLayout(False)
        Guna2Panel2.PerformLayout()
        CType(PictureBox3, ComponentModel.ISupportInitialize).EndInit()
        Guna2Panel1.ResumeLayout(False)
        Guna2Panel1.PerformLayout()
        CType(PictureBox2, ComponentModel.ISupportInitialize).EndInit()
        statuspanel.ResumeLayout(False)
        statuspanel.PerformLayout()
        orgpanel.ResumeLayout(False)
        orgpanel.PerformLayout()
        panelUpdateBanner.ResumeLayout(False)
        panelUpdateBanner.PerformLayout()
        CType(PictureBox6, ComponentModel.ISupportInitialize).EndInit()
        notif_panel.ResumeLayout(False)
        Guna2Panel6.ResumeLayout(False)
        taskpanelmenu.ResumeLayout(False)
        notifcentar.ResumeLayout(False)
        hidepanel.ResumeLayout(False)
        Guna2Panel7.ResumeLayout(False)
        Panel2.ResumeLayout(False)
        Panel2.PerformLayout()
        MyTackPanelControl.ResumeLayout(False)
        MyTackPanelControl.PerformLayout()
        pnlServiceAdminRequired.ResumeLayout(False)
        pnlServiceAdminRequired.PerformLayout()
        CType(PictureBox7, ComponentModel.ISupportInitialize).EndInit()
        ResumeLayout(False)
        PerformLayout()
    End Sub
End Class
