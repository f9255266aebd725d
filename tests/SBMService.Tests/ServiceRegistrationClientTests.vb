Imports System.Data
Imports System.IO
Imports System.Security.Cryptography
Imports System.Text
Imports MySql.Data.MySqlClient
Imports SbmApi
Imports Xunit

''' <summary>
''' Registers this machine as the service does at start: the binding row and registration.dat are
''' written the way the main program's ServiceRegistration writes them, and the SbmApi stand-in
''' answers on 127.0.0.1:8086 (App.config RegisterApiUrl). The machine's binding row and the files
''' in %ProgramData%\SBMService are put back afterwards.
''' </summary>
Public Class ServiceRegistrationClientTests
    Implements IDisposable

    ''' <summary>
    ''' The service's data folder under the all-users application data directory; the registration
    ''' file sits in its Registration subfolder and the API token beside it.
    ''' </summary>
    Private Shared ReadOnly ServiceFolder As String = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData), "SBMService")
    Private Shared ReadOnly RegistrationFile As String = Path.Combine(ServiceFolder, "Registration", "registration.dat")
    Private Shared ReadOnly TokenFile As String = Path.Combine(ServiceFolder, "service.token")

    ''' <summary>
    ''' Collects every line the client logs through the callback passed to EnsureApiToken, so a test
    ''' can look for a given error text.
    ''' </summary>
    Private ReadOnly _log As New List(Of String)()
    ''' <summary>
    ''' Original contents of the registration and token files, keyed by path, for the files that
    ''' existed before the test; Dispose writes them back.
    ''' </summary>
    Private ReadOnly _savedFiles As New Dictionary(Of String, Byte())()
    ''' <summary>
    ''' Snapshot of this machine's binding rows with their columns, filled in the constructor and
    ''' reinserted by Dispose.
    ''' </summary>
    Private ReadOnly _savedBinding As New DataTable()

    Public Sub New()
        ' Creating the Registration subfolder also creates the service folder, so both file paths
        ' have a directory for the deletes below and for the writes later.
        Directory.CreateDirectory(Path.GetDirectoryName(RegistrationFile))
        For Each file In {RegistrationFile, TokenFile}
            ' An existing file is saved before it is deleted, so each test starts with neither
            ' file and the machine's own files can still be restored.
            If IO.File.Exists(file) Then _savedFiles(file) = IO.File.ReadAllBytes(file)
            IO.File.Delete(file)
        Next
        ' Fill takes the column layout even when no row matches, so Dispose can always build its
        ' INSERT from _savedBinding.Columns; with zero rows Dispose only deletes.
        Using adapter As New MySqlDataAdapter("SELECT * FROM sbm_service_binding WHERE machine_name = @machine", ServiceConfig.GetConnectionString())
            adapter.SelectCommand.Parameters.AddWithValue("@machine", Environment.MachineName)
            adapter.Fill(_savedBinding)
        End Using
    End Sub

    <Fact>
    Public Sub EnsureApiToken_ExchangesTheSecretForATokenAndDeletesIt()
        ' Both secrets are the same, so the hash in the binding matches the secret in
        ' registration.dat and the API accepts the exchange.
        OpenRegistration(boundSecret:="a1", savedSecret:="a1")

        Using ServiceApi.Start("http://127.0.0.1:8086/")
            Assert.True(ServiceRegistrationClient.EnsureApiToken(AddressOf _log.Add))
        End Using

        Dim token = ServiceTokenStore.LoadToken()
        ' The returned token is expected as exactly 64 lowercase hex characters.
        Assert.Matches("^[0-9a-f]{64}$", token)
        Assert.False(File.Exists(RegistrationFile))
        ' The binding keeps only the SHA-256 of the token, computed the same way as ComputeSha256,
        ' and marks the registration as used (1).
        Assert.Equal({ComputeSha256(token), "1"}, ReadBinding())
    End Sub

    <Fact>
    Public Sub EnsureApiToken_RefusedSecretIsKeptAndNoTokenSaved()
        ' The binding holds the hash of "a1" while the file holds "b2", so the API refuses the
        ' secret with 403.
        OpenRegistration(boundSecret:="a1", savedSecret:="b2")

        Using ServiceApi.Start("http://127.0.0.1:8086/")
            Assert.False(ServiceRegistrationClient.EnsureApiToken(AddressOf _log.Add))
        End Using

        Assert.True(File.Exists(RegistrationFile))
        Assert.False(File.Exists(TokenFile))
        Assert.Contains(_log, Function(line) line.Contains("Registration API error 403"))
        ' IFNULL in ReadBinding turns the unset token hash into "", and registration_used stays at
        ' the 0 OpenRegistration wrote.
        Assert.Equal({"", "0"}, ReadBinding())
    End Sub

    ''' <summary>
    ''' The binding holds the hash of one secret, registration.dat (DPAPI, machine scope) another.
    ''' </summary>
    Private Sub OpenRegistration(boundSecret As String, savedSecret As String)
        Using connection As New MySqlConnection(ServiceConfig.GetConnectionString()), command As MySqlCommand = connection.CreateCommand()
            connection.Open()
            ' REPLACE deletes a row that clashes on a unique key and then inserts, so
            ' api_token_hash, which is not in the column list, gets its column default, and
            ' registration_used is reset to 0.
            command.CommandText = "REPLACE INTO sbm_service_binding (machine_name, owner_user_id, registration_hash, registration_used, is_enabled, updated_at) VALUES (@machine, 0, @hash, 0, 1, NOW())"
            command.Parameters.AddWithValue("@machine", Environment.MachineName)
            command.Parameters.AddWithValue("@hash", ComputeSha256(boundSecret))
            command.ExecuteNonQuery()
        End Using
        ' The secret is saved as UTF-8, protected with DPAPI at machine scope and with no extra
        ' entropy (Nothing), so any process on this machine can unprotect it.
        File.WriteAllBytes(RegistrationFile, ProtectedData.Protect(Encoding.UTF8.GetBytes(savedSecret), Nothing, DataProtectionScope.LocalMachine))
    End Sub

    Private Function ReadBinding() As String()
        Using connection As New MySqlConnection(ServiceConfig.GetConnectionString()), command As MySqlCommand = connection.CreateCommand()
            connection.Open()
            ' Both values come back as strings, so a test compares them with one array equality,
            ' for example {"", "0"}.
            command.CommandText = "SELECT IFNULL(api_token_hash, ''), registration_used FROM sbm_service_binding WHERE machine_name = @machine"
            command.Parameters.AddWithValue("@machine", Environment.MachineName)
            Using reader = command.ExecuteReader()
                reader.Read()
                Return {reader.GetString(0), reader.GetInt32(1).ToString()}
            End Using
        End Using
    End Function

    Private Shared Function ComputeSha256(value As String) As String
        Using sha As SHA256 = SHA256.Create()
            ' Hex without separators in lowercase: BitConverter gives "AB-CD-..." for the 32 hash
            ' bytes, which becomes a 64-character string such as "abcd...".
            Return BitConverter.ToString(sha.ComputeHash(Encoding.UTF8.GetBytes(value))).Replace("-", "").ToLowerInvariant()
        End Using
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        For Each file In {RegistrationFile, TokenFile}
            IO.File.Delete(file)
            ' The test's own file is removed first; only a file that existed before the test is
            ' written back, so one the test created does not survive.
            If _savedFiles.ContainsKey(file) Then IO.File.WriteAllBytes(file, _savedFiles(file))
        Next
        Using connection As New MySqlConnection(ServiceConfig.GetConnectionString()), command As MySqlCommand = connection.CreateCommand()
            connection.Open()
            ' Deleting first and reinserting in the same command leaves the row as it was before
            ' the test, or leaves no row if there was none.
            command.CommandText = "DELETE FROM sbm_service_binding WHERE machine_name = @machine_name"
            command.Parameters.AddWithValue("@machine_name", Environment.MachineName)
            For Each row As DataRow In _savedBinding.Rows
                ' One INSERT per saved row is appended. Its values name every column, including
                ' @machine_name, which is the parameter already added for the DELETE.
                command.CommandText &= "; INSERT INTO sbm_service_binding VALUES (" & String.Join(", ", _savedBinding.Columns.Cast(Of DataColumn)().Select(Function(c) "@" & c.ColumnName)) & ")"
                ' machine_name is skipped because @machine_name already exists on the command.
                ' Adding it again would duplicate the parameter name.
                For Each column As DataColumn In _savedBinding.Columns.Cast(Of DataColumn)().Where(Function(c) c.ColumnName <> "machine_name")
                    command.Parameters.AddWithValue("@" & column.ColumnName, row(column))
                Next
            Next
            command.ExecuteNonQuery()
        End Using
    End Sub

End Class
