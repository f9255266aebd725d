Imports System.IO

Public Module DocHelpers

    ''' <summary>
    ''' A document file read for storing: name, extension (lower case, no dot), size and bytes.
    ''' Without a file every field stays empty and Bytes is Nothing.
    ''' </summary>
    Public Class FilePack
        Public Property Name As String
        Public Property Ext As String
        Public Property Size As Integer
        Public Property Bytes As Byte()
    End Class

    ''' <summary>
    ''' Reads the file for saving. Throws when a required file is missing, when its extension is not
    ''' one of allowedExts (given with or without the dot) or when it is larger than maxMb.
    ''' </summary>
    Public Function ReadFilePack(filePath As String, allowedExts As String(), maxMb As Integer, fileRequired As Boolean) As FilePack
        Dim pack As New FilePack()

        If String.IsNullOrWhiteSpace(filePath) OrElse Not File.Exists(filePath) Then
            If fileRequired Then Throw New Exception("Please insert the document file.")
            Return pack
        End If

        Dim fi As New FileInfo(filePath)
        Dim ext As String = fi.Extension.Replace(".", "").ToLower()

        If allowedExts IsNot Nothing AndAlso allowedExts.Length > 0 AndAlso
           Not allowedExts.Any(Function(a) a.Replace(".", "").ToLower() = ext) Then
            Throw New Exception("Only " & String.Join(", ", allowedExts) & " files are allowed.")
        End If

        If fi.Length > CLng(maxMb) * 1024 * 1024 Then
            Throw New Exception("File must be max " & maxMb & " MB")
        End If

        pack.Name = fi.Name
        pack.Ext = ext
        pack.Size = CInt(fi.Length)
        pack.Bytes = File.ReadAllBytes(filePath)
        Return pack
    End Function
End Module
