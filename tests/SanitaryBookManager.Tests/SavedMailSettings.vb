Imports Sanitary_Book_Manager

''' <summary>
''' The program's mail settings (MailConfig's SMTP and My.Settings.admin_mail) as they were, put back on Dispose;
''' given a port, the SMTP settings point meanwhile at 127.0.0.1 there, without login or SSL.
''' </summary>
Public NotInheritable Class SavedMailSettings
    Implements IDisposable

    Private useGlobal As Boolean, host As String, port As Integer, login As String, password As String, ssl As Boolean
    Private ReadOnly adminMail As String = Sanitary_Book_Manager.My.Settings.admin_mail

    Public Sub New(Optional localPort As Integer = 0)
        MailConfig.LoadSmtpSettings(useGlobal, host, port, login, password, ssl)
        If localPort > 0 Then MailConfig.SaveSmtpSettings(False, "127.0.0.1", localPort, "", "", False)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        MailConfig.SaveSmtpSettings(useGlobal, host, port, login, password, ssl)
        Sanitary_Book_Manager.My.Settings.admin_mail = adminMail
    End Sub

End Class
