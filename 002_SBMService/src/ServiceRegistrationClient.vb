' Obtains the API token the service needs. If a stored token reads back non-blank, it is used as
' is. Otherwise the one-time registration secret and the machine name are posted to the configured
' register endpoint, and the token is taken from the response, saved and read back before the
' secret is deleted. Every failure is logged and returned as False, so the caller only checks the
' Boolean.
Imports System.Net.Http
Imports System.Text.RegularExpressions

Public Module ServiceRegistrationClient
    ''' <summary>
    ''' A single client is shared by every call for the module's lifetime.
    ''' </summary>
    Private ReadOnly httpClient As New HttpClient()

    Public Function EnsureApiToken(writeLog As Action(Of String)) As Boolean
        Try
            ' A token file that decrypts to blank text falls through to registration instead of
            ' being accepted.
            If ServiceTokenStore.HasToken() Then
                Dim existingToken = ServiceTokenStore.LoadToken()

                If Not String.IsNullOrWhiteSpace(existingToken) Then
                    If writeLog IsNot Nothing Then
                        writeLog("Mail API token already exists.")
                    End If

                    Return True
                End If
            End If

            Dim registrationSecret = ServiceTokenStore.LoadRegistrationSecret()

            If String.IsNullOrWhiteSpace(registrationSecret) Then
                If writeLog IsNot Nothing Then
                    writeLog("Registration secret not found.")
                End If

                Return False
            End If

            Dim registerApiUrl As String = ServiceConfig.GetSetting("RegisterApiUrl")
            If String.IsNullOrWhiteSpace(registerApiUrl) Then
                ' Thrown rather than returned so the catch below logs it the same way as HTTP
                ' failures.
                Throw New Exception("RegisterApiUrl is missing from configuration.")
            End If

            Net.ServicePointManager.SecurityProtocol = Net.SecurityProtocolType.Tls12

            Dim parameters = New Dictionary(Of String, String) From {
                {"machine_name", Environment.MachineName},
                {"registration_secret", registrationSecret}
            }

            If writeLog IsNot Nothing Then
                writeLog("Registering SBMService for machine: " & Environment.MachineName)
            End If

            Dim responseText As String

            Using content As New FormUrlEncodedContent(parameters)
                Dim response = httpClient.PostAsync(registerApiUrl, content).GetAwaiter().GetResult()
                responseText = response.Content.ReadAsStringAsync().GetAwaiter().GetResult()

                If Not response.IsSuccessStatusCode Then
                    Throw New Exception("Registration API error " & CInt(response.StatusCode).ToString() & ": " & responseText)
                End If
            End Using

            ' Extracts the token from the JSON text with a pattern instead of a parser. Only a
            ' "token" field holding exactly 64 hex characters matches, so any other shape counts
            ' as missing.
            Dim match = Regex.Match(responseText, """token""\s*:\s*""([a-fA-F0-9]{64})""", RegexOptions.IgnoreCase)

            If Not match.Success Then
                Throw New Exception("Registration succeeded but API token was not returned.")
            End If

            Dim apiToken = match.Groups(1).Value

            ServiceTokenStore.SaveToken(apiToken)

            ' Reading the token back confirms that the saved file decrypts under this account
            ' before the secret is discarded.
            Dim savedToken = ServiceTokenStore.LoadToken()

            If String.IsNullOrWhiteSpace(savedToken) Then
                Throw New Exception("API token could not be saved locally.")
            End If

            ' The secret is deleted only after the token is confirmed, so a failed save leaves it
            ' for the next start to retry.
            ServiceTokenStore.DeleteRegistrationSecret()

            If writeLog IsNot Nothing Then
                writeLog("SBMService registration completed successfully.")
            End If

            Return True

        Catch ex As Exception
            If writeLog IsNot Nothing Then
                writeLog("SBMService registration error: " & ex.ToString())

                If ex.InnerException IsNot Nothing Then
                    writeLog("SBMService registration INNER error: " & ex.InnerException.ToString())
                End If
            End If

            Return False
        End Try
    End Function

End Module
