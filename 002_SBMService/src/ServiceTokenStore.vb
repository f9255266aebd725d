' Stores the service's API token and registration secret as DPAPI-encrypted files under the common
' application data folder. The token uses current-user scope, so only the same account can read it
' back. The registration secret is read with local-machine scope. Both load methods return an
' empty string when their file is absent.
Imports System.IO
Imports System.Security.Cryptography
Imports System.Text

Public Module ServiceTokenStore

    Private ReadOnly ServiceFolder As String =
        Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData), "SBMService")

    Private ReadOnly RegistrationFolder As String =
        Path.Combine(ServiceFolder, "Registration")

    Private ReadOnly RegistrationFile As String =
        Path.Combine(RegistrationFolder, "registration.dat")

    Private ReadOnly TokenFile As String =
        Path.Combine(ServiceFolder, "service.token")

    ''' <summary>
    ''' Checks only that the file exists, not that it decrypts or holds a token.
    ''' </summary>
    Public Function HasToken() As Boolean
        Return File.Exists(TokenFile)
    End Function

    Public Sub SaveToken(token As String)
        If String.IsNullOrWhiteSpace(token) Then
            Throw New Exception("API token is empty.")
        End If

        If Not Directory.Exists(ServiceFolder) Then
            Directory.CreateDirectory(ServiceFolder)
        End If

        Dim rawBytes = Encoding.UTF8.GetBytes(token)
        ' No extra entropy is passed, so the scope alone decides who can decrypt.
        Dim protectedBytes = ProtectedData.Protect(rawBytes, Nothing, DataProtectionScope.CurrentUser)

        ' Replaces any earlier token file.
        File.WriteAllBytes(TokenFile, protectedBytes)
    End Sub

    Public Function LoadToken() As String
        If Not File.Exists(TokenFile) Then
            Return ""
        End If

        Dim protectedBytes = File.ReadAllBytes(TokenFile)
        ' Throws if the file was written under another account or is damaged, and the exception
        ' propagates to the caller.
        Dim rawBytes = ProtectedData.Unprotect(protectedBytes, Nothing, DataProtectionScope.CurrentUser)

        Return Encoding.UTF8.GetString(rawBytes)
    End Function

    Public Function LoadRegistrationSecret() As String
        If Not File.Exists(RegistrationFile) Then
            Return ""
        End If

        Dim protectedBytes = File.ReadAllBytes(RegistrationFile)
        Dim rawBytes = ProtectedData.Unprotect(protectedBytes, Nothing, DataProtectionScope.LocalMachine)

        Return Encoding.UTF8.GetString(rawBytes)
    End Function

    ''' <summary>
    ''' Once this file is removed, a later start cannot register again unless a new secret file is
    ''' provided.
    ''' </summary>
    Public Sub DeleteRegistrationSecret()
        If File.Exists(RegistrationFile) Then
            File.Delete(RegistrationFile)
        End If
    End Sub

End Module
