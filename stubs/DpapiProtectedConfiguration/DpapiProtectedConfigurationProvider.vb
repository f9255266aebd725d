' Stand-in for the "DataProtectionConfigurationProvider" of Windows' machine.config
' (System.Configuration.DpapiProtectedConfigurationProvider), which Mono leaves unimplemented: a section is
' kept as the DPAPI (ProtectedData, machine scope) cipher of its XML, in an EncryptedData element as on Windows.
' SBMService's App.config names it under that provider name.
Imports System.Security.Cryptography
Imports System.Text
Imports System.Xml

Public Class DpapiProtectedConfigurationProvider
    Inherits ProtectedConfigurationProvider

    Public Overrides Function Encrypt(node As XmlNode) As XmlNode
        Dim cipher() As Byte = ProtectedData.Protect(Encoding.UTF8.GetBytes(node.OuterXml), Nothing, DataProtectionScope.LocalMachine)
        Dim doc As New XmlDocument()
        doc.LoadXml("<EncryptedData><CipherData><CipherValue>" & Convert.ToBase64String(cipher) & "</CipherValue></CipherData></EncryptedData>")
        Return doc.DocumentElement
    End Function

    Public Overrides Function Decrypt(encryptedNode As XmlNode) As XmlNode
        Dim cipher() As Byte = Convert.FromBase64String(encryptedNode.SelectSingleNode("//CipherValue").InnerText)
        Dim doc As New XmlDocument()
        doc.LoadXml(Encoding.UTF8.GetString(ProtectedData.Unprotect(cipher, Nothing, DataProtectionScope.LocalMachine)))
        Return doc.DocumentElement
    End Function

End Class
