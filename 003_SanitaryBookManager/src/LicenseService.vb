Imports System.Globalization
Imports MySql.Data.MySqlClient

''' <summary>
''' Organization licence check against the Dravevex licence records (the licenses table of the
''' global database). A successful online check is cached in the registry, so a later Windows
''' sign-in reads it from there.
''' </summary>
Public Class LicenseService

    Public Class LicenseStatus
        Public Property IsValid As Boolean
        Public Property Organization As String
        Public Property LicenseKey As String
        Public Property ExpiresAt As Date
    End Class

    Public Shared Function ValidateLicenseOnline(org As String, key As String) As LicenseStatus
        Dim status As New LicenseStatus With {.Organization = org, .LicenseKey = key}

        ' Valid = the key is issued to this organization, has not expired and has no more users than seats.
        Using conn As New MySqlConnection(GetConnectionString(True))
            conn.Open()
            Dim sql As String = "SELECT expires_at FROM licenses
                                  WHERE license_key = @key AND organization = @org
                                    AND expires_at >= CURDATE() AND used_users <= max_users"
            Using cmd As New MySqlCommand(sql, conn)
                cmd.Parameters.AddWithValue("@key", key)
                cmd.Parameters.AddWithValue("@org", org)
                Dim expiresAt As Object = cmd.ExecuteScalar()
                If expiresAt Is Nothing Then Return status
                status.ExpiresAt = Convert.ToDateTime(expiresAt).Date
                status.IsValid = True
            End Using
        End Using

        RegistrySecureSettings.SaveStringSecure("LicenseOrganization", org)
        RegistrySecureSettings.SaveStringSecure("LicenseKey", key)
        RegistrySecureSettings.SaveStringSecure("LicenseExpiresAt", status.ExpiresAt.ToString("yyyy-MM-dd", CultureInfo.InvariantCulture))
        Return status
    End Function

    ''' <summary>
    ''' The licence the last successful online check cached; Nothing when none was cached.
    ''' </summary>
    Public Shared Function ValidateLicenseFromCache() As LicenseStatus
        Dim org As String = RegistrySecureSettings.ReadStringSecure("LicenseOrganization")
        Dim key As String = RegistrySecureSettings.ReadStringSecure("LicenseKey")
        Dim expiresAt As Date
        If org = "" OrElse key = "" OrElse Not Date.TryParseExact(RegistrySecureSettings.ReadStringSecure("LicenseExpiresAt"),
                "yyyy-MM-dd", CultureInfo.InvariantCulture, DateTimeStyles.None, expiresAt) Then
            Return Nothing
        End If

        Return New LicenseStatus With {.Organization = org, .LicenseKey = key, .ExpiresAt = expiresAt,
                                       .IsValid = expiresAt >= Date.Today}
    End Function
End Class
