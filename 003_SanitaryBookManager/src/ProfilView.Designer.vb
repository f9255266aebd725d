<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class ProfilView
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ProfilView))
        Me.Guna2AnimateWindow1 = New Guna.UI2.WinForms.Guna2AnimateWindow(Me.components)
        Me.Guna2BorderlessForm1 = New Guna.UI2.WinForms.Guna2BorderlessForm(Me.components)
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Guna2Panel1 = New Guna.UI2.WinForms.Guna2Panel()
        Me.licencewarning = New System.Windows.Forms.PictureBox()
        Me.Guna2Panel3 = New Guna.UI2.WinForms.Guna2Panel()
        Me.flpHistory = New System.Windows.Forms.FlowLayoutPanel()
        Me.Guna2Button5 = New Guna.UI2.WinForms.Guna2Button()
        Me.picProfile = New Guna.UI2.WinForms.Guna2CirclePictureBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.lblTimeLeft = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.lblStatus = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.lblEndDate = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.lblStartDate = New System.Windows.Forms.Label()
        Me.lblFullName = New System.Windows.Forms.Label()
        Me.PrintDocument1 = New System.Drawing.Printing.PrintDocument()
        Me.PrintPreviewDialog1 = New System.Windows.Forms.PrintPreviewDialog()
        Me.PrintDialog1 = New System.Windows.Forms.PrintDialog()
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.SanitaryBookOptionsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ShowMeAllTestResultToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MakeAsPositiveToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MakeAsInvalidToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.UserOptionToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.UpdateHealthBookToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.DeleteThisUserToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PrintOptionToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExportToPDFToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PrintToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ResultToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.UploadNewToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.guna2ControlBox1 = New Guna.UI2.WinForms.Guna2ControlBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.lblJmbg = New System.Windows.Forms.Label()
        Me.lblAddress = New System.Windows.Forms.Label()
        Me.lblCity = New System.Windows.Forms.Label()
        Me.Guna2Panel1.SuspendLayout()
        CType(Me.licencewarning, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Guna2Panel3.SuspendLayout()
        CType(Me.picProfile, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MenuStrip1.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Guna2BorderlessForm1
        '
        Me.Guna2BorderlessForm1.ContainerControl = Me
        Me.Guna2BorderlessForm1.DockIndicatorTransparencyValue = 0.6R
        Me.Guna2BorderlessForm1.TransparentWhileDrag = True
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.BackColor = System.Drawing.Color.Transparent
        Me.Label21.Font = New System.Drawing.Font("Segoe UI Semibold", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label21.Location = New System.Drawing.Point(22, 64)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(112, 30)
        Me.Label21.TabIndex = 96
        Me.Label21.Text = "Profil view"
        '
        'Guna2Panel1
        '
        Me.Guna2Panel1.BorderColor = System.Drawing.Color.Silver
        Me.Guna2Panel1.BorderRadius = 10
        Me.Guna2Panel1.BorderThickness = 1
        Me.Guna2Panel1.Controls.Add(Me.licencewarning)
        Me.Guna2Panel1.Controls.Add(Me.Guna2Panel3)
        Me.Guna2Panel1.Controls.Add(Me.Guna2Button5)
        Me.Guna2Panel1.Controls.Add(Me.picProfile)
        Me.Guna2Panel1.Controls.Add(Me.Label1)
        Me.Guna2Panel1.Controls.Add(Me.Label5)
        Me.Guna2Panel1.Controls.Add(Me.Label8)
        Me.Guna2Panel1.Controls.Add(Me.lblTimeLeft)
        Me.Guna2Panel1.Controls.Add(Me.Label4)
        Me.Guna2Panel1.Controls.Add(Me.lblStatus)
        Me.Guna2Panel1.Controls.Add(Me.Label3)
        Me.Guna2Panel1.Controls.Add(Me.lblEndDate)
        Me.Guna2Panel1.Controls.Add(Me.Label10)
        Me.Guna2Panel1.Controls.Add(Me.Label7)
        Me.Guna2Panel1.Controls.Add(Me.lblCity)
        Me.Guna2Panel1.Controls.Add(Me.lblAddress)
        Me.Guna2Panel1.Controls.Add(Me.lblJmbg)
        Me.Guna2Panel1.Controls.Add(Me.Label6)
        Me.Guna2Panel1.Controls.Add(Me.Label2)
        Me.Guna2Panel1.Controls.Add(Me.lblStartDate)
        Me.Guna2Panel1.Controls.Add(Me.lblFullName)
        Me.Guna2Panel1.CustomBorderColor = System.Drawing.Color.Silver
        Me.Guna2Panel1.FillColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(249, Byte), Integer), CType(CType(251, Byte), Integer))
        Me.Guna2Panel1.Location = New System.Drawing.Point(12, 115)
        Me.Guna2Panel1.Name = "Guna2Panel1"
        Me.Guna2Panel1.Size = New System.Drawing.Size(803, 680)
        Me.Guna2Panel1.TabIndex = 99
        '
        'licencewarning
        '
        Me.licencewarning.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.licencewarning.BackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(249, Byte), Integer), CType(CType(251, Byte), Integer))
        Me.licencewarning.Image = Global.Sanitary_Book_Manager.My.Resources.Resources.ic_error
        Me.licencewarning.Location = New System.Drawing.Point(199, 220)
        Me.licencewarning.Name = "licencewarning"
        Me.licencewarning.Size = New System.Drawing.Size(36, 32)
        Me.licencewarning.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.licencewarning.TabIndex = 105
        Me.licencewarning.TabStop = False
        Me.licencewarning.Visible = False
        '
        'Guna2Panel3
        '
        Me.Guna2Panel3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Guna2Panel3.BackColor = System.Drawing.Color.Transparent
        Me.Guna2Panel3.BorderColor = System.Drawing.Color.Silver
        Me.Guna2Panel3.BorderRadius = 10
        Me.Guna2Panel3.BorderThickness = 1
        Me.Guna2Panel3.Controls.Add(Me.flpHistory)
        Me.Guna2Panel3.FillColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(249, Byte), Integer), CType(CType(251, Byte), Integer))
        Me.Guna2Panel3.Location = New System.Drawing.Point(11, 417)
        Me.Guna2Panel3.Name = "Guna2Panel3"
        Me.Guna2Panel3.Size = New System.Drawing.Size(779, 247)
        Me.Guna2Panel3.TabIndex = 104
        '
        'flpHistory
        '
        Me.flpHistory.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.flpHistory.AutoScroll = True
        Me.flpHistory.BackColor = System.Drawing.Color.Transparent
        Me.flpHistory.Location = New System.Drawing.Point(8, 9)
        Me.flpHistory.Name = "flpHistory"
        Me.flpHistory.Size = New System.Drawing.Size(764, 231)
        Me.flpHistory.TabIndex = 102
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
        Me.Guna2Button5.Location = New System.Drawing.Point(686, 17)
        Me.Guna2Button5.Name = "Guna2Button5"
        Me.Guna2Button5.Size = New System.Drawing.Size(98, 45)
        Me.Guna2Button5.TabIndex = 103
        Me.Guna2Button5.Text = "Back"
        Me.Guna2Button5.UseTransparentBackground = True
        '
        'picProfile
        '
        Me.picProfile.BackColor = System.Drawing.Color.Transparent
        Me.picProfile.ImageRotate = 0!
        Me.picProfile.Location = New System.Drawing.Point(333, 17)
        Me.picProfile.Name = "picProfile"
        Me.picProfile.ShadowDecoration.Mode = Guna.UI2.WinForms.Enums.ShadowMode.Circle
        Me.picProfile.Size = New System.Drawing.Size(138, 142)
        Me.picProfile.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picProfile.TabIndex = 9
        Me.picProfile.TabStop = False
        Me.picProfile.UseTransparentBackground = True
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Segoe UI Semibold", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label1.Location = New System.Drawing.Point(23, 387)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(164, 24)
        Me.Label1.TabIndex = 4
        Me.Label1.Text = "Medical Assessment "
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Font = New System.Drawing.Font("Segoe UI Semibold", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Black
        Me.Label5.Location = New System.Drawing.Point(123, 333)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(131, 24)
        Me.Label5.TabIndex = 4
        Me.Label5.Text = "Total Days Left:"
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Font = New System.Drawing.Font("Segoe UI Semibold", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label8.Location = New System.Drawing.Point(242, 227)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(331, 24)
        Me.Label8.TabIndex = 4
        Me.Label8.Text = "This employee has positive test results..."
        Me.Label8.Visible = False
        '
        'lblTimeLeft
        '
        Me.lblTimeLeft.BackColor = System.Drawing.Color.Transparent
        Me.lblTimeLeft.Font = New System.Drawing.Font("Segoe UI Semibold", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblTimeLeft.ForeColor = System.Drawing.Color.Black
        Me.lblTimeLeft.Location = New System.Drawing.Point(253, 333)
        Me.lblTimeLeft.Name = "lblTimeLeft"
        Me.lblTimeLeft.Size = New System.Drawing.Size(75, 24)
        Me.lblTimeLeft.TabIndex = 4
        Me.lblTimeLeft.Text = "120"
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font("Segoe UI Semibold", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Black
        Me.Label4.Location = New System.Drawing.Point(123, 309)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(63, 24)
        Me.Label4.TabIndex = 5
        Me.Label4.Text = "Status:"
        '
        'lblStatus
        '
        Me.lblStatus.BackColor = System.Drawing.Color.Transparent
        Me.lblStatus.Font = New System.Drawing.Font("Segoe UI Semibold", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblStatus.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblStatus.Location = New System.Drawing.Point(253, 309)
        Me.lblStatus.Name = "lblStatus"
        Me.lblStatus.Size = New System.Drawing.Size(93, 24)
        Me.lblStatus.TabIndex = 5
        Me.lblStatus.Text = "Valid "
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("Segoe UI Semibold", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Black
        Me.Label3.Location = New System.Drawing.Point(123, 285)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(131, 24)
        Me.Label3.TabIndex = 7
        Me.Label3.Text = "End Date:"
        '
        'lblEndDate
        '
        Me.lblEndDate.BackColor = System.Drawing.Color.Transparent
        Me.lblEndDate.Font = New System.Drawing.Font("Segoe UI Semibold", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblEndDate.ForeColor = System.Drawing.Color.Black
        Me.lblEndDate.Location = New System.Drawing.Point(253, 285)
        Me.lblEndDate.Name = "lblEndDate"
        Me.lblEndDate.Size = New System.Drawing.Size(134, 24)
        Me.lblEndDate.TabIndex = 7
        Me.lblEndDate.Text = "02.07.2025"
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Segoe UI Semibold", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.Location = New System.Drawing.Point(123, 261)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(131, 24)
        Me.Label2.TabIndex = 8
        Me.Label2.Text = "Start Date:"
        '
        'lblStartDate
        '
        Me.lblStartDate.BackColor = System.Drawing.Color.Transparent
        Me.lblStartDate.Font = New System.Drawing.Font("Segoe UI Semibold", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblStartDate.ForeColor = System.Drawing.Color.Black
        Me.lblStartDate.Location = New System.Drawing.Point(253, 261)
        Me.lblStartDate.Name = "lblStartDate"
        Me.lblStartDate.Size = New System.Drawing.Size(134, 24)
        Me.lblStartDate.TabIndex = 8
        Me.lblStartDate.Text = "02.04.2025"
        '
        'lblFullName
        '
        Me.lblFullName.BackColor = System.Drawing.Color.Transparent
        Me.lblFullName.Font = New System.Drawing.Font("Segoe UI", 26.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblFullName.ForeColor = System.Drawing.Color.Black
        Me.lblFullName.Location = New System.Drawing.Point(3, 171)
        Me.lblFullName.Name = "lblFullName"
        Me.lblFullName.Size = New System.Drawing.Size(797, 58)
        Me.lblFullName.TabIndex = 3
        Me.lblFullName.Text = "Marko Markovic"
        Me.lblFullName.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'PrintPreviewDialog1
        '
        Me.PrintPreviewDialog1.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.PrintPreviewDialog1.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.PrintPreviewDialog1.ClientSize = New System.Drawing.Size(400, 300)
        Me.PrintPreviewDialog1.Enabled = True
        Me.PrintPreviewDialog1.Icon = CType(resources.GetObject("PrintPreviewDialog1.Icon"), System.Drawing.Icon)
        Me.PrintPreviewDialog1.Name = "PrintPreviewDialog1"
        Me.PrintPreviewDialog1.Visible = False
        '
        'PrintDialog1
        '
        Me.PrintDialog1.UseEXDialog = True
        '
        'MenuStrip1
        '
        Me.MenuStrip1.BackColor = System.Drawing.Color.Transparent
        Me.MenuStrip1.Dock = System.Windows.Forms.DockStyle.None
        Me.MenuStrip1.Font = New System.Drawing.Font("Segoe UI Semibold", 12.0!, System.Drawing.FontStyle.Bold)
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SanitaryBookOptionsToolStripMenuItem, Me.UserOptionToolStripMenuItem, Me.PrintOptionToolStripMenuItem, Me.ResultToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(151, 65)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(702, 29)
        Me.MenuStrip1.TabIndex = 105
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'SanitaryBookOptionsToolStripMenuItem
        '
        Me.SanitaryBookOptionsToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ShowMeAllTestResultToolStripMenuItem, Me.MakeAsPositiveToolStripMenuItem, Me.MakeAsInvalidToolStripMenuItem})
        Me.SanitaryBookOptionsToolStripMenuItem.ForeColor = System.Drawing.Color.Black
        Me.SanitaryBookOptionsToolStripMenuItem.Name = "SanitaryBookOptionsToolStripMenuItem"
        Me.SanitaryBookOptionsToolStripMenuItem.Size = New System.Drawing.Size(185, 25)
        Me.SanitaryBookOptionsToolStripMenuItem.Text = "Sanitary Book Options"
        '
        'ShowMeAllTestResultToolStripMenuItem
        '
        Me.ShowMeAllTestResultToolStripMenuItem.ForeColor = System.Drawing.Color.Black
        Me.ShowMeAllTestResultToolStripMenuItem.Image = CType(resources.GetObject("ShowMeAllTestResultToolStripMenuItem.Image"), System.Drawing.Image)
        Me.ShowMeAllTestResultToolStripMenuItem.Name = "ShowMeAllTestResultToolStripMenuItem"
        Me.ShowMeAllTestResultToolStripMenuItem.Size = New System.Drawing.Size(169, 26)
        Me.ShowMeAllTestResultToolStripMenuItem.Text = "Open Result"
        '
        'MakeAsPositiveToolStripMenuItem
        '
        Me.MakeAsPositiveToolStripMenuItem.ForeColor = System.Drawing.Color.Black
        Me.MakeAsPositiveToolStripMenuItem.Name = "MakeAsPositiveToolStripMenuItem"
        Me.MakeAsPositiveToolStripMenuItem.Size = New System.Drawing.Size(169, 26)
        Me.MakeAsPositiveToolStripMenuItem.Text = "Mark as valid"
        '
        'MakeAsInvalidToolStripMenuItem
        '
        Me.MakeAsInvalidToolStripMenuItem.ForeColor = System.Drawing.Color.Black
        Me.MakeAsInvalidToolStripMenuItem.Name = "MakeAsInvalidToolStripMenuItem"
        Me.MakeAsInvalidToolStripMenuItem.Size = New System.Drawing.Size(169, 26)
        Me.MakeAsInvalidToolStripMenuItem.Text = "Mark as invalid"
        '
        'UserOptionToolStripMenuItem
        '
        Me.UserOptionToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.UpdateHealthBookToolStripMenuItem, Me.ToolStripSeparator1, Me.DeleteThisUserToolStripMenuItem})
        Me.UserOptionToolStripMenuItem.ForeColor = System.Drawing.Color.Black
        Me.UserOptionToolStripMenuItem.Name = "UserOptionToolStripMenuItem"
        Me.UserOptionToolStripMenuItem.Size = New System.Drawing.Size(117, 25)
        Me.UserOptionToolStripMenuItem.Text = "User Options"
        '
        'UpdateHealthBookToolStripMenuItem
        '
        Me.UpdateHealthBookToolStripMenuItem.ForeColor = System.Drawing.Color.Black
        Me.UpdateHealthBookToolStripMenuItem.Image = CType(resources.GetObject("UpdateHealthBookToolStripMenuItem.Image"), System.Drawing.Image)
        Me.UpdateHealthBookToolStripMenuItem.Name = "UpdateHealthBookToolStripMenuItem"
        Me.UpdateHealthBookToolStripMenuItem.Size = New System.Drawing.Size(228, 26)
        Me.UpdateHealthBookToolStripMenuItem.Text = "Update Health Book"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(225, 6)
        '
        'DeleteThisUserToolStripMenuItem
        '
        Me.DeleteThisUserToolStripMenuItem.ForeColor = System.Drawing.Color.Black
        Me.DeleteThisUserToolStripMenuItem.Image = CType(resources.GetObject("DeleteThisUserToolStripMenuItem.Image"), System.Drawing.Image)
        Me.DeleteThisUserToolStripMenuItem.Name = "DeleteThisUserToolStripMenuItem"
        Me.DeleteThisUserToolStripMenuItem.Size = New System.Drawing.Size(228, 26)
        Me.DeleteThisUserToolStripMenuItem.Text = "Delete this user"
        '
        'PrintOptionToolStripMenuItem
        '
        Me.PrintOptionToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ExportToPDFToolStripMenuItem, Me.PrintToolStripMenuItem})
        Me.PrintOptionToolStripMenuItem.ForeColor = System.Drawing.Color.Black
        Me.PrintOptionToolStripMenuItem.Name = "PrintOptionToolStripMenuItem"
        Me.PrintOptionToolStripMenuItem.Size = New System.Drawing.Size(118, 25)
        Me.PrintOptionToolStripMenuItem.Text = "Print Options"
        '
        'ExportToPDFToolStripMenuItem
        '
        Me.ExportToPDFToolStripMenuItem.ForeColor = System.Drawing.Color.Black
        Me.ExportToPDFToolStripMenuItem.Image = CType(resources.GetObject("ExportToPDFToolStripMenuItem.Image"), System.Drawing.Image)
        Me.ExportToPDFToolStripMenuItem.Name = "ExportToPDFToolStripMenuItem"
        Me.ExportToPDFToolStripMenuItem.Size = New System.Drawing.Size(180, 26)
        Me.ExportToPDFToolStripMenuItem.Text = "Export to PDF"
        '
        'PrintToolStripMenuItem
        '
        Me.PrintToolStripMenuItem.ForeColor = System.Drawing.Color.Black
        Me.PrintToolStripMenuItem.Image = CType(resources.GetObject("PrintToolStripMenuItem.Image"), System.Drawing.Image)
        Me.PrintToolStripMenuItem.Name = "PrintToolStripMenuItem"
        Me.PrintToolStripMenuItem.Size = New System.Drawing.Size(180, 26)
        Me.PrintToolStripMenuItem.Text = "Print"
        '
        'ResultToolStripMenuItem
        '
        Me.ResultToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.UploadNewToolStripMenuItem})
        Me.ResultToolStripMenuItem.ForeColor = System.Drawing.Color.Black
        Me.ResultToolStripMenuItem.Name = "ResultToolStripMenuItem"
        Me.ResultToolStripMenuItem.Size = New System.Drawing.Size(154, 25)
        Me.ResultToolStripMenuItem.Text = "Upload document"
        '
        'UploadNewToolStripMenuItem
        '
        Me.UploadNewToolStripMenuItem.ForeColor = System.Drawing.Color.Black
        Me.UploadNewToolStripMenuItem.Name = "UploadNewToolStripMenuItem"
        Me.UploadNewToolStripMenuItem.Size = New System.Drawing.Size(167, 26)
        Me.UploadNewToolStripMenuItem.Text = "Upload new"
        '
        'guna2ControlBox1
        '
        Me.guna2ControlBox1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.guna2ControlBox1.BackColor = System.Drawing.Color.Transparent
        Me.guna2ControlBox1.FillColor = System.Drawing.SystemColors.Control
        Me.guna2ControlBox1.IconColor = System.Drawing.Color.Black
        Me.guna2ControlBox1.Location = New System.Drawing.Point(767, 9)
        Me.guna2ControlBox1.Name = "guna2ControlBox1"
        Me.guna2ControlBox1.Size = New System.Drawing.Size(45, 29)
        Me.guna2ControlBox1.TabIndex = 106
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Segoe UI Semibold", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(58, 17)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(180, 21)
        Me.Label9.TabIndex = 110
        Me.Label9.Text = "Sanitary Book Manager"
        '
        'PictureBox2
        '
        Me.PictureBox2.Image = CType(resources.GetObject("PictureBox2.Image"), System.Drawing.Image)
        Me.PictureBox2.Location = New System.Drawing.Point(11, 9)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(41, 41)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox2.TabIndex = 109
        Me.PictureBox2.TabStop = False
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Font = New System.Drawing.Font("Segoe UI Semibold", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Black
        Me.Label6.Location = New System.Drawing.Point(422, 261)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(60, 24)
        Me.Label6.TabIndex = 8
        Me.Label6.Text = "JMBG:"
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Font = New System.Drawing.Font("Segoe UI Semibold", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.Black
        Me.Label7.Location = New System.Drawing.Point(422, 285)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(85, 24)
        Me.Label7.TabIndex = 8
        Me.Label7.Text = "Address:"
        '
        'Label10
        '
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Font = New System.Drawing.Font("Segoe UI Semibold", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.Black
        Me.Label10.Location = New System.Drawing.Point(422, 309)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(89, 24)
        Me.Label10.TabIndex = 8
        Me.Label10.Text = "City:"
        '
        'lblJmbg
        '
        Me.lblJmbg.AutoEllipsis = True
        Me.lblJmbg.BackColor = System.Drawing.Color.Transparent
        Me.lblJmbg.Font = New System.Drawing.Font("Segoe UI Semibold", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblJmbg.ForeColor = System.Drawing.Color.Black
        Me.lblJmbg.Location = New System.Drawing.Point(513, 261)
        Me.lblJmbg.Name = "lblJmbg"
        Me.lblJmbg.Size = New System.Drawing.Size(216, 24)
        Me.lblJmbg.TabIndex = 8
        Me.lblJmbg.Text = "lblJmbg"
        '
        'lblAddress
        '
        Me.lblAddress.AutoEllipsis = True
        Me.lblAddress.BackColor = System.Drawing.Color.Transparent
        Me.lblAddress.Font = New System.Drawing.Font("Segoe UI Semibold", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblAddress.ForeColor = System.Drawing.Color.Black
        Me.lblAddress.Location = New System.Drawing.Point(513, 285)
        Me.lblAddress.Name = "lblAddress"
        Me.lblAddress.Size = New System.Drawing.Size(216, 24)
        Me.lblAddress.TabIndex = 8
        Me.lblAddress.Text = "Start Date:"
        '
        'lblCity
        '
        Me.lblCity.AutoEllipsis = True
        Me.lblCity.BackColor = System.Drawing.Color.Transparent
        Me.lblCity.Font = New System.Drawing.Font("Segoe UI Semibold", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblCity.ForeColor = System.Drawing.Color.Black
        Me.lblCity.Location = New System.Drawing.Point(513, 309)
        Me.lblCity.Name = "lblCity"
        Me.lblCity.Size = New System.Drawing.Size(212, 24)
        Me.lblCity.TabIndex = 8
        Me.lblCity.Text = "Start Date:"
        '
        'ProfilView
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(249, Byte), Integer), CType(CType(251, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(827, 807)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.PictureBox2)
        Me.Controls.Add(Me.guna2ControlBox1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Controls.Add(Me.Guna2Panel1)
        Me.Controls.Add(Me.Label21)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.MaximumSize = New System.Drawing.Size(827, 807)
        Me.Name = "ProfilView"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Profil View"
        Me.Guna2Panel1.ResumeLayout(False)
        CType(Me.licencewarning, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Guna2Panel3.ResumeLayout(False)
        CType(Me.picProfile, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Guna2AnimateWindow1 As Guna.UI2.WinForms.Guna2AnimateWindow
    Friend WithEvents Guna2BorderlessForm1 As Guna.UI2.WinForms.Guna2BorderlessForm
    Friend WithEvents Guna2Panel1 As Guna.UI2.WinForms.Guna2Panel
    Public WithEvents Label21 As Label
    Private WithEvents lblTimeLeft As Label
    Private WithEvents lblStatus As Label
    Private WithEvents lblEndDate As Label
    Private WithEvents lblStartDate As Label
    Private WithEvents lblFullName As Label
    Private WithEvents picProfile As Guna.UI2.WinForms.Guna2CirclePictureBox
    Private WithEvents Label2 As Label
    Private WithEvents Label5 As Label
    Private WithEvents Label4 As Label
    Private WithEvents Label3 As Label
    Private WithEvents Label1 As Label
    Public WithEvents flpHistory As FlowLayoutPanel
    Friend WithEvents PrintDocument1 As Printing.PrintDocument
    Friend WithEvents PrintPreviewDialog1 As PrintPreviewDialog
    Friend WithEvents PrintDialog1 As PrintDialog
    Friend WithEvents SaveFileDialog1 As SaveFileDialog
    Friend WithEvents Guna2Button3 As Guna.UI2.WinForms.Guna2Button
    Friend WithEvents MenuStrip1 As MenuStrip
    Friend WithEvents SanitaryBookOptionsToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents UserOptionToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents UpdateHealthBookToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As ToolStripSeparator
    Friend WithEvents DeleteThisUserToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents PrintOptionToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ExportToPDFToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents PrintToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ShowMeAllTestResultToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents MakeAsPositiveToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents MakeAsInvalidToolStripMenuItem As ToolStripMenuItem
    Private WithEvents guna2ControlBox1 As Guna.UI2.WinForms.Guna2ControlBox
    Friend WithEvents ResultToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents UploadNewToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents Guna2Button5 As Guna.UI2.WinForms.Guna2Button
    Friend WithEvents Guna2Panel3 As Guna.UI2.WinForms.Guna2Panel
    Friend WithEvents licencewarning As PictureBox
    Private WithEvents Label8 As Label
    Friend WithEvents Label9 As Label
    Friend WithEvents PictureBox2 As PictureBox
    Private WithEvents Label10 As Label
    Private WithEvents Label7 As Label
    Private WithEvents lblCity As Label
    Private WithEvents lblAddress As Label
    Private WithEvents lblJmbg As Label
    Private WithEvents Label6 As Label
End Class
