' Stand-in for the Sanitary Book Manager web API that SBMService calls: an HTTP listener on this
' machine answering the service's form-encoded POSTs from the program's database (App.config:
' ListenPrefix, ConnectionString).
'   register  machine_name, registration_secret: the machine's enabled, unused sbm_service_binding row
'             whose registration_hash is the SHA-256 of the secret (as ServiceRegistration writes it) is
'             marked used and gets a new 64-hex token, kept as its hash in api_token_hash.
'   run       token, machine_name: the enabled binding holding that token answers with its owner and how
'             many of the owner's health books end within 30 days.
Imports System.Collections.Specialized
Imports System.Configuration
Imports System.IO
Imports System.Net
Imports System.Security.Cryptography
Imports System.Text
Imports System.Threading
Imports MySql.Data.MySqlClient

''' <summary>
''' Main starts the listener and then blocks its own thread forever, so requests are answered only
''' on Start's background thread, one at a time in Serve's loop. Each request body is decoded into a
''' form and routed by its path, ignoring case and a trailing slash. An exception while parsing or
''' handling becomes a 500 JSON error, and Register or RunCheck set the status through ByRef. Both
''' handlers open a connection per request and reuse one command, so later queries still carry the
''' parameters added earlier.
''' </summary>
Public Module ServiceApi

    Sub Main()
        Dim prefix As String = ConfigurationManager.AppSettings("ListenPrefix")
        Start(prefix)
        Console.WriteLine("SbmApi listening on " & prefix)
        Thread.Sleep(Timeout.Infinite)
    End Sub

    ''' <summary>
    ''' Answers on the prefix (for example http://127.0.0.1:8085/) from a background thread until the
    ''' returned listener is closed.
    ''' </summary>
    Public Function Start(prefix As String) As HttpListener
        Dim listener As New HttpListener()
        listener.Prefixes.Add(prefix)
        listener.Start()

        Dim thread As New Thread(Sub() Serve(listener)) With {.IsBackground = True}
        thread.Start()

        Return listener
    End Function

    Private Sub Serve(listener As HttpListener)
        Try
            Do
                Dim context As HttpListenerContext = listener.GetContext()
                Dim status As Integer = 200
                Dim body As String

                Try
                    Dim form As New NameValueCollection()
                    Using reader As New StreamReader(context.Request.InputStream, Encoding.UTF8)
                        For Each pair As String In reader.ReadToEnd().Split("&"c)
                            Dim parts() As String = pair.Split("="c)
                            form(WebUtility.UrlDecode(parts(0))) = WebUtility.UrlDecode(If(parts.Length > 1, parts(1), ""))
                        Next
                    End Using

                    Select Case context.Request.Url.AbsolutePath.TrimEnd("/"c).ToLowerInvariant()
                        Case "/register"
                            body = Register(form, status)
                        Case "/run"
                            body = RunCheck(form, status)
                        Case Else
                            status = 404
                            body = ErrorJson("Not found.")
                    End Select
                Catch ex As Exception
                    status = 500
                    body = ErrorJson(ex.Message)
                End Try

                Console.WriteLine(DateTime.Now.ToString("yyyy-MM-dd HH:mm:ss") & " " & context.Request.Url.AbsolutePath & " " & status & " " & body)

                Dim bytes() As Byte = Encoding.UTF8.GetBytes(body)
                context.Response.StatusCode = status
                context.Response.ContentType = "application/json"
                context.Response.OutputStream.Write(bytes, 0, bytes.Length)
                context.Response.Close()
            Loop
        Catch
            ' The listener was closed.
        End Try
    End Sub

    Private Function Register(form As NameValueCollection, ByRef status As Integer) As String
        Using connection As New MySqlConnection(ConfigurationManager.AppSettings("ConnectionString")), command As MySqlCommand = connection.CreateCommand()
            connection.Open()

            command.CommandText = "SELECT registration_hash FROM sbm_service_binding WHERE machine_name = @machine AND is_enabled = 1 AND registration_used = 0"
            command.Parameters.AddWithValue("@machine", form("machine_name"))
            Dim hash As String = TryCast(command.ExecuteScalar(), String)

            If hash Is Nothing OrElse Not String.Equals(hash, ComputeSha256(If(form("registration_secret"), "")), StringComparison.OrdinalIgnoreCase) Then
                status = 403
                Return ErrorJson("No open registration for this machine, or the secret does not match.")
            End If

            Dim token As String = GenerateToken()

            command.CommandText = "UPDATE sbm_service_binding SET registration_used = 1, api_token_hash = @token, updated_at = NOW() WHERE machine_name = @machine"
            command.Parameters.AddWithValue("@token", ComputeSha256(token))
            command.ExecuteNonQuery()

            Return "{""token"": """ & token & """}"
        End Using
    End Function

    Private Function RunCheck(form As NameValueCollection, ByRef status As Integer) As String
        Using connection As New MySqlConnection(ConfigurationManager.AppSettings("ConnectionString")), command As MySqlCommand = connection.CreateCommand()
            connection.Open()

            command.CommandText = "SELECT owner_user_id FROM sbm_service_binding WHERE machine_name = @machine AND is_enabled = 1 AND api_token_hash = @token"
            command.Parameters.AddWithValue("@machine", form("machine_name"))
            command.Parameters.AddWithValue("@token", ComputeSha256(If(form("token"), "")))
            Dim owner = command.ExecuteScalar()

            If owner Is Nothing Then
                status = 401
                Return ErrorJson("Unknown token for this machine, or the service is switched off.")
            End If

            command.CommandText = "SELECT COUNT(*) FROM health_books WHERE user_id = @owner AND DATEDIFF(end_date, CURDATE()) BETWEEN 0 AND 30"
            command.Parameters.AddWithValue("@owner", owner)
            Dim expiring As Integer = Convert.ToInt32(command.ExecuteScalar())

            Return "{""owner_user_id"": " & owner.ToString() & ", ""expiring_health_books"": " & expiring & "}"
        End Using
    End Function

    Private Function GenerateToken() As String
        Dim bytes(31) As Byte

        Using rng As RandomNumberGenerator = RandomNumberGenerator.Create()
            rng.GetBytes(bytes)
        End Using

        Return BitConverter.ToString(bytes).Replace("-", "").ToLowerInvariant()
    End Function

    Private Function ComputeSha256(value As String) As String
        Using sha As SHA256 = SHA256.Create()
            Return BitConverter.ToString(sha.ComputeHash(Encoding.UTF8.GetBytes(value))).Replace("-", "").ToLowerInvariant()
        End Using
    End Function

    Private Function ErrorJson(message As String) As String
        Return "{""error"": """ & message.Replace("\", "\\").Replace("""", "\""") & """}"
    End Function

End Module
