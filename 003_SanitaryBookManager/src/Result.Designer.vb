<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class Result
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Result))
        Me.Guna2BorderlessForm1 = New Guna.UI2.WinForms.Guna2BorderlessForm(Me.components)
        Me.txtSearch = New Guna.UI2.WinForms.Guna2ControlBox()
        Me.label6da = New System.Windows.Forms.Label()
        Me.searchtxt = New Guna.UI2.WinForms.Guna2TextBox()
        Me.FlowPanelResults = New System.Windows.Forms.FlowLayoutPanel()
        Me.TimerSearch = New System.Windows.Forms.Timer(Me.components)
        Me.LinkLabel3 = New System.Windows.Forms.LinkLabel()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Guna2BorderlessForm1
        '
        Me.Guna2BorderlessForm1.ContainerControl = Me
        Me.Guna2BorderlessForm1.DockIndicatorTransparencyValue = 0.6R
        Me.Guna2BorderlessForm1.TransparentWhileDrag = True
        '
        'txtSearch
        '
        Me.txtSearch.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtSearch.FillColor = System.Drawing.Color.FromArgb(CType(CType(139, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(166, Byte), Integer))
        Me.txtSearch.IconColor = System.Drawing.Color.White
        Me.txtSearch.Location = New System.Drawing.Point(1084, 13)
        Me.txtSearch.Name = "txtSearch"
        Me.txtSearch.Size = New System.Drawing.Size(45, 29)
        Me.txtSearch.TabIndex = 80
        '
        'label6da
        '
        Me.label6da.AutoSize = True
        Me.label6da.BackColor = System.Drawing.Color.Transparent
        Me.label6da.Font = New System.Drawing.Font("Segoe UI Semibold", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.label6da.Location = New System.Drawing.Point(325, 153)
        Me.label6da.Name = "label6da"
        Me.label6da.Size = New System.Drawing.Size(525, 30)
        Me.label6da.TabIndex = 87
        Me.label6da.Text = "Hello! Please enter the full name to display the results"
        '
        'searchtxt
        '
        Me.searchtxt.BorderRadius = 5
        Me.searchtxt.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.searchtxt.DefaultText = ""
        Me.searchtxt.DisabledState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(208, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(208, Byte), Integer))
        Me.searchtxt.DisabledState.FillColor = System.Drawing.Color.FromArgb(CType(CType(226, Byte), Integer), CType(CType(226, Byte), Integer), CType(CType(226, Byte), Integer))
        Me.searchtxt.DisabledState.ForeColor = System.Drawing.Color.FromArgb(CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer))
        Me.searchtxt.DisabledState.PlaceholderForeColor = System.Drawing.Color.FromArgb(CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer))
        Me.searchtxt.FocusedState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(94, Byte), Integer), CType(CType(148, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.searchtxt.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.searchtxt.HoverState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(94, Byte), Integer), CType(CType(148, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.searchtxt.IconLeft = CType(resources.GetObject("searchtxt.IconLeft"), System.Drawing.Image)
        Me.searchtxt.Location = New System.Drawing.Point(398, 207)
        Me.searchtxt.Name = "searchtxt"
        Me.searchtxt.PlaceholderText = "e.g. Nikola Nikolic"
        Me.searchtxt.SelectedText = ""
        Me.searchtxt.Size = New System.Drawing.Size(361, 36)
        Me.searchtxt.TabIndex = 89
        Me.searchtxt.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'FlowPanelResults
        '
        Me.FlowPanelResults.AutoScroll = True
        Me.FlowPanelResults.FlowDirection = System.Windows.Forms.FlowDirection.TopDown
        Me.FlowPanelResults.Location = New System.Drawing.Point(398, 249)
        Me.FlowPanelResults.Name = "FlowPanelResults"
        Me.FlowPanelResults.Size = New System.Drawing.Size(361, 285)
        Me.FlowPanelResults.TabIndex = 90
        Me.FlowPanelResults.WrapContents = False
        '
        'TimerSearch
        '
        Me.TimerSearch.Interval = 150
        '
        'LinkLabel3
        '
        Me.LinkLabel3.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.LinkLabel3.AutoSize = True
        Me.LinkLabel3.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.LinkLabel3.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.LinkLabel3.LinkColor = System.Drawing.SystemColors.ControlDarkDark
        Me.LinkLabel3.Location = New System.Drawing.Point(533, 621)
        Me.LinkLabel3.Name = "LinkLabel3"
        Me.LinkLabel3.Size = New System.Drawing.Size(89, 15)
        Me.LinkLabel3.TabIndex = 94
        Me.LinkLabel3.TabStop = True
        Me.LinkLabel3.Text = "www.dravevex.org"
        '
        'Label2
        '
        Me.Label2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Label2.Location = New System.Drawing.Point(1, 597)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(1143, 24)
        Me.Label2.TabIndex = 93
        Me.Label2.Text = "(c) 2024-2026 Dravevex IT Solutions"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Segoe UI Semibold", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(59, 20)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(180, 21)
        Me.Label1.TabIndex = 96
        Me.Label1.Text = "Sanitary Book Manager"
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(12, 12)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(41, 41)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1.TabIndex = 95
        Me.PictureBox1.TabStop = False
        '
        'Result
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(249, Byte), Integer), CType(CType(251, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(1146, 654)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.LinkLabel3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.FlowPanelResults)
        Me.Controls.Add(Me.searchtxt)
        Me.Controls.Add(Me.label6da)
        Me.Controls.Add(Me.txtSearch)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximumSize = New System.Drawing.Size(1146, 654)
        Me.Name = "Result"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Result"
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Guna2BorderlessForm1 As Guna.UI2.WinForms.Guna2BorderlessForm
    Private WithEvents txtSearch As Guna.UI2.WinForms.Guna2ControlBox
    Friend WithEvents searchtxt As Guna.UI2.WinForms.Guna2TextBox
    Private WithEvents label6da As Label
    Friend WithEvents FlowPanelResults As FlowLayoutPanel
    Friend WithEvents TimerSearch As Timer
    Friend WithEvents LinkLabel3 As LinkLabel
    Private WithEvents Label2 As Label
    Friend WithEvents Label1 As Label
    Friend WithEvents PictureBox1 As PictureBox
End Class
