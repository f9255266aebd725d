''' <summary>
''' Read-only view of one ticket message or support reply, opened from a UC_FB row.
''' </summary>
Public Class frmTicketMessagesViewer

    ''' <summary>
    ''' Shown as the window's heading; left unset, the heading stays "Message".
    ''' </summary>
    Public Property MessageTitle As String
        Get
            Return lblTitle.Text
        End Get
        Set(value As String)
            lblTitle.Text = value
        End Set
    End Property

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub
End Class
