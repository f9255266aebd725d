<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class TrialOver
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(TrialOver))
        Me.Guna2AnimateWindow1 = New Guna.UI2.WinForms.Guna2AnimateWindow(Me.components)
        Me.Guna2BorderlessForm1 = New Guna.UI2.WinForms.Guna2BorderlessForm(Me.components)
        Me.Guna2Panel1 = New Guna.UI2.WinForms.Guna2Panel()
        Me.Guna2Button1tr = New Guna.UI2.WinForms.Guna2Button()
        Me.Guna2ControlBox1 = New Guna.UI2.WinForms.Guna2ControlBox()
        Me.create_account_btntr = New Guna.UI2.WinForms.Guna2Button()
        Me.label1tr = New System.Windows.Forms.Label()
        Me.label4tr = New System.Windows.Forms.Label()
        Me.Label3tr = New System.Windows.Forms.Label()
        Me.Label5tr = New System.Windows.Forms.Label()
        Me.downloadalldata = New Guna.UI2.WinForms.Guna2Button()
        Me.Guna2Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Guna2BorderlessForm1
        '
        Me.Guna2BorderlessForm1.BorderRadius = 22
        Me.Guna2BorderlessForm1.ContainerControl = Me
        Me.Guna2BorderlessForm1.DockIndicatorTransparencyValue = 0.6R
        Me.Guna2BorderlessForm1.TransparentWhileDrag = True
        '
        'Guna2Panel1
        '
        Me.Guna2Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(249, Byte), Integer), CType(CType(251, Byte), Integer))
        Me.Guna2Panel1.BorderRadius = 150
        Me.Guna2Panel1.Controls.Add(Me.Guna2Button1tr)
        Me.Guna2Panel1.Controls.Add(Me.Guna2ControlBox1)
        Me.Guna2Panel1.Controls.Add(Me.create_account_btntr)
        Me.Guna2Panel1.Controls.Add(Me.label1tr)
        Me.Guna2Panel1.Controls.Add(Me.label4tr)
        Me.Guna2Panel1.FillColor = System.Drawing.Color.SteelBlue
        Me.Guna2Panel1.Location = New System.Drawing.Point(317, -1)
        Me.Guna2Panel1.Name = "Guna2Panel1"
        Me.Guna2Panel1.Size = New System.Drawing.Size(593, 546)
        Me.Guna2Panel1.TabIndex = 15
        '
        'Guna2Button1tr
        '
        Me.Guna2Button1tr.AutoRoundedCorners = True
        Me.Guna2Button1tr.BackColor = System.Drawing.Color.SteelBlue
        Me.Guna2Button1tr.DisabledState.BorderColor = System.Drawing.Color.DarkGray
        Me.Guna2Button1tr.DisabledState.CustomBorderColor = System.Drawing.Color.DarkGray
        Me.Guna2Button1tr.DisabledState.FillColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.Guna2Button1tr.DisabledState.ForeColor = System.Drawing.Color.FromArgb(CType(CType(141, Byte), Integer), CType(CType(141, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.Guna2Button1tr.FillColor = System.Drawing.Color.LightSkyBlue
        Me.Guna2Button1tr.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Guna2Button1tr.ForeColor = System.Drawing.Color.White
        Me.Guna2Button1tr.Location = New System.Drawing.Point(236, 448)
        Me.Guna2Button1tr.Name = "Guna2Button1tr"
        Me.Guna2Button1tr.Size = New System.Drawing.Size(113, 45)
        Me.Guna2Button1tr.TabIndex = 16
        Me.Guna2Button1tr.Text = "Close"
        '
        'Guna2ControlBox1
        '
        Me.Guna2ControlBox1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Guna2ControlBox1.FillColor = System.Drawing.Color.SteelBlue
        Me.Guna2ControlBox1.IconColor = System.Drawing.Color.White
        Me.Guna2ControlBox1.Location = New System.Drawing.Point(368, 13)
        Me.Guna2ControlBox1.Name = "Guna2ControlBox1"
        Me.Guna2ControlBox1.Size = New System.Drawing.Size(45, 29)
        Me.Guna2ControlBox1.TabIndex = 16
        '
        'create_account_btntr
        '
        Me.create_account_btntr.AutoRoundedCorners = True
        Me.create_account_btntr.BackColor = System.Drawing.Color.SteelBlue
        Me.create_account_btntr.DisabledState.BorderColor = System.Drawing.Color.DarkGray
        Me.create_account_btntr.DisabledState.CustomBorderColor = System.Drawing.Color.DarkGray
        Me.create_account_btntr.DisabledState.FillColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.create_account_btntr.DisabledState.ForeColor = System.Drawing.Color.FromArgb(CType(CType(141, Byte), Integer), CType(CType(141, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.create_account_btntr.FillColor = System.Drawing.Color.LightSkyBlue
        Me.create_account_btntr.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.create_account_btntr.ForeColor = System.Drawing.Color.White
        Me.create_account_btntr.Location = New System.Drawing.Point(117, 448)
        Me.create_account_btntr.Name = "create_account_btntr"
        Me.create_account_btntr.Size = New System.Drawing.Size(113, 45)
        Me.create_account_btntr.TabIndex = 15
        Me.create_account_btntr.Text = "Renew"
        '
        'label1tr
        '
        Me.label1tr.BackColor = System.Drawing.Color.Transparent
        Me.label1tr.Font = New System.Drawing.Font("Segoe UI", 26.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.label1tr.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.label1tr.Location = New System.Drawing.Point(63, 118)
        Me.label1tr.Name = "label1tr"
        Me.label1tr.Size = New System.Drawing.Size(303, 58)
        Me.label1tr.TabIndex = 13
        Me.label1tr.Text = "Licence is expire :("
        '
        'label4tr
        '
        Me.label4tr.BackColor = System.Drawing.Color.Transparent
        Me.label4tr.Font = New System.Drawing.Font("Segoe UI Light", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.label4tr.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        Me.label4tr.Location = New System.Drawing.Point(28, 207)
        Me.label4tr.Name = "label4tr"
        Me.label4tr.Size = New System.Drawing.Size(374, 135)
        Me.label4tr.TabIndex = 14
        Me.label4tr.Text = resources.GetString("label4tr.Text")
        '
        'Label3tr
        '
        Me.Label3tr.BackColor = System.Drawing.Color.Transparent
        Me.Label3tr.Font = New System.Drawing.Font("Segoe UI", 26.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label3tr.Location = New System.Drawing.Point(23, 117)
        Me.Label3tr.Name = "Label3tr"
        Me.Label3tr.Size = New System.Drawing.Size(262, 58)
        Me.Label3tr.TabIndex = 13
        Me.Label3tr.Text = "Save you data"
        '
        'Label5tr
        '
        Me.Label5tr.BackColor = System.Drawing.Color.Transparent
        Me.Label5tr.Font = New System.Drawing.Font("Segoe UI Light", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label5tr.Location = New System.Drawing.Point(12, 206)
        Me.Label5tr.Name = "Label5tr"
        Me.Label5tr.Size = New System.Drawing.Size(299, 110)
        Me.Label5tr.TabIndex = 14
        Me.Label5tr.Text = "All data in the database will be retained for the next 15 days. After this period" &
    ", your database will be permanently deleted unless you purchase a valid license " &
    "or download your data to a local disk."
        '
        'downloadalldata
        '
        Me.downloadalldata.AutoRoundedCorners = True
        Me.downloadalldata.BackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(249, Byte), Integer), CType(CType(251, Byte), Integer))
        Me.downloadalldata.DisabledState.BorderColor = System.Drawing.Color.DarkGray
        Me.downloadalldata.DisabledState.CustomBorderColor = System.Drawing.Color.DarkGray
        Me.downloadalldata.DisabledState.FillColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.downloadalldata.DisabledState.ForeColor = System.Drawing.Color.FromArgb(CType(CType(141, Byte), Integer), CType(CType(141, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.downloadalldata.FillColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.downloadalldata.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.downloadalldata.ForeColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(249, Byte), Integer), CType(CType(251, Byte), Integer))
        Me.downloadalldata.Location = New System.Drawing.Point(77, 319)
        Me.downloadalldata.Name = "downloadalldata"
        Me.downloadalldata.Size = New System.Drawing.Size(148, 45)
        Me.downloadalldata.TabIndex = 15
        Me.downloadalldata.Text = "Download data"
        '
        'TrialOver
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(249, Byte), Integer), CType(CType(251, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(731, 545)
        Me.Controls.Add(Me.Guna2Panel1)
        Me.Controls.Add(Me.Label3tr)
        Me.Controls.Add(Me.downloadalldata)
        Me.Controls.Add(Me.Label5tr)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximumSize = New System.Drawing.Size(731, 545)
        Me.MinimumSize = New System.Drawing.Size(731, 545)
        Me.Name = "TrialOver"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "TrialOver"
        Me.Guna2Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents Guna2AnimateWindow1 As Guna.UI2.WinForms.Guna2AnimateWindow
    Friend WithEvents Guna2BorderlessForm1 As Guna.UI2.WinForms.Guna2BorderlessForm
    Friend WithEvents Guna2Panel1 As Guna.UI2.WinForms.Guna2Panel
    Private WithEvents Guna2Button1tr As Guna.UI2.WinForms.Guna2Button
    Friend WithEvents Guna2ControlBox1 As Guna.UI2.WinForms.Guna2ControlBox
    Private WithEvents create_account_btntr As Guna.UI2.WinForms.Guna2Button
    Private WithEvents label1tr As Label
    Private WithEvents label4tr As Label
    Private WithEvents Label3tr As Label
    Private WithEvents downloadalldata As Guna.UI2.WinForms.Guna2Button
    Private WithEvents Label5tr As Label
End Class
