Imports System.Drawing
Imports System.Windows.Forms

Partial Class UpdateStatusForm
    Inherits Form

    Private ReadOnly lblTitle As New Label()
    Private ReadOnly lblStatus As New Label()
    Private ReadOnly progress As New ProgressBar()

    Private Sub InitializeComponent()
        Me.SuspendLayout()
        '
        'UpdateStatusForm
        '
        ClientSize = New Size(284, 261)
        Name = "UpdateStatusForm"
        ResumeLayout(False)

    End Sub
End Class
