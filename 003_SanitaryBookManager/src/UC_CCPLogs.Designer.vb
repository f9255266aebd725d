<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class UC_CCPLogs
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
        Me.insert_panel = New System.Windows.Forms.Panel()
        Me.label6e = New Label()
        Me.Label4 = New Label()
        Me.dtpLogDate = New Guna.UI2.WinForms.Guna2DateTimePicker()
        Me.Label5 = New Label()
        Me.txtCcpName = New Guna.UI2.WinForms.Guna2TextBox()
        Me.Label6 = New Label()
        Me.txtLimitMin = New Guna.UI2.WinForms.Guna2TextBox()
        Me.Label7 = New Label()
        Me.txtLimitMax = New Guna.UI2.WinForms.Guna2TextBox()
        Me.Label8 = New Label()
        Me.txtMeasuredValue = New Guna.UI2.WinForms.Guna2TextBox()
        Me.Label9 = New Label()
        Me.txtUnit = New Guna.UI2.WinForms.Guna2TextBox()
        Me.Label10 = New Label()
        Me.txtMonitoredBy = New Guna.UI2.WinForms.Guna2TextBox()
        Me.Label11 = New Label()
        Me.txtNotes = New Guna.UI2.WinForms.Guna2TextBox()
        Me.Guna2Button2 = New Guna.UI2.WinForms.Guna2Button()
        Me.btnSave = New Guna.UI2.WinForms.Guna2Button()
        Me.Label3 = New Label()
        Me.Guna2Button1 = New Guna.UI2.WinForms.Guna2Button()
        Me.btnRefresh = New Guna.UI2.WinForms.Guna2Button()
        Me.Label1 = New Label()
        Me.dtFrom = New Guna.UI2.WinForms.Guna2DateTimePicker()
        Me.Label2 = New Label()
        Me.dtTo = New Guna.UI2.WinForms.Guna2DateTimePicker()
        Me.cmbResult = New Guna.UI2.WinForms.Guna2ComboBox()
        Me.txtSearch = New Guna.UI2.WinForms.Guna2TextBox()
        Me.Guna2DataGridView1 = New Guna.UI2.WinForms.Guna2DataGridView()
        Me.insert_panel.SuspendLayout()
        CType(Me.Guna2DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'insert_panel
        '
        Me.insert_panel.Controls.Add(Me.label6e)
        Me.insert_panel.Controls.Add(Me.Label4)
        Me.insert_panel.Controls.Add(Me.dtpLogDate)
        Me.insert_panel.Controls.Add(Me.Label5)
        Me.insert_panel.Controls.Add(Me.txtCcpName)
        Me.insert_panel.Controls.Add(Me.Label6)
        Me.insert_panel.Controls.Add(Me.txtLimitMin)
        Me.insert_panel.Controls.Add(Me.Label7)
        Me.insert_panel.Controls.Add(Me.txtLimitMax)
        Me.insert_panel.Controls.Add(Me.Label8)
        Me.insert_panel.Controls.Add(Me.txtMeasuredValue)
        Me.insert_panel.Controls.Add(Me.Label9)
        Me.insert_panel.Controls.Add(Me.txtUnit)
        Me.insert_panel.Controls.Add(Me.Label10)
        Me.insert_panel.Controls.Add(Me.txtMonitoredBy)
        Me.insert_panel.Controls.Add(Me.Label11)
        Me.insert_panel.Controls.Add(Me.txtNotes)
        Me.insert_panel.Controls.Add(Me.Guna2Button2)
        Me.insert_panel.Controls.Add(Me.btnSave)
        Me.insert_panel.Location = New System.Drawing.Point(0, 61)
        Me.insert_panel.Name = "insert_panel"
        Me.insert_panel.Size = New System.Drawing.Size(1370, 855)
        Me.insert_panel.Visible = False
        '
        'label6e
        '
        Me.label6e.AutoSize = True
        Me.label6e.BackColor = System.Drawing.Color.Transparent
        Me.label6e.Font = New System.Drawing.Font("Segoe UI Semibold", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.label6e.ForeColor = System.Drawing.Color.Black
        Me.label6e.Location = New System.Drawing.Point(17, 19)
        Me.label6e.Name = "label6e"
        Me.label6e.Size = New System.Drawing.Size(250, 30)
        Me.label6e.Text = "CCP Monitoring Reading"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Black
        Me.Label4.Location = New System.Drawing.Point(33, 83)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(140, 21)
        Me.Label4.Text = "Date / Time:"
        '
        'dtpLogDate
        '
        Me.dtpLogDate.BorderRadius = 5
        Me.dtpLogDate.Checked = True
        Me.dtpLogDate.CustomFormat = "dd.MM.yyyy HH:mm"
        Me.dtpLogDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpLogDate.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.dtpLogDate.Location = New System.Drawing.Point(187, 83)
        Me.dtpLogDate.MaxDate = New Date(9998, 12, 31, 0, 0, 0, 0)
        Me.dtpLogDate.MinDate = New Date(1753, 1, 1, 0, 0, 0, 0)
        Me.dtpLogDate.Name = "dtpLogDate"
        Me.dtpLogDate.Size = New System.Drawing.Size(274, 36)
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Black
        Me.Label5.Location = New System.Drawing.Point(33, 125)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(140, 21)
        Me.Label5.Text = "CCP:"
        '
        'txtCcpName
        '
        Me.txtCcpName.Animated = True
        Me.txtCcpName.BorderRadius = 5
        Me.txtCcpName.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtCcpName.DefaultText = ""
        Me.txtCcpName.DisabledState.FillColor = System.Drawing.Color.FromArgb(CType(CType(226, Byte), Integer), CType(CType(226, Byte), Integer), CType(CType(226, Byte), Integer))
        Me.txtCcpName.FocusedState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(94, Byte), Integer), CType(CType(148, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtCcpName.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.txtCcpName.HoverState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(94, Byte), Integer), CType(CType(148, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtCcpName.Location = New System.Drawing.Point(187, 125)
        Me.txtCcpName.MaxLength = 90
        Me.txtCcpName.Name = "txtCcpName"
        Me.txtCcpName.PlaceholderText = ""
        Me.txtCcpName.SelectedText = ""
        Me.txtCcpName.Size = New System.Drawing.Size(274, 36)
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Black
        Me.Label6.Location = New System.Drawing.Point(33, 167)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(140, 21)
        Me.Label6.Text = "Minimum limit:"
        '
        'txtLimitMin
        '
        Me.txtLimitMin.Animated = True
        Me.txtLimitMin.BorderRadius = 5
        Me.txtLimitMin.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtLimitMin.DefaultText = ""
        Me.txtLimitMin.DisabledState.FillColor = System.Drawing.Color.FromArgb(CType(CType(226, Byte), Integer), CType(CType(226, Byte), Integer), CType(CType(226, Byte), Integer))
        Me.txtLimitMin.FocusedState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(94, Byte), Integer), CType(CType(148, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtLimitMin.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.txtLimitMin.HoverState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(94, Byte), Integer), CType(CType(148, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtLimitMin.Location = New System.Drawing.Point(187, 167)
        Me.txtLimitMin.MaxLength = 12
        Me.txtLimitMin.Name = "txtLimitMin"
        Me.txtLimitMin.PlaceholderText = ""
        Me.txtLimitMin.SelectedText = ""
        Me.txtLimitMin.Size = New System.Drawing.Size(274, 36)
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.Black
        Me.Label7.Location = New System.Drawing.Point(33, 209)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(140, 21)
        Me.Label7.Text = "Maximum limit:"
        '
        'txtLimitMax
        '
        Me.txtLimitMax.Animated = True
        Me.txtLimitMax.BorderRadius = 5
        Me.txtLimitMax.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtLimitMax.DefaultText = ""
        Me.txtLimitMax.DisabledState.FillColor = System.Drawing.Color.FromArgb(CType(CType(226, Byte), Integer), CType(CType(226, Byte), Integer), CType(CType(226, Byte), Integer))
        Me.txtLimitMax.FocusedState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(94, Byte), Integer), CType(CType(148, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtLimitMax.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.txtLimitMax.HoverState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(94, Byte), Integer), CType(CType(148, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtLimitMax.Location = New System.Drawing.Point(187, 209)
        Me.txtLimitMax.MaxLength = 12
        Me.txtLimitMax.Name = "txtLimitMax"
        Me.txtLimitMax.PlaceholderText = ""
        Me.txtLimitMax.SelectedText = ""
        Me.txtLimitMax.Size = New System.Drawing.Size(274, 36)
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.Black
        Me.Label8.Location = New System.Drawing.Point(33, 251)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(140, 21)
        Me.Label8.Text = "Measured value:"
        '
        'txtMeasuredValue
        '
        Me.txtMeasuredValue.Animated = True
        Me.txtMeasuredValue.BorderRadius = 5
        Me.txtMeasuredValue.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtMeasuredValue.DefaultText = ""
        Me.txtMeasuredValue.DisabledState.FillColor = System.Drawing.Color.FromArgb(CType(CType(226, Byte), Integer), CType(CType(226, Byte), Integer), CType(CType(226, Byte), Integer))
        Me.txtMeasuredValue.FocusedState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(94, Byte), Integer), CType(CType(148, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtMeasuredValue.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.txtMeasuredValue.HoverState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(94, Byte), Integer), CType(CType(148, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtMeasuredValue.Location = New System.Drawing.Point(187, 251)
        Me.txtMeasuredValue.MaxLength = 12
        Me.txtMeasuredValue.Name = "txtMeasuredValue"
        Me.txtMeasuredValue.PlaceholderText = ""
        Me.txtMeasuredValue.SelectedText = ""
        Me.txtMeasuredValue.Size = New System.Drawing.Size(274, 36)
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.Black
        Me.Label9.Location = New System.Drawing.Point(33, 293)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(140, 21)
        Me.Label9.Text = "Unit:"
        '
        'txtUnit
        '
        Me.txtUnit.Animated = True
        Me.txtUnit.BorderRadius = 5
        Me.txtUnit.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtUnit.DefaultText = ""
        Me.txtUnit.DisabledState.FillColor = System.Drawing.Color.FromArgb(CType(CType(226, Byte), Integer), CType(CType(226, Byte), Integer), CType(CType(226, Byte), Integer))
        Me.txtUnit.FocusedState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(94, Byte), Integer), CType(CType(148, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtUnit.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.txtUnit.HoverState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(94, Byte), Integer), CType(CType(148, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtUnit.Location = New System.Drawing.Point(187, 293)
        Me.txtUnit.MaxLength = 20
        Me.txtUnit.Name = "txtUnit"
        Me.txtUnit.PlaceholderText = ""
        Me.txtUnit.SelectedText = ""
        Me.txtUnit.Size = New System.Drawing.Size(274, 36)
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.Black
        Me.Label10.Location = New System.Drawing.Point(33, 335)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(140, 21)
        Me.Label10.Text = "Monitored by:"
        '
        'txtMonitoredBy
        '
        Me.txtMonitoredBy.Animated = True
        Me.txtMonitoredBy.BorderRadius = 5
        Me.txtMonitoredBy.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtMonitoredBy.DefaultText = ""
        Me.txtMonitoredBy.DisabledState.FillColor = System.Drawing.Color.FromArgb(CType(CType(226, Byte), Integer), CType(CType(226, Byte), Integer), CType(CType(226, Byte), Integer))
        Me.txtMonitoredBy.FocusedState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(94, Byte), Integer), CType(CType(148, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtMonitoredBy.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.txtMonitoredBy.HoverState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(94, Byte), Integer), CType(CType(148, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtMonitoredBy.Location = New System.Drawing.Point(187, 335)
        Me.txtMonitoredBy.MaxLength = 60
        Me.txtMonitoredBy.Name = "txtMonitoredBy"
        Me.txtMonitoredBy.PlaceholderText = ""
        Me.txtMonitoredBy.SelectedText = ""
        Me.txtMonitoredBy.Size = New System.Drawing.Size(274, 36)
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.Black
        Me.Label11.Location = New System.Drawing.Point(33, 377)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(140, 21)
        Me.Label11.Text = "Notes:"
        '
        'txtNotes
        '
        Me.txtNotes.Animated = True
        Me.txtNotes.BorderRadius = 5
        Me.txtNotes.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtNotes.DefaultText = ""
        Me.txtNotes.DisabledState.FillColor = System.Drawing.Color.FromArgb(CType(CType(226, Byte), Integer), CType(CType(226, Byte), Integer), CType(CType(226, Byte), Integer))
        Me.txtNotes.FocusedState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(94, Byte), Integer), CType(CType(148, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtNotes.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.txtNotes.HoverState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(94, Byte), Integer), CType(CType(148, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtNotes.Location = New System.Drawing.Point(187, 377)
        Me.txtNotes.MaxLength = 200
        Me.txtNotes.Name = "txtNotes"
        Me.txtNotes.PlaceholderText = ""
        Me.txtNotes.SelectedText = ""
        Me.txtNotes.Size = New System.Drawing.Size(274, 36)
        '
        'Guna2Button2
        '
        Me.Guna2Button2.Animated = True
        Me.Guna2Button2.BackColor = System.Drawing.Color.Transparent
        Me.Guna2Button2.BorderRadius = 5
        Me.Guna2Button2.DisabledState.FillColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.Guna2Button2.DisabledState.ForeColor = System.Drawing.Color.FromArgb(CType(CType(141, Byte), Integer), CType(CType(141, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.Guna2Button2.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Guna2Button2.ForeColor = System.Drawing.Color.White
        Me.Guna2Button2.Location = New System.Drawing.Point(187, 427)
        Me.Guna2Button2.Name = "Guna2Button2"
        Me.Guna2Button2.Size = New System.Drawing.Size(87, 45)
        Me.Guna2Button2.Text = "Close"
        Me.Guna2Button2.UseTransparentBackground = True
        '
        'btnSave
        '
        Me.btnSave.Animated = True
        Me.btnSave.BackColor = System.Drawing.Color.Transparent
        Me.btnSave.BorderRadius = 5
        Me.btnSave.DisabledState.FillColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.btnSave.DisabledState.ForeColor = System.Drawing.Color.FromArgb(CType(CType(141, Byte), Integer), CType(CType(141, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.btnSave.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.btnSave.ForeColor = System.Drawing.Color.White
        Me.btnSave.Location = New System.Drawing.Point(374, 427)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(87, 45)
        Me.btnSave.Text = "Insert data"
        Me.btnSave.UseTransparentBackground = True
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Segoe UI Semibold", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(10, 14)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(165, 21)
        Me.Label3.Text = "CCP Monitoring Logs"
        '
        'Guna2Button1
        '
        Me.Guna2Button1.Animated = True
        Me.Guna2Button1.BackColor = System.Drawing.Color.Transparent
        Me.Guna2Button1.BorderRadius = 5
        Me.Guna2Button1.DisabledState.FillColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.Guna2Button1.DisabledState.ForeColor = System.Drawing.Color.FromArgb(CType(CType(141, Byte), Integer), CType(CType(141, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.Guna2Button1.FillColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Guna2Button1.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Guna2Button1.ForeColor = System.Drawing.Color.White
        Me.Guna2Button1.Location = New System.Drawing.Point(238, 11)
        Me.Guna2Button1.Name = "Guna2Button1"
        Me.Guna2Button1.Size = New System.Drawing.Size(97, 29)
        Me.Guna2Button1.Text = "Add new"
        Me.Guna2Button1.UseTransparentBackground = True
        '
        'btnRefresh
        '
        Me.btnRefresh.Animated = True
        Me.btnRefresh.BackColor = System.Drawing.Color.Transparent
        Me.btnRefresh.BorderRadius = 5
        Me.btnRefresh.DisabledState.FillColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.btnRefresh.DisabledState.ForeColor = System.Drawing.Color.FromArgb(CType(CType(141, Byte), Integer), CType(CType(141, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.btnRefresh.FillColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.btnRefresh.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.btnRefresh.ForeColor = System.Drawing.Color.White
        Me.btnRefresh.Location = New System.Drawing.Point(341, 11)
        Me.btnRefresh.Name = "btnRefresh"
        Me.btnRefresh.Size = New System.Drawing.Size(97, 29)
        Me.btnRefresh.Text = "Refresh"
        Me.btnRefresh.UseTransparentBackground = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(10, 73)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(87, 21)
        Me.Label1.Text = "Date from: "
        '
        'dtFrom
        '
        Me.dtFrom.BorderRadius = 5
        Me.dtFrom.Checked = True
        Me.dtFrom.Format = System.Windows.Forms.DateTimePickerFormat.[Long]
        Me.dtFrom.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.dtFrom.Location = New System.Drawing.Point(92, 69)
        Me.dtFrom.MaxDate = New Date(9998, 12, 31, 0, 0, 0, 0)
        Me.dtFrom.MinDate = New Date(1753, 1, 1, 0, 0, 0, 0)
        Me.dtFrom.Name = "dtFrom"
        Me.dtFrom.Size = New System.Drawing.Size(213, 36)
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.Location = New System.Drawing.Point(309, 73)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(67, 21)
        Me.Label2.Text = "Date To: "
        '
        'dtTo
        '
        Me.dtTo.BorderRadius = 5
        Me.dtTo.Checked = True
        Me.dtTo.Format = System.Windows.Forms.DateTimePickerFormat.[Long]
        Me.dtTo.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.dtTo.Location = New System.Drawing.Point(376, 69)
        Me.dtTo.MaxDate = New Date(9998, 12, 31, 0, 0, 0, 0)
        Me.dtTo.MinDate = New Date(1753, 1, 1, 0, 0, 0, 0)
        Me.dtTo.Name = "dtTo"
        Me.dtTo.Size = New System.Drawing.Size(212, 36)
        '
        'cmbResult
        '
        Me.cmbResult.BackColor = System.Drawing.Color.Transparent
        Me.cmbResult.BorderRadius = 5
        Me.cmbResult.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.cmbResult.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbResult.FocusedColor = System.Drawing.Color.FromArgb(CType(CType(94, Byte), Integer), CType(CType(148, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.cmbResult.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.cmbResult.ForeColor = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(88, Byte), Integer), CType(CType(112, Byte), Integer))
        Me.cmbResult.ItemHeight = 30
        Me.cmbResult.Location = New System.Drawing.Point(594, 69)
        Me.cmbResult.Name = "cmbResult"
        Me.cmbResult.Size = New System.Drawing.Size(200, 36)
        '
        'txtSearch
        '
        Me.txtSearch.Animated = True
        Me.txtSearch.BorderRadius = 5
        Me.txtSearch.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtSearch.DefaultText = ""
        Me.txtSearch.DisabledState.FillColor = System.Drawing.Color.FromArgb(CType(CType(226, Byte), Integer), CType(CType(226, Byte), Integer), CType(CType(226, Byte), Integer))
        Me.txtSearch.FocusedState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(94, Byte), Integer), CType(CType(148, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtSearch.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.txtSearch.HoverState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(94, Byte), Integer), CType(CType(148, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtSearch.Location = New System.Drawing.Point(800, 69)
        Me.txtSearch.MaxLength = 60
        Me.txtSearch.Name = "txtSearch"
        Me.txtSearch.PlaceholderText = "Search"
        Me.txtSearch.SelectedText = ""
        Me.txtSearch.Size = New System.Drawing.Size(230, 36)
        '
        'Guna2DataGridView1
        '
        Me.Guna2DataGridView1.AllowUserToAddRows = False
        Me.Guna2DataGridView1.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.Guna2DataGridView1.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(249, Byte), Integer), CType(CType(251, Byte), Integer))
        Me.Guna2DataGridView1.ColumnHeadersHeight = 30
        Me.Guna2DataGridView1.GridColor = System.Drawing.Color.FromArgb(CType(CType(231, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Guna2DataGridView1.Location = New System.Drawing.Point(0, 113)
        Me.Guna2DataGridView1.Name = "Guna2DataGridView1"
        Me.Guna2DataGridView1.ReadOnly = True
        Me.Guna2DataGridView1.RowHeadersVisible = False
        Me.Guna2DataGridView1.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.Guna2DataGridView1.Size = New System.Drawing.Size(1367, 803)
        Me.Guna2DataGridView1.ThemeStyle.HeaderStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(88, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Guna2DataGridView1.ThemeStyle.HeaderStyle.ForeColor = System.Drawing.Color.White
        Me.Guna2DataGridView1.ThemeStyle.RowsStyle.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(231, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Guna2DataGridView1.ThemeStyle.RowsStyle.SelectionForeColor = System.Drawing.Color.FromArgb(CType(CType(71, Byte), Integer), CType(CType(69, Byte), Integer), CType(CType(94, Byte), Integer))
        '
        'UC_CCPLogs
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(249, Byte), Integer), CType(CType(251, Byte), Integer))
        Me.Controls.Add(Me.insert_panel)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Guna2Button1)
        Me.Controls.Add(Me.btnRefresh)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.dtFrom)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.dtTo)
        Me.Controls.Add(Me.cmbResult)
        Me.Controls.Add(Me.txtSearch)
        Me.Controls.Add(Me.Guna2DataGridView1)
        Me.Name = "UC_CCPLogs"
        Me.Size = New System.Drawing.Size(1370, 916)
        Me.insert_panel.ResumeLayout(False)
        Me.insert_panel.PerformLayout()
        CType(Me.Guna2DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents insert_panel As System.Windows.Forms.Panel
    Friend WithEvents label6e As Label
    Friend WithEvents Label4 As Label
    Friend WithEvents dtpLogDate As Guna.UI2.WinForms.Guna2DateTimePicker
    Friend WithEvents Label5 As Label
    Friend WithEvents txtCcpName As Guna.UI2.WinForms.Guna2TextBox
    Friend WithEvents Label6 As Label
    Friend WithEvents txtLimitMin As Guna.UI2.WinForms.Guna2TextBox
    Friend WithEvents Label7 As Label
    Friend WithEvents txtLimitMax As Guna.UI2.WinForms.Guna2TextBox
    Friend WithEvents Label8 As Label
    Friend WithEvents txtMeasuredValue As Guna.UI2.WinForms.Guna2TextBox
    Friend WithEvents Label9 As Label
    Friend WithEvents txtUnit As Guna.UI2.WinForms.Guna2TextBox
    Friend WithEvents Label10 As Label
    Friend WithEvents txtMonitoredBy As Guna.UI2.WinForms.Guna2TextBox
    Friend WithEvents Label11 As Label
    Friend WithEvents txtNotes As Guna.UI2.WinForms.Guna2TextBox
    Friend WithEvents Guna2Button2 As Guna.UI2.WinForms.Guna2Button
    Friend WithEvents btnSave As Guna.UI2.WinForms.Guna2Button
    Friend WithEvents Label3 As Label
    Friend WithEvents Guna2Button1 As Guna.UI2.WinForms.Guna2Button
    Friend WithEvents btnRefresh As Guna.UI2.WinForms.Guna2Button
    Friend WithEvents Label1 As Label
    Friend WithEvents dtFrom As Guna.UI2.WinForms.Guna2DateTimePicker
    Friend WithEvents Label2 As Label
    Friend WithEvents dtTo As Guna.UI2.WinForms.Guna2DateTimePicker
    Friend WithEvents cmbResult As Guna.UI2.WinForms.Guna2ComboBox
    Friend WithEvents txtSearch As Guna.UI2.WinForms.Guna2TextBox
    Friend WithEvents Guna2DataGridView1 As Guna.UI2.WinForms.Guna2DataGridView
End Class
