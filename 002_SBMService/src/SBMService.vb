' Runs as a Windows service that performs a daily check. The check mails expiry reminders through
' HealthBookNotificationWorker for the owner bound to this machine, then posts the API token and
' machine name to a configured run endpoint. OnStart first handles a one-time config-encryption
' request and then ensures an API token exists. Only when a token exists does it create the
' 24-hour timer and run the first check at once. Results are logged to plain text files, with
' per-owner messages in a separate file.
Imports MySql.Data.MySqlClient

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Public Class SBMService
    Inherits System.ServiceProcess.ServiceBase

    ''' <summary>
    ''' Stays Nothing when OnStart exits early, which is why OnStop checks it before stopping.
    ''' </summary>
    Private _timer As System.Timers.Timer

    Public Sub New()
        InitializeComponent()
    End Sub

    Protected Overrides Sub OnStart(ByVal args() As String)
        WriteLog("SBMService started.")

        ' Written by the main program's first run (EncryptServiceConfigFirstTime), which stops the service itself.
        Dim encryptFlag As String = IO.Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData), "SBMService", "encrypt_only.flag")
        ' In encrypt-only mode the service protects appSettings and deletes the flag so the next
        ' start runs normally. It then returns without creating the timer.
        If IO.File.Exists(encryptFlag) Then
            ServiceConfig.ProtectAppSettingsIfNeeded()
            IO.File.Delete(encryptFlag)
            WriteLog("appSettings protected.")
            Exit Sub
        End If

        Try
            Dim configFile As String = AppDomain.CurrentDomain.SetupInformation.ConfigurationFile
            WriteLog("Config used: " & configFile)
        Catch ex As Exception
            WriteLog("Config path error: " & ex.Message)
        End Try

        ' Registers with the API when no usable token is stored. On failure OnStart returns and no
        ' checks are ever scheduled.
        Dim tokenReady As Boolean = ServiceRegistrationClient.EnsureApiToken(AddressOf WriteLog)

        If Not tokenReady Then
            WriteLog("SBMService cannot continue because API token is not available.")
            Exit Sub
        End If

        WriteLog("Mail API token is ready.")

        _timer = New System.Timers.Timer()
        ' One day is 86,400,000 ms. The first check runs below instead of waiting for this
        ' interval.
        _timer.Interval = TimeSpan.FromDays(1).TotalMilliseconds
        AddHandler _timer.Elapsed, AddressOf TimerElapsed
        _timer.Start()

        ' Runs synchronously, so OnStart does not return until the first check has finished.
        RunCheck()
    End Sub

    Protected Overrides Sub OnStop()
        If _timer IsNot Nothing Then
            _timer.Stop()
            _timer.Dispose()
        End If

        WriteLog("SBMService stopped.")
    End Sub

    Private Sub TimerElapsed(sender As Object, e As System.Timers.ElapsedEventArgs)
        RunCheck()
    End Sub

    ''' <summary>
    ''' The token is reloaded on every run instead of being kept from OnStart. A missing binding is
    ''' only logged, and the API call still happens. A database error while looking up the owner
    ''' ends the run before the API call. All exceptions are caught and logged here so the timer
    ''' handler never throws.
    ''' </summary>
    Private Sub RunCheck()
        Try
            WriteLog("Starting automatic sanitary-book check...")

            Dim apiToken As String = ServiceTokenStore.LoadToken()
            If String.IsNullOrWhiteSpace(apiToken) Then
                WriteLog("Automatic check stopped: API token is missing.")
                Exit Sub
            End If

            Dim ownerUserId As Integer? = GetServiceOwnerUserId()
            If ownerUserId.HasValue Then
                ' The lambda sends the worker's messages to this owner's own log file.
                HealthBookNotificationWorker.Run(ownerUserId.Value, Sub(m) WriteUserLog(ownerUserId.Value, m))
            Else
                WriteLog("No enabled sbm_service_binding for " & Environment.MachineName)
            End If

            Dim runApiUrl As String = ServiceConfig.GetSetting("RunApiUrl")
            If String.IsNullOrWhiteSpace(runApiUrl) Then
                WriteLog("Automatic check stopped: RunApiUrl is missing.")
                Exit Sub
            End If

            ' Sets TLS 1.2 for this and later connections in the process.
            System.Net.ServicePointManager.SecurityProtocol = System.Net.SecurityProtocolType.Tls12

            Dim parameters = New Dictionary(Of String, String) From {
            {"token", apiToken},
            {"machine_name", Environment.MachineName}
        }

            Using httpClient As New System.Net.Http.HttpClient()
                Using content As New System.Net.Http.FormUrlEncodedContent(parameters)
                    ' Blocks on the async calls because this method is synchronous. The body is
                    ' read before the status check so error responses can be logged with their
                    ' text.
                    Dim response = httpClient.PostAsync(runApiUrl, content).GetAwaiter().GetResult()
                    Dim text = response.Content.ReadAsStringAsync().GetAwaiter().GetResult()

                    If Not response.IsSuccessStatusCode Then
                        WriteLog("Automatic check API error " & CInt(response.StatusCode).ToString() & ": " & text)
                        Exit Sub
                    End If

                    WriteLog("Automatic sanitary-book check completed: " & text)
                End Using
            End Using

        Catch ex As Exception
            WriteLog("Automatic sanitary-book check ERROR: " & ex.ToString())
        End Try
    End Sub

    ''' <summary>
    ''' Appends a timestamped line to service_log.txt and creates the folder on first use. IO
    ''' exceptions are not caught in this method.
    ''' </summary>
    Private Sub WriteLog(msg As String)
        Dim path As String = "C:\SBMService\Logs"
        If Not IO.Directory.Exists(path) Then IO.Directory.CreateDirectory(path)
        Dim file = IO.Path.Combine(path, "service_log.txt")
        IO.File.AppendAllText(file, DateTime.Now.ToString("yyyy-MM-dd HH:mm:ss") & " - " & msg & Environment.NewLine)
    End Sub

    ''' <summary>
    ''' Returns Nothing when no enabled row matches this machine name. LIMIT 1 takes a single row if
    ''' several match.
    ''' </summary>
    Private Function GetServiceOwnerUserId() As Integer?
        Using connection As New MySqlConnection(ServiceConfig.GetConnectionString()), command As MySqlCommand = connection.CreateCommand()
            connection.Open()

            command.CommandText =
            "SELECT owner_user_id FROM sbm_service_binding WHERE machine_name = @machine_name AND is_enabled = 1 LIMIT 1;"

            command.Parameters.AddWithValue("@machine_name", Environment.MachineName)

            Dim result = command.ExecuteScalar()

            If result Is Nothing OrElse result Is DBNull.Value Then
                Return Nothing
            End If

            Return Convert.ToInt32(result)
        End Using
    End Function

    ''' <summary>
    ''' Builds a file name such as service_user_42_log.txt for owner 42.
    ''' </summary>
    Private Sub WriteUserLog(ownerUserId As Integer, msg As String)
        Dim fileName As String = "service_user_" & ownerUserId.ToString() & "_log.txt"
        WriteLogToFile(fileName, msg)
    End Sub

    Private Sub WriteLogToFile(fileName As String, msg As String)
        Dim path As String = "C:\SBMService\Logs"
        If Not IO.Directory.Exists(path) Then IO.Directory.CreateDirectory(path)
        Dim file = IO.Path.Combine(path, fileName)
        IO.File.AppendAllText(file, DateTime.Now.ToString("yyyy-MM-dd HH:mm:ss") & " - " & msg & Environment.NewLine)
    End Sub

    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Releases the components container when disposing, then always calls the base Dispose.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    <MTAThread()>
    <System.Diagnostics.DebuggerNonUserCode()>
    Shared Sub Main()
        Dim ServicesToRun() As System.ServiceProcess.ServiceBase
        ServicesToRun = New System.ServiceProcess.ServiceBase() {New SBMService()}

        System.ServiceProcess.ServiceBase.Run(ServicesToRun)
    End Sub

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.ServiceName = "SBMService"
    End Sub
End Class
