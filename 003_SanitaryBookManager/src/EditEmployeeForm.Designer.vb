<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class EditEmployeeForm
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(EditEmployeeForm))
        Me.Guna2AnimateWindow1 = New Guna.UI2.WinForms.Guna2AnimateWindow(Me.components)
        Me.Guna2BorderlessForm1 = New Guna.UI2.WinForms.Guna2BorderlessForm(Me.components)
        Me.picturebox_img = New Guna.UI2.WinForms.Guna2PictureBox()
        Me.changeday = New Guna.UI2.WinForms.Guna2TextBox()
        Me.Guna2Button1 = New Guna.UI2.WinForms.Guna2Button()
        Me.edit_startdate = New Guna.UI2.WinForms.Guna2DateTimePicker()
        Me.LinkLabel1ed = New System.Windows.Forms.LinkLabel()
        Me.edit_email = New Guna.UI2.WinForms.Guna2TextBox()
        Me.edit_picture1 = New Guna.UI2.WinForms.Guna2TextBox()
        Me.edit_enddate = New Guna.UI2.WinForms.Guna2TextBox()
        Me.edit_name = New Guna.UI2.WinForms.Guna2TextBox()
        Me.edit_lastname = New Guna.UI2.WinForms.Guna2TextBox()
        Me.Label12ed = New System.Windows.Forms.Label()
        Me.Label13ed = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label15ed = New System.Windows.Forms.Label()
        Me.Label16ed = New System.Windows.Forms.Label()
        Me.Label17ed = New System.Windows.Forms.Label()
        Me.Label18ed = New System.Windows.Forms.Label()
        Me.Label19ed = New System.Windows.Forms.Label()
        Me.Label20ed = New System.Windows.Forms.Label()
        Me.Label21ed = New System.Windows.Forms.Label()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.Guna2Panel3 = New Guna.UI2.WinForms.Guna2Panel()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.chkJmbgCustomLength = New System.Windows.Forms.CheckBox()
        Me.Guna2Button4 = New Guna.UI2.WinForms.Guna2Button()
        Me.Guna2Button3 = New Guna.UI2.WinForms.Guna2Button()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.city_txt = New Guna.UI2.WinForms.Guna2TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.address_txt = New Guna.UI2.WinForms.Guna2TextBox()
        Me.jmbg_txt = New Guna.UI2.WinForms.Guna2TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Guna2Button5 = New Guna.UI2.WinForms.Guna2Button()
        Me.linkLabel2e = New System.Windows.Forms.LinkLabel()
        Me.edit_comment = New Guna.UI2.WinForms.Guna2TextBox()
        Me.Guna2Button2 = New Guna.UI2.WinForms.Guna2Button()
        Me.edit_saveed = New Guna.UI2.WinForms.Guna2Button()
        Me.cmbphonenumbercountry = New Guna.UI2.WinForms.Guna2ComboBox()
        Me.phonenumber_txt = New Guna.UI2.WinForms.Guna2TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        CType(Me.picturebox_img, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Guna2Panel3.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Guna2BorderlessForm1
        '
        Me.Guna2BorderlessForm1.ContainerControl = Me
        Me.Guna2BorderlessForm1.DockForm = False
        Me.Guna2BorderlessForm1.DockIndicatorTransparencyValue = 0.6R
        Me.Guna2BorderlessForm1.TransparentWhileDrag = True
        '
        'picturebox_img
        '
        Me.picturebox_img.ImageRotate = 0!
        Me.picturebox_img.Location = New System.Drawing.Point(59, 606)
        Me.picturebox_img.Name = "picturebox_img"
        Me.picturebox_img.Size = New System.Drawing.Size(78, 74)
        Me.picturebox_img.TabIndex = 93
        Me.picturebox_img.TabStop = False
        '
        'changeday
        '
        Me.changeday.Animated = True
        Me.changeday.BorderRadius = 5
        Me.changeday.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.changeday.DefaultText = ""
        Me.changeday.DisabledState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(208, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(208, Byte), Integer))
        Me.changeday.DisabledState.FillColor = System.Drawing.Color.FromArgb(CType(CType(226, Byte), Integer), CType(CType(226, Byte), Integer), CType(CType(226, Byte), Integer))
        Me.changeday.DisabledState.ForeColor = System.Drawing.Color.FromArgb(CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer))
        Me.changeday.DisabledState.PlaceholderForeColor = System.Drawing.Color.FromArgb(CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer))
        Me.changeday.FocusedState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(94, Byte), Integer), CType(CType(148, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.changeday.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.changeday.HoverState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(94, Byte), Integer), CType(CType(148, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.changeday.Location = New System.Drawing.Point(456, 223)
        Me.changeday.MaxLength = 3
        Me.changeday.Name = "changeday"
        Me.changeday.PlaceholderText = ""
        Me.changeday.SelectedText = ""
        Me.changeday.Size = New System.Drawing.Size(90, 36)
        Me.changeday.TabIndex = 92
        Me.changeday.Visible = False
        Me.changeday.WordWrap = False
        '
        'Guna2Button1
        '
        Me.Guna2Button1.AutoRoundedCorners = True
        Me.Guna2Button1.DisabledState.BorderColor = System.Drawing.Color.DarkGray
        Me.Guna2Button1.DisabledState.CustomBorderColor = System.Drawing.Color.DarkGray
        Me.Guna2Button1.DisabledState.FillColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.Guna2Button1.DisabledState.ForeColor = System.Drawing.Color.FromArgb(CType(CType(141, Byte), Integer), CType(CType(141, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.Guna2Button1.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Guna2Button1.ForeColor = System.Drawing.Color.White
        Me.Guna2Button1.Image = CType(resources.GetObject("Guna2Button1.Image"), System.Drawing.Image)
        Me.Guna2Button1.Location = New System.Drawing.Point(454, 313)
        Me.Guna2Button1.Name = "Guna2Button1"
        Me.Guna2Button1.Size = New System.Drawing.Size(39, 36)
        Me.Guna2Button1.TabIndex = 91
        '
        'edit_startdate
        '
        Me.edit_startdate.Animated = True
        Me.edit_startdate.BorderRadius = 5
        Me.edit_startdate.Checked = True
        Me.edit_startdate.FillColor = System.Drawing.Color.FromArgb(CType(CType(213, Byte), Integer), CType(CType(218, Byte), Integer), CType(CType(223, Byte), Integer))
        Me.edit_startdate.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.edit_startdate.Format = System.Windows.Forms.DateTimePickerFormat.[Long]
        Me.edit_startdate.Location = New System.Drawing.Point(174, 181)
        Me.edit_startdate.MaxDate = New Date(9998, 12, 31, 0, 0, 0, 0)
        Me.edit_startdate.MinDate = New Date(1753, 1, 1, 0, 0, 0, 0)
        Me.edit_startdate.Name = "edit_startdate"
        Me.edit_startdate.Size = New System.Drawing.Size(274, 36)
        Me.edit_startdate.TabIndex = 90
        Me.edit_startdate.UseTransparentBackground = True
        Me.edit_startdate.Value = New Date(2025, 4, 3, 7, 23, 24, 488)
        '
        'LinkLabel1ed
        '
        Me.LinkLabel1ed.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LinkLabel1ed.AutoSize = True
        Me.LinkLabel1ed.BackColor = System.Drawing.Color.Transparent
        Me.LinkLabel1ed.Font = New System.Drawing.Font("Segoe UI Light", 9.75!)
        Me.LinkLabel1ed.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.LinkLabel1ed.LinkColor = System.Drawing.Color.DimGray
        Me.LinkLabel1ed.Location = New System.Drawing.Point(1170, 308)
        Me.LinkLabel1ed.Name = "LinkLabel1ed"
        Me.LinkLabel1ed.Size = New System.Drawing.Size(94, 17)
        Me.LinkLabel1ed.TabIndex = 89
        Me.LinkLabel1ed.TabStop = True
        Me.LinkLabel1ed.Text = "change settings"
        '
        'edit_email
        '
        Me.edit_email.Animated = True
        Me.edit_email.BorderRadius = 5
        Me.edit_email.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.edit_email.DefaultText = ""
        Me.edit_email.DisabledState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(208, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(208, Byte), Integer))
        Me.edit_email.DisabledState.FillColor = System.Drawing.Color.FromArgb(CType(CType(226, Byte), Integer), CType(CType(226, Byte), Integer), CType(CType(226, Byte), Integer))
        Me.edit_email.DisabledState.ForeColor = System.Drawing.Color.FromArgb(CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer))
        Me.edit_email.DisabledState.PlaceholderForeColor = System.Drawing.Color.FromArgb(CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer))
        Me.edit_email.FocusedState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(94, Byte), Integer), CType(CType(148, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.edit_email.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.edit_email.HoverState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(94, Byte), Integer), CType(CType(148, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.edit_email.IconLeft = CType(resources.GetObject("edit_email.IconLeft"), System.Drawing.Image)
        Me.edit_email.Location = New System.Drawing.Point(174, 363)
        Me.edit_email.MaxLength = 25
        Me.edit_email.Name = "edit_email"
        Me.edit_email.PlaceholderText = "User email (example@outlook.com)"
        Me.edit_email.SelectedText = ""
        Me.edit_email.Size = New System.Drawing.Size(274, 36)
        Me.edit_email.TabIndex = 87
        '
        'edit_picture1
        '
        Me.edit_picture1.Animated = True
        Me.edit_picture1.BorderRadius = 5
        Me.edit_picture1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.edit_picture1.DefaultText = ""
        Me.edit_picture1.DisabledState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(208, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(208, Byte), Integer))
        Me.edit_picture1.DisabledState.FillColor = System.Drawing.Color.FromArgb(CType(CType(226, Byte), Integer), CType(CType(226, Byte), Integer), CType(CType(226, Byte), Integer))
        Me.edit_picture1.DisabledState.ForeColor = System.Drawing.Color.FromArgb(CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer))
        Me.edit_picture1.DisabledState.PlaceholderForeColor = System.Drawing.Color.FromArgb(CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer))
        Me.edit_picture1.FocusedState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(94, Byte), Integer), CType(CType(148, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.edit_picture1.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.edit_picture1.HoverState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(94, Byte), Integer), CType(CType(148, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.edit_picture1.IconLeft = CType(resources.GetObject("edit_picture1.IconLeft"), System.Drawing.Image)
        Me.edit_picture1.Location = New System.Drawing.Point(174, 313)
        Me.edit_picture1.MaxLength = 60
        Me.edit_picture1.Name = "edit_picture1"
        Me.edit_picture1.PlaceholderText = ""
        Me.edit_picture1.ReadOnly = True
        Me.edit_picture1.SelectedText = ""
        Me.edit_picture1.Size = New System.Drawing.Size(274, 36)
        Me.edit_picture1.TabIndex = 86
        '
        'edit_enddate
        '
        Me.edit_enddate.Animated = True
        Me.edit_enddate.BorderRadius = 5
        Me.edit_enddate.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.edit_enddate.DefaultText = ""
        Me.edit_enddate.DisabledState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(208, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(208, Byte), Integer))
        Me.edit_enddate.DisabledState.FillColor = System.Drawing.Color.FromArgb(CType(CType(226, Byte), Integer), CType(CType(226, Byte), Integer), CType(CType(226, Byte), Integer))
        Me.edit_enddate.DisabledState.ForeColor = System.Drawing.Color.FromArgb(CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer))
        Me.edit_enddate.DisabledState.PlaceholderForeColor = System.Drawing.Color.FromArgb(CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer))
        Me.edit_enddate.FocusedState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(94, Byte), Integer), CType(CType(148, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.edit_enddate.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.edit_enddate.HoverState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(94, Byte), Integer), CType(CType(148, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.edit_enddate.Location = New System.Drawing.Point(174, 223)
        Me.edit_enddate.MaxLength = 60
        Me.edit_enddate.Name = "edit_enddate"
        Me.edit_enddate.PlaceholderText = ""
        Me.edit_enddate.ReadOnly = True
        Me.edit_enddate.SelectedText = ""
        Me.edit_enddate.Size = New System.Drawing.Size(274, 36)
        Me.edit_enddate.TabIndex = 85
        '
        'edit_name
        '
        Me.edit_name.Animated = True
        Me.edit_name.BorderRadius = 5
        Me.edit_name.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.edit_name.DefaultText = ""
        Me.edit_name.DisabledState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(208, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(208, Byte), Integer))
        Me.edit_name.DisabledState.FillColor = System.Drawing.Color.FromArgb(CType(CType(226, Byte), Integer), CType(CType(226, Byte), Integer), CType(CType(226, Byte), Integer))
        Me.edit_name.DisabledState.ForeColor = System.Drawing.Color.FromArgb(CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer))
        Me.edit_name.DisabledState.PlaceholderForeColor = System.Drawing.Color.FromArgb(CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer))
        Me.edit_name.FocusedState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(94, Byte), Integer), CType(CType(148, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.edit_name.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.edit_name.HoverState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(94, Byte), Integer), CType(CType(148, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.edit_name.Location = New System.Drawing.Point(174, 97)
        Me.edit_name.MaxLength = 25
        Me.edit_name.Name = "edit_name"
        Me.edit_name.PlaceholderText = ""
        Me.edit_name.SelectedText = ""
        Me.edit_name.Size = New System.Drawing.Size(274, 36)
        Me.edit_name.TabIndex = 84
        '
        'edit_lastname
        '
        Me.edit_lastname.Animated = True
        Me.edit_lastname.BorderRadius = 5
        Me.edit_lastname.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.edit_lastname.DefaultText = ""
        Me.edit_lastname.DisabledState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(208, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(208, Byte), Integer))
        Me.edit_lastname.DisabledState.FillColor = System.Drawing.Color.FromArgb(CType(CType(226, Byte), Integer), CType(CType(226, Byte), Integer), CType(CType(226, Byte), Integer))
        Me.edit_lastname.DisabledState.ForeColor = System.Drawing.Color.FromArgb(CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer))
        Me.edit_lastname.DisabledState.PlaceholderForeColor = System.Drawing.Color.FromArgb(CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer))
        Me.edit_lastname.FocusedState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(94, Byte), Integer), CType(CType(148, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.edit_lastname.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.edit_lastname.HoverState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(94, Byte), Integer), CType(CType(148, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.edit_lastname.Location = New System.Drawing.Point(174, 139)
        Me.edit_lastname.MaxLength = 25
        Me.edit_lastname.Name = "edit_lastname"
        Me.edit_lastname.PlaceholderText = ""
        Me.edit_lastname.SelectedText = ""
        Me.edit_lastname.Size = New System.Drawing.Size(274, 36)
        Me.edit_lastname.TabIndex = 83
        '
        'Label12ed
        '
        Me.Label12ed.AutoSize = True
        Me.Label12ed.BackColor = System.Drawing.Color.Transparent
        Me.Label12ed.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label12ed.Location = New System.Drawing.Point(21, 408)
        Me.Label12ed.Name = "Label12ed"
        Me.Label12ed.Size = New System.Drawing.Size(86, 21)
        Me.Label12ed.TabIndex = 79
        Me.Label12ed.Text = "Comment: "
        '
        'Label13ed
        '
        Me.Label13ed.AutoSize = True
        Me.Label13ed.BackColor = System.Drawing.Color.Transparent
        Me.Label13ed.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label13ed.Location = New System.Drawing.Point(21, 369)
        Me.Label13ed.Name = "Label13ed"
        Me.Label13ed.Size = New System.Drawing.Size(94, 21)
        Me.Label13ed.TabIndex = 78
        Me.Label13ed.Text = "Send email: "
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.BackColor = System.Drawing.Color.Transparent
        Me.Label14.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label14.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Label14.Location = New System.Drawing.Point(454, 230)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(94, 21)
        Me.Label14.TabIndex = 77
        Me.Label14.Text = "(+180 days)"
        '
        'Label15ed
        '
        Me.Label15ed.AutoSize = True
        Me.Label15ed.BackColor = System.Drawing.Color.Transparent
        Me.Label15ed.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label15ed.Location = New System.Drawing.Point(21, 320)
        Me.Label15ed.Name = "Label15ed"
        Me.Label15ed.Size = New System.Drawing.Size(119, 21)
        Me.Label15ed.TabIndex = 76
        Me.Label15ed.Text = "Import pictures:"
        '
        'Label16ed
        '
        Me.Label16ed.AutoSize = True
        Me.Label16ed.BackColor = System.Drawing.Color.Transparent
        Me.Label16ed.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label16ed.Location = New System.Drawing.Point(21, 230)
        Me.Label16ed.Name = "Label16ed"
        Me.Label16ed.Size = New System.Drawing.Size(73, 21)
        Me.Label16ed.TabIndex = 75
        Me.Label16ed.Text = "End data:"
        '
        'Label17ed
        '
        Me.Label17ed.AutoSize = True
        Me.Label17ed.BackColor = System.Drawing.Color.Transparent
        Me.Label17ed.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label17ed.Location = New System.Drawing.Point(21, 187)
        Me.Label17ed.Name = "Label17ed"
        Me.Label17ed.Size = New System.Drawing.Size(79, 21)
        Me.Label17ed.TabIndex = 74
        Me.Label17ed.Text = "Start data:"
        '
        'Label18ed
        '
        Me.Label18ed.AutoSize = True
        Me.Label18ed.BackColor = System.Drawing.Color.Transparent
        Me.Label18ed.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label18ed.Location = New System.Drawing.Point(21, 146)
        Me.Label18ed.Name = "Label18ed"
        Me.Label18ed.Size = New System.Drawing.Size(95, 21)
        Me.Label18ed.TabIndex = 73
        Me.Label18ed.Text = "Laste Name:"
        '
        'Label19ed
        '
        Me.Label19ed.AutoSize = True
        Me.Label19ed.BackColor = System.Drawing.Color.Transparent
        Me.Label19ed.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label19ed.Location = New System.Drawing.Point(21, 104)
        Me.Label19ed.Name = "Label19ed"
        Me.Label19ed.Size = New System.Drawing.Size(89, 21)
        Me.Label19ed.TabIndex = 72
        Me.Label19ed.Text = "First Name:"
        '
        'Label20ed
        '
        Me.Label20ed.AutoSize = True
        Me.Label20ed.BackColor = System.Drawing.Color.Transparent
        Me.Label20ed.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label20ed.Location = New System.Drawing.Point(4, 40)
        Me.Label20ed.Name = "Label20ed"
        Me.Label20ed.Size = New System.Drawing.Size(211, 21)
        Me.Label20ed.TabIndex = 71
        Me.Label20ed.Text = "Please fill all text box in form."
        '
        'Label21ed
        '
        Me.Label21ed.AutoSize = True
        Me.Label21ed.BackColor = System.Drawing.Color.Transparent
        Me.Label21ed.Font = New System.Drawing.Font("Segoe UI Semibold", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label21ed.Location = New System.Drawing.Point(3, 7)
        Me.Label21ed.Name = "Label21ed"
        Me.Label21ed.Size = New System.Drawing.Size(188, 30)
        Me.Label21ed.TabIndex = 80
        Me.Label21ed.Text = "Edit / Update user"
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "Insert image"
        '
        'Guna2Panel3
        '
        Me.Guna2Panel3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Guna2Panel3.BackColor = System.Drawing.Color.Transparent
        Me.Guna2Panel3.BorderColor = System.Drawing.Color.Silver
        Me.Guna2Panel3.BorderRadius = 10
        Me.Guna2Panel3.BorderThickness = 1
        Me.Guna2Panel3.Controls.Add(Me.Panel1)
        Me.Guna2Panel3.Controls.Add(Me.Guna2Button5)
        Me.Guna2Panel3.Controls.Add(Me.changeday)
        Me.Guna2Panel3.Controls.Add(Me.linkLabel2e)
        Me.Guna2Panel3.Controls.Add(Me.edit_comment)
        Me.Guna2Panel3.Controls.Add(Me.Guna2Button2)
        Me.Guna2Panel3.Controls.Add(Me.edit_saveed)
        Me.Guna2Panel3.Controls.Add(Me.Label21ed)
        Me.Guna2Panel3.Controls.Add(Me.Label12ed)
        Me.Guna2Panel3.Controls.Add(Me.edit_lastname)
        Me.Guna2Panel3.Controls.Add(Me.cmbphonenumbercountry)
        Me.Guna2Panel3.Controls.Add(Me.Label13ed)
        Me.Guna2Panel3.Controls.Add(Me.edit_name)
        Me.Guna2Panel3.Controls.Add(Me.Label14)
        Me.Guna2Panel3.Controls.Add(Me.phonenumber_txt)
        Me.Guna2Panel3.Controls.Add(Me.edit_enddate)
        Me.Guna2Panel3.Controls.Add(Me.Label15ed)
        Me.Guna2Panel3.Controls.Add(Me.Guna2Button1)
        Me.Guna2Panel3.Controls.Add(Me.edit_picture1)
        Me.Guna2Panel3.Controls.Add(Me.Label20ed)
        Me.Guna2Panel3.Controls.Add(Me.Label5)
        Me.Guna2Panel3.Controls.Add(Me.Label16ed)
        Me.Guna2Panel3.Controls.Add(Me.edit_startdate)
        Me.Guna2Panel3.Controls.Add(Me.edit_email)
        Me.Guna2Panel3.Controls.Add(Me.Label19ed)
        Me.Guna2Panel3.Controls.Add(Me.Label17ed)
        Me.Guna2Panel3.Controls.Add(Me.LinkLabel1ed)
        Me.Guna2Panel3.Controls.Add(Me.Label18ed)
        Me.Guna2Panel3.FillColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(249, Byte), Integer), CType(CType(251, Byte), Integer))
        Me.Guna2Panel3.Location = New System.Drawing.Point(3, 56)
        Me.Guna2Panel3.Name = "Guna2Panel3"
        Me.Guna2Panel3.Size = New System.Drawing.Size(740, 610)
        Me.Guna2Panel3.TabIndex = 105
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.chkJmbgCustomLength)
        Me.Panel1.Controls.Add(Me.Guna2Button4)
        Me.Panel1.Controls.Add(Me.Guna2Button3)
        Me.Panel1.Controls.Add(Me.Label8)
        Me.Panel1.Controls.Add(Me.Label7)
        Me.Panel1.Controls.Add(Me.Label6)
        Me.Panel1.Controls.Add(Me.city_txt)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.address_txt)
        Me.Panel1.Controls.Add(Me.jmbg_txt)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Location = New System.Drawing.Point(5, 3)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(727, 599)
        Me.Panel1.TabIndex = 108
        Me.Panel1.Visible = False
        '
        'chkJmbgCustomLength
        '
        Me.chkJmbgCustomLength.AutoSize = True
        Me.chkJmbgCustomLength.Location = New System.Drawing.Point(372, 121)
        Me.chkJmbgCustomLength.Name = "chkJmbgCustomLength"
        Me.chkJmbgCustomLength.Size = New System.Drawing.Size(134, 17)
        Me.chkJmbgCustomLength.TabIndex = 63
        Me.chkJmbgCustomLength.Text = "Allow custom ID length"
        Me.chkJmbgCustomLength.UseVisualStyleBackColor = True
        '
        'Guna2Button4
        '
        Me.Guna2Button4.Animated = True
        Me.Guna2Button4.BorderRadius = 5
        Me.Guna2Button4.DisabledState.BorderColor = System.Drawing.Color.DarkGray
        Me.Guna2Button4.DisabledState.CustomBorderColor = System.Drawing.Color.DarkGray
        Me.Guna2Button4.DisabledState.FillColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.Guna2Button4.DisabledState.ForeColor = System.Drawing.Color.FromArgb(CType(CType(141, Byte), Integer), CType(CType(141, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.Guna2Button4.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Guna2Button4.ForeColor = System.Drawing.Color.White
        Me.Guna2Button4.Location = New System.Drawing.Point(554, 546)
        Me.Guna2Button4.Name = "Guna2Button4"
        Me.Guna2Button4.Size = New System.Drawing.Size(80, 45)
        Me.Guna2Button4.TabIndex = 62
        Me.Guna2Button4.Text = "Close"
        Me.Guna2Button4.UseTransparentBackground = True
        '
        'Guna2Button3
        '
        Me.Guna2Button3.Animated = True
        Me.Guna2Button3.BorderRadius = 5
        Me.Guna2Button3.DisabledState.BorderColor = System.Drawing.Color.DarkGray
        Me.Guna2Button3.DisabledState.CustomBorderColor = System.Drawing.Color.DarkGray
        Me.Guna2Button3.DisabledState.FillColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.Guna2Button3.DisabledState.ForeColor = System.Drawing.Color.FromArgb(CType(CType(141, Byte), Integer), CType(CType(141, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.Guna2Button3.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Guna2Button3.ForeColor = System.Drawing.Color.White
        Me.Guna2Button3.Location = New System.Drawing.Point(637, 546)
        Me.Guna2Button3.Name = "Guna2Button3"
        Me.Guna2Button3.Size = New System.Drawing.Size(80, 45)
        Me.Guna2Button3.TabIndex = 62
        Me.Guna2Button3.Text = "Save"
        Me.Guna2Button3.UseTransparentBackground = True
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.Black
        Me.Label8.Location = New System.Drawing.Point(17, 200)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(40, 21)
        Me.Label8.TabIndex = 49
        Me.Label8.Text = "City:"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.Black
        Me.Label7.Location = New System.Drawing.Point(19, 159)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(69, 21)
        Me.Label7.TabIndex = 49
        Me.Label7.Text = "Address:"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Black
        Me.Label6.Location = New System.Drawing.Point(19, 117)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(53, 21)
        Me.Label6.TabIndex = 49
        Me.Label6.Text = "JMBG:"
        '
        'city_txt
        '
        Me.city_txt.Animated = True
        Me.city_txt.BorderRadius = 5
        Me.city_txt.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.city_txt.DefaultText = ""
        Me.city_txt.DisabledState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(208, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(208, Byte), Integer))
        Me.city_txt.DisabledState.FillColor = System.Drawing.Color.FromArgb(CType(CType(226, Byte), Integer), CType(CType(226, Byte), Integer), CType(CType(226, Byte), Integer))
        Me.city_txt.DisabledState.ForeColor = System.Drawing.Color.FromArgb(CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer))
        Me.city_txt.DisabledState.PlaceholderForeColor = System.Drawing.Color.FromArgb(CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer))
        Me.city_txt.FocusedState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(94, Byte), Integer), CType(CType(148, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.city_txt.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.city_txt.HoverState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(94, Byte), Integer), CType(CType(148, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.city_txt.Location = New System.Drawing.Point(92, 194)
        Me.city_txt.MaxLength = 25
        Me.city_txt.Name = "city_txt"
        Me.city_txt.PlaceholderText = ""
        Me.city_txt.SelectedText = ""
        Me.city_txt.Size = New System.Drawing.Size(274, 36)
        Me.city_txt.TabIndex = 61
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Segoe UI Semibold", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label2.Location = New System.Drawing.Point(4, 9)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(188, 30)
        Me.Label2.TabIndex = 80
        Me.Label2.Text = "Edit / Update user"
        '
        'address_txt
        '
        Me.address_txt.Animated = True
        Me.address_txt.BorderRadius = 5
        Me.address_txt.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.address_txt.DefaultText = ""
        Me.address_txt.DisabledState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(208, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(208, Byte), Integer))
        Me.address_txt.DisabledState.FillColor = System.Drawing.Color.FromArgb(CType(CType(226, Byte), Integer), CType(CType(226, Byte), Integer), CType(CType(226, Byte), Integer))
        Me.address_txt.DisabledState.ForeColor = System.Drawing.Color.FromArgb(CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer))
        Me.address_txt.DisabledState.PlaceholderForeColor = System.Drawing.Color.FromArgb(CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer))
        Me.address_txt.FocusedState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(94, Byte), Integer), CType(CType(148, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.address_txt.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.address_txt.HoverState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(94, Byte), Integer), CType(CType(148, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.address_txt.Location = New System.Drawing.Point(92, 152)
        Me.address_txt.MaxLength = 25
        Me.address_txt.Name = "address_txt"
        Me.address_txt.PlaceholderText = ""
        Me.address_txt.SelectedText = ""
        Me.address_txt.Size = New System.Drawing.Size(274, 36)
        Me.address_txt.TabIndex = 61
        '
        'jmbg_txt
        '
        Me.jmbg_txt.Animated = True
        Me.jmbg_txt.BorderRadius = 5
        Me.jmbg_txt.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.jmbg_txt.DefaultText = ""
        Me.jmbg_txt.DisabledState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(208, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(208, Byte), Integer))
        Me.jmbg_txt.DisabledState.FillColor = System.Drawing.Color.FromArgb(CType(CType(226, Byte), Integer), CType(CType(226, Byte), Integer), CType(CType(226, Byte), Integer))
        Me.jmbg_txt.DisabledState.ForeColor = System.Drawing.Color.FromArgb(CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer))
        Me.jmbg_txt.DisabledState.PlaceholderForeColor = System.Drawing.Color.FromArgb(CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer))
        Me.jmbg_txt.FocusedState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(94, Byte), Integer), CType(CType(148, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.jmbg_txt.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.jmbg_txt.HoverState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(94, Byte), Integer), CType(CType(148, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.jmbg_txt.Location = New System.Drawing.Point(92, 110)
        Me.jmbg_txt.MaxLength = 13
        Me.jmbg_txt.Name = "jmbg_txt"
        Me.jmbg_txt.PlaceholderText = ""
        Me.jmbg_txt.SelectedText = ""
        Me.jmbg_txt.Size = New System.Drawing.Size(274, 36)
        Me.jmbg_txt.TabIndex = 61
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label1.Location = New System.Drawing.Point(5, 42)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(211, 21)
        Me.Label1.TabIndex = 71
        Me.Label1.Text = "Please fill all text box in form."
        '
        'Guna2Button5
        '
        Me.Guna2Button5.Animated = True
        Me.Guna2Button5.BorderRadius = 5
        Me.Guna2Button5.DisabledState.BorderColor = System.Drawing.Color.DarkGray
        Me.Guna2Button5.DisabledState.CustomBorderColor = System.Drawing.Color.DarkGray
        Me.Guna2Button5.DisabledState.FillColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.Guna2Button5.DisabledState.ForeColor = System.Drawing.Color.FromArgb(CType(CType(141, Byte), Integer), CType(CType(141, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.Guna2Button5.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Guna2Button5.ForeColor = System.Drawing.Color.White
        Me.Guna2Button5.Location = New System.Drawing.Point(586, 16)
        Me.Guna2Button5.Name = "Guna2Button5"
        Me.Guna2Button5.Size = New System.Drawing.Size(139, 45)
        Me.Guna2Button5.TabIndex = 109
        Me.Guna2Button5.Text = "Add  more info"
        Me.Guna2Button5.UseTransparentBackground = True
        '
        'linkLabel2e
        '
        Me.linkLabel2e.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.linkLabel2e.AutoSize = True
        Me.linkLabel2e.BackColor = System.Drawing.Color.Transparent
        Me.linkLabel2e.Font = New System.Drawing.Font("Segoe UI Light", 9.75!)
        Me.linkLabel2e.ForeColor = System.Drawing.Color.Black
        Me.linkLabel2e.LinkColor = System.Drawing.Color.DimGray
        Me.linkLabel2e.Location = New System.Drawing.Point(552, 234)
        Me.linkLabel2e.Name = "linkLabel2e"
        Me.linkLabel2e.Size = New System.Drawing.Size(94, 17)
        Me.linkLabel2e.TabIndex = 105
        Me.linkLabel2e.TabStop = True
        Me.linkLabel2e.Text = "change settings"
        '
        'edit_comment
        '
        Me.edit_comment.BorderRadius = 8
        Me.edit_comment.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.edit_comment.DefaultText = ""
        Me.edit_comment.DisabledState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(208, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(208, Byte), Integer))
        Me.edit_comment.DisabledState.FillColor = System.Drawing.Color.FromArgb(CType(CType(226, Byte), Integer), CType(CType(226, Byte), Integer), CType(CType(226, Byte), Integer))
        Me.edit_comment.DisabledState.ForeColor = System.Drawing.Color.FromArgb(CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer))
        Me.edit_comment.DisabledState.PlaceholderForeColor = System.Drawing.Color.FromArgb(CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer))
        Me.edit_comment.FocusedState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(94, Byte), Integer), CType(CType(148, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.edit_comment.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.edit_comment.HoverState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(94, Byte), Integer), CType(CType(148, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.edit_comment.Location = New System.Drawing.Point(175, 408)
        Me.edit_comment.Name = "edit_comment"
        Me.edit_comment.PlaceholderText = ""
        Me.edit_comment.SelectedText = ""
        Me.edit_comment.Size = New System.Drawing.Size(519, 50)
        Me.edit_comment.TabIndex = 104
        '
        'Guna2Button2
        '
        Me.Guna2Button2.Animated = True
        Me.Guna2Button2.BorderRadius = 5
        Me.Guna2Button2.DisabledState.BorderColor = System.Drawing.Color.DarkGray
        Me.Guna2Button2.DisabledState.CustomBorderColor = System.Drawing.Color.DarkGray
        Me.Guna2Button2.DisabledState.FillColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.Guna2Button2.DisabledState.ForeColor = System.Drawing.Color.FromArgb(CType(CType(141, Byte), Integer), CType(CType(141, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.Guna2Button2.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Guna2Button2.ForeColor = System.Drawing.Color.White
        Me.Guna2Button2.Location = New System.Drawing.Point(497, 546)
        Me.Guna2Button2.Name = "Guna2Button2"
        Me.Guna2Button2.Size = New System.Drawing.Size(87, 45)
        Me.Guna2Button2.TabIndex = 103
        Me.Guna2Button2.Text = "Back"
        Me.Guna2Button2.UseTransparentBackground = True
        '
        'edit_saveed
        '
        Me.edit_saveed.Animated = True
        Me.edit_saveed.BorderRadius = 5
        Me.edit_saveed.DisabledState.BorderColor = System.Drawing.Color.DarkGray
        Me.edit_saveed.DisabledState.CustomBorderColor = System.Drawing.Color.DarkGray
        Me.edit_saveed.DisabledState.FillColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.edit_saveed.DisabledState.ForeColor = System.Drawing.Color.FromArgb(CType(CType(141, Byte), Integer), CType(CType(141, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.edit_saveed.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.edit_saveed.ForeColor = System.Drawing.Color.White
        Me.edit_saveed.Location = New System.Drawing.Point(590, 546)
        Me.edit_saveed.Name = "edit_saveed"
        Me.edit_saveed.Size = New System.Drawing.Size(135, 45)
        Me.edit_saveed.TabIndex = 103
        Me.edit_saveed.Text = "Save changes"
        Me.edit_saveed.UseTransparentBackground = True
        '
        'cmbphonenumbercountry
        '
        Me.cmbphonenumbercountry.BackColor = System.Drawing.Color.Transparent
        Me.cmbphonenumbercountry.BorderRadius = 5
        Me.cmbphonenumbercountry.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.cmbphonenumbercountry.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbphonenumbercountry.FocusedColor = System.Drawing.Color.FromArgb(CType(CType(94, Byte), Integer), CType(CType(148, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.cmbphonenumbercountry.FocusedState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(94, Byte), Integer), CType(CType(148, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.cmbphonenumbercountry.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.cmbphonenumbercountry.ForeColor = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(88, Byte), Integer), CType(CType(112, Byte), Integer))
        Me.cmbphonenumbercountry.ItemHeight = 30
        Me.cmbphonenumbercountry.Location = New System.Drawing.Point(175, 265)
        Me.cmbphonenumbercountry.Name = "cmbphonenumbercountry"
        Me.cmbphonenumbercountry.Size = New System.Drawing.Size(193, 36)
        Me.cmbphonenumbercountry.TabIndex = 97
        '
        'phonenumber_txt
        '
        Me.phonenumber_txt.Animated = True
        Me.phonenumber_txt.BorderRadius = 5
        Me.phonenumber_txt.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.phonenumber_txt.DefaultText = ""
        Me.phonenumber_txt.DisabledState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(208, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(208, Byte), Integer))
        Me.phonenumber_txt.DisabledState.FillColor = System.Drawing.Color.FromArgb(CType(CType(226, Byte), Integer), CType(CType(226, Byte), Integer), CType(CType(226, Byte), Integer))
        Me.phonenumber_txt.DisabledState.ForeColor = System.Drawing.Color.FromArgb(CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer))
        Me.phonenumber_txt.DisabledState.PlaceholderForeColor = System.Drawing.Color.FromArgb(CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer))
        Me.phonenumber_txt.FocusedState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(94, Byte), Integer), CType(CType(148, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.phonenumber_txt.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.phonenumber_txt.HoverState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(94, Byte), Integer), CType(CType(148, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.phonenumber_txt.IconLeft = CType(resources.GetObject("phonenumber_txt.IconLeft"), System.Drawing.Image)
        Me.phonenumber_txt.Location = New System.Drawing.Point(374, 265)
        Me.phonenumber_txt.MaxLength = 60
        Me.phonenumber_txt.Name = "phonenumber_txt"
        Me.phonenumber_txt.PlaceholderText = ""
        Me.phonenumber_txt.SelectedText = ""
        Me.phonenumber_txt.Size = New System.Drawing.Size(227, 36)
        Me.phonenumber_txt.TabIndex = 85
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label5.Location = New System.Drawing.Point(20, 273)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(61, 21)
        Me.Label5.TabIndex = 75
        Me.Label5.Text = "Phone: "
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Segoe UI Semibold", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(55, 14)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(180, 21)
        Me.Label3.TabIndex = 107
        Me.Label3.Text = "Sanitary Book Manager"
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(8, 6)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(41, 41)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1.TabIndex = 106
        Me.PictureBox1.TabStop = False
        '
        'EditEmployeeForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(249, Byte), Integer), CType(CType(251, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(747, 670)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.Guna2Panel3)
        Me.Controls.Add(Me.picturebox_img)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "EditEmployeeForm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "EditEmployeeForm"
        CType(Me.picturebox_img, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Guna2Panel3.ResumeLayout(False)
        Me.Guna2Panel3.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Guna2AnimateWindow1 As Guna.UI2.WinForms.Guna2AnimateWindow
    Friend WithEvents Guna2BorderlessForm1 As Guna.UI2.WinForms.Guna2BorderlessForm
    Public WithEvents picturebox_img As Guna.UI2.WinForms.Guna2PictureBox
    Public WithEvents changeday As Guna.UI2.WinForms.Guna2TextBox
    Public WithEvents Label21ed As Label
    Public WithEvents Guna2Button1 As Guna.UI2.WinForms.Guna2Button
    Public WithEvents Label20ed As Label
    Public WithEvents edit_startdate As Guna.UI2.WinForms.Guna2DateTimePicker
    Public WithEvents Label19ed As Label
    Public WithEvents LinkLabel1ed As LinkLabel
    Public WithEvents Label18ed As Label
    Public WithEvents Label17ed As Label
    Public WithEvents edit_email As Guna.UI2.WinForms.Guna2TextBox
    Public WithEvents Label16ed As Label
    Public WithEvents edit_picture1 As Guna.UI2.WinForms.Guna2TextBox
    Public WithEvents Label15ed As Label
    Public WithEvents edit_enddate As Guna.UI2.WinForms.Guna2TextBox
    Public WithEvents Label14 As Label
    Public WithEvents edit_name As Guna.UI2.WinForms.Guna2TextBox
    Public WithEvents Label13ed As Label
    Public WithEvents edit_lastname As Guna.UI2.WinForms.Guna2TextBox
    Public WithEvents Label12ed As Label
    Friend WithEvents OpenFileDialog1 As OpenFileDialog
    Friend WithEvents Guna2Panel3 As Guna.UI2.WinForms.Guna2Panel
    Friend WithEvents edit_saveed As Guna.UI2.WinForms.Guna2Button
    Friend WithEvents Guna2Button2 As Guna.UI2.WinForms.Guna2Button
    Friend WithEvents edit_comment As Guna.UI2.WinForms.Guna2TextBox
    Public WithEvents phonenumber_txt As Guna.UI2.WinForms.Guna2TextBox
    Public WithEvents Label5 As Label
    Friend WithEvents cmbphonenumbercountry As Guna.UI2.WinForms.Guna2ComboBox
    Private WithEvents linkLabel2e As LinkLabel
    Friend WithEvents Label3 As Label
    Friend WithEvents PictureBox1 As PictureBox
    Friend WithEvents Guna2Button5 As Guna.UI2.WinForms.Guna2Button
    Friend WithEvents Panel1 As Panel
    Friend WithEvents chkJmbgCustomLength As CheckBox
    Friend WithEvents Guna2Button4 As Guna.UI2.WinForms.Guna2Button
    Friend WithEvents Guna2Button3 As Guna.UI2.WinForms.Guna2Button
    Private WithEvents Label8 As Label
    Private WithEvents Label7 As Label
    Private WithEvents Label6 As Label
    Private WithEvents city_txt As Guna.UI2.WinForms.Guna2TextBox
    Private WithEvents address_txt As Guna.UI2.WinForms.Guna2TextBox
    Private WithEvents jmbg_txt As Guna.UI2.WinForms.Guna2TextBox
    Public WithEvents Label2 As Label
    Public WithEvents Label1 As Label
End Class
