<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class UC_AllergenManagement
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(UC_AllergenManagement))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.Guna2DataGridViewAllergens = New Guna.UI2.WinForms.Guna2DataGridView()
        Me.allergen_product_panel = New System.Windows.Forms.Panel()
        Me.clbAllergens = New System.Windows.Forms.CheckedListBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.cmbAllergenItemType = New Guna.UI2.WinForms.Guna2ComboBox()
        Me.cmbCrossContactRisk = New Guna.UI2.WinForms.Guna2ComboBox()
        Me.cmbAllergenStatus = New Guna.UI2.WinForms.Guna2ComboBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.btnSaveAllergen = New Guna.UI2.WinForms.Guna2Button()
        Me.btnCloseAllergen = New Guna.UI2.WinForms.Guna2Button()
        Me.txtAllergenSupplier = New Guna.UI2.WinForms.Guna2TextBox()
        Me.txtAllergenNotes = New Guna.UI2.WinForms.Guna2TextBox()
        Me.txtAllergenControlMeasures = New Guna.UI2.WinForms.Guna2TextBox()
        Me.txtAllergenProduct = New Guna.UI2.WinForms.Guna2TextBox()
        Me.Guna2Button5 = New Guna.UI2.WinForms.Guna2Button()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.cmbAllergenTypeFilter = New Guna.UI2.WinForms.Guna2ComboBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.cmbAllergenRiskFilter = New Guna.UI2.WinForms.Guna2ComboBox()
        Me.cmbAllergenStatusFilter = New Guna.UI2.WinForms.Guna2ComboBox()
        Me.txtAllergenSearch = New Guna.UI2.WinForms.Guna2TextBox()
        Me.Guna2Button1 = New Guna.UI2.WinForms.Guna2Button()
        Me.btnPrintAllergens = New Guna.UI2.WinForms.Guna2Button()
        Me.btnExportAllergensPDF = New Guna.UI2.WinForms.Guna2Button()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Guna2DataGridViewAllergens, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.allergen_product_panel.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Segoe UI Semibold", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(55, 20)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(173, 21)
        Me.Label1.TabIndex = 3
        Me.Label1.Text = "Allergen Management"
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(8, 12)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(41, 41)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1.TabIndex = 2
        Me.PictureBox1.TabStop = False
        '
        'Guna2DataGridViewAllergens
        '
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.White
        Me.Guna2DataGridViewAllergens.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(88, Byte), Integer), CType(CType(255, Byte), Integer))
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Guna2DataGridViewAllergens.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.Guna2DataGridViewAllergens.ColumnHeadersHeight = 30
        Me.Guna2DataGridViewAllergens.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.EnableResizing
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(71, Byte), Integer), CType(CType(69, Byte), Integer), CType(CType(94, Byte), Integer))
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(231, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(255, Byte), Integer))
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.Color.FromArgb(CType(CType(71, Byte), Integer), CType(CType(69, Byte), Integer), CType(CType(94, Byte), Integer))
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Guna2DataGridViewAllergens.DefaultCellStyle = DataGridViewCellStyle3
        Me.Guna2DataGridViewAllergens.GridColor = System.Drawing.Color.FromArgb(CType(CType(231, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Guna2DataGridViewAllergens.Location = New System.Drawing.Point(0, 135)
        Me.Guna2DataGridViewAllergens.Name = "Guna2DataGridViewAllergens"
        Me.Guna2DataGridViewAllergens.RowHeadersVisible = False
        Me.Guna2DataGridViewAllergens.Size = New System.Drawing.Size(1370, 778)
        Me.Guna2DataGridViewAllergens.TabIndex = 30
        Me.Guna2DataGridViewAllergens.ThemeStyle.AlternatingRowsStyle.BackColor = System.Drawing.Color.White
        Me.Guna2DataGridViewAllergens.ThemeStyle.AlternatingRowsStyle.Font = Nothing
        Me.Guna2DataGridViewAllergens.ThemeStyle.AlternatingRowsStyle.ForeColor = System.Drawing.Color.Empty
        Me.Guna2DataGridViewAllergens.ThemeStyle.AlternatingRowsStyle.SelectionBackColor = System.Drawing.Color.Empty
        Me.Guna2DataGridViewAllergens.ThemeStyle.AlternatingRowsStyle.SelectionForeColor = System.Drawing.Color.Empty
        Me.Guna2DataGridViewAllergens.ThemeStyle.BackColor = System.Drawing.Color.White
        Me.Guna2DataGridViewAllergens.ThemeStyle.GridColor = System.Drawing.Color.FromArgb(CType(CType(231, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Guna2DataGridViewAllergens.ThemeStyle.HeaderStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(88, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Guna2DataGridViewAllergens.ThemeStyle.HeaderStyle.BorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        Me.Guna2DataGridViewAllergens.ThemeStyle.HeaderStyle.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Guna2DataGridViewAllergens.ThemeStyle.HeaderStyle.ForeColor = System.Drawing.Color.White
        Me.Guna2DataGridViewAllergens.ThemeStyle.HeaderStyle.HeaightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.EnableResizing
        Me.Guna2DataGridViewAllergens.ThemeStyle.HeaderStyle.Height = 30
        Me.Guna2DataGridViewAllergens.ThemeStyle.ReadOnly = False
        Me.Guna2DataGridViewAllergens.ThemeStyle.RowsStyle.BackColor = System.Drawing.Color.White
        Me.Guna2DataGridViewAllergens.ThemeStyle.RowsStyle.BorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.SingleHorizontal
        Me.Guna2DataGridViewAllergens.ThemeStyle.RowsStyle.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Guna2DataGridViewAllergens.ThemeStyle.RowsStyle.ForeColor = System.Drawing.Color.FromArgb(CType(CType(71, Byte), Integer), CType(CType(69, Byte), Integer), CType(CType(94, Byte), Integer))
        Me.Guna2DataGridViewAllergens.ThemeStyle.RowsStyle.Height = 22
        Me.Guna2DataGridViewAllergens.ThemeStyle.RowsStyle.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(231, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Guna2DataGridViewAllergens.ThemeStyle.RowsStyle.SelectionForeColor = System.Drawing.Color.FromArgb(CType(CType(71, Byte), Integer), CType(CType(69, Byte), Integer), CType(CType(94, Byte), Integer))
        '
        'allergen_product_panel
        '
        Me.allergen_product_panel.Controls.Add(Me.clbAllergens)
        Me.allergen_product_panel.Controls.Add(Me.Label13)
        Me.allergen_product_panel.Controls.Add(Me.cmbAllergenItemType)
        Me.allergen_product_panel.Controls.Add(Me.cmbCrossContactRisk)
        Me.allergen_product_panel.Controls.Add(Me.cmbAllergenStatus)
        Me.allergen_product_panel.Controls.Add(Me.Label8)
        Me.allergen_product_panel.Controls.Add(Me.Label7)
        Me.allergen_product_panel.Controls.Add(Me.Label6)
        Me.allergen_product_panel.Controls.Add(Me.Label5)
        Me.allergen_product_panel.Controls.Add(Me.Label4)
        Me.allergen_product_panel.Controls.Add(Me.Label3)
        Me.allergen_product_panel.Controls.Add(Me.Label2)
        Me.allergen_product_panel.Controls.Add(Me.Label10)
        Me.allergen_product_panel.Controls.Add(Me.btnSaveAllergen)
        Me.allergen_product_panel.Controls.Add(Me.btnCloseAllergen)
        Me.allergen_product_panel.Controls.Add(Me.txtAllergenSupplier)
        Me.allergen_product_panel.Controls.Add(Me.txtAllergenNotes)
        Me.allergen_product_panel.Controls.Add(Me.txtAllergenControlMeasures)
        Me.allergen_product_panel.Controls.Add(Me.txtAllergenProduct)
        Me.allergen_product_panel.Location = New System.Drawing.Point(0, 59)
        Me.allergen_product_panel.Name = "allergen_product_panel"
        Me.allergen_product_panel.Size = New System.Drawing.Size(1370, 857)
        Me.allergen_product_panel.TabIndex = 5
        Me.allergen_product_panel.Visible = False
        '
        'clbAllergens
        '
        Me.clbAllergens.FormattingEnabled = True
        Me.clbAllergens.Location = New System.Drawing.Point(189, 214)
        Me.clbAllergens.Name = "clbAllergens"
        Me.clbAllergens.Size = New System.Drawing.Size(274, 244)
        Me.clbAllergens.TabIndex = 123
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.BackColor = System.Drawing.Color.Transparent
        Me.Label13.Font = New System.Drawing.Font("Segoe UI Semibold", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.Black
        Me.Label13.Location = New System.Drawing.Point(15, 13)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(214, 30)
        Me.Label13.TabIndex = 120
        Me.Label13.Text = "New Allergen Record"
        '
        'cmbAllergenItemType
        '
        Me.cmbAllergenItemType.BackColor = System.Drawing.Color.Transparent
        Me.cmbAllergenItemType.BorderRadius = 5
        Me.cmbAllergenItemType.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.cmbAllergenItemType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbAllergenItemType.FocusedColor = System.Drawing.Color.FromArgb(CType(CType(94, Byte), Integer), CType(CType(148, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.cmbAllergenItemType.FocusedState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(94, Byte), Integer), CType(CType(148, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.cmbAllergenItemType.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.cmbAllergenItemType.ForeColor = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(88, Byte), Integer), CType(CType(112, Byte), Integer))
        Me.cmbAllergenItemType.ItemHeight = 30
        Me.cmbAllergenItemType.Location = New System.Drawing.Point(189, 127)
        Me.cmbAllergenItemType.Name = "cmbAllergenItemType"
        Me.cmbAllergenItemType.Size = New System.Drawing.Size(274, 36)
        Me.cmbAllergenItemType.TabIndex = 116
        '
        'cmbCrossContactRisk
        '
        Me.cmbCrossContactRisk.BackColor = System.Drawing.Color.Transparent
        Me.cmbCrossContactRisk.BorderRadius = 5
        Me.cmbCrossContactRisk.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.cmbCrossContactRisk.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCrossContactRisk.FocusedColor = System.Drawing.Color.FromArgb(CType(CType(94, Byte), Integer), CType(CType(148, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.cmbCrossContactRisk.FocusedState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(94, Byte), Integer), CType(CType(148, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.cmbCrossContactRisk.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.cmbCrossContactRisk.ForeColor = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(88, Byte), Integer), CType(CType(112, Byte), Integer))
        Me.cmbCrossContactRisk.ItemHeight = 30
        Me.cmbCrossContactRisk.Location = New System.Drawing.Point(189, 464)
        Me.cmbCrossContactRisk.Name = "cmbCrossContactRisk"
        Me.cmbCrossContactRisk.Size = New System.Drawing.Size(274, 36)
        Me.cmbCrossContactRisk.TabIndex = 116
        '
        'cmbAllergenStatus
        '
        Me.cmbAllergenStatus.BackColor = System.Drawing.Color.Transparent
        Me.cmbAllergenStatus.BorderRadius = 5
        Me.cmbAllergenStatus.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.cmbAllergenStatus.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbAllergenStatus.FocusedColor = System.Drawing.Color.FromArgb(CType(CType(94, Byte), Integer), CType(CType(148, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.cmbAllergenStatus.FocusedState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(94, Byte), Integer), CType(CType(148, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.cmbAllergenStatus.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.cmbAllergenStatus.ForeColor = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(88, Byte), Integer), CType(CType(112, Byte), Integer))
        Me.cmbAllergenStatus.ItemHeight = 30
        Me.cmbAllergenStatus.Location = New System.Drawing.Point(189, 590)
        Me.cmbAllergenStatus.Name = "cmbAllergenStatus"
        Me.cmbAllergenStatus.Size = New System.Drawing.Size(274, 36)
        Me.cmbAllergenStatus.TabIndex = 116
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.Black
        Me.Label8.Location = New System.Drawing.Point(41, 605)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(67, 21)
        Me.Label8.TabIndex = 114
        Me.Label8.Text = "Status:   "
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.Black
        Me.Label7.Location = New System.Drawing.Point(41, 558)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(58, 21)
        Me.Label7.TabIndex = 114
        Me.Label7.Text = "Notes: "
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Black
        Me.Label6.Location = New System.Drawing.Point(41, 514)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(136, 21)
        Me.Label6.TabIndex = 114
        Me.Label6.Text = "Control Measures:"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Black
        Me.Label5.Location = New System.Drawing.Point(41, 471)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(149, 21)
        Me.Label5.TabIndex = 114
        Me.Label5.Text = "Cross-contact Risk:  "
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Black
        Me.Label4.Location = New System.Drawing.Point(41, 220)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(90, 21)
        Me.Label4.TabIndex = 114
        Me.Label4.Text = "Allergens:   "
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Black
        Me.Label3.Location = New System.Drawing.Point(41, 177)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(145, 21)
        Me.Label3.TabIndex = 114
        Me.Label3.Text = "Supplier / Source:   "
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.Location = New System.Drawing.Point(41, 137)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(49, 21)
        Me.Label2.TabIndex = 114
        Me.Label2.Text = "Type: "
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.Black
        Me.Label10.Location = New System.Drawing.Point(41, 93)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(142, 21)
        Me.Label10.TabIndex = 114
        Me.Label10.Text = "Product / Material: "
        '
        'btnSaveAllergen
        '
        Me.btnSaveAllergen.Animated = True
        Me.btnSaveAllergen.BackColor = System.Drawing.Color.Transparent
        Me.btnSaveAllergen.BorderRadius = 5
        Me.btnSaveAllergen.DisabledState.BorderColor = System.Drawing.Color.DarkGray
        Me.btnSaveAllergen.DisabledState.CustomBorderColor = System.Drawing.Color.DarkGray
        Me.btnSaveAllergen.DisabledState.FillColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.btnSaveAllergen.DisabledState.ForeColor = System.Drawing.Color.FromArgb(CType(CType(141, Byte), Integer), CType(CType(141, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.btnSaveAllergen.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.btnSaveAllergen.ForeColor = System.Drawing.Color.White
        Me.btnSaveAllergen.Location = New System.Drawing.Point(1230, 788)
        Me.btnSaveAllergen.Name = "btnSaveAllergen"
        Me.btnSaveAllergen.Size = New System.Drawing.Size(102, 45)
        Me.btnSaveAllergen.TabIndex = 119
        Me.btnSaveAllergen.Text = "Insert data"
        Me.btnSaveAllergen.UseTransparentBackground = True
        '
        'btnCloseAllergen
        '
        Me.btnCloseAllergen.Animated = True
        Me.btnCloseAllergen.BackColor = System.Drawing.Color.Transparent
        Me.btnCloseAllergen.BorderRadius = 5
        Me.btnCloseAllergen.DisabledState.BorderColor = System.Drawing.Color.DarkGray
        Me.btnCloseAllergen.DisabledState.CustomBorderColor = System.Drawing.Color.DarkGray
        Me.btnCloseAllergen.DisabledState.FillColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.btnCloseAllergen.DisabledState.ForeColor = System.Drawing.Color.FromArgb(CType(CType(141, Byte), Integer), CType(CType(141, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.btnCloseAllergen.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.btnCloseAllergen.ForeColor = System.Drawing.Color.White
        Me.btnCloseAllergen.Location = New System.Drawing.Point(1122, 788)
        Me.btnCloseAllergen.Name = "btnCloseAllergen"
        Me.btnCloseAllergen.Size = New System.Drawing.Size(102, 45)
        Me.btnCloseAllergen.TabIndex = 119
        Me.btnCloseAllergen.Text = "Close"
        Me.btnCloseAllergen.UseTransparentBackground = True
        '
        'txtAllergenSupplier
        '
        Me.txtAllergenSupplier.Animated = True
        Me.txtAllergenSupplier.BorderRadius = 5
        Me.txtAllergenSupplier.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtAllergenSupplier.DefaultText = ""
        Me.txtAllergenSupplier.DisabledState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(208, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(208, Byte), Integer))
        Me.txtAllergenSupplier.DisabledState.FillColor = System.Drawing.Color.FromArgb(CType(CType(226, Byte), Integer), CType(CType(226, Byte), Integer), CType(CType(226, Byte), Integer))
        Me.txtAllergenSupplier.DisabledState.ForeColor = System.Drawing.Color.FromArgb(CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer))
        Me.txtAllergenSupplier.DisabledState.PlaceholderForeColor = System.Drawing.Color.FromArgb(CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer))
        Me.txtAllergenSupplier.FocusedState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(94, Byte), Integer), CType(CType(148, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtAllergenSupplier.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.txtAllergenSupplier.HoverState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(94, Byte), Integer), CType(CType(148, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtAllergenSupplier.Location = New System.Drawing.Point(189, 169)
        Me.txtAllergenSupplier.MaxLength = 60
        Me.txtAllergenSupplier.Name = "txtAllergenSupplier"
        Me.txtAllergenSupplier.PlaceholderText = ""
        Me.txtAllergenSupplier.SelectedText = ""
        Me.txtAllergenSupplier.Size = New System.Drawing.Size(274, 36)
        Me.txtAllergenSupplier.TabIndex = 115
        '
        'txtAllergenNotes
        '
        Me.txtAllergenNotes.Animated = True
        Me.txtAllergenNotes.BorderRadius = 5
        Me.txtAllergenNotes.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtAllergenNotes.DefaultText = ""
        Me.txtAllergenNotes.DisabledState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(208, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(208, Byte), Integer))
        Me.txtAllergenNotes.DisabledState.FillColor = System.Drawing.Color.FromArgb(CType(CType(226, Byte), Integer), CType(CType(226, Byte), Integer), CType(CType(226, Byte), Integer))
        Me.txtAllergenNotes.DisabledState.ForeColor = System.Drawing.Color.FromArgb(CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer))
        Me.txtAllergenNotes.DisabledState.PlaceholderForeColor = System.Drawing.Color.FromArgb(CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer))
        Me.txtAllergenNotes.FocusedState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(94, Byte), Integer), CType(CType(148, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtAllergenNotes.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.txtAllergenNotes.HoverState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(94, Byte), Integer), CType(CType(148, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtAllergenNotes.Location = New System.Drawing.Point(189, 548)
        Me.txtAllergenNotes.MaxLength = 60
        Me.txtAllergenNotes.Name = "txtAllergenNotes"
        Me.txtAllergenNotes.PlaceholderText = ""
        Me.txtAllergenNotes.SelectedText = ""
        Me.txtAllergenNotes.Size = New System.Drawing.Size(274, 36)
        Me.txtAllergenNotes.TabIndex = 115
        '
        'txtAllergenControlMeasures
        '
        Me.txtAllergenControlMeasures.Animated = True
        Me.txtAllergenControlMeasures.BorderRadius = 5
        Me.txtAllergenControlMeasures.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtAllergenControlMeasures.DefaultText = ""
        Me.txtAllergenControlMeasures.DisabledState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(208, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(208, Byte), Integer))
        Me.txtAllergenControlMeasures.DisabledState.FillColor = System.Drawing.Color.FromArgb(CType(CType(226, Byte), Integer), CType(CType(226, Byte), Integer), CType(CType(226, Byte), Integer))
        Me.txtAllergenControlMeasures.DisabledState.ForeColor = System.Drawing.Color.FromArgb(CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer))
        Me.txtAllergenControlMeasures.DisabledState.PlaceholderForeColor = System.Drawing.Color.FromArgb(CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer))
        Me.txtAllergenControlMeasures.FocusedState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(94, Byte), Integer), CType(CType(148, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtAllergenControlMeasures.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.txtAllergenControlMeasures.HoverState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(94, Byte), Integer), CType(CType(148, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtAllergenControlMeasures.Location = New System.Drawing.Point(189, 506)
        Me.txtAllergenControlMeasures.MaxLength = 60
        Me.txtAllergenControlMeasures.Name = "txtAllergenControlMeasures"
        Me.txtAllergenControlMeasures.PlaceholderText = ""
        Me.txtAllergenControlMeasures.SelectedText = ""
        Me.txtAllergenControlMeasures.Size = New System.Drawing.Size(274, 36)
        Me.txtAllergenControlMeasures.TabIndex = 115
        '
        'txtAllergenProduct
        '
        Me.txtAllergenProduct.Animated = True
        Me.txtAllergenProduct.BorderRadius = 5
        Me.txtAllergenProduct.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtAllergenProduct.DefaultText = ""
        Me.txtAllergenProduct.DisabledState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(208, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(208, Byte), Integer))
        Me.txtAllergenProduct.DisabledState.FillColor = System.Drawing.Color.FromArgb(CType(CType(226, Byte), Integer), CType(CType(226, Byte), Integer), CType(CType(226, Byte), Integer))
        Me.txtAllergenProduct.DisabledState.ForeColor = System.Drawing.Color.FromArgb(CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer))
        Me.txtAllergenProduct.DisabledState.PlaceholderForeColor = System.Drawing.Color.FromArgb(CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer))
        Me.txtAllergenProduct.FocusedState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(94, Byte), Integer), CType(CType(148, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtAllergenProduct.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.txtAllergenProduct.HoverState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(94, Byte), Integer), CType(CType(148, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtAllergenProduct.Location = New System.Drawing.Point(189, 85)
        Me.txtAllergenProduct.MaxLength = 60
        Me.txtAllergenProduct.Name = "txtAllergenProduct"
        Me.txtAllergenProduct.PlaceholderText = ""
        Me.txtAllergenProduct.SelectedText = ""
        Me.txtAllergenProduct.Size = New System.Drawing.Size(274, 36)
        Me.txtAllergenProduct.TabIndex = 115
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
        Me.Guna2Button5.FillColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Guna2Button5.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Guna2Button5.ForeColor = System.Drawing.Color.White
        Me.Guna2Button5.Location = New System.Drawing.Point(349, 8)
        Me.Guna2Button5.Name = "Guna2Button5"
        Me.Guna2Button5.Size = New System.Drawing.Size(160, 45)
        Me.Guna2Button5.TabIndex = 118
        Me.Guna2Button5.Text = "Cleaning Records"
        Me.Guna2Button5.UseTransparentBackground = True
        Me.Guna2Button5.Visible = False
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.Black
        Me.Label9.Location = New System.Drawing.Point(16, 93)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(49, 21)
        Me.Label9.TabIndex = 114
        Me.Label9.Text = "Type: "
        '
        'cmbAllergenTypeFilter
        '
        Me.cmbAllergenTypeFilter.BackColor = System.Drawing.Color.Transparent
        Me.cmbAllergenTypeFilter.BorderRadius = 5
        Me.cmbAllergenTypeFilter.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.cmbAllergenTypeFilter.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbAllergenTypeFilter.FocusedColor = System.Drawing.Color.FromArgb(CType(CType(94, Byte), Integer), CType(CType(148, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.cmbAllergenTypeFilter.FocusedState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(94, Byte), Integer), CType(CType(148, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.cmbAllergenTypeFilter.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.cmbAllergenTypeFilter.ForeColor = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(88, Byte), Integer), CType(CType(112, Byte), Integer))
        Me.cmbAllergenTypeFilter.ItemHeight = 30
        Me.cmbAllergenTypeFilter.Location = New System.Drawing.Point(63, 87)
        Me.cmbAllergenTypeFilter.Name = "cmbAllergenTypeFilter"
        Me.cmbAllergenTypeFilter.Size = New System.Drawing.Size(202, 36)
        Me.cmbAllergenTypeFilter.TabIndex = 116
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.Black
        Me.Label11.Location = New System.Drawing.Point(271, 93)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(42, 21)
        Me.Label11.TabIndex = 114
        Me.Label11.Text = "Risk:"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.Color.Transparent
        Me.Label12.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.Black
        Me.Label12.Location = New System.Drawing.Point(520, 93)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(55, 21)
        Me.Label12.TabIndex = 114
        Me.Label12.Text = "Status:"
        '
        'cmbAllergenRiskFilter
        '
        Me.cmbAllergenRiskFilter.BackColor = System.Drawing.Color.Transparent
        Me.cmbAllergenRiskFilter.BorderRadius = 5
        Me.cmbAllergenRiskFilter.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.cmbAllergenRiskFilter.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbAllergenRiskFilter.FocusedColor = System.Drawing.Color.FromArgb(CType(CType(94, Byte), Integer), CType(CType(148, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.cmbAllergenRiskFilter.FocusedState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(94, Byte), Integer), CType(CType(148, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.cmbAllergenRiskFilter.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.cmbAllergenRiskFilter.ForeColor = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(88, Byte), Integer), CType(CType(112, Byte), Integer))
        Me.cmbAllergenRiskFilter.ItemHeight = 30
        Me.cmbAllergenRiskFilter.Location = New System.Drawing.Point(312, 87)
        Me.cmbAllergenRiskFilter.Name = "cmbAllergenRiskFilter"
        Me.cmbAllergenRiskFilter.Size = New System.Drawing.Size(202, 36)
        Me.cmbAllergenRiskFilter.TabIndex = 116
        '
        'cmbAllergenStatusFilter
        '
        Me.cmbAllergenStatusFilter.BackColor = System.Drawing.Color.Transparent
        Me.cmbAllergenStatusFilter.BorderRadius = 5
        Me.cmbAllergenStatusFilter.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.cmbAllergenStatusFilter.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbAllergenStatusFilter.FocusedColor = System.Drawing.Color.FromArgb(CType(CType(94, Byte), Integer), CType(CType(148, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.cmbAllergenStatusFilter.FocusedState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(94, Byte), Integer), CType(CType(148, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.cmbAllergenStatusFilter.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.cmbAllergenStatusFilter.ForeColor = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(88, Byte), Integer), CType(CType(112, Byte), Integer))
        Me.cmbAllergenStatusFilter.ItemHeight = 30
        Me.cmbAllergenStatusFilter.Location = New System.Drawing.Point(571, 87)
        Me.cmbAllergenStatusFilter.Name = "cmbAllergenStatusFilter"
        Me.cmbAllergenStatusFilter.Size = New System.Drawing.Size(202, 36)
        Me.cmbAllergenStatusFilter.TabIndex = 116
        '
        'txtAllergenSearch
        '
        Me.txtAllergenSearch.Animated = True
        Me.txtAllergenSearch.BorderRadius = 5
        Me.txtAllergenSearch.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtAllergenSearch.DefaultText = ""
        Me.txtAllergenSearch.DisabledState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(208, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(208, Byte), Integer))
        Me.txtAllergenSearch.DisabledState.FillColor = System.Drawing.Color.FromArgb(CType(CType(226, Byte), Integer), CType(CType(226, Byte), Integer), CType(CType(226, Byte), Integer))
        Me.txtAllergenSearch.DisabledState.ForeColor = System.Drawing.Color.FromArgb(CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer))
        Me.txtAllergenSearch.DisabledState.PlaceholderForeColor = System.Drawing.Color.FromArgb(CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer))
        Me.txtAllergenSearch.FocusedState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(94, Byte), Integer), CType(CType(148, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtAllergenSearch.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.txtAllergenSearch.HoverState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(94, Byte), Integer), CType(CType(148, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtAllergenSearch.Location = New System.Drawing.Point(778, 87)
        Me.txtAllergenSearch.MaxLength = 60
        Me.txtAllergenSearch.Name = "txtAllergenSearch"
        Me.txtAllergenSearch.PlaceholderText = "Search"
        Me.txtAllergenSearch.SelectedText = ""
        Me.txtAllergenSearch.Size = New System.Drawing.Size(201, 36)
        Me.txtAllergenSearch.TabIndex = 115
        '
        'Guna2Button1
        '
        Me.Guna2Button1.Animated = True
        Me.Guna2Button1.BackColor = System.Drawing.Color.Transparent
        Me.Guna2Button1.BorderRadius = 5
        Me.Guna2Button1.DisabledState.BorderColor = System.Drawing.Color.DarkGray
        Me.Guna2Button1.DisabledState.CustomBorderColor = System.Drawing.Color.DarkGray
        Me.Guna2Button1.DisabledState.FillColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.Guna2Button1.DisabledState.ForeColor = System.Drawing.Color.FromArgb(CType(CType(141, Byte), Integer), CType(CType(141, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.Guna2Button1.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Guna2Button1.ForeColor = System.Drawing.Color.White
        Me.Guna2Button1.Location = New System.Drawing.Point(251, 8)
        Me.Guna2Button1.Name = "Guna2Button1"
        Me.Guna2Button1.Size = New System.Drawing.Size(92, 45)
        Me.Guna2Button1.TabIndex = 119
        Me.Guna2Button1.Text = "Add new"
        Me.Guna2Button1.UseTransparentBackground = True
        '
        'btnPrintAllergens
        '
        Me.btnPrintAllergens.Animated = True
        Me.btnPrintAllergens.BackColor = System.Drawing.Color.Transparent
        Me.btnPrintAllergens.BorderRadius = 5
        Me.btnPrintAllergens.DisabledState.BorderColor = System.Drawing.Color.DarkGray
        Me.btnPrintAllergens.DisabledState.CustomBorderColor = System.Drawing.Color.DarkGray
        Me.btnPrintAllergens.DisabledState.FillColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.btnPrintAllergens.DisabledState.ForeColor = System.Drawing.Color.FromArgb(CType(CType(141, Byte), Integer), CType(CType(141, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.btnPrintAllergens.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.btnPrintAllergens.ForeColor = System.Drawing.Color.White
        Me.btnPrintAllergens.Location = New System.Drawing.Point(515, 8)
        Me.btnPrintAllergens.Name = "btnPrintAllergens"
        Me.btnPrintAllergens.Size = New System.Drawing.Size(95, 45)
        Me.btnPrintAllergens.TabIndex = 120
        Me.btnPrintAllergens.Text = "Print"
        Me.btnPrintAllergens.UseTransparentBackground = True
        '
        'btnExportAllergensPDF
        '
        Me.btnExportAllergensPDF.Animated = True
        Me.btnExportAllergensPDF.BackColor = System.Drawing.Color.Transparent
        Me.btnExportAllergensPDF.BorderRadius = 5
        Me.btnExportAllergensPDF.DisabledState.BorderColor = System.Drawing.Color.DarkGray
        Me.btnExportAllergensPDF.DisabledState.CustomBorderColor = System.Drawing.Color.DarkGray
        Me.btnExportAllergensPDF.DisabledState.FillColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.btnExportAllergensPDF.DisabledState.ForeColor = System.Drawing.Color.FromArgb(CType(CType(141, Byte), Integer), CType(CType(141, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.btnExportAllergensPDF.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.btnExportAllergensPDF.ForeColor = System.Drawing.Color.White
        Me.btnExportAllergensPDF.Location = New System.Drawing.Point(615, 8)
        Me.btnExportAllergensPDF.Name = "btnExportAllergensPDF"
        Me.btnExportAllergensPDF.Size = New System.Drawing.Size(121, 45)
        Me.btnExportAllergensPDF.TabIndex = 121
        Me.btnExportAllergensPDF.Text = "Export PDF"
        Me.btnExportAllergensPDF.UseTransparentBackground = True
        '
        'UC_AllergenManagement
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(249, Byte), Integer), CType(CType(251, Byte), Integer))
        Me.Controls.Add(Me.btnExportAllergensPDF)
        Me.Controls.Add(Me.btnPrintAllergens)
        Me.Controls.Add(Me.Guna2Button1)
        Me.Controls.Add(Me.allergen_product_panel)
        Me.Controls.Add(Me.Guna2DataGridViewAllergens)
        Me.Controls.Add(Me.cmbAllergenStatusFilter)
        Me.Controls.Add(Me.cmbAllergenRiskFilter)
        Me.Controls.Add(Me.cmbAllergenTypeFilter)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.Guna2Button5)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.txtAllergenSearch)
        Me.Name = "UC_AllergenManagement"
        Me.Size = New System.Drawing.Size(1370, 916)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Guna2DataGridViewAllergens, System.ComponentModel.ISupportInitialize).EndInit()
        Me.allergen_product_panel.ResumeLayout(False)
        Me.allergen_product_panel.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Label1 As Label
    Friend WithEvents PictureBox1 As PictureBox
    Friend WithEvents Guna2DataGridViewAllergens As Guna.UI2.WinForms.Guna2DataGridView
    Friend WithEvents allergen_product_panel As Panel
    Private WithEvents Label10 As Label
    Friend WithEvents Guna2Button5 As Guna.UI2.WinForms.Guna2Button
    Friend WithEvents btnCloseAllergen As Guna.UI2.WinForms.Guna2Button
    Private WithEvents txtAllergenProduct As Guna.UI2.WinForms.Guna2TextBox
    Private WithEvents Label13 As Label
    Friend WithEvents cmbAllergenItemType As Guna.UI2.WinForms.Guna2ComboBox
    Friend WithEvents cmbCrossContactRisk As Guna.UI2.WinForms.Guna2ComboBox
    Friend WithEvents cmbAllergenStatus As Guna.UI2.WinForms.Guna2ComboBox
    Private WithEvents Label8 As Label
    Private WithEvents Label7 As Label
    Private WithEvents Label6 As Label
    Private WithEvents Label5 As Label
    Private WithEvents Label4 As Label
    Private WithEvents Label3 As Label
    Private WithEvents Label2 As Label
    Friend WithEvents btnSaveAllergen As Guna.UI2.WinForms.Guna2Button
    Private WithEvents txtAllergenSupplier As Guna.UI2.WinForms.Guna2TextBox
    Private WithEvents txtAllergenNotes As Guna.UI2.WinForms.Guna2TextBox
    Private WithEvents txtAllergenControlMeasures As Guna.UI2.WinForms.Guna2TextBox
    Friend WithEvents clbAllergens As CheckedListBox
    Private WithEvents Label9 As Label
    Friend WithEvents cmbAllergenTypeFilter As Guna.UI2.WinForms.Guna2ComboBox
    Private WithEvents Label11 As Label
    Private WithEvents Label12 As Label
    Friend WithEvents cmbAllergenRiskFilter As Guna.UI2.WinForms.Guna2ComboBox
    Friend WithEvents cmbAllergenStatusFilter As Guna.UI2.WinForms.Guna2ComboBox
    Private WithEvents txtAllergenSearch As Guna.UI2.WinForms.Guna2TextBox
    Friend WithEvents Guna2Button1 As Guna.UI2.WinForms.Guna2Button
    Friend WithEvents btnPrintAllergens As Guna.UI2.WinForms.Guna2Button
    Friend WithEvents btnExportAllergensPDF As Guna.UI2.WinForms.Guna2Button
End Class
