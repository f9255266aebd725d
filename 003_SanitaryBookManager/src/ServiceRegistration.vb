' Binds this machine to an owner user by creating a random secret and storing only its SHA-256
' hash in the sbm_service_binding table. The secret itself goes into a DPAPI-protected file in the
' service's Registration folder. The database upsert runs first, so a database failure leaves no
' new file behind.
Imports System.IO
Imports System.ServiceProcess
Imports System.Security.Cryptography
Imports System.Text
Imports MySql.Data.MySqlClient

Public Module ServiceRegistration

    ''' <summary>
    ''' This is the same CommonApplicationData\SBMService\Registration path that the installer
    ''' prepares and grants modify rights on.
    ''' </summary>
    Private ReadOnly RegistrationFolder As String =
        Path.Combine(
            Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData),
            "SBMService",
            "Registration")

    Private ReadOnly RegistrationFile As String =
        Path.Combine(RegistrationFolder, "registration.dat")

    Public Sub PrepareServiceRegistration(ownerUserId As Integer)
        Dim machineName As String = Environment.MachineName
        Dim secret As String = GenerateSecret()
        Dim hash As String = ComputeSha256(secret)

        Using conn As New MySqlConnection(GetConnectionString())
            conn.Open()

            ' On a duplicate key the existing row is rebound to the new owner and hash, and its
            ' used flag is cleared, so each call replaces any earlier stored hash.
            Dim sql As String =
"INSERT INTO sbm_service_binding (machine_name, owner_user_id, registration_hash, registration_used, is_enabled, updated_at) VALUES (@machine, @owner, @hash, 0, 1, NOW()) ON DUPLICATE KEY UPDATE owner_user_id = @owner, registration_hash = @hash, registration_used = 0, is_enabled = 1, updated_at = NOW();"

            Using cmd As New MySqlCommand(sql, conn)
                cmd.Parameters.AddWithValue("@machine", machineName)
                cmd.Parameters.AddWithValue("@owner", ownerUserId)
                cmd.Parameters.AddWithValue("@hash", hash)
                cmd.ExecuteNonQuery()
            End Using
        End Using

        SaveRegistrationSecret(secret)
    End Sub

    ''' <summary>
    ''' 32 random bytes become 64 lowercase hex characters, e.g. bytes 0A 1F turn into "0a1f".
    ''' </summary>
    Private Function GenerateSecret() As String
        Dim bytes(31) As Byte

        Using rng As RandomNumberGenerator = RandomNumberGenerator.Create()
            rng.GetBytes(bytes)
        End Using

        Return BitConverter.ToString(bytes).Replace("-", "").ToLowerInvariant()
    End Function

    ''' <summary>
    ''' Hashes the UTF-8 bytes of the hex text, not the raw random bytes, so any check must hash the
    ''' same 64-character string.
    ''' </summary>
    Private Function ComputeSha256(value As String) As String
        Using sha As SHA256 = SHA256.Create()
            Dim inputBytes() As Byte = Encoding.UTF8.GetBytes(value)
            Dim hashBytes() As Byte = sha.ComputeHash(inputBytes)

            Return BitConverter.ToString(hashBytes).Replace("-", "").ToLowerInvariant()
        End Using
    End Function

    Private Sub SaveRegistrationSecret(secret As String)
        If Not Directory.Exists(RegistrationFolder) Then
            Directory.CreateDirectory(RegistrationFolder)
        End If

        Dim plainBytes() As Byte = Encoding.UTF8.GetBytes(secret)
        ' LocalMachine scope ties decryption to this computer rather than to the current user,
        ' with no extra entropy, and WriteAllBytes overwrites any existing file.
        Dim protectedBytes() As Byte =
            ProtectedData.Protect(
                plainBytes,
                Nothing,
                DataProtectionScope.LocalMachine)

        File.WriteAllBytes(RegistrationFile, protectedBytes)
    End Sub

End Module
