Partial Class DashboardNew
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        components = New ComponentModel.Container()
        Dim resources As ComponentModel.ComponentResourceManager = New ComponentModel.ComponentResourceManager(GetType(DashboardNew))
        forceLogoutTimer = New Timer(components)
        netTimer = New Timer(components)
        ToolTip1 = New ToolTip(components)
        ImageList1 = New ImageList(components)
        SaveFileDialog1 = New SaveFileDialog()
        Guna2Button6 = New Guna.UI2.WinForms.Guna2Button()
        Panel1 = New Panel()
        Label23 = New Label()
        orgpanel1 = New Panel()
        Label22 = New Label()
        mydocpanel = New Guna.UI2.WinForms.Guna2Panel()
        Label18 = New Label()
        LinkLabel6 = New LinkLabel()
        TreeView1 = New TreeView()
        uccontrolmain = New FlowLayoutPanel()
        mytaskpanel = New Guna.UI2.WinForms.Guna2Panel()
        Label17 = New Label()
        LinkLabel5 = New LinkLabel()
        Guna2Button8 = New Guna.UI2.WinForms.Guna2Button()
        taskpanelfloat = New FlowLayoutPanel()
        database_load = New FlowLayoutPanel()
        Guna2VScrollBar1 = New Guna.UI2.WinForms.Guna2VScrollBar()
        Guna2Panel7 = New Guna.UI2.WinForms.Guna2Panel()
        log_list = New ListBox()
        log_close_btn = New Guna.UI2.WinForms.Guna2Button()
        download_log = New Guna.UI2.WinForms.Guna2Button()
        clearlog = New Guna.UI2.WinForms.Guna2Button()
        sharelog = New Guna.UI2.WinForms.Guna2Button()
        Label14 = New Label()
        Label15 = New Label()
        LinkLabel4 = New LinkLabel()
        btnautosendemail = New Guna.UI2.WinForms.Guna2Button()
        Guna2Button9 = New Guna.UI2.WinForms.Guna2Button()
        t1 = New Guna.UI2.WinForms.Guna2Panel()
        Guna2Button11 = New Guna.UI2.WinForms.Guna2Button()
        t2 = New Guna.UI2.WinForms.Guna2Panel()
        Guna2Button12 = New Guna.UI2.WinForms.Guna2Button()
        t3 = New Guna.UI2.WinForms.Guna2Panel()
        Guna2Button13 = New Guna.UI2.WinForms.Guna2Button()
        t4 = New Guna.UI2.WinForms.Guna2Panel()
        Guna2Button14 = New Guna.UI2.WinForms.Guna2Button()
        ShowNetBanner = New Panel()
        Label19 = New Label()
        slowpanel = New Panel()
        Label20 = New Label()
        Guna2Button10 = New Guna.UI2.WinForms.Guna2Button()
        lblusername = New Label()
        pictureBoxProfile = New Guna.UI2.WinForms.Guna2CirclePictureBox()
        refreshbutton = New Guna.UI2.WinForms.Guna2Button()
        tab1 = New Guna.UI2.WinForms.Guna2Panel()
        label2da = New Label()
        tab2 = New Guna.UI2.WinForms.Guna2Panel()
        label3da = New Label()
        tab3 = New Guna.UI2.WinForms.Guna2Panel()
        Label21 = New Label()
        t6 = New Guna.UI2.WinForms.Guna2Panel()
        tab4a = New Label()
        tab4 = New Guna.UI2.WinForms.Guna2Panel()
        Label3 = New Label()
        tab5 = New Guna.UI2.WinForms.Guna2Panel()
        pnlMissingResultsAlert = New Guna.UI2.WinForms.Guna2Panel()
        PictureBox6 = New PictureBox()
        lblMissingResultsAlert = New Label()
        Guna2Button1 = New Guna.UI2.WinForms.Guna2Button()
        Guna2Button3 = New Guna.UI2.WinForms.Guna2Button()
        Guna2Button4 = New Guna.UI2.WinForms.Guna2Button()
        btnsendalert = New Guna.UI2.WinForms.Guna2Button()
        Guna2Button7 = New Guna.UI2.WinForms.Guna2Button()
        Guna2Button15 = New Guna.UI2.WinForms.Guna2Button()
        Guna2Button5 = New Guna.UI2.WinForms.Guna2Button()
        search_txt = New Guna.UI2.WinForms.Guna2TextBox()
        Label13 = New Label()
        lblTotalBooks = New Label()
        lblValidBooks = New Label()
        prgValidBooks = New Guna.UI2.WinForms.Guna2ProgressBar()
        lblExpiredBooks = New Label()
        prgExpiredBooks = New Guna.UI2.WinForms.Guna2ProgressBar()
        lblkliconose = New Label()
        prgInvalidBooks = New Guna.UI2.WinForms.Guna2ProgressBar()
        LinkLabel2 = New LinkLabel()
        nextexpirepanel = New FlowLayoutPanel()
        Guna2VScrollBar2 = New Guna.UI2.WinForms.Guna2VScrollBar()
        licencewarning = New PictureBox()
        Label29 = New Label()
        Label12 = New Label()
        LinkLabel3 = New LinkLabel()
        Guna2Button2 = New Guna.UI2.WinForms.Guna2Button()
        cmbPageSize = New Guna.UI2.WinForms.Guna2ComboBox()
        btnPreviousPage = New PictureBox()
        lblCurrentPage = New Guna.UI2.WinForms.Guna2Button()
        btnNextPage = New PictureBox()
        lblItemsInfo = New Label()
        Label11 = New Label()
        updatebtn = New Guna.UI2.WinForms.Guna2Button()
        Label45 = New Label()
        Panel1.SuspendLayout()
        orgpanel1.SuspendLayout()
        mydocpanel.SuspendLayout()
        mytaskpanel.SuspendLayout()
        Guna2Panel7.SuspendLayout()
        ShowNetBanner.SuspendLayout()
        slowpanel.SuspendLayout()
        CType(pictureBoxProfile, ComponentModel.ISupportInitialize).BeginInit()
        pnlMissingResultsAlert.SuspendLayout()
        CType(PictureBox6, ComponentModel.ISupportInitialize).BeginInit()
        CType(licencewarning, ComponentModel.ISupportInitialize).BeginInit()
        CType(btnPreviousPage, ComponentModel.ISupportInitialize).BeginInit()
        CType(btnNextPage, ComponentModel.ISupportInitialize).BeginInit()
        SuspendLayout()
        ' 
        ' forceLogoutTimer
        ' 
        forceLogoutTimer.Interval = 5000
        ' 
        ' ImageList1
        ' 
        ImageList1.ColorDepth = ColorDepth.Depth32Bit
        ImageList1.ImageSize = New Size(16, 16)
        ImageList1.TransparentColor = Color.Transparent
        ImageList1.Images.Add("folder", CType(resources.GetObject("ImageList1.folder"), Image))
        ImageList1.Images.Add("file", CType(resources.GetObject("ImageList1.file"), Image))
        ' 
        ' Guna2Button6
        ' 
        Guna2Button6.Anchor = AnchorStyles.Top Or AnchorStyles.Right
        Guna2Button6.BorderRadius = 9
        Guna2Button6.DisabledState.BorderColor = Color.DarkGray
        Guna2Button6.DisabledState.CustomBorderColor = Color.DarkGray
        Guna2Button6.DisabledState.FillColor = Color.FromArgb(CByte(169), CByte(169), CByte(169))
        Guna2Button6.DisabledState.ForeColor = Color.FromArgb(CByte(141), CByte(141), CByte(141))
        Guna2Button6.FillColor = Color.FromArgb(CByte(255), CByte(128), CByte(0))
        Guna2Button6.Font = New Font("Segoe UI", 9F)
        Guna2Button6.ForeColor = Color.White
        Guna2Button6.Location = New Point(620, 116)
        Guna2Button6.Name = "Guna2Button6"
        Guna2Button6.Size = New Size(118, 32)
        Guna2Button6.TabIndex = 0
        Guna2Button6.Text = "Show all"
        Guna2Button6.Visible = False
        ' 
        ' Panel1
        ' 
        Panel1.Anchor = AnchorStyles.Top Or AnchorStyles.Left Or AnchorStyles.Right
        Panel1.BackColor = Color.FromArgb(CByte(224), CByte(224), CByte(224))
        Panel1.Controls.Add(Label23)
        Panel1.Location = New Point(20, 114)
        Panel1.Name = "Panel1"
        Panel1.Size = New Size(720, 36)
        Panel1.TabIndex = 1
        Panel1.Visible = False
        ' 
        ' Label23
        ' 
        Label23.Anchor = AnchorStyles.Top Or AnchorStyles.Left Or AnchorStyles.Right
        Label23.BackColor = Color.Transparent
        Label23.Font = New Font("Segoe UI", 9.75F, FontStyle.Bold, GraphicsUnit.Point, CByte(238))
        Label23.ForeColor = Color.Black
        Label23.Location = New Point(8, 7)
        Label23.Name = "Label23"
        Label23.Size = New Size(580, 22)
        Label23.TabIndex = 2
        ' 
        ' orgpanel1
        ' 
        orgpanel1.Anchor = AnchorStyles.Bottom Or AnchorStyles.Right
        orgpanel1.Controls.Add(Label22)
        orgpanel1.Location = New Point(770, 700)
        orgpanel1.Name = "orgpanel1"
        orgpanel1.Size = New Size(300, 60)
        orgpanel1.TabIndex = 3
        orgpanel1.Visible = False
        ' 
        ' Label22
        ' 
        Label22.BackColor = Color.Transparent
        Label22.Font = New Font("Segoe UI", 9.75F, FontStyle.Regular, GraphicsUnit.Point, CByte(238))
        Label22.ForeColor = SystemColors.ControlDarkDark
        Label22.Location = New Point(0, 4)
        Label22.Name = "Label22"
        Label22.Size = New Size(300, 24)
        Label22.TabIndex = 4
        Label22.Text = "Licence is linked to your organization"
        ' 
        ' mydocpanel
        ' 
        mydocpanel.Anchor = AnchorStyles.Top Or AnchorStyles.Bottom Or AnchorStyles.Left Or AnchorStyles.Right
        mydocpanel.BorderRadius = 13
        mydocpanel.Controls.Add(Label18)
        mydocpanel.Controls.Add(LinkLabel6)
        mydocpanel.Controls.Add(TreeView1)
        mydocpanel.Controls.Add(uccontrolmain)
        mydocpanel.FillColor = Color.White
        mydocpanel.Location = New Point(20, 114)
        mydocpanel.Name = "mydocpanel"
        mydocpanel.Size = New Size(1050, 581)
        mydocpanel.TabIndex = 5
        mydocpanel.Visible = False
        ' 
        ' Label18
        ' 
        Label18.BackColor = Color.Transparent
        Label18.Font = New Font("Segoe UI Semibold", 15.75F, FontStyle.Bold, GraphicsUnit.Point, CByte(238))
        Label18.ForeColor = SystemColors.ControlDarkDark
        Label18.Location = New Point(12, 8)
        Label18.Name = "Label18"
        Label18.Size = New Size(200, 30)
        Label18.TabIndex = 6
        Label18.Text = "My documents"
        ' 
        ' LinkLabel6
        ' 
        LinkLabel6.Anchor = AnchorStyles.Top Or AnchorStyles.Right
        LinkLabel6.BackColor = Color.Transparent
        LinkLabel6.Font = New Font("Segoe UI", 12F, FontStyle.Regular, GraphicsUnit.Point, CByte(238))
        LinkLabel6.ForeColor = SystemColors.ControlDarkDark
        LinkLabel6.LinkColor = SystemColors.ControlDarkDark
        LinkLabel6.Location = New Point(850, 14)
        LinkLabel6.Name = "LinkLabel6"
        LinkLabel6.Size = New Size(190, 24)
        LinkLabel6.TabIndex = 7
        LinkLabel6.TabStop = True
        LinkLabel6.Text = "Back to members"
        LinkLabel6.TextAlign = ContentAlignment.MiddleRight
        ' 
        ' TreeView1
        ' 
        TreeView1.Anchor = AnchorStyles.Top Or AnchorStyles.Bottom Or AnchorStyles.Left
        TreeView1.BackColor = Color.White
        TreeView1.BorderStyle = BorderStyle.None
        TreeView1.Font = New Font("Segoe UI Semibold", 9.75F, FontStyle.Bold, GraphicsUnit.Point, CByte(238))
        TreeView1.ImageList = ImageList1
        TreeView1.Location = New Point(12, 48)
        TreeView1.Name = "TreeView1"
        TreeView1.Size = New Size(280, 520)
        TreeView1.TabIndex = 8
        ' 
        ' uccontrolmain
        ' 
        uccontrolmain.Anchor = AnchorStyles.Top Or AnchorStyles.Bottom Or AnchorStyles.Left Or AnchorStyles.Right
        uccontrolmain.AutoScroll = True
        uccontrolmain.Location = New Point(300, 48)
        uccontrolmain.Name = "uccontrolmain"
        uccontrolmain.Size = New Size(740, 525)
        uccontrolmain.TabIndex = 9
        ' 
        ' mytaskpanel
        ' 
        mytaskpanel.Anchor = AnchorStyles.Top Or AnchorStyles.Bottom Or AnchorStyles.Left Or AnchorStyles.Right
        mytaskpanel.BorderRadius = 13
        mytaskpanel.Controls.Add(Label17)
        mytaskpanel.Controls.Add(LinkLabel5)
        mytaskpanel.Controls.Add(Guna2Button8)
        mytaskpanel.Controls.Add(taskpanelfloat)
        mytaskpanel.FillColor = Color.White
        mytaskpanel.Location = New Point(20, 205)
        mytaskpanel.Name = "mytaskpanel"
        mytaskpanel.Size = New Size(720, 490)
        mytaskpanel.TabIndex = 10
        mytaskpanel.Visible = False
        ' 
        ' Label17
        ' 
        Label17.BackColor = Color.Transparent
        Label17.Font = New Font("Segoe UI Semibold", 15.75F, FontStyle.Bold, GraphicsUnit.Point, CByte(238))
        Label17.ForeColor = SystemColors.ControlDarkDark
        Label17.Location = New Point(12, 8)
        Label17.Name = "Label17"
        Label17.Size = New Size(200, 30)
        Label17.TabIndex = 11
        Label17.Text = "My tasks"
        ' 
        ' LinkLabel5
        ' 
        LinkLabel5.Anchor = AnchorStyles.Top Or AnchorStyles.Right
        LinkLabel5.BackColor = Color.Transparent
        LinkLabel5.Font = New Font("Segoe UI", 12F, FontStyle.Regular, GraphicsUnit.Point, CByte(238))
        LinkLabel5.ForeColor = SystemColors.ControlDarkDark
        LinkLabel5.LinkColor = SystemColors.ControlDarkDark
        LinkLabel5.Location = New Point(385, 14)
        LinkLabel5.Name = "LinkLabel5"
        LinkLabel5.Size = New Size(190, 24)
        LinkLabel5.TabIndex = 12
        LinkLabel5.TabStop = True
        LinkLabel5.Text = "Back to members"
        LinkLabel5.TextAlign = ContentAlignment.MiddleRight
        ' 
        ' Guna2Button8
        ' 
        Guna2Button8.Anchor = AnchorStyles.Top Or AnchorStyles.Right
        Guna2Button8.BorderRadius = 9
        Guna2Button8.DisabledState.BorderColor = Color.DarkGray
        Guna2Button8.DisabledState.CustomBorderColor = Color.DarkGray
        Guna2Button8.DisabledState.FillColor = Color.FromArgb(CByte(169), CByte(169), CByte(169))
        Guna2Button8.DisabledState.ForeColor = Color.FromArgb(CByte(141), CByte(141), CByte(141))
        Guna2Button8.FillColor = Color.FromArgb(CByte(255), CByte(128), CByte(0))
        Guna2Button8.Font = New Font("Segoe UI", 9F)
        Guna2Button8.ForeColor = Color.White
        Guna2Button8.Location = New Point(580, 6)
        Guna2Button8.Name = "Guna2Button8"
        Guna2Button8.Size = New Size(128, 36)
        Guna2Button8.TabIndex = 13
        Guna2Button8.Text = "New task"
        ' 
        ' taskpanelfloat
        ' 
        taskpanelfloat.Anchor = AnchorStyles.Top Or AnchorStyles.Bottom Or AnchorStyles.Left Or AnchorStyles.Right
        taskpanelfloat.AutoScroll = True
        taskpanelfloat.Location = New Point(0, 48)
        taskpanelfloat.Name = "taskpanelfloat"
        taskpanelfloat.Size = New Size(720, 442)
        taskpanelfloat.TabIndex = 14
        ' 
        ' database_load
        ' 
        database_load.Anchor = AnchorStyles.Top Or AnchorStyles.Bottom Or AnchorStyles.Left Or AnchorStyles.Right
        database_load.AutoScroll = True
        database_load.BackColor = Color.FromArgb(CByte(248), CByte(249), CByte(251))
        database_load.FlowDirection = FlowDirection.TopDown
        database_load.Location = New Point(20, 205)
        database_load.Name = "database_load"
        database_load.Size = New Size(702, 490)
        database_load.TabIndex = 15
        database_load.WrapContents = False
        ' 
        ' Guna2VScrollBar1
        ' 
        Guna2VScrollBar1.Anchor = AnchorStyles.Top Or AnchorStyles.Bottom Or AnchorStyles.Right
        Guna2VScrollBar1.Location = New Point(722, 205)
        Guna2VScrollBar1.Name = "Guna2VScrollBar1"
        Guna2VScrollBar1.Size = New Size(18, 490)
        Guna2VScrollBar1.TabIndex = 16
        ' 
        ' Guna2Panel7
        ' 
        Guna2Panel7.Anchor = AnchorStyles.Bottom Or AnchorStyles.Left Or AnchorStyles.Right
        Guna2Panel7.BorderRadius = 13
        Guna2Panel7.Controls.Add(log_list)
        Guna2Panel7.Controls.Add(log_close_btn)
        Guna2Panel7.Controls.Add(download_log)
        Guna2Panel7.Controls.Add(clearlog)
        Guna2Panel7.Controls.Add(sharelog)
        Guna2Panel7.Controls.Add(Label14)
        Guna2Panel7.Controls.Add(Label15)
        Guna2Panel7.Controls.Add(LinkLabel4)
        Guna2Panel7.Controls.Add(btnautosendemail)
        Guna2Panel7.FillColor = Color.White
        Guna2Panel7.Location = New Point(20, 505)
        Guna2Panel7.Name = "Guna2Panel7"
        Guna2Panel7.Size = New Size(720, 190)
        Guna2Panel7.TabIndex = 17
        ' 
        ' log_list
        ' 
        log_list.Anchor = AnchorStyles.Top Or AnchorStyles.Bottom Or AnchorStyles.Left Or AnchorStyles.Right
        log_list.BackColor = Color.WhiteSmoke
        log_list.BorderStyle = BorderStyle.None
        log_list.Font = New Font("Segoe UI", 9.75F, FontStyle.Regular, GraphicsUnit.Point, CByte(238))
        log_list.ForeColor = Color.FromArgb(CByte(64), CByte(64), CByte(64))
        log_list.FormattingEnabled = True
        log_list.ItemHeight = 17
        log_list.Location = New Point(12, 8)
        log_list.Name = "log_list"
        log_list.Size = New Size(628, 140)
        log_list.TabIndex = 18
        ' 
        ' log_close_btn
        ' 
        log_close_btn.Anchor = AnchorStyles.Top Or AnchorStyles.Right
        log_close_btn.BorderRadius = 9
        log_close_btn.DisabledState.BorderColor = Color.DarkGray
        log_close_btn.DisabledState.CustomBorderColor = Color.DarkGray
        log_close_btn.DisabledState.FillColor = Color.FromArgb(CByte(169), CByte(169), CByte(169))
        log_close_btn.DisabledState.ForeColor = Color.FromArgb(CByte(141), CByte(141), CByte(141))
        log_close_btn.FillColor = Color.Gainsboro
        log_close_btn.Font = New Font("Segoe UI", 9F)
        log_close_btn.ForeColor = Color.Black
        log_close_btn.Location = New Point(648, 8)
        log_close_btn.Name = "log_close_btn"
        log_close_btn.Size = New Size(50, 30)
        log_close_btn.TabIndex = 19
        log_close_btn.Text = "X"
        ToolTip1.SetToolTip(log_close_btn, "Close log")
        ' 
        ' download_log
        ' 
        download_log.Anchor = AnchorStyles.Top Or AnchorStyles.Right
        download_log.BorderRadius = 9
        download_log.DisabledState.BorderColor = Color.DarkGray
        download_log.DisabledState.CustomBorderColor = Color.DarkGray
        download_log.DisabledState.FillColor = Color.FromArgb(CByte(169), CByte(169), CByte(169))
        download_log.DisabledState.ForeColor = Color.FromArgb(CByte(141), CByte(141), CByte(141))
        download_log.FillColor = Color.Gainsboro
        download_log.Font = New Font("Segoe UI", 9F)
        download_log.ForeColor = Color.Black
        download_log.Location = New Point(648, 43)
        download_log.Name = "download_log"
        download_log.Size = New Size(50, 30)
        download_log.TabIndex = 20
        download_log.Text = "Save"
        ToolTip1.SetToolTip(download_log, "Save log")
        ' 
        ' clearlog
        ' 
        clearlog.Anchor = AnchorStyles.Top Or AnchorStyles.Right
        clearlog.BorderRadius = 9
        clearlog.DisabledState.BorderColor = Color.DarkGray
        clearlog.DisabledState.CustomBorderColor = Color.DarkGray
        clearlog.DisabledState.FillColor = Color.FromArgb(CByte(169), CByte(169), CByte(169))
        clearlog.DisabledState.ForeColor = Color.FromArgb(CByte(141), CByte(141), CByte(141))
        clearlog.FillColor = Color.Gainsboro
        clearlog.Font = New Font("Segoe UI", 9F)
        clearlog.ForeColor = Color.Black
        clearlog.Location = New Point(648, 78)
        clearlog.Name = "clearlog"
        clearlog.Size = New Size(50, 30)
        clearlog.TabIndex = 21
        clearlog.Text = "Clear"
        ToolTip1.SetToolTip(clearlog, "Clear log")
        ' 
        ' sharelog
        ' 
        sharelog.Anchor = AnchorStyles.Top Or AnchorStyles.Right
        sharelog.BorderRadius = 9
        sharelog.DisabledState.BorderColor = Color.DarkGray
        sharelog.DisabledState.CustomBorderColor = Color.DarkGray
        sharelog.DisabledState.FillColor = Color.FromArgb(CByte(169), CByte(169), CByte(169))
        sharelog.DisabledState.ForeColor = Color.FromArgb(CByte(141), CByte(141), CByte(141))
        sharelog.FillColor = Color.Gainsboro
        sharelog.Font = New Font("Segoe UI", 9F)
        sharelog.ForeColor = Color.Black
        sharelog.Location = New Point(648, 113)
        sharelog.Name = "sharelog"
        sharelog.Size = New Size(50, 30)
        sharelog.TabIndex = 22
        sharelog.Text = "Share"
        ToolTip1.SetToolTip(sharelog, "Send log by e-mail")
        ' 
        ' Label14
        ' 
        Label14.Anchor = AnchorStyles.Bottom Or AnchorStyles.Left
        Label14.BackColor = Color.Transparent
        Label14.Font = New Font("Segoe UI", 9.75F, FontStyle.Regular, GraphicsUnit.Point, CByte(238))
        Label14.ForeColor = SystemColors.ControlDarkDark
        Label14.Location = New Point(12, 158)
        Label14.Name = "Label14"
        Label14.Size = New Size(190, 21)
        Label14.TabIndex = 23
        Label14.Text = "Expiry report is sent to:"
        ' 
        ' Label15
        ' 
        Label15.Anchor = AnchorStyles.Bottom Or AnchorStyles.Left
        Label15.BackColor = Color.Transparent
        Label15.Font = New Font("Segoe UI", 9.75F, FontStyle.Bold, GraphicsUnit.Point, CByte(238))
        Label15.ForeColor = Color.Black
        Label15.Location = New Point(205, 158)
        Label15.Name = "Label15"
        Label15.Size = New Size(240, 21)
        Label15.TabIndex = 24
        ' 
        ' LinkLabel4
        ' 
        LinkLabel4.Anchor = AnchorStyles.Bottom Or AnchorStyles.Left
        LinkLabel4.BackColor = Color.Transparent
        LinkLabel4.Font = New Font("Segoe UI", 9.75F, FontStyle.Regular, GraphicsUnit.Point, CByte(238))
        LinkLabel4.ForeColor = SystemColors.ControlDarkDark
        LinkLabel4.LinkColor = Color.FromArgb(CByte(255), CByte(128), CByte(0))
        LinkLabel4.Location = New Point(450, 158)
        LinkLabel4.Name = "LinkLabel4"
        LinkLabel4.Size = New Size(65, 21)
        LinkLabel4.TabIndex = 25
        LinkLabel4.TabStop = True
        LinkLabel4.Text = "Change"
        ' 
        ' btnautosendemail
        ' 
        btnautosendemail.Anchor = AnchorStyles.Bottom Or AnchorStyles.Right
        btnautosendemail.BorderRadius = 9
        btnautosendemail.DisabledState.BorderColor = Color.DarkGray
        btnautosendemail.DisabledState.CustomBorderColor = Color.DarkGray
        btnautosendemail.DisabledState.FillColor = Color.FromArgb(CByte(169), CByte(169), CByte(169))
        btnautosendemail.DisabledState.ForeColor = Color.FromArgb(CByte(141), CByte(141), CByte(141))
        btnautosendemail.FillColor = Color.Gainsboro
        btnautosendemail.Font = New Font("Segoe UI", 9F)
        btnautosendemail.ForeColor = Color.Black
        btnautosendemail.Location = New Point(508, 153)
        btnautosendemail.Name = "btnautosendemail"
        btnautosendemail.Size = New Size(190, 30)
        btnautosendemail.TabIndex = 26
        btnautosendemail.Text = "Automatic e-mail sending"
        ' 
        ' Guna2Button9
        ' 
        Guna2Button9.BorderRadius = 9
        Guna2Button9.DisabledState.BorderColor = Color.DarkGray
        Guna2Button9.DisabledState.CustomBorderColor = Color.DarkGray
        Guna2Button9.DisabledState.FillColor = Color.FromArgb(CByte(169), CByte(169), CByte(169))
        Guna2Button9.DisabledState.ForeColor = Color.FromArgb(CByte(141), CByte(141), CByte(141))
        Guna2Button9.FillColor = Color.Transparent
        Guna2Button9.Font = New Font("Segoe UI", 9.75F, FontStyle.Bold, GraphicsUnit.Point, CByte(238))
        Guna2Button9.ForeColor = Color.Black
        Guna2Button9.Location = New Point(20, 12)
        Guna2Button9.Name = "Guna2Button9"
        Guna2Button9.Size = New Size(95, 40)
        Guna2Button9.TabIndex = 27
        Guna2Button9.Text = "Members"
        ' 
        ' t1
        ' 
        t1.BorderRadius = 3
        t1.FillColor = Color.FromArgb(CByte(255), CByte(128), CByte(0))
        t1.Location = New Point(20, 54)
        t1.Name = "t1"
        t1.Size = New Size(95, 4)
        t1.TabIndex = 28
        ' 
        ' Guna2Button11
        ' 
        Guna2Button11.BorderRadius = 9
        Guna2Button11.DisabledState.BorderColor = Color.DarkGray
        Guna2Button11.DisabledState.CustomBorderColor = Color.DarkGray
        Guna2Button11.DisabledState.FillColor = Color.FromArgb(CByte(169), CByte(169), CByte(169))
        Guna2Button11.DisabledState.ForeColor = Color.FromArgb(CByte(141), CByte(141), CByte(141))
        Guna2Button11.FillColor = Color.Transparent
        Guna2Button11.Font = New Font("Segoe UI", 9.75F, FontStyle.Bold, GraphicsUnit.Point, CByte(238))
        Guna2Button11.ForeColor = Color.Black
        Guna2Button11.Location = New Point(120, 12)
        Guna2Button11.Name = "Guna2Button11"
        Guna2Button11.Size = New Size(95, 40)
        Guna2Button11.TabIndex = 29
        Guna2Button11.Text = "Results"
        ' 
        ' t2
        ' 
        t2.BorderRadius = 3
        t2.FillColor = Color.FromArgb(CByte(255), CByte(128), CByte(0))
        t2.Location = New Point(120, 54)
        t2.Name = "t2"
        t2.Size = New Size(95, 4)
        t2.TabIndex = 30
        t2.Visible = False
        ' 
        ' Guna2Button12
        ' 
        Guna2Button12.BorderRadius = 9
        Guna2Button12.DisabledState.BorderColor = Color.DarkGray
        Guna2Button12.DisabledState.CustomBorderColor = Color.DarkGray
        Guna2Button12.DisabledState.FillColor = Color.FromArgb(CByte(169), CByte(169), CByte(169))
        Guna2Button12.DisabledState.ForeColor = Color.FromArgb(CByte(141), CByte(141), CByte(141))
        Guna2Button12.FillColor = Color.Transparent
        Guna2Button12.Font = New Font("Segoe UI", 9.75F, FontStyle.Bold, GraphicsUnit.Point, CByte(238))
        Guna2Button12.ForeColor = Color.Black
        Guna2Button12.Location = New Point(220, 12)
        Guna2Button12.Name = "Guna2Button12"
        Guna2Button12.Size = New Size(95, 40)
        Guna2Button12.TabIndex = 31
        Guna2Button12.Text = "Details"
        ' 
        ' t3
        ' 
        t3.BorderRadius = 3
        t3.FillColor = Color.FromArgb(CByte(255), CByte(128), CByte(0))
        t3.Location = New Point(220, 54)
        t3.Name = "t3"
        t3.Size = New Size(95, 4)
        t3.TabIndex = 32
        t3.Visible = False
        ' 
        ' Guna2Button13
        ' 
        Guna2Button13.BorderRadius = 9
        Guna2Button13.DisabledState.BorderColor = Color.DarkGray
        Guna2Button13.DisabledState.CustomBorderColor = Color.DarkGray
        Guna2Button13.DisabledState.FillColor = Color.FromArgb(CByte(169), CByte(169), CByte(169))
        Guna2Button13.DisabledState.ForeColor = Color.FromArgb(CByte(141), CByte(141), CByte(141))
        Guna2Button13.FillColor = Color.Transparent
        Guna2Button13.Font = New Font("Segoe UI", 9.75F, FontStyle.Bold, GraphicsUnit.Point, CByte(238))
        Guna2Button13.ForeColor = Color.Black
        Guna2Button13.Location = New Point(320, 12)
        Guna2Button13.Name = "Guna2Button13"
        Guna2Button13.Size = New Size(95, 40)
        Guna2Button13.TabIndex = 33
        Guna2Button13.Text = "Settings"
        ' 
        ' t4
        ' 
        t4.BorderRadius = 3
        t4.FillColor = Color.FromArgb(CByte(255), CByte(128), CByte(0))
        t4.Location = New Point(320, 54)
        t4.Name = "t4"
        t4.Size = New Size(95, 4)
        t4.TabIndex = 34
        t4.Visible = False
        ' 
        ' Guna2Button14
        ' 
        Guna2Button14.BorderRadius = 9
        Guna2Button14.DisabledState.BorderColor = Color.DarkGray
        Guna2Button14.DisabledState.CustomBorderColor = Color.DarkGray
        Guna2Button14.DisabledState.FillColor = Color.FromArgb(CByte(169), CByte(169), CByte(169))
        Guna2Button14.DisabledState.ForeColor = Color.FromArgb(CByte(141), CByte(141), CByte(141))
        Guna2Button14.FillColor = Color.Transparent
        Guna2Button14.Font = New Font("Segoe UI", 9.75F, FontStyle.Bold, GraphicsUnit.Point, CByte(238))
        Guna2Button14.ForeColor = Color.Black
        Guna2Button14.Location = New Point(420, 12)
        Guna2Button14.Name = "Guna2Button14"
        Guna2Button14.Size = New Size(95, 40)
        Guna2Button14.TabIndex = 35
        Guna2Button14.Text = "Logout"
        ' 
        ' ShowNetBanner
        ' 
        ShowNetBanner.Anchor = AnchorStyles.Top Or AnchorStyles.Left Or AnchorStyles.Right
        ShowNetBanner.BackColor = Color.MistyRose
        ShowNetBanner.Controls.Add(Label19)
        ShowNetBanner.Location = New Point(525, 6)
        ShowNetBanner.Name = "ShowNetBanner"
        ShowNetBanner.Size = New Size(235, 50)
        ShowNetBanner.TabIndex = 36
        ShowNetBanner.Visible = False
        ' 
        ' Label19
        ' 
        Label19.Anchor = AnchorStyles.Top Or AnchorStyles.Left Or AnchorStyles.Right
        Label19.BackColor = Color.Transparent
        Label19.Font = New Font("Segoe UI", 9F)
        Label19.ForeColor = Color.Black
        Label19.Image = Global.Sanitary_Book_Manager.My.Resources.Resources.ic_error
        Label19.ImageAlign = ContentAlignment.MiddleLeft
        Label19.Location = New Point(3, 3)
        Label19.Name = "Label19"
        Label19.Size = New Size(229, 44)
        Label19.TabIndex = 37
        Label19.TextAlign = ContentAlignment.MiddleLeft
        ' 
        ' slowpanel
        ' 
        slowpanel.Anchor = AnchorStyles.Top Or AnchorStyles.Left Or AnchorStyles.Right
        slowpanel.BackColor = Color.FromArgb(CByte(255), CByte(243), CByte(205))
        slowpanel.Controls.Add(Label20)
        slowpanel.Location = New Point(525, 6)
        slowpanel.Name = "slowpanel"
        slowpanel.Size = New Size(235, 50)
        slowpanel.TabIndex = 38
        slowpanel.Visible = False
        ' 
        ' Label20
        ' 
        Label20.Anchor = AnchorStyles.Top Or AnchorStyles.Left Or AnchorStyles.Right
        Label20.BackColor = Color.Transparent
        Label20.Font = New Font("Segoe UI", 9F)
        Label20.ForeColor = Color.Black
        Label20.Image = Global.Sanitary_Book_Manager.My.Resources.Resources.ic_warning
        Label20.ImageAlign = ContentAlignment.MiddleLeft
        Label20.Location = New Point(3, 3)
        Label20.Name = "Label20"
        Label20.Size = New Size(229, 44)
        Label20.TabIndex = 39
        Label20.TextAlign = ContentAlignment.MiddleLeft
        ' 
        ' Guna2Button10
        ' 
        Guna2Button10.Anchor = AnchorStyles.Top Or AnchorStyles.Right
        Guna2Button10.BorderRadius = 9
        Guna2Button10.DisabledState.BorderColor = Color.DarkGray
        Guna2Button10.DisabledState.CustomBorderColor = Color.DarkGray
        Guna2Button10.DisabledState.FillColor = Color.FromArgb(CByte(169), CByte(169), CByte(169))
        Guna2Button10.DisabledState.ForeColor = Color.FromArgb(CByte(141), CByte(141), CByte(141))
        Guna2Button10.FillColor = Color.Gainsboro
        Guna2Button10.Font = New Font("Segoe UI", 9F)
        Guna2Button10.ForeColor = Color.Black
        Guna2Button10.Location = New Point(770, 13)
        Guna2Button10.Name = "Guna2Button10"
        Guna2Button10.Size = New Size(80, 34)
        Guna2Button10.TabIndex = 40
        Guna2Button10.Text = "Feedback"
        ToolTip1.SetToolTip(Guna2Button10, "Dravevex Feedback")
        ' 
        ' lblusername
        ' 
        lblusername.Anchor = AnchorStyles.Top Or AnchorStyles.Right
        lblusername.BackColor = Color.Transparent
        lblusername.Font = New Font("Segoe UI Semibold", 12F, FontStyle.Bold, GraphicsUnit.Point, CByte(238))
        lblusername.ForeColor = SystemColors.ControlDarkDark
        lblusername.Location = New Point(855, 20)
        lblusername.Name = "lblusername"
        lblusername.Size = New Size(165, 24)
        lblusername.TabIndex = 41
        lblusername.Text = "Unknown user"
        lblusername.TextAlign = ContentAlignment.MiddleRight
        ' 
        ' pictureBoxProfile
        ' 
        pictureBoxProfile.Anchor = AnchorStyles.Top Or AnchorStyles.Right
        pictureBoxProfile.BackColor = Color.Transparent
        pictureBoxProfile.ImageRotate = 0F
        pictureBoxProfile.Location = New Point(1026, 8)
        pictureBoxProfile.Name = "pictureBoxProfile"
        pictureBoxProfile.ShadowDecoration.Mode = Guna.UI2.WinForms.Enums.ShadowMode.Circle
        pictureBoxProfile.Size = New Size(44, 44)
        pictureBoxProfile.SizeMode = PictureBoxSizeMode.Zoom
        pictureBoxProfile.TabIndex = 42
        pictureBoxProfile.TabStop = False
        ' 
        ' refreshbutton
        ' 
        refreshbutton.DisabledState.BorderColor = Color.DarkGray
        refreshbutton.DisabledState.CustomBorderColor = Color.DarkGray
        refreshbutton.DisabledState.FillColor = Color.FromArgb(CByte(169), CByte(169), CByte(169))
        refreshbutton.DisabledState.ForeColor = Color.FromArgb(CByte(141), CByte(141), CByte(141))
        refreshbutton.FillColor = Color.Transparent
        refreshbutton.Font = New Font("Segoe UI", 12F, FontStyle.Regular, GraphicsUnit.Point, CByte(238))
        refreshbutton.ForeColor = SystemColors.ControlDarkDark
        refreshbutton.Location = New Point(20, 70)
        refreshbutton.Name = "refreshbutton"
        refreshbutton.Size = New Size(110, 34)
        refreshbutton.TabIndex = 43
        refreshbutton.Text = "All members"
        ToolTip1.SetToolTip(refreshbutton, "Show and reload all members")
        ' 
        ' tab1
        ' 
        tab1.BorderRadius = 3
        tab1.FillColor = Color.FromArgb(CByte(255), CByte(128), CByte(0))
        tab1.Location = New Point(20, 106)
        tab1.Name = "tab1"
        tab1.Size = New Size(110, 3)
        tab1.TabIndex = 44
        ' 
        ' label2da
        ' 
        label2da.BackColor = Color.Transparent
        label2da.Cursor = Cursors.Hand
        label2da.Font = New Font("Segoe UI", 12F, FontStyle.Regular, GraphicsUnit.Point, CByte(238))
        label2da.ForeColor = SystemColors.ControlDarkDark
        label2da.Location = New Point(140, 76)
        label2da.Name = "label2da"
        label2da.Size = New Size(90, 23)
        label2da.TabIndex = 45
        label2da.Text = "Expired"
        label2da.TextAlign = ContentAlignment.MiddleCenter
        ' 
        ' tab2
        ' 
        tab2.BorderRadius = 3
        tab2.FillColor = Color.FromArgb(CByte(255), CByte(128), CByte(0))
        tab2.Location = New Point(140, 106)
        tab2.Name = "tab2"
        tab2.Size = New Size(90, 3)
        tab2.TabIndex = 46
        tab2.Visible = False
        ' 
        ' label3da
        ' 
        label3da.BackColor = Color.Transparent
        label3da.Cursor = Cursors.Hand
        label3da.Font = New Font("Segoe UI", 12F, FontStyle.Regular, GraphicsUnit.Point, CByte(238))
        label3da.ForeColor = SystemColors.ControlDarkDark
        label3da.Location = New Point(240, 76)
        label3da.Name = "label3da"
        label3da.Size = New Size(100, 23)
        label3da.TabIndex = 47
        label3da.Text = "< 30 days"
        label3da.TextAlign = ContentAlignment.MiddleCenter
        ' 
        ' tab3
        ' 
        tab3.BorderRadius = 3
        tab3.FillColor = Color.FromArgb(CByte(255), CByte(128), CByte(0))
        tab3.Location = New Point(240, 106)
        tab3.Name = "tab3"
        tab3.Size = New Size(100, 3)
        tab3.TabIndex = 48
        tab3.Visible = False
        ' 
        ' Label21
        ' 
        Label21.BackColor = Color.Transparent
        Label21.Cursor = Cursors.Hand
        Label21.Font = New Font("Segoe UI", 12F, FontStyle.Regular, GraphicsUnit.Point, CByte(238))
        Label21.ForeColor = SystemColors.ControlDarkDark
        Label21.Location = New Point(350, 76)
        Label21.Name = "Label21"
        Label21.Size = New Size(80, 23)
        Label21.TabIndex = 49
        Label21.Text = "Invalid"
        Label21.TextAlign = ContentAlignment.MiddleCenter
        ' 
        ' t6
        ' 
        t6.BorderRadius = 3
        t6.FillColor = Color.FromArgb(CByte(255), CByte(128), CByte(0))
        t6.Location = New Point(350, 106)
        t6.Name = "t6"
        t6.Size = New Size(80, 3)
        t6.TabIndex = 50
        t6.Visible = False
        ' 
        ' tab4a
        ' 
        tab4a.BackColor = Color.Transparent
        tab4a.Cursor = Cursors.Hand
        tab4a.Font = New Font("Segoe UI", 12F, FontStyle.Regular, GraphicsUnit.Point, CByte(238))
        tab4a.ForeColor = SystemColors.ControlDarkDark
        tab4a.Location = New Point(440, 76)
        tab4a.Name = "tab4a"
        tab4a.Size = New Size(90, 23)
        tab4a.TabIndex = 51
        tab4a.Text = "My tasks"
        tab4a.TextAlign = ContentAlignment.MiddleCenter
        ' 
        ' tab4
        ' 
        tab4.BorderRadius = 3
        tab4.FillColor = Color.FromArgb(CByte(255), CByte(128), CByte(0))
        tab4.Location = New Point(440, 106)
        tab4.Name = "tab4"
        tab4.Size = New Size(90, 3)
        tab4.TabIndex = 52
        tab4.Visible = False
        ' 
        ' Label3
        ' 
        Label3.BackColor = Color.Transparent
        Label3.Cursor = Cursors.Hand
        Label3.Font = New Font("Segoe UI", 12F, FontStyle.Regular, GraphicsUnit.Point, CByte(238))
        Label3.ForeColor = SystemColors.ControlDarkDark
        Label3.Location = New Point(540, 76)
        Label3.Name = "Label3"
        Label3.Size = New Size(110, 23)
        Label3.TabIndex = 53
        Label3.Text = "Documents"
        Label3.TextAlign = ContentAlignment.MiddleCenter
        ' 
        ' tab5
        ' 
        tab5.BorderRadius = 3
        tab5.FillColor = Color.FromArgb(CByte(255), CByte(128), CByte(0))
        tab5.Location = New Point(540, 106)
        tab5.Name = "tab5"
        tab5.Size = New Size(110, 3)
        tab5.TabIndex = 54
        tab5.Visible = False
        ' 
        ' pnlMissingResultsAlert
        ' 
        pnlMissingResultsAlert.Anchor = AnchorStyles.Top Or AnchorStyles.Left Or AnchorStyles.Right
        pnlMissingResultsAlert.BorderColor = Color.FromArgb(CByte(255), CByte(128), CByte(0))
        pnlMissingResultsAlert.BorderRadius = 9
        pnlMissingResultsAlert.BorderThickness = 1
        pnlMissingResultsAlert.Controls.Add(PictureBox6)
        pnlMissingResultsAlert.Controls.Add(lblMissingResultsAlert)
        pnlMissingResultsAlert.FillColor = Color.FromArgb(CByte(255), CByte(247), CByte(237))
        pnlMissingResultsAlert.Location = New Point(20, 114)
        pnlMissingResultsAlert.Name = "pnlMissingResultsAlert"
        pnlMissingResultsAlert.Size = New Size(720, 36)
        pnlMissingResultsAlert.TabIndex = 55
        pnlMissingResultsAlert.Visible = False
        ' 
        ' PictureBox6
        ' 
        PictureBox6.BackColor = Color.Transparent
        PictureBox6.Image = Global.Sanitary_Book_Manager.My.Resources.Resources.ic_warning
        PictureBox6.Location = New Point(8, 6)
        PictureBox6.Name = "PictureBox6"
        PictureBox6.Size = New Size(24, 24)
        PictureBox6.SizeMode = PictureBoxSizeMode.Zoom
        PictureBox6.TabIndex = 56
        PictureBox6.TabStop = False
        ' 
        ' lblMissingResultsAlert
        ' 
        lblMissingResultsAlert.Anchor = AnchorStyles.Top Or AnchorStyles.Left Or AnchorStyles.Right
        lblMissingResultsAlert.BackColor = Color.Transparent
        lblMissingResultsAlert.Font = New Font("Segoe UI", 9.75F, FontStyle.Regular, GraphicsUnit.Point, CByte(238))
        lblMissingResultsAlert.ForeColor = Color.FromArgb(CByte(64), CByte(64), CByte(64))
        lblMissingResultsAlert.Location = New Point(40, 7)
        lblMissingResultsAlert.Name = "lblMissingResultsAlert"
        lblMissingResultsAlert.Size = New Size(670, 22)
        lblMissingResultsAlert.TabIndex = 57
        ' 
        ' Guna2Button1
        ' 
        Guna2Button1.BorderRadius = 9
        Guna2Button1.DisabledState.BorderColor = Color.DarkGray
        Guna2Button1.DisabledState.CustomBorderColor = Color.DarkGray
        Guna2Button1.DisabledState.FillColor = Color.FromArgb(CByte(169), CByte(169), CByte(169))
        Guna2Button1.DisabledState.ForeColor = Color.FromArgb(CByte(141), CByte(141), CByte(141))
        Guna2Button1.FillColor = Color.FromArgb(CByte(255), CByte(128), CByte(0))
        Guna2Button1.Font = New Font("Segoe UI", 9F)
        Guna2Button1.ForeColor = Color.White
        Guna2Button1.Location = New Point(23, 155)
        Guna2Button1.Name = "Guna2Button1"
        Guna2Button1.Size = New Size(100, 40)
        Guna2Button1.TabIndex = 58
        Guna2Button1.Text = "Add employee"
        ' 
        ' Guna2Button3
        ' 
        Guna2Button3.BorderRadius = 9
        Guna2Button3.DisabledState.BorderColor = Color.DarkGray
        Guna2Button3.DisabledState.CustomBorderColor = Color.DarkGray
        Guna2Button3.DisabledState.FillColor = Color.FromArgb(CByte(169), CByte(169), CByte(169))
        Guna2Button3.DisabledState.ForeColor = Color.FromArgb(CByte(141), CByte(141), CByte(141))
        Guna2Button3.FillColor = Color.Gainsboro
        Guna2Button3.Font = New Font("Segoe UI", 9F)
        Guna2Button3.ForeColor = Color.Black
        Guna2Button3.Location = New Point(132, 155)
        Guna2Button3.Name = "Guna2Button3"
        Guna2Button3.Size = New Size(130, 40)
        Guna2Button3.TabIndex = 59
        Guna2Button3.Text = "Export PDF"
        ' 
        ' Guna2Button4
        ' 
        Guna2Button4.BorderRadius = 9
        Guna2Button4.DisabledState.BorderColor = Color.DarkGray
        Guna2Button4.DisabledState.CustomBorderColor = Color.DarkGray
        Guna2Button4.DisabledState.FillColor = Color.FromArgb(CByte(169), CByte(169), CByte(169))
        Guna2Button4.DisabledState.ForeColor = Color.FromArgb(CByte(141), CByte(141), CByte(141))
        Guna2Button4.FillColor = Color.Gainsboro
        Guna2Button4.Font = New Font("Segoe UI", 9F)
        Guna2Button4.ForeColor = Color.Black
        Guna2Button4.Location = New Point(271, 155)
        Guna2Button4.Name = "Guna2Button4"
        Guna2Button4.Size = New Size(115, 40)
        Guna2Button4.TabIndex = 60
        Guna2Button4.Text = "Export CSV"
        ' 
        ' btnsendalert
        ' 
        btnsendalert.BorderRadius = 9
        btnsendalert.DisabledState.BorderColor = Color.DarkGray
        btnsendalert.DisabledState.CustomBorderColor = Color.DarkGray
        btnsendalert.DisabledState.FillColor = Color.FromArgb(CByte(169), CByte(169), CByte(169))
        btnsendalert.DisabledState.ForeColor = Color.FromArgb(CByte(141), CByte(141), CByte(141))
        btnsendalert.FillColor = Color.FromArgb(CByte(255), CByte(128), CByte(0))
        btnsendalert.Font = New Font("Segoe UI", 9F)
        btnsendalert.ForeColor = Color.White
        btnsendalert.Location = New Point(288, 155)
        btnsendalert.Name = "btnsendalert"
        btnsendalert.Size = New Size(160, 40)
        btnsendalert.TabIndex = 61
        btnsendalert.Text = "Send expiry e-mails"
        btnsendalert.Visible = False
        ' 
        ' Guna2Button7
        ' 
        Guna2Button7.BorderRadius = 9
        Guna2Button7.DisabledState.BorderColor = Color.DarkGray
        Guna2Button7.DisabledState.CustomBorderColor = Color.DarkGray
        Guna2Button7.DisabledState.FillColor = Color.FromArgb(CByte(169), CByte(169), CByte(169))
        Guna2Button7.DisabledState.ForeColor = Color.FromArgb(CByte(141), CByte(141), CByte(141))
        Guna2Button7.FillColor = Color.FromArgb(CByte(255), CByte(128), CByte(0))
        Guna2Button7.Font = New Font("Segoe UI", 9F)
        Guna2Button7.ForeColor = Color.White
        Guna2Button7.Location = New Point(288, 155)
        Guna2Button7.Name = "Guna2Button7"
        Guna2Button7.Size = New Size(160, 40)
        Guna2Button7.TabIndex = 62
        Guna2Button7.Text = "Send expiry e-mails"
        Guna2Button7.Visible = False
        ' 
        ' Guna2Button15
        ' 
        Guna2Button15.Anchor = AnchorStyles.Top Or AnchorStyles.Right
        Guna2Button15.BorderRadius = 9
        Guna2Button15.DisabledState.BorderColor = Color.DarkGray
        Guna2Button15.DisabledState.CustomBorderColor = Color.DarkGray
        Guna2Button15.DisabledState.FillColor = Color.FromArgb(CByte(169), CByte(169), CByte(169))
        Guna2Button15.DisabledState.ForeColor = Color.FromArgb(CByte(141), CByte(141), CByte(141))
        Guna2Button15.FillColor = Color.Gainsboro
        Guna2Button15.Font = New Font("Segoe UI", 9F)
        Guna2Button15.ForeColor = Color.Black
        Guna2Button15.Location = New Point(490, 155)
        Guna2Button15.Name = "Guna2Button15"
        Guna2Button15.Size = New Size(120, 40)
        Guna2Button15.TabIndex = 63
        Guna2Button15.Text = "New examination"
        ToolTip1.SetToolTip(Guna2Button15, "New sanitary examination for the selected member")
        ' 
        ' Guna2Button5
        ' 
        Guna2Button5.Anchor = AnchorStyles.Top Or AnchorStyles.Right
        Guna2Button5.BorderRadius = 9
        Guna2Button5.DisabledState.BorderColor = Color.DarkGray
        Guna2Button5.DisabledState.CustomBorderColor = Color.DarkGray
        Guna2Button5.DisabledState.FillColor = Color.FromArgb(CByte(169), CByte(169), CByte(169))
        Guna2Button5.DisabledState.ForeColor = Color.FromArgb(CByte(141), CByte(141), CByte(141))
        Guna2Button5.FillColor = Color.Gainsboro
        Guna2Button5.Font = New Font("Segoe UI", 9F)
        Guna2Button5.ForeColor = Color.Black
        Guna2Button5.Location = New Point(620, 155)
        Guna2Button5.Name = "Guna2Button5"
        Guna2Button5.Size = New Size(120, 40)
        Guna2Button5.TabIndex = 64
        Guna2Button5.Text = "Sort A-Z"
        ToolTip1.SetToolTip(Guna2Button5, "Sort by name")
        ' 
        ' search_txt
        ' 
        search_txt.Anchor = AnchorStyles.Top Or AnchorStyles.Right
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
        search_txt.IconLeft = Global.Sanitary_Book_Manager.My.Resources.Resources.icons8_search_26px
        search_txt.Location = New Point(770, 70)
        search_txt.Name = "search_txt"
        search_txt.PlaceholderText = "Search name, e-mail or phone"
        search_txt.Size = New Size(300, 36)
        search_txt.TabIndex = 65
        ' 
        ' Label13
        ' 
        Label13.Anchor = AnchorStyles.Top Or AnchorStyles.Right
        Label13.BackColor = Color.Transparent
        Label13.Font = New Font("Segoe UI Semibold", 12F, FontStyle.Bold, GraphicsUnit.Point, CByte(238))
        Label13.ForeColor = SystemColors.ControlDarkDark
        Label13.Location = New Point(770, 114)
        Label13.Name = "Label13"
        Label13.Size = New Size(300, 24)
        Label13.TabIndex = 66
        Label13.Text = "Books: total, valid, expired, invalid"
        ' 
        ' lblTotalBooks
        ' 
        lblTotalBooks.Anchor = AnchorStyles.Top Or AnchorStyles.Right
        lblTotalBooks.BackColor = Color.Transparent
        lblTotalBooks.Font = New Font("Segoe UI Semibold", 15.75F, FontStyle.Bold, GraphicsUnit.Point, CByte(238))
        lblTotalBooks.ForeColor = Color.Black
        lblTotalBooks.Location = New Point(770, 140)
        lblTotalBooks.Name = "lblTotalBooks"
        lblTotalBooks.Size = New Size(300, 30)
        lblTotalBooks.TabIndex = 67
        lblTotalBooks.Text = "0"
        ToolTip1.SetToolTip(lblTotalBooks, "Total books")
        ' 
        ' lblValidBooks
        ' 
        lblValidBooks.Anchor = AnchorStyles.Top Or AnchorStyles.Right
        lblValidBooks.BackColor = Color.Transparent
        lblValidBooks.Font = New Font("Segoe UI Semibold", 12F, FontStyle.Bold, GraphicsUnit.Point, CByte(238))
        lblValidBooks.ForeColor = Color.SeaGreen
        lblValidBooks.Location = New Point(770, 174)
        lblValidBooks.Name = "lblValidBooks"
        lblValidBooks.Size = New Size(120, 24)
        lblValidBooks.TabIndex = 68
        lblValidBooks.Text = "0 (0%)"
        ToolTip1.SetToolTip(lblValidBooks, "Valid books")
        ' 
        ' prgValidBooks
        ' 
        prgValidBooks.Anchor = AnchorStyles.Top Or AnchorStyles.Right
        prgValidBooks.Location = New Point(895, 181)
        prgValidBooks.Name = "prgValidBooks"
        prgValidBooks.Size = New Size(175, 10)
        prgValidBooks.TabIndex = 69
        prgValidBooks.Text = "Guna2ProgressBar1"
        prgValidBooks.TextRenderingHint = Drawing.Text.TextRenderingHint.SystemDefault
        ' 
        ' lblExpiredBooks
        ' 
        lblExpiredBooks.Anchor = AnchorStyles.Top Or AnchorStyles.Right
        lblExpiredBooks.BackColor = Color.Transparent
        lblExpiredBooks.Font = New Font("Segoe UI Semibold", 12F, FontStyle.Bold, GraphicsUnit.Point, CByte(238))
        lblExpiredBooks.ForeColor = Color.FromArgb(CByte(255), CByte(128), CByte(0))
        lblExpiredBooks.Location = New Point(770, 202)
        lblExpiredBooks.Name = "lblExpiredBooks"
        lblExpiredBooks.Size = New Size(120, 24)
        lblExpiredBooks.TabIndex = 70
        lblExpiredBooks.Text = "0 (0%)"
        ToolTip1.SetToolTip(lblExpiredBooks, "Expired books")
        ' 
        ' prgExpiredBooks
        ' 
        prgExpiredBooks.Anchor = AnchorStyles.Top Or AnchorStyles.Right
        prgExpiredBooks.Location = New Point(895, 209)
        prgExpiredBooks.Name = "prgExpiredBooks"
        prgExpiredBooks.Size = New Size(175, 10)
        prgExpiredBooks.TabIndex = 71
        prgExpiredBooks.Text = "Guna2ProgressBar1"
        prgExpiredBooks.TextRenderingHint = Drawing.Text.TextRenderingHint.SystemDefault
        ' 
        ' lblkliconose
        ' 
        lblkliconose.Anchor = AnchorStyles.Top Or AnchorStyles.Right
        lblkliconose.BackColor = Color.Transparent
        lblkliconose.Font = New Font("Segoe UI Semibold", 12F, FontStyle.Bold, GraphicsUnit.Point, CByte(238))
        lblkliconose.ForeColor = Color.Firebrick
        lblkliconose.Location = New Point(770, 230)
        lblkliconose.Name = "lblkliconose"
        lblkliconose.Size = New Size(120, 24)
        lblkliconose.TabIndex = 72
        lblkliconose.Text = "0 (0%)"
        ToolTip1.SetToolTip(lblkliconose, "Invalid books")
        ' 
        ' prgInvalidBooks
        ' 
        prgInvalidBooks.Anchor = AnchorStyles.Top Or AnchorStyles.Right
        prgInvalidBooks.Location = New Point(895, 237)
        prgInvalidBooks.Name = "prgInvalidBooks"
        prgInvalidBooks.Size = New Size(175, 10)
        prgInvalidBooks.TabIndex = 73
        prgInvalidBooks.Text = "Guna2ProgressBar1"
        prgInvalidBooks.TextRenderingHint = Drawing.Text.TextRenderingHint.SystemDefault
        ' 
        ' LinkLabel2
        ' 
        LinkLabel2.Anchor = AnchorStyles.Top Or AnchorStyles.Right
        LinkLabel2.BackColor = Color.Transparent
        LinkLabel2.Font = New Font("Segoe UI", 12F, FontStyle.Regular, GraphicsUnit.Point, CByte(238))
        LinkLabel2.ForeColor = SystemColors.ControlDarkDark
        LinkLabel2.LinkColor = SystemColors.ControlDarkDark
        LinkLabel2.Location = New Point(770, 264)
        LinkLabel2.Name = "LinkLabel2"
        LinkLabel2.Size = New Size(300, 21)
        LinkLabel2.TabIndex = 74
        LinkLabel2.TabStop = True
        LinkLabel2.Text = "Expiring within 30 days"
        ' 
        ' nextexpirepanel
        ' 
        nextexpirepanel.Anchor = AnchorStyles.Top Or AnchorStyles.Bottom Or AnchorStyles.Right
        nextexpirepanel.AutoScroll = True
        nextexpirepanel.FlowDirection = FlowDirection.TopDown
        nextexpirepanel.Location = New Point(770, 290)
        nextexpirepanel.Name = "nextexpirepanel"
        nextexpirepanel.Size = New Size(285, 403)
        nextexpirepanel.TabIndex = 75
        nextexpirepanel.WrapContents = False
        ' 
        ' Guna2VScrollBar2
        ' 
        Guna2VScrollBar2.Anchor = AnchorStyles.Top Or AnchorStyles.Bottom Or AnchorStyles.Right
        Guna2VScrollBar2.Location = New Point(1055, 290)
        Guna2VScrollBar2.Name = "Guna2VScrollBar2"
        Guna2VScrollBar2.Size = New Size(15, 403)
        Guna2VScrollBar2.TabIndex = 76
        ' 
        ' licencewarning
        ' 
        licencewarning.Anchor = AnchorStyles.Bottom Or AnchorStyles.Right
        licencewarning.BackColor = Color.Transparent
        licencewarning.Image = Global.Sanitary_Book_Manager.My.Resources.Resources.ic_error
        licencewarning.Location = New Point(770, 702)
        licencewarning.Name = "licencewarning"
        licencewarning.Size = New Size(24, 24)
        licencewarning.SizeMode = PictureBoxSizeMode.Zoom
        licencewarning.TabIndex = 77
        licencewarning.TabStop = False
        licencewarning.Visible = False
        ' 
        ' Label29
        ' 
        Label29.Anchor = AnchorStyles.Bottom Or AnchorStyles.Right
        Label29.BackColor = Color.Transparent
        Label29.Font = New Font("Segoe UI", 9.75F, FontStyle.Regular, GraphicsUnit.Point, CByte(238))
        Label29.ForeColor = Color.Black
        Label29.Location = New Point(798, 704)
        Label29.Name = "Label29"
        Label29.Size = New Size(272, 21)
        Label29.TabIndex = 78
        Label29.Text = "N/A"
        ToolTip1.SetToolTip(Label29, "Licence valid until")
        ' 
        ' Label12
        ' 
        Label12.Anchor = AnchorStyles.Bottom Or AnchorStyles.Right
        Label12.BackColor = Color.Transparent
        Label12.Font = New Font("Segoe UI", 9.75F, FontStyle.Bold, GraphicsUnit.Point, CByte(238))
        Label12.ForeColor = Color.Black
        Label12.Location = New Point(770, 732)
        Label12.Name = "Label12"
        Label12.Size = New Size(50, 21)
        Label12.TabIndex = 79
        Label12.Text = "365"
        ToolTip1.SetToolTip(Label12, "Licence days left")
        ' 
        ' LinkLabel3
        ' 
        LinkLabel3.Anchor = AnchorStyles.Bottom Or AnchorStyles.Right
        LinkLabel3.BackColor = Color.Transparent
        LinkLabel3.Font = New Font("Segoe UI", 9.75F, FontStyle.Regular, GraphicsUnit.Point, CByte(238))
        LinkLabel3.ForeColor = SystemColors.ControlDarkDark
        LinkLabel3.LinkColor = Color.FromArgb(CByte(255), CByte(128), CByte(0))
        LinkLabel3.Location = New Point(820, 732)
        LinkLabel3.Name = "LinkLabel3"
        LinkLabel3.Size = New Size(110, 21)
        LinkLabel3.TabIndex = 80
        LinkLabel3.TabStop = True
        LinkLabel3.Text = "View licence"
        ' 
        ' Guna2Button2
        ' 
        Guna2Button2.Anchor = AnchorStyles.Bottom Or AnchorStyles.Right
        Guna2Button2.BorderRadius = 9
        Guna2Button2.DisabledState.BorderColor = Color.DarkGray
        Guna2Button2.DisabledState.CustomBorderColor = Color.DarkGray
        Guna2Button2.DisabledState.FillColor = Color.FromArgb(CByte(169), CByte(169), CByte(169))
        Guna2Button2.DisabledState.ForeColor = Color.FromArgb(CByte(141), CByte(141), CByte(141))
        Guna2Button2.FillColor = Color.FromArgb(CByte(255), CByte(128), CByte(0))
        Guna2Button2.Font = New Font("Segoe UI", 9F)
        Guna2Button2.ForeColor = Color.White
        Guna2Button2.Location = New Point(960, 727)
        Guna2Button2.Name = "Guna2Button2"
        Guna2Button2.Size = New Size(110, 30)
        Guna2Button2.TabIndex = 81
        Guna2Button2.Text = "Renew licence"
        ' 
        ' cmbPageSize
        ' 
        cmbPageSize.Anchor = AnchorStyles.Bottom Or AnchorStyles.Left
        cmbPageSize.BackColor = Color.Transparent
        cmbPageSize.DrawMode = DrawMode.OwnerDrawFixed
        cmbPageSize.DropDownStyle = ComboBoxStyle.DropDownList
        cmbPageSize.FocusedColor = Color.FromArgb(CByte(94), CByte(148), CByte(255))
        cmbPageSize.FocusedState.BorderColor = Color.FromArgb(CByte(94), CByte(148), CByte(255))
        cmbPageSize.Font = New Font("Segoe UI", 9.75F, FontStyle.Regular, GraphicsUnit.Point, CByte(238))
        cmbPageSize.ForeColor = Color.Black
        cmbPageSize.ItemHeight = 24
        cmbPageSize.Location = New Point(20, 702)
        cmbPageSize.Name = "cmbPageSize"
        cmbPageSize.Size = New Size(80, 30)
        cmbPageSize.TabIndex = 82
        ToolTip1.SetToolTip(cmbPageSize, "Rows per page")
        ' 
        ' btnPreviousPage
        ' 
        btnPreviousPage.Anchor = AnchorStyles.Bottom Or AnchorStyles.Left
        btnPreviousPage.BackColor = Color.Gainsboro
        btnPreviousPage.Cursor = Cursors.Hand
        btnPreviousPage.Image = CType(resources.GetObject("btnPreviousPage.Image"), Image)
        btnPreviousPage.Location = New Point(110, 705)
        btnPreviousPage.Name = "btnPreviousPage"
        btnPreviousPage.Size = New Size(26, 26)
        btnPreviousPage.SizeMode = PictureBoxSizeMode.CenterImage
        btnPreviousPage.TabIndex = 83
        btnPreviousPage.TabStop = False
        ToolTip1.SetToolTip(btnPreviousPage, "Previous page")
        ' 
        ' lblCurrentPage
        ' 
        lblCurrentPage.Anchor = AnchorStyles.Bottom Or AnchorStyles.Left
        lblCurrentPage.BorderRadius = 9
        lblCurrentPage.DisabledState.BorderColor = Color.DarkGray
        lblCurrentPage.DisabledState.CustomBorderColor = Color.DarkGray
        lblCurrentPage.DisabledState.FillColor = Color.FromArgb(CByte(169), CByte(169), CByte(169))
        lblCurrentPage.DisabledState.ForeColor = Color.FromArgb(CByte(141), CByte(141), CByte(141))
        lblCurrentPage.FillColor = Color.White
        lblCurrentPage.Font = New Font("Segoe UI", 9.75F, FontStyle.Bold, GraphicsUnit.Point, CByte(238))
        lblCurrentPage.ForeColor = Color.Black
        lblCurrentPage.Location = New Point(142, 702)
        lblCurrentPage.Name = "lblCurrentPage"
        lblCurrentPage.Size = New Size(36, 32)
        lblCurrentPage.TabIndex = 84
        lblCurrentPage.Text = "1"
        ' 
        ' btnNextPage
        ' 
        btnNextPage.Anchor = AnchorStyles.Bottom Or AnchorStyles.Left
        btnNextPage.BackColor = Color.Gainsboro
        btnNextPage.Cursor = Cursors.Hand
        btnNextPage.Image = CType(resources.GetObject("btnNextPage.Image"), Image)
        btnNextPage.Location = New Point(184, 705)
        btnNextPage.Name = "btnNextPage"
        btnNextPage.Size = New Size(26, 26)
        btnNextPage.SizeMode = PictureBoxSizeMode.CenterImage
        btnNextPage.TabIndex = 85
        btnNextPage.TabStop = False
        ToolTip1.SetToolTip(btnNextPage, "Next page")
        ' 
        ' lblItemsInfo
        ' 
        lblItemsInfo.Anchor = AnchorStyles.Bottom Or AnchorStyles.Left
        lblItemsInfo.BackColor = Color.Transparent
        lblItemsInfo.Font = New Font("Segoe UI", 9.75F, FontStyle.Regular, GraphicsUnit.Point, CByte(238))
        lblItemsInfo.ForeColor = SystemColors.ControlDarkDark
        lblItemsInfo.Location = New Point(220, 708)
        lblItemsInfo.Name = "lblItemsInfo"
        lblItemsInfo.Size = New Size(200, 21)
        lblItemsInfo.TabIndex = 86
        lblItemsInfo.Text = "0 of 0 items"
        ' 
        ' Label11
        ' 
        Label11.Anchor = AnchorStyles.Bottom Or AnchorStyles.Left
        Label11.BackColor = Color.Transparent
        Label11.Font = New Font("Segoe UI", 9.75F, FontStyle.Regular, GraphicsUnit.Point, CByte(238))
        Label11.ForeColor = Color.Black
        Label11.Location = New Point(430, 708)
        Label11.Name = "Label11"
        Label11.Size = New Size(240, 21)
        Label11.TabIndex = 87
        Label11.Text = "A new version is available"
        Label11.Visible = False
        ' 
        ' updatebtn
        ' 
        updatebtn.Anchor = AnchorStyles.Bottom Or AnchorStyles.Left
        updatebtn.BorderRadius = 9
        updatebtn.DisabledState.BorderColor = Color.DarkGray
        updatebtn.DisabledState.CustomBorderColor = Color.DarkGray
        updatebtn.DisabledState.FillColor = Color.FromArgb(CByte(169), CByte(169), CByte(169))
        updatebtn.DisabledState.ForeColor = Color.FromArgb(CByte(141), CByte(141), CByte(141))
        updatebtn.FillColor = Color.FromArgb(CByte(255), CByte(128), CByte(0))
        updatebtn.Font = New Font("Segoe UI", 9F)
        updatebtn.ForeColor = Color.White
        updatebtn.Location = New Point(675, 703)
        updatebtn.Name = "updatebtn"
        updatebtn.Size = New Size(80, 30)
        updatebtn.TabIndex = 88
        updatebtn.Text = "Update"
        updatebtn.Visible = False
        ' 
        ' Label45
        ' 
        Label45.Anchor = AnchorStyles.Bottom Or AnchorStyles.Left
        Label45.BackColor = Color.Transparent
        Label45.Font = New Font("Segoe UI", 9F)
        Label45.ForeColor = Color.DimGray
        Label45.Location = New Point(20, 738)
        Label45.Name = "Label45"
        Label45.Size = New Size(250, 20)
        Label45.TabIndex = 89
        Label45.Text = "Dravevex DB_Global"
        ' 
        ' DashboardNew
        ' 
        AutoScaleDimensions = New SizeF(6F, 13F)
        AutoScaleMode = AutoScaleMode.Font
        BackColor = Color.FromArgb(CByte(248), CByte(249), CByte(251))
        ClientSize = New Size(1090, 760)
        Controls.Add(Guna2Button6)
        Controls.Add(Panel1)
        Controls.Add(orgpanel1)
        Controls.Add(mydocpanel)
        Controls.Add(mytaskpanel)
        Controls.Add(database_load)
        Controls.Add(Guna2VScrollBar1)
        Controls.Add(Guna2Panel7)
        Controls.Add(Guna2Button9)
        Controls.Add(t1)
        Controls.Add(Guna2Button11)
        Controls.Add(t2)
        Controls.Add(Guna2Button12)
        Controls.Add(t3)
        Controls.Add(Guna2Button13)
        Controls.Add(t4)
        Controls.Add(Guna2Button14)
        Controls.Add(ShowNetBanner)
        Controls.Add(slowpanel)
        Controls.Add(Guna2Button10)
        Controls.Add(lblusername)
        Controls.Add(pictureBoxProfile)
        Controls.Add(refreshbutton)
        Controls.Add(tab1)
        Controls.Add(label2da)
        Controls.Add(tab2)
        Controls.Add(label3da)
        Controls.Add(tab3)
        Controls.Add(Label21)
        Controls.Add(t6)
        Controls.Add(tab4a)
        Controls.Add(tab4)
        Controls.Add(Label3)
        Controls.Add(tab5)
        Controls.Add(pnlMissingResultsAlert)
        Controls.Add(Guna2Button1)
        Controls.Add(Guna2Button3)
        Controls.Add(Guna2Button4)
        Controls.Add(btnsendalert)
        Controls.Add(Guna2Button7)
        Controls.Add(Guna2Button15)
        Controls.Add(Guna2Button5)
        Controls.Add(search_txt)
        Controls.Add(Label13)
        Controls.Add(lblTotalBooks)
        Controls.Add(lblValidBooks)
        Controls.Add(prgValidBooks)
        Controls.Add(lblExpiredBooks)
        Controls.Add(prgExpiredBooks)
        Controls.Add(lblkliconose)
        Controls.Add(prgInvalidBooks)
        Controls.Add(LinkLabel2)
        Controls.Add(nextexpirepanel)
        Controls.Add(Guna2VScrollBar2)
        Controls.Add(licencewarning)
        Controls.Add(Label29)
        Controls.Add(Label12)
        Controls.Add(LinkLabel3)
        Controls.Add(Guna2Button2)
        Controls.Add(cmbPageSize)
        Controls.Add(btnPreviousPage)
        Controls.Add(lblCurrentPage)
        Controls.Add(btnNextPage)
        Controls.Add(lblItemsInfo)
        Controls.Add(Label11)
        Controls.Add(updatebtn)
        Controls.Add(Label45)
        Name = "DashboardNew"
        StartPosition = FormStartPosition.CenterScreen
        Text = "Sanitary Book Manager"
        WindowState = FormWindowState.Maximized
        Panel1.ResumeLayout(False)
        Panel1.PerformLayout()
        orgpanel1.ResumeLayout(False)
        orgpanel1.PerformLayout()
        mydocpanel.ResumeLayout(False)
        mydocpanel.PerformLayout()
        mytaskpanel.ResumeLayout(False)
        mytaskpanel.PerformLayout()
        Guna2Panel7.ResumeLayout(False)
        Guna2Panel7.PerformLayout()
        ShowNetBanner.ResumeLayout(False)
        ShowNetBanner.PerformLayout()
        slowpanel.ResumeLayout(False)
        slowpanel.PerformLayout()
        CType(pictureBoxProfile, ComponentModel.ISupportInitialize).EndInit()
        pnlMissingResultsAlert.ResumeLayout(False)
        pnlMissingResultsAlert.PerformLayout()
        CType(PictureBox6, ComponentModel.ISupportInitialize).EndInit()
        CType(licencewarning, ComponentModel.ISupportInitialize).EndInit()
        CType(btnPreviousPage, ComponentModel.ISupportInitialize).EndInit()
        CType(btnNextPage, ComponentModel.ISupportInitialize).EndInit()
        ResumeLayout(False)
        PerformLayout()
    End Sub

    Friend WithEvents Guna2Button5 As Guna.UI2.WinForms.Guna2Button
    Friend WithEvents Guna2Button4 As Guna.UI2.WinForms.Guna2Button
    Friend WithEvents Guna2Button3 As Guna.UI2.WinForms.Guna2Button
    Public WithEvents pictureBoxProfile As Guna.UI2.WinForms.Guna2CirclePictureBox
    Friend WithEvents TreeView1 As System.Windows.Forms.TreeView
    Friend WithEvents forceLogoutTimer As System.Windows.Forms.Timer
    Private WithEvents Label11 As Label
    Friend WithEvents updatebtn As Guna.UI2.WinForms.Guna2Button
    Friend WithEvents licencewarning As PictureBox
    Public WithEvents Label12 As Label
    Friend WithEvents LinkLabel3 As LinkLabel
    Friend WithEvents nextexpirepanel As FlowLayoutPanel
    Friend WithEvents refreshbutton As Guna.UI2.WinForms.Guna2Button
    Friend WithEvents ToolTip1 As ToolTip
    Friend WithEvents Label13 As Label
    Friend WithEvents Guna2Panel7 As Guna.UI2.WinForms.Guna2Panel
    Friend WithEvents log_list As ListBox
    Friend WithEvents btnsendalert As Guna.UI2.WinForms.Guna2Button
    Private WithEvents log_close_btn As Guna.UI2.WinForms.Guna2Button
    Private WithEvents download_log As Guna.UI2.WinForms.Guna2Button
    Private WithEvents clearlog As Guna.UI2.WinForms.Guna2Button
    Private WithEvents sharelog As Guna.UI2.WinForms.Guna2Button
    Friend WithEvents LinkLabel4 As LinkLabel
    Private WithEvents Label15 As Label
    Private WithEvents Label14 As Label
    Friend WithEvents btnautosendemail As Guna.UI2.WinForms.Guna2Button
    Friend WithEvents mytaskpanel As Guna.UI2.WinForms.Guna2Panel
    Friend WithEvents taskpanelfloat As FlowLayoutPanel
    Friend WithEvents LinkLabel5 As LinkLabel
    Private WithEvents Label17 As Label
    Friend WithEvents Guna2Button7 As Guna.UI2.WinForms.Guna2Button
    Friend WithEvents Guna2Button8 As Guna.UI2.WinForms.Guna2Button
    Friend WithEvents mydocpanel As Guna.UI2.WinForms.Guna2Panel
    Private WithEvents Label18 As Label
    Friend WithEvents LinkLabel6 As LinkLabel
    Friend WithEvents uccontrolmain As FlowLayoutPanel
    Friend WithEvents Guna2VScrollBar1 As Guna.UI2.WinForms.Guna2VScrollBar
    Friend WithEvents Guna2VScrollBar2 As Guna.UI2.WinForms.Guna2VScrollBar
    Friend WithEvents netTimer As Timer
    Friend WithEvents ShowNetBanner As Panel
    Private WithEvents Label19 As Label
    Friend WithEvents slowpanel As Panel
    Private WithEvents Label20 As Label
    Public WithEvents t1 As Guna.UI2.WinForms.Guna2Panel
    Public WithEvents t4 As Guna.UI2.WinForms.Guna2Panel
    Public WithEvents t2 As Guna.UI2.WinForms.Guna2Panel
    Private WithEvents Guna2Button10 As Guna.UI2.WinForms.Guna2Button
    Friend WithEvents Guna2Button9 As Guna.UI2.WinForms.Guna2Button
    Friend WithEvents Guna2Button11 As Guna.UI2.WinForms.Guna2Button
    Friend WithEvents Guna2Button12 As Guna.UI2.WinForms.Guna2Button
    Public WithEvents t3 As Guna.UI2.WinForms.Guna2Panel
    Friend WithEvents lblusername As Label
    Friend WithEvents label2da As Label
    Friend WithEvents label3da As Label
    Friend WithEvents tab4a As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents search_txt As Guna.UI2.WinForms.Guna2TextBox
    Friend WithEvents Guna2Button15 As Guna.UI2.WinForms.Guna2Button
    Friend WithEvents lblTotalBooks As Label
    Friend WithEvents lblValidBooks As Label
    Friend WithEvents prgValidBooks As Guna.UI2.WinForms.Guna2ProgressBar
    Friend WithEvents lblExpiredBooks As Label
    Friend WithEvents prgExpiredBooks As Guna.UI2.WinForms.Guna2ProgressBar
    Friend WithEvents lblkliconose As Label
    Friend WithEvents prgInvalidBooks As Guna.UI2.WinForms.Guna2ProgressBar
    Friend WithEvents LinkLabel2 As LinkLabel
    Friend WithEvents Label29 As Label
    Friend WithEvents Guna2Button2 As Guna.UI2.WinForms.Guna2Button
    Friend WithEvents cmbPageSize As Guna.UI2.WinForms.Guna2ComboBox
    Friend WithEvents lblItemsInfo As Label
    Friend WithEvents Label45 As Label
    Friend WithEvents ImageList1 As ImageList
End Class
