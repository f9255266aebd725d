''' <summary>
''' One list row for a created booklet. btnDelete, komentari and lblDate are public, so outside code
''' can set them.
''' </summary>
Public Class Usercreated
    ''' <summary>health_book_history.id of the row; the host deletes it on DeleteRequested, as for Histroy.</summary>
    Public Property RecordId As Integer

    Public Event DeleteRequested(sender As Object, e As EventArgs)
    Private Sub Usercreated_Load(sender As Object, e As EventArgs) Handles MyBase.Load

    End Sub

    Private Sub komentari_Click(sender As Object, e As EventArgs) Handles komentari.Click

    End Sub

    Private Sub btnDelete_Click(sender As Object, e As EventArgs) Handles btnDelete.Click
        RaiseEvent DeleteRequested(Me, EventArgs.Empty)
    End Sub
End Class
