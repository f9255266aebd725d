Imports MySql.Data.MySqlClient
Imports Sanitary_Book_Manager.Module1

''' <summary>
''' A deletable notice. The parent must handle NotificationDeleted to take the control off screen.
''' </summary>
Public Class NotificationItem

    ' Public event to notify parent when deleted
    Public Event NotificationDeleted(sender As Object, e As EventArgs)

    ' ID of notification (from database)
    Public Property NotificationId As Integer

    ' Timer for refreshing relative time ("x minutes ago")
    Private WithEvents refreshTimer As Timer

    Private CreatedTime As DateTime

    Public Sub New(id As Integer, level As String, message As String, createdAt As DateTime)
        InitializeComponent()

        ' Store values
        NotificationId = id
        LabelMessage.Text = message
        CreatedTime = createdAt
        LabelTime.Text = GetFriendlyTime(CreatedTime)

        ' level must not be Nothing, or ToLower throws. Unknown levels get the info icon.
        Select Case level.ToLower()
            Case "success" : PictureBoxIcon.Image = My.Resources.ic_success
            Case "warning" : PictureBoxIcon.Image = My.Resources.ic_warning
            Case "error" : PictureBoxIcon.Image = My.Resources.ic_error
            Case Else
                PictureBoxIcon.Image = My.Resources.ic_info
        End Select

        ' Start refresh timer for time updates
        refreshTimer = New Timer()
        ' 30 s is half the smallest shown unit, so the label lags by at most half a minute.
        refreshTimer.Interval = 30000
        refreshTimer.Start()
    End Sub

    Private Sub NotificationItem_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' No actions needed on Load
    End Sub

    Private Sub NotificationItem_ParentChanged(sender As Object, e As EventArgs) Handles MyBase.ParentChanged
        refreshTimer.Enabled = (Parent IsNot Nothing)
    End Sub

    Private Sub NotificationItem_Disposed(sender As Object, e As EventArgs) Handles MyBase.Disposed
        refreshTimer.Stop()
        refreshTimer.Dispose()
    End Sub

    Private Function GetFriendlyTime(dt As DateTime) As String
        ' A time in the future gives a negative span and shows "Just now". Minutes and hours are
        ' counted down to whole units, so 150 minutes (2.5 hours) shows "2 hours ago".
        Dim diff As TimeSpan = DateTime.Now - dt
        If diff.TotalSeconds < 60 Then
            Return "Just now"
        ElseIf diff.TotalMinutes < 2 Then
            Return "1 min ago"
        ElseIf diff.TotalMinutes < 60 Then
            Return CInt(Math.Floor(diff.TotalMinutes)) & " min ago"
        ElseIf diff.TotalHours < 2 Then
            Return "1 hour ago"
        ElseIf diff.TotalHours < 24 Then
            Return CInt(Math.Floor(diff.TotalHours)) & " hours ago"
        ElseIf diff.TotalDays < 2 Then
            Return "Yesterday"
        Else
            Return CInt(diff.TotalDays) & " days ago"
        End If
    End Function

    Private Sub Guna2Button13_Click(sender As Object, e As EventArgs)
    End Sub

    ' Delete from database; says whether the delete command ran without error
    Private Function DeleteNotification(id As Integer) As Boolean
        Try
            Using conn As New MySqlConnection(GetConnectionString())
                conn.Open()
                ' The user_id filter means a notice owned by another user is left alone, with no
                ' error.
                Using cmd As New MySqlCommand("DELETE FROM notifications WHERE id=@id AND user_id=@uid", conn)
                    cmd.Parameters.AddWithValue("@id", id)
                    cmd.Parameters.AddWithValue("@uid", If(IsLocalDatabase, 0, LoggedInUserID))
                    cmd.ExecuteNonQuery()
                    Return True
                End Using
            End Using
        Catch ex As Exception
            MessageBox.Show("Error deleting notification: " & ex.Message)
        End Try
        Return False
    End Function

    ''' <summary>
    ''' DeleteNotification shows its own errors and never throws; the parent is told to remove the
    ''' control only when the delete went through.
    ''' </summary>
    Private Sub Guna2Button1_Click(sender As Object, e As EventArgs) Handles btnDeleteNotification.Click
        ' Delete from DB, then raise event to parent so it can remove this control
        If DeleteNotification(NotificationId) Then RaiseEvent NotificationDeleted(Me, EventArgs.Empty)
    End Sub

    Private Sub refreshTimer_Tick(sender As Object, e As EventArgs) Handles refreshTimer.Tick
        ' Refresh the time text every N seconds
        LabelTime.Text = GetFriendlyTime(CreatedTime)
    End Sub

    Private Sub LabelMessage_Click(sender As Object, e As EventArgs) Handles LabelMessage.Click

    End Sub

End Class
