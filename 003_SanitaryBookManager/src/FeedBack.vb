Imports System.IO
''' <summary>
''' Feedback / help-desk ticket form. Send opens frmConfirm, which reads the fields from this form's
''' default instance and fills FloatPanel1 with the ticket history (frmConfirm.LoadFeedbackHistory).
''' </summary>
Public Class FeedBack
    Private screenshotFile As String = ""

    Private Sub FeedBack_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        frmConfirm.LoadFeedbackHistory()
    End Sub

    Private Sub btnScreenshot_Click(sender As Object, e As EventArgs) Handles btnScreenshot.Click
        Using ofd As New OpenFileDialog()
            ofd.Filter = "Image Files (*.png;*.jpg;*.jpeg;*.bmp)|*.png;*.jpg;*.jpeg;*.bmp"
            If ofd.ShowDialog(Me) = DialogResult.OK Then
                screenshotFile = ofd.FileName
                lblScreenshot.Text = Path.GetFileName(screenshotFile)
            End If
        End Using
    End Sub

    Private Sub btnSend_Click(sender As Object, e As EventArgs) Handles btnSend.Click
        Using confirm As New frmConfirm()
            confirm.ScreenshotPath = screenshotFile
            confirm.ShowDialog(Me)

            ' A sent ticket takes its screenshot with it.
            If Not String.IsNullOrEmpty(confirm.TicketID) Then
                screenshotFile = ""
                lblScreenshot.Text = "No screenshot attached"
            End If
        End Using
    End Sub
End Class
