<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class UC_FB
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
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

    'Required by the Control Designer
    Private components As System.ComponentModel.IContainer

    ' NOTE: The following procedure is required by the Component Designer
    ' It can be modified using the Component Designer.  Do not modify it
    ' using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(UC_FB))
        Me.lblTitle = New System.Windows.Forms.Label()
        Me.LinkLabel4 = New System.Windows.Forms.LinkLabel()
        Me.Guna2Panel1 = New Guna.UI2.WinForms.Guna2Panel()
        Me.lblStatus = New System.Windows.Forms.Label()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.lblYouSend = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.lblSupportAnswer = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.SupportPreview = New System.Windows.Forms.LinkLabel()
        Me.ShowRating = New Guna.UI2.WinForms.Guna2RatingStar()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.lblTicketID = New Guna.UI2.WinForms.Guna2TextBox()
        Me.Guna2Panel1.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblTitle
        '
        Me.lblTitle.BackColor = System.Drawing.Color.Transparent
        Me.lblTitle.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblTitle.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.lblTitle.Location = New System.Drawing.Point(58, 37)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Size = New System.Drawing.Size(291, 21)
        Me.lblTitle.TabIndex = 83
        Me.lblTitle.Text = "This is test beedback"
        '
        'LinkLabel4
        '
        Me.LinkLabel4.AutoSize = True
        Me.LinkLabel4.Font = New System.Drawing.Font("Segoe UI", 12.0!)
        Me.LinkLabel4.Location = New System.Drawing.Point(643, 40)
        Me.LinkLabel4.Name = "LinkLabel4"
        Me.LinkLabel4.Size = New System.Drawing.Size(130, 21)
        Me.LinkLabel4.TabIndex = 86
        Me.LinkLabel4.TabStop = True
        Me.LinkLabel4.Text = "See you message"
        '
        'Guna2Panel1
        '
        Me.Guna2Panel1.BorderRadius = 5
        Me.Guna2Panel1.Controls.Add(Me.lblStatus)
        Me.Guna2Panel1.FillColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Guna2Panel1.Location = New System.Drawing.Point(385, 30)
        Me.Guna2Panel1.Name = "Guna2Panel1"
        Me.Guna2Panel1.Size = New System.Drawing.Size(139, 31)
        Me.Guna2Panel1.TabIndex = 87
        '
        'lblStatus
        '
        Me.lblStatus.BackColor = System.Drawing.Color.Transparent
        Me.lblStatus.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblStatus.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.lblStatus.Location = New System.Drawing.Point(3, 5)
        Me.lblStatus.Name = "lblStatus"
        Me.lblStatus.Size = New System.Drawing.Size(133, 21)
        Me.lblStatus.TabIndex = 83
        Me.lblStatus.Text = "Pending"
        Me.lblStatus.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(52, 87)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox1.TabIndex = 88
        Me.PictureBox1.TabStop = False
        '
        'lblYouSend
        '
        Me.lblYouSend.BackColor = System.Drawing.Color.Transparent
        Me.lblYouSend.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblYouSend.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblYouSend.Location = New System.Drawing.Point(118, 69)
        Me.lblYouSend.Name = "lblYouSend"
        Me.lblYouSend.Size = New System.Drawing.Size(109, 17)
        Me.lblYouSend.TabIndex = 83
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label3.Location = New System.Drawing.Point(59, 69)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(61, 17)
        Me.Label3.TabIndex = 83
        Me.Label3.Text = "You send: "
        '
        'lblSupportAnswer
        '
        Me.lblSupportAnswer.BackColor = System.Drawing.Color.Transparent
        Me.lblSupportAnswer.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblSupportAnswer.ForeColor = System.Drawing.Color.Blue
        Me.lblSupportAnswer.Location = New System.Drawing.Point(341, 67)
        Me.lblSupportAnswer.Name = "lblSupportAnswer"
        Me.lblSupportAnswer.Size = New System.Drawing.Size(214, 17)
        Me.lblSupportAnswer.TabIndex = 83
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Blue
        Me.Label5.Location = New System.Drawing.Point(237, 67)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(112, 18)
        Me.Label5.TabIndex = 83
        Me.Label5.Text = "Support answer at: "
        '
        'SupportPreview
        '
        Me.SupportPreview.AutoSize = True
        Me.SupportPreview.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.SupportPreview.LinkColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.SupportPreview.Location = New System.Drawing.Point(650, 61)
        Me.SupportPreview.Name = "SupportPreview"
        Me.SupportPreview.Size = New System.Drawing.Size(123, 15)
        Me.SupportPreview.TabIndex = 86
        Me.SupportPreview.TabStop = True
        Me.SupportPreview.Text = "See support messages"
        '
        'ShowRating
        '
        Me.ShowRating.Location = New System.Drawing.Point(133, 3)
        Me.ShowRating.Name = "ShowRating"
        Me.ShowRating.RatingColor = System.Drawing.Color.Fuchsia
        Me.ShowRating.Size = New System.Drawing.Size(127, 28)
        Me.ShowRating.TabIndex = 89
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Blue
        Me.Label6.Location = New System.Drawing.Point(58, 10)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(82, 17)
        Me.Label6.TabIndex = 83
        Me.Label6.Text = "Rate Support:"
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label7.Location = New System.Drawing.Point(629, 7)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(55, 17)
        Me.Label7.TabIndex = 83
        Me.Label7.Text = "TicketID: "
        '
        'lblTicketID
        '
        Me.lblTicketID.BorderColor = System.Drawing.Color.WhiteSmoke
        Me.lblTicketID.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.lblTicketID.DefaultText = ""
        Me.lblTicketID.DisabledState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(208, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(208, Byte), Integer))
        Me.lblTicketID.DisabledState.FillColor = System.Drawing.Color.FromArgb(CType(CType(226, Byte), Integer), CType(CType(226, Byte), Integer), CType(CType(226, Byte), Integer))
        Me.lblTicketID.DisabledState.ForeColor = System.Drawing.Color.FromArgb(CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer))
        Me.lblTicketID.DisabledState.PlaceholderForeColor = System.Drawing.Color.FromArgb(CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer), CType(CType(138, Byte), Integer))
        Me.lblTicketID.FillColor = System.Drawing.Color.WhiteSmoke
        Me.lblTicketID.FocusedState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(94, Byte), Integer), CType(CType(148, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lblTicketID.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.lblTicketID.HoverState.BorderColor = System.Drawing.Color.FromArgb(CType(CType(94, Byte), Integer), CType(CType(148, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lblTicketID.Location = New System.Drawing.Point(690, 3)
        Me.lblTicketID.Name = "lblTicketID"
        Me.lblTicketID.PlaceholderText = ""
        Me.lblTicketID.ReadOnly = True
        Me.lblTicketID.SelectedText = ""
        Me.lblTicketID.Size = New System.Drawing.Size(175, 21)
        Me.lblTicketID.TabIndex = 90
        '
        'UC_FB
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Controls.Add(Me.lblTicketID)
        Me.Controls.Add(Me.lblSupportAnswer)
        Me.Controls.Add(Me.ShowRating)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.Guna2Panel1)
        Me.Controls.Add(Me.SupportPreview)
        Me.Controls.Add(Me.LinkLabel4)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.lblYouSend)
        Me.Controls.Add(Me.lblTitle)
        Me.Name = "UC_FB"
        Me.Size = New System.Drawing.Size(898, 87)
        Me.Guna2Panel1.ResumeLayout(False)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Public WithEvents lblTitle As Label
    Public WithEvents LinkLabel4 As LinkLabel
    Public WithEvents Guna2Panel1 As Guna.UI2.WinForms.Guna2Panel
    Public WithEvents PictureBox1 As PictureBox
    Public WithEvents lblYouSend As Label
    Public WithEvents Label3 As Label
    Public WithEvents lblSupportAnswer As Label
    Public WithEvents Label5 As Label
    Public WithEvents SupportPreview As LinkLabel
    Public WithEvents ShowRating As Guna.UI2.WinForms.Guna2RatingStar
    Public WithEvents Label6 As Label
    Public WithEvents Label7 As Label
    Public WithEvents lblStatus As Label
    Friend WithEvents lblTicketID As Guna.UI2.WinForms.Guna2TextBox
End Class
