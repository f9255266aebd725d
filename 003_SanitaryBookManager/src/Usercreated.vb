''' <summary>
''' One list row for a created booklet. btnDelete, komentari and lblDate are public, so outside code
''' can set them.
''' </summary>
Public Class Usercreated
    Private Sub Usercreated_Load(sender As Object, e As EventArgs) Handles MyBase.Load

    End Sub

    Private Sub komentari_Click(sender As Object, e As EventArgs) Handles komentari.Click

    End Sub

    Private Sub btnDelete_Click(sender As Object, e As EventArgs) Handles btnDelete.Click

    End Sub
End Class
