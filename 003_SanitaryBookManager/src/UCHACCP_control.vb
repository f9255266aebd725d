Public Class UCHACCP_control

    Public Property RecordId As Integer
    Public Property DocType As String
    Public Property GroupKey As String

    Public Event OpenArchive(groupKey As String, docType As String)

    Public Property DocumentType As String

    Private Sub UCHACCP_control_Load(sender As Object, e As EventArgs) Handles MyBase.Load

    End Sub

    Private Sub btnMore_Click(sender As Object, e As EventArgs) Handles btnMore.Click
        ' Sends GroupKey and DocumentType as the host last set them; both stay Nothing until assigned.
        RaiseEvent OpenArchive(GroupKey, DocumentType)
    End Sub

    Private Sub lblOperater_Click(sender As Object, e As EventArgs) Handles lblOperater.Click, Label1.Click

    End Sub
End Class
