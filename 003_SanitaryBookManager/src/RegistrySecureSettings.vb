' Saves and reads per-user settings as named values under one fixed current-user registry key.
' Strings are encrypted with Windows DPAPI for the current user and stored as binary values, while
' integers are stored as plain DWORD values. Reads return a caller-supplied default when a value
' is missing or cannot be decrypted.
Imports Microsoft.Win32
Imports System.Security.Cryptography
Imports System.Text

Module RegistrySecureSettings

    Private Const BASE_KEY As String = "HKEY_CURRENT_USER\Software\DravevexIT\SanitaryBookManager"

    ' Zaštita (šifriranje) vrijednosti
    Private Function Protect(plain As String) As Byte()
        ' A Nothing input is stored as an empty string, so it reads back as "" and not as Nothing.
        Dim data = Encoding.UTF8.GetBytes(If(plain, ""))
        Return ProtectedData.Protect(data, Nothing, DataProtectionScope.CurrentUser)
    End Function

    ' Dekodiranje vrijednosti
    Private Function Unprotect(enc As Byte()) As String
        Dim data = ProtectedData.Unprotect(enc, Nothing, DataProtectionScope.CurrentUser)
        Return Encoding.UTF8.GetString(data)
    End Function

    ' Sigurno snimanje tekstualne vrijednosti
    Public Sub SaveStringSecure(name As String, value As String)
        ' Storing the value as Binary makes Registry.GetValue return a Byte() later, which is how
        ' ReadStringSecure recognises encrypted values.
        Registry.SetValue(BASE_KEY, name, Protect(value), RegistryValueKind.Binary)
    End Sub

    ' Sigurno snimanje int vrijednosti (ID i sl.)
    Public Sub SaveIntSecure(name As String, value As Integer)
        Registry.SetValue(BASE_KEY, name, value, RegistryValueKind.DWord)
    End Sub

    ' Sigurno čitanje tekstualne vrijednosti
    Public Function ReadStringSecure(name As String, Optional defaultValue As String = "") As String
        Dim obj = Registry.GetValue(BASE_KEY, name, Nothing)
        If obj Is Nothing Then Return defaultValue

        ' Bytes protected under another Windows account, or corrupted bytes, fail to decrypt, and
        ' the default is returned instead.
        If TypeOf obj Is Byte() Then
            Try
                Return Unprotect(DirectCast(obj, Byte()))
            Catch
                Return defaultValue
            End Try
        End If

        ' Ako je stara/plaintext vrijednost, vrati kako jeste
        Return CStr(obj)
    End Function

    ' Sigurno čitanje int vrijednosti
    Public Function ReadIntSecure(name As String, Optional defaultValue As Integer = 0) As Integer
        Dim obj = Registry.GetValue(BASE_KEY, name, Nothing)
        If obj Is Nothing Then Return defaultValue
        Return Convert.ToInt32(obj)
    End Function

End Module
