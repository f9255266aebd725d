Imports System.Net.Mail
Imports Microsoft.Win32

Module Mailer
    ''' <summary>
    ''' Reads the Mail.* values through RegistrySecureSettings rather than MailConfig's registry
    ''' key, and reports failure through the return value plus err instead of throwing.
    ''' </summary>
    Public Function TryGetMailSetup(ByRef client As SmtpClient,
                                    ByRef fromAddr As MailAddress,
                                    Optional ByRef err As String = "") As Boolean
        err = ""
        Try
            ' Read SecureSettings
            Dim useLocal As Boolean = (RegistrySecureSettings.ReadIntSecure("Mail.UseLocal", 0) = 1)
            ' The flag must be exactly 1; a missing value defaults to 0, so local SMTP stays off
            ' until it is enabled.
            If Not useLocal Then
                err = "Local SMTP is disabled. Enable it in Settings."
                Return False
            End If

            Dim host = RegistrySecureSettings.ReadStringSecure("Mail.SmtpHost", "")
            Dim port = RegistrySecureSettings.ReadIntSecure("Mail.SmtpPort", 587)
            Dim ssl = (RegistrySecureSettings.ReadIntSecure("Mail.EnableSsl", 1) = 1)
            Dim user = RegistrySecureSettings.ReadStringSecure("Mail.Username", "")
            Dim pass = RegistrySecureSettings.ReadStringSecure("Mail.Password", "")
            Dim fromA = RegistrySecureSettings.ReadStringSecure("Mail.FromAddress", "")
            Dim fromN = RegistrySecureSettings.ReadStringSecure("Mail.FromName", "")

            ' Host and sender are the only required values; port defaults to 587 and SSL defaults
            ' to on.
            If String.IsNullOrWhiteSpace(host) OrElse String.IsNullOrWhiteSpace(fromA) Then
                err = "SMTP Host and From Address are missing."
                Return False
            End If

            ' Build client
            client = New SmtpClient(host, port) With {.EnableSsl = ssl}
            If Not String.IsNullOrWhiteSpace(user) Then
                client.Credentials = New Net.NetworkCredential(user, pass)
            Else
                client.Credentials = Net.CredentialCache.DefaultNetworkCredentials
            End If

            ' A display name is attached only when one is stored; an invalid address makes
            ' MailAddress throw, and the Catch puts its message into err.
            fromAddr = If(String.IsNullOrWhiteSpace(fromN), New MailAddress(fromA), New MailAddress(fromA, fromN))
            Return True
        Catch ex As Exception
            err = ex.Message
            Return False
        End Try
    End Function
End Module
