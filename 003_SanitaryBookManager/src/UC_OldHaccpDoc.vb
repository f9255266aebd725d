''' <summary>
''' One archived version in the Archive list: its title "name (v1.0.N)" and date. Open raises
''' OpenRequested with this card's RecordId; the host opens that version.
''' </summary>
Public Class UC_OldHaccpDoc

    Public Property RecordId As Integer

    Public Event OpenRequested(recordId As Integer)

    Private Sub btnOpen_Click(sender As Object, e As EventArgs) Handles btnOpen.Click
        RaiseEvent OpenRequested(RecordId)
    End Sub
End Class
