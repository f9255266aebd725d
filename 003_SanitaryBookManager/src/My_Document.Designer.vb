<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class My_Document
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
        components = New ComponentModel.Container()
        Dim resources As ComponentModel.ComponentResourceManager = New ComponentModel.ComponentResourceManager(GetType(My_Document))
        Guna2BorderlessForm1 = New Guna.UI2.WinForms.Guna2BorderlessForm(components)
        guna2ControlBox1 = New Guna.UI2.WinForms.Guna2ControlBox()
        Label3 = New Label()
        Label1 = New Label()
        Label2 = New Label()
        Label4 = New Label()
        Label5 = New Label()
        btnupload = New Guna.UI2.WinForms.Guna2Button()
        cnclbtn = New Guna.UI2.WinForms.Guna2Button()
        Guna2TextBox1 = New Guna.UI2.WinForms.Guna2TextBox()
        Guna2ComboBox1 = New Guna.UI2.WinForms.Guna2ComboBox()
        Guna2DateTimePicker1 = New Guna.UI2.WinForms.Guna2DateTimePicker()
        Guna2ComboBox2 = New Guna.UI2.WinForms.Guna2ComboBox()
        Label6 = New Label()
        Guna2TextBox2 = New Guna.UI2.WinForms.Guna2TextBox()
        Label7 = New Label()
        Guna2TextBox3 = New Guna.UI2.WinForms.Guna2TextBox()
        addfilerbtn = New Guna.UI2.WinForms.Guna2Button()
        Label8 = New Label()
        Label9 = New Label()
        PictureBox1 = New PictureBox()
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
        guna2ControlBox1.Location = New Point(830, 12)
        guna2ControlBox1.Name = "guna2ControlBox1"
        guna2ControlBox1.Size = New Size(45, 29)
        guna2ControlBox1.TabIndex = 102
        ' 
        ' Label3
        ' 
        Label3.BackColor = Color.Transparent
        Label3.Font = New Font("Segoe UI", 12F, FontStyle.Regular, GraphicsUnit.Point, CByte(238))
        Label3.Location = New Point(12, 91)
        Label3.Name = "Label3"
        Label3.Size = New Size(841, 28)
        Label3.TabIndex = 103
        Label3.Text = "Keep all your documents in one place. Easily manage your files, monitor contract expiration dates, and stay organized."
        ' 
        ' Label1
        ' 
        Label1.BackColor = Color.Transparent
        Label1.Font = New Font("Segoe UI", 12F, FontStyle.Regular, GraphicsUnit.Point, CByte(238))
        Label1.Location = New Point(149, 160)
        Label1.Name = "Label1"
        Label1.Size = New Size(82, 28)
        Label1.TabIndex = 103
        Label1.Text = "File type:"
        Label1.TextAlign = ContentAlignment.MiddleLeft
        ' 
        ' Label2
        ' 
        Label2.BackColor = Color.Transparent
        Label2.Font = New Font("Segoe UI", 12F, FontStyle.Regular, GraphicsUnit.Point, CByte(238))
        Label2.Location = New Point(149, 195)
        Label2.Name = "Label2"
        Label2.Size = New Size(91, 28)
        Label2.TabIndex = 103
        Label2.Text = "File Name:"
        Label2.TextAlign = ContentAlignment.MiddleLeft
        ' 
        ' Label4
        ' 
        Label4.BackColor = Color.Transparent
        Label4.Font = New Font("Segoe UI", 12F, FontStyle.Regular, GraphicsUnit.Point, CByte(238))
        Label4.Location = New Point(149, 238)
        Label4.Name = "Label4"
        Label4.Size = New Size(91, 28)
        Label4.TabIndex = 103
        Label4.Text = "End date: "
        Label4.TextAlign = ContentAlignment.MiddleLeft
        ' 
        ' Label5
        ' 
        Label5.BackColor = Color.Transparent
        Label5.Font = New Font("Segoe UI", 12F, FontStyle.Regular, GraphicsUnit.Point, CByte(238))
        Label5.Location = New Point(149, 276)
        Label5.Name = "Label5"
        Label5.Size = New Size(91, 28)
        Label5.TabIndex = 103
        Label5.Text = "Prioritet:"
        Label5.TextAlign = ContentAlignment.MiddleLeft
        ' 
        ' btnupload
        ' 
        btnupload.BorderRadius = 5
        btnupload.DisabledState.BorderColor = Color.DarkGray
        btnupload.DisabledState.CustomBorderColor = Color.DarkGray
        btnupload.DisabledState.FillColor = Color.FromArgb(CByte(169), CByte(169), CByte(169))
        btnupload.DisabledState.ForeColor = Color.FromArgb(CByte(141), CByte(141), CByte(141))
        btnupload.Font = New Font("Segoe UI", 9F)
        btnupload.ForeColor = Color.White
        btnupload.Location = New Point(711, 560)
        btnupload.Name = "btnupload"
        btnupload.Size = New Size(150, 45)
        btnupload.TabIndex = 104
        btnupload.Text = "Upload"
        ' 
        ' cnclbtn
        ' 
        cnclbtn.BorderRadius = 5
        cnclbtn.DisabledState.BorderColor = Color.DarkGray
        cnclbtn.DisabledState.CustomBorderColor = Color.DarkGray
        cnclbtn.DisabledState.FillColor = Color.FromArgb(CByte(169), CByte(169), CByte(169))
        cnclbtn.DisabledState.ForeColor = Color.FromArgb(CByte(141), CByte(141), CByte(141))
        cnclbtn.Font = New Font("Segoe UI", 9F)
        cnclbtn.ForeColor = Color.White
        cnclbtn.Location = New Point(555, 560)
        cnclbtn.Name = "cnclbtn"
        cnclbtn.Size = New Size(150, 45)
        cnclbtn.TabIndex = 104
        cnclbtn.Text = "Cancel"
        ' 
        ' Guna2TextBox1
        ' 
        Guna2TextBox1.BorderRadius = 5
        Guna2TextBox1.Cursor = Cursors.IBeam
        Guna2TextBox1.DefaultText = ""
        Guna2TextBox1.DisabledState.BorderColor = Color.FromArgb(CByte(208), CByte(208), CByte(208))
        Guna2TextBox1.DisabledState.FillColor = Color.FromArgb(CByte(226), CByte(226), CByte(226))
        Guna2TextBox1.DisabledState.ForeColor = Color.FromArgb(CByte(138), CByte(138), CByte(138))
        Guna2TextBox1.DisabledState.PlaceholderForeColor = Color.FromArgb(CByte(138), CByte(138), CByte(138))
        Guna2TextBox1.FocusedState.BorderColor = Color.FromArgb(CByte(94), CByte(148), CByte(255))
        Guna2TextBox1.Font = New Font("Segoe UI", 9F)
        Guna2TextBox1.HoverState.BorderColor = Color.FromArgb(CByte(94), CByte(148), CByte(255))
        Guna2TextBox1.Location = New Point(246, 194)
        Guna2TextBox1.Name = "Guna2TextBox1"
        Guna2TextBox1.PlaceholderText = ""
        Guna2TextBox1.SelectedText = ""
        Guna2TextBox1.Size = New Size(330, 36)
        Guna2TextBox1.TabIndex = 105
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
        Guna2ComboBox1.Items.AddRange(New Object() {"Water Analysis", "Food Safety Analysis", "Sanitary Inspection Report", "Pest Control Report", "Waste Disposal Contract", "Hygiene Training Certificate", "Operating License", "Health Permit", "Environmental Permit", "Fire Safety Certificate", "Risk Assessment"})
        Guna2ComboBox1.Location = New Point(246, 156)
        Guna2ComboBox1.Name = "Guna2ComboBox1"
        Guna2ComboBox1.Size = New Size(330, 36)
        Guna2ComboBox1.TabIndex = 106
        ' 
        ' Guna2DateTimePicker1
        ' 
        Guna2DateTimePicker1.BorderRadius = 5
        Guna2DateTimePicker1.Checked = True
        Guna2DateTimePicker1.FillColor = Color.FromArgb(CByte(224), CByte(224), CByte(224))
        Guna2DateTimePicker1.Font = New Font("Segoe UI", 9F)
        Guna2DateTimePicker1.Format = DateTimePickerFormat.[Long]
        Guna2DateTimePicker1.Location = New Point(246, 233)
        Guna2DateTimePicker1.MaxDate = New Date(9998, 12, 31, 0, 0, 0, 0)
        Guna2DateTimePicker1.MinDate = New Date(1753, 1, 1, 0, 0, 0, 0)
        Guna2DateTimePicker1.Name = "Guna2DateTimePicker1"
        Guna2DateTimePicker1.Size = New Size(330, 36)
        Guna2DateTimePicker1.TabIndex = 107
        Guna2DateTimePicker1.Value = New Date(2025, 12, 15, 13, 0, 19, 78)
        ' 
        ' Guna2ComboBox2
        ' 
        Guna2ComboBox2.BackColor = Color.Transparent
        Guna2ComboBox2.BorderRadius = 5
        Guna2ComboBox2.DrawMode = DrawMode.OwnerDrawFixed
        Guna2ComboBox2.DropDownStyle = ComboBoxStyle.DropDownList
        Guna2ComboBox2.FocusedColor = Color.FromArgb(CByte(94), CByte(148), CByte(255))
        Guna2ComboBox2.FocusedState.BorderColor = Color.FromArgb(CByte(94), CByte(148), CByte(255))
        Guna2ComboBox2.Font = New Font("Segoe UI", 10F)
        Guna2ComboBox2.ForeColor = Color.FromArgb(CByte(68), CByte(88), CByte(112))
        Guna2ComboBox2.ItemHeight = 30
        Guna2ComboBox2.Items.AddRange(New Object() {"Low", "Medium", "High"})
        Guna2ComboBox2.Location = New Point(246, 272)
        Guna2ComboBox2.Name = "Guna2ComboBox2"
        Guna2ComboBox2.Size = New Size(330, 36)
        Guna2ComboBox2.TabIndex = 106
        ' 
        ' Label6
        ' 
        Label6.BackColor = Color.Transparent
        Label6.Font = New Font("Segoe UI", 12F, FontStyle.Regular, GraphicsUnit.Point, CByte(238))
        Label6.Location = New Point(149, 318)
        Label6.Name = "Label6"
        Label6.Size = New Size(56, 28)
        Label6.TabIndex = 103
        Label6.Text = "Notes: "
        Label6.TextAlign = ContentAlignment.MiddleLeft
        ' 
        ' Guna2TextBox2
        ' 
        Guna2TextBox2.BorderRadius = 5
        Guna2TextBox2.Cursor = Cursors.IBeam
        Guna2TextBox2.DefaultText = ""
        Guna2TextBox2.DisabledState.BorderColor = Color.FromArgb(CByte(208), CByte(208), CByte(208))
        Guna2TextBox2.DisabledState.FillColor = Color.FromArgb(CByte(226), CByte(226), CByte(226))
        Guna2TextBox2.DisabledState.ForeColor = Color.FromArgb(CByte(138), CByte(138), CByte(138))
        Guna2TextBox2.DisabledState.PlaceholderForeColor = Color.FromArgb(CByte(138), CByte(138), CByte(138))
        Guna2TextBox2.FocusedState.BorderColor = Color.FromArgb(CByte(94), CByte(148), CByte(255))
        Guna2TextBox2.Font = New Font("Segoe UI", 9F)
        Guna2TextBox2.HoverState.BorderColor = Color.FromArgb(CByte(94), CByte(148), CByte(255))
        Guna2TextBox2.Location = New Point(246, 310)
        Guna2TextBox2.Name = "Guna2TextBox2"
        Guna2TextBox2.PlaceholderText = ""
        Guna2TextBox2.SelectedText = ""
        Guna2TextBox2.Size = New Size(330, 99)
        Guna2TextBox2.TabIndex = 105
        ' 
        ' Label7
        ' 
        Label7.BackColor = Color.Transparent
        Label7.Font = New Font("Segoe UI", 12F, FontStyle.Regular, GraphicsUnit.Point, CByte(238))
        Label7.Location = New Point(149, 416)
        Label7.Name = "Label7"
        Label7.Size = New Size(91, 28)
        Label7.TabIndex = 103
        Label7.Text = "Upload:"
        Label7.TextAlign = ContentAlignment.MiddleLeft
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
        Guna2TextBox3.Enabled = False
        Guna2TextBox3.FocusedState.BorderColor = Color.FromArgb(CByte(94), CByte(148), CByte(255))
        Guna2TextBox3.Font = New Font("Segoe UI", 9F)
        Guna2TextBox3.HoverState.BorderColor = Color.FromArgb(CByte(94), CByte(148), CByte(255))
        Guna2TextBox3.Location = New Point(246, 413)
        Guna2TextBox3.Name = "Guna2TextBox3"
        Guna2TextBox3.PlaceholderText = ""
        Guna2TextBox3.SelectedText = ""
        Guna2TextBox3.Size = New Size(281, 36)
        Guna2TextBox3.TabIndex = 105
        ' 
        ' addfilerbtn
        ' 
        addfilerbtn.BorderRadius = 5
        addfilerbtn.DisabledState.BorderColor = Color.DarkGray
        addfilerbtn.DisabledState.CustomBorderColor = Color.DarkGray
        addfilerbtn.DisabledState.FillColor = Color.FromArgb(CByte(169), CByte(169), CByte(169))
        addfilerbtn.DisabledState.ForeColor = Color.FromArgb(CByte(141), CByte(141), CByte(141))
        addfilerbtn.Font = New Font("Segoe UI", 9F)
        addfilerbtn.ForeColor = Color.White
        addfilerbtn.Location = New Point(533, 413)
        addfilerbtn.Name = "addfilerbtn"
        addfilerbtn.Size = New Size(43, 34)
        addfilerbtn.TabIndex = 104
        addfilerbtn.Text = "..."
        ' 
        ' Label8
        ' 
        Label8.BackColor = Color.Transparent
        Label8.Font = New Font("Segoe UI", 8.25F, FontStyle.Regular, GraphicsUnit.Point, CByte(238))
        Label8.ForeColor = Color.FromArgb(CByte(255), CByte(128), CByte(0))
        Label8.Location = New Point(246, 452)
        Label8.Name = "Label8"
        Label8.Size = New Size(281, 17)
        Label8.TabIndex = 103
        Label8.Text = "Max 30 MB per file"
        Label8.TextAlign = ContentAlignment.MiddleCenter
        ' 
        ' Label9
        ' 
        Label9.AutoSize = True
        Label9.Font = New Font("Segoe UI Semibold", 12F, FontStyle.Bold, GraphicsUnit.Point, CByte(0))
        Label9.Location = New Point(60, 20)
        Label9.Name = "Label9"
        Label9.Size = New Size(180, 21)
        Label9.TabIndex = 109
        Label9.Text = "Sanitary Book Manager"
        ' 
        ' PictureBox1
        ' 
        PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), Image)
        PictureBox1.Location = New Point(13, 12)
        PictureBox1.Name = "PictureBox1"
        PictureBox1.Size = New Size(41, 41)
        PictureBox1.SizeMode = PictureBoxSizeMode.StretchImage
        PictureBox1.TabIndex = 108
        PictureBox1.TabStop = False
        ' 
        ' My_Document
        ' 
        AutoScaleDimensions = New SizeF(6F, 13F)
        AutoScaleMode = AutoScaleMode.Font
        BackColor = Color.FromArgb(CByte(248), CByte(249), CByte(251))
        ClientSize = New Size(887, 628)
        Controls.Add(Label9)
        Controls.Add(PictureBox1)
        Controls.Add(Guna2DateTimePicker1)
        Controls.Add(Guna2ComboBox2)
        Controls.Add(Guna2ComboBox1)
        Controls.Add(Guna2TextBox2)
        Controls.Add(Guna2TextBox3)
        Controls.Add(Guna2TextBox1)
        Controls.Add(addfilerbtn)
        Controls.Add(cnclbtn)
        Controls.Add(btnupload)
        Controls.Add(Label6)
        Controls.Add(Label5)
        Controls.Add(Label4)
        Controls.Add(Label8)
        Controls.Add(Label7)
        Controls.Add(Label2)
        Controls.Add(Label1)
        Controls.Add(Label3)
        Controls.Add(guna2ControlBox1)
        FormBorderStyle = FormBorderStyle.None
        Icon = CType(resources.GetObject("$this.Icon"), Icon)
        MaximumSize = New Size(903, 667)
        Name = "My_Document"
        Text = "My Document"
        CType(PictureBox1, ComponentModel.ISupportInitialize).EndInit()
        ResumeLayout(False)
        PerformLayout()
    End Sub

    Friend WithEvents Guna2BorderlessForm1 As Guna.UI2.WinForms.Guna2BorderlessForm
    Private WithEvents guna2ControlBox1 As Guna.UI2.WinForms.Guna2ControlBox
    Private WithEvents Label1 As Label
    Private WithEvents Label3 As Label
    Friend WithEvents Guna2TextBox1 As Guna.UI2.WinForms.Guna2TextBox
    Friend WithEvents cnclbtn As Guna.UI2.WinForms.Guna2Button
    Friend WithEvents btnupload As Guna.UI2.WinForms.Guna2Button
    Private WithEvents Label5 As Label
    Private WithEvents Label4 As Label
    Private WithEvents Label2 As Label
    Friend WithEvents Guna2DateTimePicker1 As Guna.UI2.WinForms.Guna2DateTimePicker
    Friend WithEvents Guna2ComboBox2 As Guna.UI2.WinForms.Guna2ComboBox
    Friend WithEvents Guna2ComboBox1 As Guna.UI2.WinForms.Guna2ComboBox
    Friend WithEvents Guna2TextBox2 As Guna.UI2.WinForms.Guna2TextBox
    Friend WithEvents Guna2TextBox3 As Guna.UI2.WinForms.Guna2TextBox
    Friend WithEvents addfilerbtn As Guna.UI2.WinForms.Guna2Button
    Private WithEvents Label6 As Label
    Private WithEvents Label8 As Label
    Private WithEvents Label7 As Label
    Friend WithEvents Label9 As Label
    Friend WithEvents PictureBox1 As PictureBox
End Class
