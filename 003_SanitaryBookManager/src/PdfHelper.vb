' Writes an A4 PDF with 50-point margins to filePath, replacing any existing file. The document is
' closed before the stream is disposed.
Imports System.IO
Imports iTextSharp.text
Imports iTextSharp.text.pdf

Module PdfHelper

    Public Sub CreateProfilePdf(hbId As Integer, filePath As String)

        Dim doc As New Document(PageSize.A4, 50, 50, 50, 50)
        Using fs As New FileStream(filePath, FileMode.Create)
            Dim writer = PdfWriter.GetInstance(doc, fs)
            doc.Open()

            doc.Close()
        End Using
    End Sub
End Module
