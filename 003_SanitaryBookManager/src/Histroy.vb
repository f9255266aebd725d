''' <summary>
''' One history row of a health book: date, comment and an icon for the kind of entry. RecordId
''' carries health_book_history.id; the delete button only raises DeleteRequested, and the host
''' deletes the record.
''' </summary>
Public Class Histroy
    Public Property RecordId As Integer

    Public Event DeleteRequested(sender As Object, e As EventArgs)

    Private Sub btnDelete_Click(sender As Object, e As EventArgs) Handles btnDelete.Click
        RaiseEvent DeleteRequested(Me, EventArgs.Empty)
    End Sub
End Class
