' Stand-in for Microsoft Outlook's automation object "Outlook.Application" (Outlook is not on this machine), written
' for this project from DashboardNew's late-bound calls: CreateItem(0) gives a mail item, whose Display writes the
' draft (subject, attachments, body) to a text file in "Outlook/Drafts" under the user's local application data
' instead of opening Outlook's window. CreateObject finds the class by its ProgId in the program's folder.
Imports System.Runtime.InteropServices

Namespace Outlook

    <ProgId("Outlook.Application")>
    Public Class Application

        ' Item type 0 is a mail item, the only type the program asks for.
        Public Function CreateItem(itemType As Integer) As MailItem
            Return New MailItem()
        End Function

    End Class

    Public Class MailItem
        Public Property Subject As String = ""
        Public Property Body As String = ""
        Public ReadOnly Property Attachments As New Attachments()

        Public Sub Display()
            Dim folder As String = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData), "Outlook", "Drafts")
            Directory.CreateDirectory(folder)
            Using writer As New StreamWriter(Path.Combine(folder, "Draft_" & DateTime.Now.ToString("yyyyMMdd_HHmmss_fff") & ".txt"))
                writer.WriteLine("Subject: " & Subject)
                For Each attachment In Attachments.Paths
                    writer.WriteLine("Attachment: " & attachment)
                Next
                writer.WriteLine()
                writer.Write(Body)
            End Using
        End Sub
    End Class

    Public Class Attachments
        Friend ReadOnly Paths As New List(Of String)

        Public Sub Add(source As String)
            Paths.Add(source)
        End Sub
    End Class

End Namespace
