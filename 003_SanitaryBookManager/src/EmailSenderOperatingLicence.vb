Imports System.Net.Mail

Public Class EmailSenderOperatingLicence

    ''' <summary>
    ''' Sends through the mail settings (MailConfig). Errors never reach the caller; any failure,
    ''' including a malformed address, is only logged, and False is returned.
    ''' </summary>
    Public Shared Function Send(toMail As String, subject As String, body As String) As Boolean
        Try
            Using mail As New MailMessage(MailConfig.DefaultFromAddress(), toMail)
                mail.Subject = subject
                mail.Body = body

                Using smtp As SmtpClient = MailConfig.BuildSmtpClient()
                    smtp.Send(mail)
                End Using
            End Using
            Return True
        Catch ex As Exception
            ' Logged for the signed-in user, not the recipient.
            AddNotification(LoggedInUserID, "error", ex.Message)
            Return False
        End Try
    End Function

End Class
