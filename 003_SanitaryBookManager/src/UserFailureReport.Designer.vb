<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class UserFailureReport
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
        components = New ComponentModel.Container()
        Dim resources As ComponentModel.ComponentResourceManager = New ComponentModel.ComponentResourceManager(GetType(UserFailureReport))
        PictureData = New Guna.UI2.WinForms.Guna2PictureBox()
        ShowMoreButton = New Guna.UI2.WinForms.Guna2Button()
        LabelFailureCount = New Label()
        LabelFullName = New Label()
        LabelStartDate = New Label()
        Guna2BorderlessForm1 = New Guna.UI2.WinForms.Guna2BorderlessForm(components)
        Guna2Panel3 = New Guna.UI2.WinForms.Guna2Panel()
        CType(PictureData, ComponentModel.ISupportInitialize).BeginInit()
        Guna2Panel3.SuspendLayout()
        SuspendLayout()
        ' 
        ' PictureData
        ' 
        PictureData.BorderRadius = 30
        PictureData.FillColor = Color.FromArgb(CByte(248), CByte(249), CByte(251))
        PictureData.ImageRotate = 0F
        PictureData.Location = New Point(9, 7)
        PictureData.Name = "PictureData"
        PictureData.Size = New Size(62, 63)
        PictureData.SizeMode = PictureBoxSizeMode.Zoom
        PictureData.TabIndex = 37
        PictureData.TabStop = False
        ' 
        ' ShowMoreButton
        ' 
        ShowMoreButton.AutoRoundedCorners = True
        ShowMoreButton.DisabledState.BorderColor = Color.DarkGray
        ShowMoreButton.DisabledState.CustomBorderColor = Color.DarkGray
        ShowMoreButton.DisabledState.FillColor = Color.FromArgb(CByte(169), CByte(169), CByte(169))
        ShowMoreButton.DisabledState.ForeColor = Color.FromArgb(CByte(141), CByte(141), CByte(141))
        ShowMoreButton.FillColor = Color.Gainsboro
        ShowMoreButton.Font = New Font("Segoe UI", 9F)
        ShowMoreButton.ForeColor = Color.White
        ShowMoreButton.Image = CType(resources.GetObject("ShowMoreButton.Image"), Image)
        ShowMoreButton.Location = New Point(1086, 21)
        ShowMoreButton.Name = "ShowMoreButton"
        ShowMoreButton.Size = New Size(50, 38)
        ShowMoreButton.TabIndex = 35
        ' 
        ' LabelFailureCount
        ' 
        LabelFailureCount.BackColor = Color.Transparent
        LabelFailureCount.Font = New Font("Segoe UI Semibold", 11.25F, FontStyle.Bold, GraphicsUnit.Point, CByte(238))
        LabelFailureCount.ForeColor = Color.DimGray
        LabelFailureCount.Image = CType(resources.GetObject("LabelFailureCount.Image"), Image)
        LabelFailureCount.ImageAlign = ContentAlignment.MiddleLeft
        LabelFailureCount.Location = New Point(810, 11)
        LabelFailureCount.Name = "LabelFailureCount"
        LabelFailureCount.Size = New Size(208, 56)
        LabelFailureCount.TabIndex = 28
        LabelFailureCount.Text = "         Total: 0"
        LabelFailureCount.TextAlign = ContentAlignment.MiddleCenter
        ' 
        ' LabelFullName
        ' 
        LabelFullName.BackColor = Color.Transparent
        LabelFullName.Font = New Font("Segoe UI Semibold", 11.25F, FontStyle.Bold)
        LabelFullName.ForeColor = Color.DimGray
        LabelFullName.Location = New Point(87, 29)
        LabelFullName.Name = "LabelFullName"
        LabelFullName.Size = New Size(252, 20)
        LabelFullName.TabIndex = 31
        LabelFullName.Text = "Jane Sample"
        LabelFullName.TextAlign = ContentAlignment.MiddleCenter
        ' 
        ' LabelStartDate
        ' 
        LabelStartDate.BackColor = Color.Transparent
        LabelStartDate.Font = New Font("Segoe UI Semibold", 11.25F, FontStyle.Bold)
        LabelStartDate.ForeColor = Color.DimGray
        LabelStartDate.ImageAlign = ContentAlignment.MiddleLeft
        LabelStartDate.Location = New Point(345, 25)
        LabelStartDate.Name = "LabelStartDate"
        LabelStartDate.Size = New Size(446, 28)
        LabelStartDate.TabIndex = 30
        LabelStartDate.Text = "        02.04.2025"
        LabelStartDate.TextAlign = ContentAlignment.MiddleCenter
        ' 
        ' Guna2BorderlessForm1
        ' 
        Guna2BorderlessForm1.BorderRadius = 20
        Guna2BorderlessForm1.ContainerControl = Me
        Guna2BorderlessForm1.DockIndicatorTransparencyValue = 0.6R
        Guna2BorderlessForm1.TransparentWhileDrag = True
        ' 
        ' Guna2Panel3
        ' 
        Guna2Panel3.BackColor = Color.Transparent
        Guna2Panel3.BorderColor = Color.Silver
        Guna2Panel3.BorderRadius = 10
        Guna2Panel3.BorderThickness = 1
        Guna2Panel3.Controls.Add(PictureData)
        Guna2Panel3.Controls.Add(LabelFullName)
        Guna2Panel3.Controls.Add(ShowMoreButton)
        Guna2Panel3.Controls.Add(LabelStartDate)
        Guna2Panel3.Controls.Add(LabelFailureCount)
        Guna2Panel3.FillColor = Color.FromArgb(CByte(248), CByte(249), CByte(251))
        Guna2Panel3.Location = New Point(3, 2)
        Guna2Panel3.Name = "Guna2Panel3"
        Guna2Panel3.Size = New Size(1144, 81)
        Guna2Panel3.TabIndex = 38
        ' 
        ' UserFailureReport
        ' 
        AutoScaleDimensions = New SizeF(6F, 13F)
        AutoScaleMode = AutoScaleMode.Font
        BackColor = Color.FromArgb(CByte(248), CByte(249), CByte(251))
        Controls.Add(Guna2Panel3)
        Name = "UserFailureReport"
        Size = New Size(1150, 85)
        CType(PictureData, ComponentModel.ISupportInitialize).EndInit()
        Guna2Panel3.ResumeLayout(False)
        ResumeLayout(False)

    End Sub

    Friend WithEvents PictureData As Guna.UI2.WinForms.Guna2PictureBox
    Public WithEvents ShowMoreButton As Guna.UI2.WinForms.Guna2Button
    Public WithEvents LabelFailureCount As Label
    Public WithEvents LabelFullName As Label
    Public WithEvents LabelStartDate As Label
    Friend WithEvents Guna2BorderlessForm1 As Guna.UI2.WinForms.Guna2BorderlessForm
    Friend WithEvents Guna2Panel3 As Guna.UI2.WinForms.Guna2Panel

End Class
