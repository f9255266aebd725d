<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Add_Employee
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Add_Employee))
        Me.Guna2AnimateWindow1 = New Guna.UI2.WinForms.Guna2AnimateWindow(Me.components)
        Me.Guna2BorderlessForm1 = New Guna.UI2.WinForms.Guna2BorderlessForm(Me.components)
        Me.picturebox_img = New Guna.UI2.WinForms.Guna2PictureBox()
        Me.changeday = New Guna.UI2.WinForms.Guna2TextBox()
        Me.insertpicture_btn = New Guna.UI2.WinForms.Guna2Button()
        Me.timepicker = New Guna.UI2.WinForms.Guna2DateTimePicker()
        Me.linkLabel2e = New System.Windows.Forms.LinkLabel()
        Me.client_email_txt = New Guna.UI2.WinForms.Guna2TextBox()
        Me.picturebox_txt = New Guna.UI2.WinForms.Guna2TextBox()
        Me.enddate_txt = New Guna.UI2.WinForms.Guna2TextBox()
        Me.firstname_txt = New Guna.UI2.WinForms.Guna2TextBox()
        Me.lastname_txt = New Guna.UI2.WinForms.Guna2TextBox()
        Me.label8e = New System.Windows.Forms.Label()
        Me.label7e = New System.Windows.Forms.Label()
        Me.label9 = New System.Windows.Forms.Label()
        Me.Label10e = New System.Windows.Forms.Label()
        Me.label5e = New System.Windows.Forms.Label()
        Me.label4e = New System.Windows.Forms.Label()
        Me.label3e = New System.Windows.Forms.Label()
        Me.label2_e = New System.Windows.Forms.Label()
        Me.label1e = New System.Windows.Forms.Label()
        Me.label6e = New System.Windows.Forms.Label()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.status_cmb = New Guna.UI2.WinForms.Guna2ComboBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Guna2Panel3 = New Guna.UI2.WinForms.Guna2Panel()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.chkJmbgCustomLength = New System.Windows.Forms.CheckBox()
        Me.Guna2Button4 = New Guna.UI2.WinForms.Guna2Button()
        Me.Guna2Button3 = New Guna.UI2.WinForms.Guna2Button()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.city_txt = New Guna.UI2.WinForms.Guna2TextBox()
        Me.address_txt = New Guna.UI2.WinForms.Guna2TextBox()
        Me.jmbg_txt = New Guna.UI2.WinForms.Guna2TextBox()
        Me.Guna2Button1 = New Guna.UI2.WinForms.Guna2Button()
        Me.comment_box = New Guna.UI2.WinForms.Guna2TextBox()
        Me.Guna2Button2 = New Guna.UI2.WinForms.Guna2Button()
        Me.edit_saveed = New Guna.UI2.WinForms.Guna2Button()
        Me.cmbphonenumbercountry = New Guna.UI2.WinForms.Guna2ComboBox()
        Me.LinkLabel1ed = New System.Windows.Forms.LinkLabel()
        Me.phonenumber_txt = New Guna.UI2.WinForms.Guna2TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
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
        Me.Guna2BorderlessForm1.DockIndicatorTransparencyValue = 0.6R
        Me.Guna2BorderlessForm1.TransparentWhileDrag = True
        '
        'picturebox_img
        '
        Me.picturebox_img.ImageRotate = 0!
        Me.picturebox_img.Location = New System.Drawing.Point(92, 641)
        Me.picturebox_img.Name = "picturebox_img"
        Me.picturebox_img.Size = New System.Drawing.Size(78, 74)
        Me.picturebox_img.TabIndex = 70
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
        Me.changeday.Location = New System.Drawing.Point(449, 276)
        Me.changeday.MaxLength = 3
        Me.changeday.Name = "changeday"
        Me.changeday.PlaceholderText = ""
        Me.changeday.SelectedText = ""
        Me.changeday.Size = New System.Drawing.Size(90, 36)
        Me.changeday.TabIndex = 69
        Me.changeday.Visible = False
        Me.changeday.WordWrap = False
        '
        'insertpicture_btn
        '
        Me.insertpicture_btn.AutoRoundedCorners = True
        Me.insertpicture_btn.DisabledState.BorderColor = System.Drawing.Color.DarkGray
        Me.insertpicture_btn.DisabledState.CustomBorderColor = System.Drawing.Color.DarkGray
        Me.insertpicture_btn.DisabledState.FillColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.insertpicture_btn.DisabledState.ForeColor = System.Drawing.Color.FromArgb(CType(CType(141, Byte), Integer), CType(CType(141, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.insertpicture_btn.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.insertpicture_btn.ForeColor = System.Drawing.Color.White
        Me.insertpicture_btn.Image = CType(resources.GetObject("insertpicture_btn.Image"), System.Drawing.Image)
        Me.insertpicture_btn.Location = New System.Drawing.Point(449, 320)
        Me.insertpicture_btn.Name = "insertpicture_btn"
        Me.insertpicture_btn.Size = New System.Drawing.Size(40, 36)
        Me.insertpicture_btn.TabIndex = 68
        '
        'timepicker
        '
        Me.timepicker.Animated = True
        Me.timepicker.BorderRadius = 5
        Me.timepicker.Checked = True
        Me.timepicker.FillColor = System.Drawing.Color.FromArgb(CType(CType(213, Byte), Integer), CType(CType(218, Byte), Integer), CType(CType(223, Byte), Integer))
        Me.timepicker.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.timepicker.Format = System.Windows.Forms.DateTimePickerFormat.[Long]
        Me.timepicker.Location = New System.Drawing.Point(169, 185)
        Me.timepicker.MaxDate = New Date(9998, 12, 31, 0, 0, 0, 0)
        Me.timepicker.MinDate = New Date(1753, 1, 1, 0, 0, 0, 0)
        Me.timepicker.Name = "timepicker"
        Me.timepicker.Size = New System.Drawing.Size(274, 36)
        Me.timepicker.TabIndex = 67
        Me.timepicker.UseTransparentBackground = True
        Me.timepicker.Value = New Date(2025, 4, 3, 7, 23, 24, 488)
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
        Me.linkLabel2e.Location = New System.Drawing.Point(545, 288)
        Me.linkLabel2e.Name = "linkLabel2e"
        Me.linkLabel2e.Size = New System.Drawing.Size(94, 17)
        Me.linkLabel2e.TabIndex = 66
        Me.linkLabel2e.TabStop = True
        Me.linkLabel2e.Text = "change settings"
        '
        'client_email_txt
        '
        Me.client_email_txt.Animated = True
        Me.client_email_txt.BorderRadius = 5
        Me.client_email_txt.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.client_email_txt.DefaultText = ""
        Me.client_email_txt.DisabledState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(208, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(208, Byte), Integer))
        Me.client_email_txt.DisabledState.FillColor = System.Drawing.Color.FromArgb(CType(CType(226, Byte), Integer), CType(CType(226, Byte), Integer), CType(CType(226, Byte), Integer))
        Me.client_email_txt.DisabledState.ForeColor = System.Drawing.Color.FromArgb(CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer))
        Me.client_email_txt.DisabledState.PlaceholderForeColor = System.Drawing.Color.FromArgb(CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer))
        Me.client_email_txt.FocusedState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(94, Byte), Integer), CType(CType(148, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.client_email_txt.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.client_email_txt.HoverState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(94, Byte), Integer), CType(CType(148, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.client_email_txt.IconLeft = CType(resources.GetObject("client_email_txt.IconLeft"), System.Drawing.Image)
        Me.client_email_txt.Location = New System.Drawing.Point(169, 362)
        Me.client_email_txt.MaxLength = 25
        Me.client_email_txt.Name = "client_email_txt"
        Me.client_email_txt.PlaceholderText = "User email (example@outlook.com)"
        Me.client_email_txt.SelectedText = ""
        Me.client_email_txt.Size = New System.Drawing.Size(274, 36)
        Me.client_email_txt.TabIndex = 64
        '
        'picturebox_txt
        '
        Me.picturebox_txt.Animated = True
        Me.picturebox_txt.BorderRadius = 5
        Me.picturebox_txt.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.picturebox_txt.DefaultText = ""
        Me.picturebox_txt.DisabledState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(208, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(208, Byte), Integer))
        Me.picturebox_txt.DisabledState.FillColor = System.Drawing.Color.FromArgb(CType(CType(226, Byte), Integer), CType(CType(226, Byte), Integer), CType(CType(226, Byte), Integer))
        Me.picturebox_txt.DisabledState.ForeColor = System.Drawing.Color.FromArgb(CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer))
        Me.picturebox_txt.DisabledState.PlaceholderForeColor = System.Drawing.Color.FromArgb(CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer))
        Me.picturebox_txt.FocusedState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(94, Byte), Integer), CType(CType(148, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.picturebox_txt.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.picturebox_txt.HoverState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(94, Byte), Integer), CType(CType(148, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.picturebox_txt.IconLeft = CType(resources.GetObject("picturebox_txt.IconLeft"), System.Drawing.Image)
        Me.picturebox_txt.Location = New System.Drawing.Point(169, 320)
        Me.picturebox_txt.MaxLength = 60
        Me.picturebox_txt.Name = "picturebox_txt"
        Me.picturebox_txt.PlaceholderText = ""
        Me.picturebox_txt.ReadOnly = True
        Me.picturebox_txt.SelectedText = ""
        Me.picturebox_txt.Size = New System.Drawing.Size(274, 36)
        Me.picturebox_txt.TabIndex = 63
        '
        'enddate_txt
        '
        Me.enddate_txt.Animated = True
        Me.enddate_txt.BorderRadius = 5
        Me.enddate_txt.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.enddate_txt.DefaultText = ""
        Me.enddate_txt.DisabledState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(208, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(208, Byte), Integer))
        Me.enddate_txt.DisabledState.FillColor = System.Drawing.Color.FromArgb(CType(CType(226, Byte), Integer), CType(CType(226, Byte), Integer), CType(CType(226, Byte), Integer))
        Me.enddate_txt.DisabledState.ForeColor = System.Drawing.Color.FromArgb(CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer))
        Me.enddate_txt.DisabledState.PlaceholderForeColor = System.Drawing.Color.FromArgb(CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer))
        Me.enddate_txt.FocusedState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(94, Byte), Integer), CType(CType(148, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.enddate_txt.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.enddate_txt.HoverState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(94, Byte), Integer), CType(CType(148, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.enddate_txt.Location = New System.Drawing.Point(169, 276)
        Me.enddate_txt.MaxLength = 60
        Me.enddate_txt.Name = "enddate_txt"
        Me.enddate_txt.PlaceholderText = ""
        Me.enddate_txt.ReadOnly = True
        Me.enddate_txt.SelectedText = ""
        Me.enddate_txt.Size = New System.Drawing.Size(274, 36)
        Me.enddate_txt.TabIndex = 62
        '
        'firstname_txt
        '
        Me.firstname_txt.Animated = True
        Me.firstname_txt.BorderRadius = 5
        Me.firstname_txt.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.firstname_txt.DefaultText = ""
        Me.firstname_txt.DisabledState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(208, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(208, Byte), Integer))
        Me.firstname_txt.DisabledState.FillColor = System.Drawing.Color.FromArgb(CType(CType(226, Byte), Integer), CType(CType(226, Byte), Integer), CType(CType(226, Byte), Integer))
        Me.firstname_txt.DisabledState.ForeColor = System.Drawing.Color.FromArgb(CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer))
        Me.firstname_txt.DisabledState.PlaceholderForeColor = System.Drawing.Color.FromArgb(CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer))
        Me.firstname_txt.FocusedState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(94, Byte), Integer), CType(CType(148, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.firstname_txt.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.firstname_txt.HoverState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(94, Byte), Integer), CType(CType(148, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.firstname_txt.Location = New System.Drawing.Point(169, 101)
        Me.firstname_txt.MaxLength = 25
        Me.firstname_txt.Name = "firstname_txt"
        Me.firstname_txt.PlaceholderText = ""
        Me.firstname_txt.SelectedText = ""
        Me.firstname_txt.Size = New System.Drawing.Size(274, 36)
        Me.firstname_txt.TabIndex = 61
        '
        'lastname_txt
        '
        Me.lastname_txt.Animated = True
        Me.lastname_txt.BorderRadius = 5
        Me.lastname_txt.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.lastname_txt.DefaultText = ""
        Me.lastname_txt.DisabledState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(208, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(208, Byte), Integer))
        Me.lastname_txt.DisabledState.FillColor = System.Drawing.Color.FromArgb(CType(CType(226, Byte), Integer), CType(CType(226, Byte), Integer), CType(CType(226, Byte), Integer))
        Me.lastname_txt.DisabledState.ForeColor = System.Drawing.Color.FromArgb(CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer))
        Me.lastname_txt.DisabledState.PlaceholderForeColor = System.Drawing.Color.FromArgb(CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer))
        Me.lastname_txt.FocusedState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(94, Byte), Integer), CType(CType(148, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lastname_txt.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.lastname_txt.HoverState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(94, Byte), Integer), CType(CType(148, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lastname_txt.Location = New System.Drawing.Point(169, 143)
        Me.lastname_txt.MaxLength = 25
        Me.lastname_txt.Name = "lastname_txt"
        Me.lastname_txt.PlaceholderText = ""
        Me.lastname_txt.SelectedText = ""
        Me.lastname_txt.Size = New System.Drawing.Size(274, 36)
        Me.lastname_txt.TabIndex = 60
        '
        'label8e
        '
        Me.label8e.AutoSize = True
        Me.label8e.BackColor = System.Drawing.Color.Transparent
        Me.label8e.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.label8e.ForeColor = System.Drawing.Color.Black
        Me.label8e.Location = New System.Drawing.Point(16, 449)
        Me.label8e.Name = "label8e"
        Me.label8e.Size = New System.Drawing.Size(86, 21)
        Me.label8e.TabIndex = 56
        Me.label8e.Text = "Comment: "
        '
        'label7e
        '
        Me.label7e.AutoSize = True
        Me.label7e.BackColor = System.Drawing.Color.Transparent
        Me.label7e.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.label7e.ForeColor = System.Drawing.Color.Black
        Me.label7e.Location = New System.Drawing.Point(16, 369)
        Me.label7e.Name = "label7e"
        Me.label7e.Size = New System.Drawing.Size(94, 21)
        Me.label7e.TabIndex = 55
        Me.label7e.Text = "Send email: "
        '
        'label9
        '
        Me.label9.AutoSize = True
        Me.label9.BackColor = System.Drawing.Color.Transparent
        Me.label9.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.label9.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.label9.Location = New System.Drawing.Point(445, 284)
        Me.label9.Name = "label9"
        Me.label9.Size = New System.Drawing.Size(94, 21)
        Me.label9.TabIndex = 54
        Me.label9.Text = "(+180 days)"
        '
        'Label10e
        '
        Me.Label10e.AutoSize = True
        Me.Label10e.BackColor = System.Drawing.Color.Transparent
        Me.Label10e.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label10e.ForeColor = System.Drawing.Color.Black
        Me.Label10e.Location = New System.Drawing.Point(16, 327)
        Me.Label10e.Name = "Label10e"
        Me.Label10e.Size = New System.Drawing.Size(119, 21)
        Me.Label10e.TabIndex = 53
        Me.Label10e.Text = "Import pictures:"
        '
        'label5e
        '
        Me.label5e.AutoSize = True
        Me.label5e.BackColor = System.Drawing.Color.Transparent
        Me.label5e.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.label5e.ForeColor = System.Drawing.Color.Black
        Me.label5e.Location = New System.Drawing.Point(16, 283)
        Me.label5e.Name = "label5e"
        Me.label5e.Size = New System.Drawing.Size(73, 21)
        Me.label5e.TabIndex = 52
        Me.label5e.Text = "End data:"
        '
        'label4e
        '
        Me.label4e.AutoSize = True
        Me.label4e.BackColor = System.Drawing.Color.Transparent
        Me.label4e.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.label4e.ForeColor = System.Drawing.Color.Black
        Me.label4e.Location = New System.Drawing.Point(16, 191)
        Me.label4e.Name = "label4e"
        Me.label4e.Size = New System.Drawing.Size(79, 21)
        Me.label4e.TabIndex = 51
        Me.label4e.Text = "Start data:"
        '
        'label3e
        '
        Me.label3e.AutoSize = True
        Me.label3e.BackColor = System.Drawing.Color.Transparent
        Me.label3e.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.label3e.ForeColor = System.Drawing.Color.Black
        Me.label3e.Location = New System.Drawing.Point(16, 150)
        Me.label3e.Name = "label3e"
        Me.label3e.Size = New System.Drawing.Size(95, 21)
        Me.label3e.TabIndex = 50
        Me.label3e.Text = "Laste Name:"
        '
        'label2_e
        '
        Me.label2_e.AutoSize = True
        Me.label2_e.BackColor = System.Drawing.Color.Transparent
        Me.label2_e.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.label2_e.ForeColor = System.Drawing.Color.Black
        Me.label2_e.Location = New System.Drawing.Point(16, 108)
        Me.label2_e.Name = "label2_e"
        Me.label2_e.Size = New System.Drawing.Size(89, 21)
        Me.label2_e.TabIndex = 49
        Me.label2_e.Text = "First Name:"
        '
        'label1e
        '
        Me.label1e.AutoSize = True
        Me.label1e.BackColor = System.Drawing.Color.Transparent
        Me.label1e.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.label1e.ForeColor = System.Drawing.Color.Black
        Me.label1e.Location = New System.Drawing.Point(16, 52)
        Me.label1e.Name = "label1e"
        Me.label1e.Size = New System.Drawing.Size(211, 21)
        Me.label1e.TabIndex = 48
        Me.label1e.Text = "Please fill all text box in form."
        '
        'label6e
        '
        Me.label6e.AutoSize = True
        Me.label6e.BackColor = System.Drawing.Color.Transparent
        Me.label6e.Font = New System.Drawing.Font("Segoe UI Semibold", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.label6e.ForeColor = System.Drawing.Color.Black
        Me.label6e.Location = New System.Drawing.Point(15, 12)
        Me.label6e.Name = "label6e"
        Me.label6e.Size = New System.Drawing.Size(198, 30)
        Me.label6e.TabIndex = 57
        Me.label6e.Text = "Add new Employee"
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "Insert"
        '
        'status_cmb
        '
        Me.status_cmb.BackColor = System.Drawing.Color.Transparent
        Me.status_cmb.BorderRadius = 5
        Me.status_cmb.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.status_cmb.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.status_cmb.FocusedColor = System.Drawing.Color.FromArgb(CType(CType(94, Byte), Integer), CType(CType(148, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.status_cmb.FocusedState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(94, Byte), Integer), CType(CType(148, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.status_cmb.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.status_cmb.ForeColor = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(88, Byte), Integer), CType(CType(112, Byte), Integer))
        Me.status_cmb.ItemHeight = 30
        Me.status_cmb.Location = New System.Drawing.Point(169, 404)
        Me.status_cmb.Name = "status_cmb"
        Me.status_cmb.Size = New System.Drawing.Size(274, 36)
        Me.status_cmb.TabIndex = 72
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.Color.Transparent
        Me.Label12.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.Black
        Me.Label12.Location = New System.Drawing.Point(16, 411)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(59, 21)
        Me.Label12.TabIndex = 55
        Me.Label12.Text = "Status: "
        '
        'Guna2Panel3
        '
        Me.Guna2Panel3.BackColor = System.Drawing.Color.Transparent
        Me.Guna2Panel3.BorderColor = System.Drawing.Color.Silver
        Me.Guna2Panel3.BorderRadius = 10
        Me.Guna2Panel3.BorderThickness = 1
        Me.Guna2Panel3.Controls.Add(Me.Panel1)
        Me.Guna2Panel3.Controls.Add(Me.Guna2Button1)
        Me.Guna2Panel3.Controls.Add(Me.comment_box)
        Me.Guna2Panel3.Controls.Add(Me.Guna2Button2)
        Me.Guna2Panel3.Controls.Add(Me.edit_saveed)
        Me.Guna2Panel3.Controls.Add(Me.cmbphonenumbercountry)
        Me.Guna2Panel3.Controls.Add(Me.LinkLabel1ed)
        Me.Guna2Panel3.Controls.Add(Me.linkLabel2e)
        Me.Guna2Panel3.Controls.Add(Me.label6e)
        Me.Guna2Panel3.Controls.Add(Me.phonenumber_txt)
        Me.Guna2Panel3.Controls.Add(Me.label1e)
        Me.Guna2Panel3.Controls.Add(Me.status_cmb)
        Me.Guna2Panel3.Controls.Add(Me.label2_e)
        Me.Guna2Panel3.Controls.Add(Me.Label1)
        Me.Guna2Panel3.Controls.Add(Me.Label5)
        Me.Guna2Panel3.Controls.Add(Me.label3e)
        Me.Guna2Panel3.Controls.Add(Me.label4e)
        Me.Guna2Panel3.Controls.Add(Me.changeday)
        Me.Guna2Panel3.Controls.Add(Me.label5e)
        Me.Guna2Panel3.Controls.Add(Me.insertpicture_btn)
        Me.Guna2Panel3.Controls.Add(Me.Label10e)
        Me.Guna2Panel3.Controls.Add(Me.timepicker)
        Me.Guna2Panel3.Controls.Add(Me.label9)
        Me.Guna2Panel3.Controls.Add(Me.label7e)
        Me.Guna2Panel3.Controls.Add(Me.Label12)
        Me.Guna2Panel3.Controls.Add(Me.client_email_txt)
        Me.Guna2Panel3.Controls.Add(Me.label8e)
        Me.Guna2Panel3.Controls.Add(Me.picturebox_txt)
        Me.Guna2Panel3.Controls.Add(Me.lastname_txt)
        Me.Guna2Panel3.Controls.Add(Me.enddate_txt)
        Me.Guna2Panel3.Controls.Add(Me.firstname_txt)
        Me.Guna2Panel3.FillColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(249, Byte), Integer), CType(CType(251, Byte), Integer))
        Me.Guna2Panel3.Location = New System.Drawing.Point(9, 58)
        Me.Guna2Panel3.Name = "Guna2Panel3"
        Me.Guna2Panel3.Size = New System.Drawing.Size(740, 616)
        Me.Guna2Panel3.TabIndex = 107
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.chkJmbgCustomLength)
        Me.Panel1.Controls.Add(Me.Guna2Button4)
        Me.Panel1.Controls.Add(Me.Guna2Button3)
        Me.Panel1.Controls.Add(Me.Label4)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Controls.Add(Me.Label8)
        Me.Panel1.Controls.Add(Me.Label7)
        Me.Panel1.Controls.Add(Me.Label6)
        Me.Panel1.Controls.Add(Me.city_txt)
        Me.Panel1.Controls.Add(Me.address_txt)
        Me.Panel1.Controls.Add(Me.jmbg_txt)
        Me.Panel1.Location = New System.Drawing.Point(3, 3)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(731, 610)
        Me.Panel1.TabIndex = 107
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
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font("Segoe UI Semibold", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Black
        Me.Label4.Location = New System.Drawing.Point(12, 12)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(198, 30)
        Me.Label4.TabIndex = 57
        Me.Label4.Text = "Add new Employee"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Black
        Me.Label3.Location = New System.Drawing.Point(13, 52)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(211, 21)
        Me.Label3.TabIndex = 48
        Me.Label3.Text = "Please fill all text box in form."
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
        Me.Guna2Button1.Location = New System.Drawing.Point(625, 12)
        Me.Guna2Button1.Name = "Guna2Button1"
        Me.Guna2Button1.Size = New System.Drawing.Size(95, 42)
        Me.Guna2Button1.TabIndex = 106
        Me.Guna2Button1.Text = "Add more "
        Me.Guna2Button1.UseTransparentBackground = True
        '
        'comment_box
        '
        Me.comment_box.BorderRadius = 8
        Me.comment_box.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.comment_box.DefaultText = ""
        Me.comment_box.DisabledState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(208, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(208, Byte), Integer))
        Me.comment_box.DisabledState.FillColor = System.Drawing.Color.FromArgb(CType(CType(226, Byte), Integer), CType(CType(226, Byte), Integer), CType(CType(226, Byte), Integer))
        Me.comment_box.DisabledState.ForeColor = System.Drawing.Color.FromArgb(CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer))
        Me.comment_box.DisabledState.PlaceholderForeColor = System.Drawing.Color.FromArgb(CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer))
        Me.comment_box.FocusedState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(94, Byte), Integer), CType(CType(148, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.comment_box.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.comment_box.HoverState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(94, Byte), Integer), CType(CType(148, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.comment_box.Location = New System.Drawing.Point(169, 449)
        Me.comment_box.Name = "comment_box"
        Me.comment_box.PlaceholderText = ""
        Me.comment_box.SelectedText = ""
        Me.comment_box.Size = New System.Drawing.Size(524, 62)
        Me.comment_box.TabIndex = 105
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
        Me.Guna2Button2.Location = New System.Drawing.Point(482, 549)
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
        Me.edit_saveed.Location = New System.Drawing.Point(575, 549)
        Me.edit_saveed.Name = "edit_saveed"
        Me.edit_saveed.Size = New System.Drawing.Size(135, 45)
        Me.edit_saveed.TabIndex = 103
        Me.edit_saveed.Text = "Add new"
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
        Me.cmbphonenumbercountry.Items.AddRange(New Object() {"+387"})
        Me.cmbphonenumbercountry.Location = New System.Drawing.Point(169, 232)
        Me.cmbphonenumbercountry.Name = "cmbphonenumbercountry"
        Me.cmbphonenumbercountry.Size = New System.Drawing.Size(205, 36)
        Me.cmbphonenumbercountry.TabIndex = 97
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
        Me.phonenumber_txt.Location = New System.Drawing.Point(380, 232)
        Me.phonenumber_txt.MaxLength = 60
        Me.phonenumber_txt.Name = "phonenumber_txt"
        Me.phonenumber_txt.PlaceholderText = ""
        Me.phonenumber_txt.SelectedText = ""
        Me.phonenumber_txt.Size = New System.Drawing.Size(159, 36)
        Me.phonenumber_txt.TabIndex = 85
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label1.Image = CType(resources.GetObject("Label1.Image"), System.Drawing.Image)
        Me.Label1.Location = New System.Drawing.Point(145, 238)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(18, 21)
        Me.Label1.TabIndex = 75
        Me.Label1.Text = "  "
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label5.Location = New System.Drawing.Point(16, 237)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(61, 21)
        Me.Label5.TabIndex = 75
        Me.Label5.Text = "Phone: "
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Segoe UI Semibold", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(56, 14)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(180, 21)
        Me.Label2.TabIndex = 109
        Me.Label2.Text = "Sanitary Book Manager"
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(9, 6)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(41, 41)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1.TabIndex = 108
        Me.PictureBox1.TabStop = False
        '
        'Add_Employee
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(249, Byte), Integer), CType(CType(251, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(755, 683)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.Guna2Panel3)
        Me.Controls.Add(Me.picturebox_img)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximumSize = New System.Drawing.Size(755, 683)
        Me.MinimumSize = New System.Drawing.Size(755, 683)
        Me.Name = "Add_Employee"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Add_Employee"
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
    Friend WithEvents picturebox_img As Guna.UI2.WinForms.Guna2PictureBox
    Friend WithEvents changeday As Guna.UI2.WinForms.Guna2TextBox
    Friend WithEvents insertpicture_btn As Guna.UI2.WinForms.Guna2Button
    Private WithEvents timepicker As Guna.UI2.WinForms.Guna2DateTimePicker
    Private WithEvents linkLabel2e As System.Windows.Forms.LinkLabel
    Private WithEvents client_email_txt As Guna.UI2.WinForms.Guna2TextBox
    Private WithEvents picturebox_txt As Guna.UI2.WinForms.Guna2TextBox
    Private WithEvents enddate_txt As Guna.UI2.WinForms.Guna2TextBox
    Private WithEvents firstname_txt As Guna.UI2.WinForms.Guna2TextBox
    Private WithEvents lastname_txt As Guna.UI2.WinForms.Guna2TextBox
    Private WithEvents label8e As System.Windows.Forms.Label
    Private WithEvents label7e As System.Windows.Forms.Label
    Private WithEvents label9 As System.Windows.Forms.Label
    Private WithEvents Label10e As System.Windows.Forms.Label
    Private WithEvents label5e As System.Windows.Forms.Label
    Private WithEvents label4e As System.Windows.Forms.Label
    Private WithEvents label3e As System.Windows.Forms.Label
    Private WithEvents label2_e As System.Windows.Forms.Label
    Private WithEvents label1e As System.Windows.Forms.Label
    Private WithEvents label6e As System.Windows.Forms.Label
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents status_cmb As Guna.UI2.WinForms.Guna2ComboBox
    Private WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Guna2Panel3 As Guna.UI2.WinForms.Guna2Panel
    Friend WithEvents Guna2Button2 As Guna.UI2.WinForms.Guna2Button
    Friend WithEvents edit_saveed As Guna.UI2.WinForms.Guna2Button
    Friend WithEvents cmbphonenumbercountry As Guna.UI2.WinForms.Guna2ComboBox
    Public WithEvents LinkLabel1ed As System.Windows.Forms.LinkLabel
    Public WithEvents phonenumber_txt As Guna.UI2.WinForms.Guna2TextBox
    Public WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents comment_box As Guna.UI2.WinForms.Guna2TextBox
    Public WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents Panel1 As Panel
    Private WithEvents Label4 As Label
    Private WithEvents Label3 As Label
    Private WithEvents Label8 As Label
    Private WithEvents Label7 As Label
    Private WithEvents Label6 As Label
    Private WithEvents city_txt As Guna.UI2.WinForms.Guna2TextBox
    Private WithEvents address_txt As Guna.UI2.WinForms.Guna2TextBox
    Private WithEvents jmbg_txt As Guna.UI2.WinForms.Guna2TextBox
    Friend WithEvents Guna2Button1 As Guna.UI2.WinForms.Guna2Button
    Friend WithEvents Guna2Button4 As Guna.UI2.WinForms.Guna2Button
    Friend WithEvents Guna2Button3 As Guna.UI2.WinForms.Guna2Button
    Friend WithEvents chkJmbgCustomLength As CheckBox
End Class
