Imports System.Net.Mail

Public Class EmailSenderOperatingLicence

    ''' <summary>
    ''' Errors never reach the caller; any failure, including a malformed address, is only
    ''' logged.
    ''' </summary>
    Public Shared Sub Send(toMail As String, subject As String, body As String)
        Try
            Dim smtpAddress = "mail.sender.example"
            Dim portNumber = 587
            Dim enableSSL = True
            Dim emailFrom = "noreply@sender.example"
            Dim password = "YOUR_SMTP_PASSWORD"

            Using mail As New MailMessage(emailFrom, toMail)
                mail.Subject = subject
                mail.Body = body

                Using smtp As New SmtpClient(smtpAddress, portNumber)
                    smtp.EnableSsl = enableSSL
                    ' The login name is the sender address itself.
                    smtp.Credentials = New System.Net.NetworkCredential(emailFrom, password)
                    smtp.Send(mail)
                End Using
            End Using
        Catch ex As Exception
            ' Logged for the signed-in user, not the recipient.
            AddNotification(LoggedInUserID, "error", ex.Message)
        End Try
    End Sub

End Class
