''' <summary>
''' Dialog whose one button just closes it; the other closes it then clicks the dashboard's update
''' button.
''' </summary>
Public Class UpdateNotif

    Private Sub Guna2Button1_Click(sender As Object, e As EventArgs) Handles Guna2Button1.Click
        Me.Close
    End Sub

    Private Sub btntestsend_Click(sender As Object, e As EventArgs) Handles btntestsend.Click
        Me.Close()
        DashboardNew.updatebtn.PerformClick()
    End Sub
End Class
