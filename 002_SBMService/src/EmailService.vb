Imports System.Net
Imports System.Net.Mail

''' <summary>
''' Sends plain-text mail through the SMTP server named in appSettings. A failed send throws, so the
''' caller can drop the day's reservation.
''' </summary>
Public Module EmailService

    ''' <summary>
    ''' Both the client and the message are disposed when the block ends, including when Send
    ''' throws.
    ''' </summary>
    Public Sub SendMail(toAddress As String, subject As String, body As String)
        Using smtp As SmtpClient = BuildSmtpClient(),
              message As New MailMessage(ServiceConfig.GetSetting("SmtpFrom"), toAddress, subject, body)
            smtp.Send(message)
        End Using
    End Sub

    Private Function BuildSmtpClient() As SmtpClient
        Dim host As String = ServiceConfig.GetSetting("SmtpHost")
        If String.IsNullOrWhiteSpace(host) Then
            ' Thrown before any client is built, so a missing host makes every send fail.
            Throw New InvalidOperationException("SmtpHost is missing in App.config.")
        End If

        Dim port As Integer
        ' An empty or non-numeric value such as "abc" falls back to 587, while a numeric value is
        ' used as given.
        If Not Integer.TryParse(ServiceConfig.GetSetting("SmtpPort"), port) Then port = 587

        ' Only the text "true", in any case, turns SSL on; "1" or "yes" leave it off.
        Dim smtp As New SmtpClient(host, port) With {
            .EnableSsl = String.Equals(ServiceConfig.GetSetting("SmtpEnableSsl"), "true", StringComparison.OrdinalIgnoreCase),
            .DeliveryMethod = SmtpDeliveryMethod.Network
        }

        Dim user As String = ServiceConfig.GetSetting("SmtpUser")
        ' Without a user name no credentials are set and SmtpPassword is never read.
        If Not String.IsNullOrWhiteSpace(user) Then
            smtp.Credentials = New NetworkCredential(user, ServiceConfig.GetSetting("SmtpPassword"))
        End If

        Return smtp
    End Function

End Module
