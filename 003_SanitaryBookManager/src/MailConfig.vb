Imports System.Net
Imports System.Net.Mail
Imports System.Security.Cryptography
Imports System.Text
Imports Microsoft.Win32

Friend Module MailConfig

    ' ===== GLOBAL (embedded) SMTP =====
    Private Const GLOBAL_HOST As String = "mail.mailhost.example"
    Private Const GLOBAL_PORT As Integer = 587
    Private Const GLOBAL_USER As String = "noreply@mailhost.example"
    Private Const GLOBAL_PASS As String = "YOUR_SMTP_PASSWORD"
    Private Const GLOBAL_SSL As Boolean = True
    Private Const GLOBAL_FROM As String = "noreply@mailhost.example"

    ' ===== REGISTRY PATH =====
    Private Const REG_PATH As String = "Software\Dravevex\SanitaryBookManager\SMTP"

    ' ===== Helpers =====

    Private Function ProtectString(plain As String) As String
        ' Encrypts with Windows DPAPI under the current user's scope and returns Base64, so only
        ' the same Windows account can read the value back; a Nothing or empty input is stored as
        ' an empty string rather than as ciphertext.
        If String.IsNullOrEmpty(plain) Then Return ""
        Dim bytes = Encoding.UTF8.GetBytes(plain)
        Dim enc = ProtectedData.Protect(bytes, Nothing, DataProtectionScope.CurrentUser)
        Return Convert.ToBase64String(enc)
    End Function

    ''' <summary>
    ''' Reverses ProtectString; bad Base64 or data encrypted under another Windows account lands in
    ''' the Catch, so callers get an empty password instead of an exception.
    ''' </summary>
    Private Function UnprotectString(cipher As String) As String
        If String.IsNullOrEmpty(cipher) Then Return ""
        Try
            Dim enc = Convert.FromBase64String(cipher)
            Dim plain = ProtectedData.Unprotect(enc, Nothing, DataProtectionScope.CurrentUser)
            Return Encoding.UTF8.GetString(plain)
        Catch
            Return ""
        End Try
    End Function

    ''' <summary>
    ''' Writes the same UseGlobalMail DWORD (1 or 0) that SaveSmtpSettings writes, without touching
    ''' the client values.
    ''' </summary>
    Public Sub SetUseGlobalMail(value As Boolean)
        Using k = RegistryKey.OpenBaseKey(RegistryHive.CurrentUser, RegistryView.Default).
                CreateSubKey(REG_PATH, True)
            k.SetValue("UseGlobalMail", If(value, 1, 0), RegistryValueKind.DWord)
        End Using
    End Sub

    ' ---- Low-level registry I/O (HKCU) ----
    Private Function OpenKeyWritable() As RegistryKey
        ' CreateSubKey opens the key or creates it if it is missing, so every read below also
        ' creates the key and never gets Nothing back; the caller owns the returned key and must
        ' dispose it.
        Return RegistryKey.OpenBaseKey(RegistryHive.CurrentUser,
                                       RegistryView.Default).
               CreateSubKey(REG_PATH, True)
    End Function

    Private Sub WriteStr(name As String, value As String)
        Using k = OpenKeyWritable()
            k.SetValue(name, value, RegistryValueKind.String)
        End Using
    End Sub

    Private Sub WriteDword(name As String, value As Integer)
        Using k = OpenKeyWritable()
            k.SetValue(name, value, RegistryValueKind.DWord)
        End Using
    End Sub

    ''' <summary>
    ''' A missing value returns defVal through GetValue's default, so callers choose what "not
    ''' configured" means.
    ''' </summary>
    Private Function ReadStr(name As String, Optional defVal As String = "") As String
        Using k = OpenKeyWritable()
            Return CStr(k.GetValue(name, defVal))
        End Using
    End Function

    ''' <summary>
    ''' Missing values return defVal; CInt converts whatever object the registry holds.
    ''' </summary>
    Private Function ReadDword(name As String, Optional defVal As Integer = 0) As Integer
        Using k = OpenKeyWritable()
            Return CInt(k.GetValue(name, defVal))
        End Using
    End Function


    ' ===== Save / Load client inputs (registry writes happen here) =====
    Public Sub SaveSmtpSettings(useGlobal As Boolean,
                                clientHost As String,
                                clientPort As Integer,
                                clientUser As String,
                                clientPass As String,
                                clientSsl As Boolean)
        ' All inputs go through String.Trim, so callers must pass non-Nothing strings.
        WriteDword("UseGlobalMail", If(useGlobal, 1, 0))
        WriteStr("ClientHost", clientHost.Trim())
        ' A port of 0 or below is stored as GLOBAL_PORT, e.g. 0 becomes 587, so a stored port is
        ' normally positive.
        WriteDword("ClientPort", If(clientPort > 0, clientPort, GLOBAL_PORT))
        WriteStr("ClientUser", clientUser.Trim())
        WriteStr("ClientPass", ProtectString(clientPass))     ' encrypted for safety
        WriteDword("ClientSSL", If(clientSsl, 1, 0))
    End Sub

    Public Sub LoadSmtpSettings(ByRef useGlobal As Boolean,
                                ByRef clientHost As String,
                                ByRef clientPort As Integer,
                                ByRef clientUser As String,
                                ByRef clientPass As String,
                                ByRef clientSsl As Boolean)
        ' A missing flag reads as 1, so a fresh profile starts in global mode; any stored value
        ' other than 1 means client mode.
        useGlobal = (ReadDword("UseGlobalMail", 1) = 1)
        clientHost = ReadStr("ClientHost", "")
        clientPort = ReadDword("ClientPort", GLOBAL_PORT)
        clientUser = ReadStr("ClientUser", "")
        ' A password that cannot be decrypted comes back as an empty string.
        clientPass = UnprotectString(ReadStr("ClientPass", ""))
        clientSsl = (ReadDword("ClientSSL", 1) = 1)
    End Sub


    ' ===== Choosers =====
    Public Function IsGlobalMail() As Boolean
        Return (ReadDword("UseGlobalMail", 1) = 1)
    End Function

    Public Function DefaultFromAddress() As String
        ' In client mode the login user doubles as the sender; a blank user, e.g. UseGlobalMail=0
        ' with ClientUser="", still falls back to GLOBAL_FROM.
        If Not IsGlobalMail() Then
            Dim clientUser = ReadStr("ClientUser", "")
            If Not String.IsNullOrWhiteSpace(clientUser) Then Return clientUser
        End If
        Return GLOBAL_FROM
    End Function

    Public Function BuildSmtpClient() As SmtpClient
        ' Global mode ignores every stored client value and builds the client only from the
        ' embedded constants.
        If IsGlobalMail() Then
            Dim gsmtp As New SmtpClient(GLOBAL_HOST, GLOBAL_PORT) With {
            .EnableSsl = GLOBAL_SSL,
            .Credentials = New NetworkCredential(GLOBAL_USER, GLOBAL_PASS),
            .DeliveryMethod = SmtpDeliveryMethod.Network
        }
            Return gsmtp
        Else
            ' CLIENT mode — read user values from registry
            Dim clientHost = ReadStr("ClientHost", "")
            Dim clientPort = ReadDword("ClientPort", GLOBAL_PORT)
            Dim clientUser = ReadStr("ClientUser", "")
            Dim clientPass = UnprotectString(ReadStr("ClientPass", ""))
            Dim clientSsl = (ReadDword("ClientSSL", 1) = 1)

            ' Only the host is required; a blank user or port still yields a usable client.
            If String.IsNullOrWhiteSpace(clientHost) Then
                Throw New InvalidOperationException(
                "Client SMTP selected (checkbox ON), but Host is empty. Open Settings and provide SMTP details.")
            End If

            ' The port check repeats SaveSmtpSettings' rule, so a non-positive value found in the
            ' registry still ends up as 587.
            Dim csmtp As New SmtpClient(clientHost, If(clientPort > 0, clientPort, GLOBAL_PORT)) With {
            .EnableSsl = clientSsl
        }

            ' With no user name, the current Windows login's credentials are sent instead of an
            ' explicit user and password.
            If Not String.IsNullOrWhiteSpace(clientUser) Then
                csmtp.Credentials = New NetworkCredential(clientUser, clientPass)
            Else
                csmtp.Credentials = CredentialCache.DefaultNetworkCredentials
            End If

            csmtp.DeliveryMethod = SmtpDeliveryMethod.Network

            Return csmtp
        End If
    End Function

    ' ===== Diagnostics =====

    Public Function DumpSmtpSettings() As String
        ' Reports the stored client values even when the mode is GLOBAL, and leaves the password
        ' out entirely.
        Dim mode = If(IsGlobalMail(), "GLOBAL", "CLIENT")
        Dim h = ReadStr("ClientHost", "")
        Dim p = ReadDword("ClientPort", GLOBAL_PORT)
        Dim u = ReadStr("ClientUser", "")
        Dim ssl = (ReadDword("ClientSSL", 1) = 1)
        Return $"Mode={mode}; Host={h}; Port={p}; User={u}; SSL={ssl}"
    End Function

End Module
