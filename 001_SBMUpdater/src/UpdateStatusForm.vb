' A fixed, non-closable status window shows a title, a status line and a 0–100 progress bar while
' an update runs. The constructor lays out the three controls in code. Callers then drive the
' window with SetStep for each stage and with ShowFailure on error. Both methods pump the message
' loop so the window repaints while the caller keeps the UI thread busy.
Imports System.Drawing
Imports System.Windows.Forms

Friend Class UpdateStatusForm

    Public Sub New()
        Text = "SBM Update"
        StartPosition = FormStartPosition.CenterScreen
        FormBorderStyle = FormBorderStyle.FixedDialog
        ' Without a control box the user cannot close the window in the middle of an update.
        ControlBox = False
        MaximizeBox = False
        MinimizeBox = False
        ShowInTaskbar = True
        ClientSize = New Size(470, 150)

        lblTitle.Text = "Updating Sanitary Book Manager"
        lblTitle.Font = New Font("Segoe UI", 12, FontStyle.Bold)
        lblTitle.AutoSize = False
        lblTitle.Location = New Point(24, 20)
        lblTitle.Size = New Size(420, 28)

        lblStatus.Text = "Preparing update..."
        lblStatus.Font = New Font("Segoe UI", 9.5F)
        lblStatus.AutoSize = False
        lblStatus.Location = New Point(24, 61)
        lblStatus.Size = New Size(420, 38)

        progress.Minimum = 0
        progress.Maximum = 100
        progress.Value = 0
        progress.Style = ProgressBarStyle.Continuous
        progress.Location = New Point(24, 100)
        progress.Size = New Size(420, 19)

        Controls.Add(lblTitle)
        Controls.Add(lblStatus)
        Controls.Add(progress)
    End Sub

    Public Sub SetStep(text As String, percent As Integer)
        lblStatus.Text = text
        ' The percent is clamped to the bar's range so that values such as 120 (which becomes 100)
        ' or -5 (which becomes 0) cannot make the ProgressBar throw.
        progress.Value = Math.Max(progress.Minimum, Math.Min(progress.Maximum, percent))
        ' The caller does its work on this same thread, so this call is what lets the new text and
        ' bar value actually paint.
        Application.DoEvents()
    End Sub

    Public Sub ShowFailure(text As String)
        lblTitle.Text = "Update could not be completed"
        lblStatus.Text = text
        lblStatus.ForeColor = Color.Firebrick
        progress.Value = 0
        Application.DoEvents()
    End Sub

    Private Sub UpdateStatusForm_Load(sender As Object, e As EventArgs) Handles MyBase.Load

    End Sub
End Class
