''' <summary>
''' A list row for a validated health-book entry. ValidatedDate reads and writes the date label
''' directly, and the delete button only raises DeleteRequested, leaving the removal to the host.
''' </summary>
Public Class Okvalid
    ''' <summary>health_book_history.id of the row; the host deletes it on DeleteRequested, as for Histroy.</summary>
    Public Property RecordId As Integer

    Public Event DeleteRequested(sender As Object, e As EventArgs)
    Public Property HealthBookId As Integer
    Private Sub Okvalid_Load(sender As Object, e As EventArgs) Handles MyBase.Load

    End Sub

    Public Property ValidatedDate As String
        Get
            Return lblDate.Text
        End Get
        Set(value As String)
            lblDate.Text = value
        End Set
    End Property

    Private Sub komentari_Click(sender As Object, e As EventArgs) Handles komentari.Click

    End Sub

    ''' <summary>
    ''' Nothing is deleted here; the host's handler uses RecordId to remove the row.
    ''' </summary>
    Private Sub btnDelete_Click(sender As Object, e As EventArgs) Handles btnDelete.Click
        RaiseEvent DeleteRequested(Me, EventArgs.Empty)
    End Sub
End Class
