Imports MySql.Data.MySqlClient
Imports System.Security.Cryptography
Imports System.Text

Module Module1

    ''' <summary>
    ''' While False, GetConnectionString ignores the local registry values and always returns the
    ''' external server string.
    ''' </summary>
    Public IsLocalDatabase As Boolean = False
    ''' <summary>
    ''' Module members are shared, so these fields hold the signed-in user's details for every form
    ''' to read.
    ''' </summary>
    Public LoggedInUserID As Integer
    Public LoggedInFullName As String
    Public LoggedInProfilePicture As Byte()
    Public LoggedInIsAdminHelper As Boolean = False
    Public LoggedInGroupID As Integer
    Public LoggedInLicenseKey As String
    Public LoggedInActivatedOn As DateTime
    Public LoggedInExpiresOn As DateTime

    ''' <summary>
    ''' Vraća connection string prema trenutnom IsLocalDatabase flagu.
    ''' </summary>
    Public Function GetConnectionString(Optional globalDatabase As Boolean = False) As String
        ' The local branch runs only when both conditions hold, e.g. IsLocalDatabase=True with
        ' GetConnectionString(True) still returns the external server string.
        If IsLocalDatabase AndAlso Not globalDatabase Then
            ' Čitamo lokalne vrijednosti
            Dim host As String = RegistrySecureSettings.ReadStringSecure("DbServer", "127.0.0.1")
            Dim port As Integer = RegistrySecureSettings.ReadIntSecure("DbPort", 3306)
            Dim dbName As String = RegistrySecureSettings.ReadStringSecure("DbName", "obvevan_healty_book")
            Dim dbUser As String = RegistrySecureSettings.ReadStringSecure("DbUser", "root")
            Dim dbPass As String = RegistrySecureSettings.ReadStringSecure("DbPassword", "")
            Dim sslMode As String = RegistrySecureSettings.ReadStringSecure("SslMode", "None")

            Return $"Server={host};Port={port};Database={dbName};Uid={dbUser};Pwd={dbPass};SslMode={sslMode};AllowPublicKeyRetrieval=True;"
        Else
            ' Eksterni server
            Return "Server=" & My.Settings.GlobalServer & ";Port=3306;Database=obvevan_healty_book;Uid=db_admin;Pwd=YOUR_DB_PASSWORD;SslMode=None;AllowPublicKeyRetrieval=True;"
        End If
    End Function
    ' Hash-ira lozinku sa SHA256 i vraća hex string
    Public Function HashPassword(password As String) As String
        ' The same input always gives the same 64-character lowercase hex string, so stored hashes
        ' can be compared by plain string equality.
        Using sha = SHA256.Create()
            Dim bytes = Encoding.UTF8.GetBytes(password)
            Dim hashBytes = sha.ComputeHash(bytes)
            Dim sb = New StringBuilder()
            For Each b In hashBytes
                ' The "x2" format gives two lowercase hex digits per byte, e.g. byte 10 becomes
                ' "0a".
                sb.Append(b.ToString("x2"))
            Next
            Return sb.ToString()
        End Using
    End Function

    Public Enum ViewerSourceType
        HealthBook
        WaterAnalysis
    End Enum

    ''' <summary>
    ''' Takes every control off the panel and disposes it, so a list that is rebuilt does not keep
    ''' the old rows' window handles.
    ''' </summary>
    Public Sub ClearAndDispose(panel As Control)
        ' The snapshot is taken first because Clear empties the collection, and the removed
        ' controls would otherwise be unreachable for Dispose.
        Dim oldControls As List(Of Control) = panel.Controls.Cast(Of Control)().ToList()
        panel.Controls.Clear()
        For Each oldControl As Control In oldControls
            oldControl.Dispose()
        Next
    End Sub

    ''' <summary>
    ''' Uses the default connection, so the row goes to the local database whenever IsLocalDatabase
    ''' is True; any failure is swallowed and the caller gets no sign of it.
    ''' </summary>
    Public Sub AddNotification(userId As Integer, level As String, message As String)
        Try
            Using conn As New MySqlConnection(GetConnectionString())
                conn.Open()
                Dim sql = "INSERT INTO notifications (user_id, level, message)
                 VALUES (@uid, @lvl, @msg)"
                Using cmd As New MySqlCommand(sql, conn)
                    cmd.Parameters.AddWithValue("@uid", userId)
                    cmd.Parameters.AddWithValue("@lvl", level)
                    cmd.Parameters.AddWithValue("@msg", message)
                    cmd.ExecuteNonQuery()
                End Using
            End Using
        Catch ex As Exception
            ' Ovdje ne raditi MessageBox da ne bukne popup.
        End Try
    End Sub


End Module
