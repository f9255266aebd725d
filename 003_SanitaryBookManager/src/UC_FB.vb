' Displays one feedback ticket as a card and lets its owner rate the support reply once. The
' caller fills the public properties before the control loads. The Load handler then copies them
' into labels, colors the status panel, shows or hides the reply widgets and decides whether the
' stars are locked or selectable. Link labels open the user message or the support reply in a
' modal viewer. Releasing the mouse on the stars writes the chosen value to the database, while
' the isLoading and ratingSaved flags stop setup changes and repeat clicks from triggering a save.
Imports MySql.Data.MySqlClient
Public Class UC_FB
    Public Property TicketID As String
    Public Property TicketTitle As String
    Public Property UserMessage As String
    Public Property SupportReply As String
    Public Property TicketStatus As String
    Public Property SendDateText As String
    Public Property AnswerDateText As String
    Public Property UserID As Integer
    Public Property SupportRating As Integer?
    Public Property SupportRatingAtText As String
    ''' <summary>
    ''' True only while Load is configuring controls, so events raised by that setup are ignored.
    ''' </summary>
    Private isLoading As Boolean = False
    ''' <summary>
    ''' Set once the database accepts a rating, after which further mouse-ups on the stars do
    ''' nothing.
    ''' </summary>
    Private ratingSaved As Boolean = False


    Private Sub Label1_Click(sender As Object, e As EventArgs) Handles lblStatus.Click

    End Sub


    Private Sub UC_FB_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        isLoading = True

        lblTitle.Text = TicketTitle
        lblTicketID.Text = TicketID
        lblYouSend.Text = SendDateText
        lblSupportAnswer.Text = AnswerDateText
        lblStatus.Text = TicketStatus

        ' Setup status color and UI visibility
        Select Case TicketStatus.Trim().ToLower()
            ' Status is compared after Trim and ToLower, so " Answered" matches "answered", and a
            ' status left as Nothing throws here.
            Case "pending"
                Guna2Panel1.FillColor = Color.Orange
                ShowRating.Visible = False
                Label5.Visible = False
                lblSupportAnswer.Visible = False
                SupportPreview.Visible = False
                Label6.Visible = False
            Case "answered"
                Guna2Panel1.FillColor = Color.LightGreen
                ShowRating.Visible = True
                Label5.Visible = True
                lblSupportAnswer.Visible = True
                SupportPreview.Visible = True
                Label6.Visible = True
            Case "canceled"
                Guna2Panel1.FillColor = Color.Gray
                lblStatus.ForeColor = Color.White
                ShowRating.Visible = False
                Label5.Visible = False
                lblSupportAnswer.Visible = False
                SupportPreview.Visible = False
                Label6.Visible = False
            ' Any other status only turns the panel gray and the status text white, leaving widget
            ' visibility as designed.
            Case Else
                Guna2Panel1.FillColor = Color.Gray
                lblStatus.ForeColor = Color.White
        End Select

        ' Setup rating stars
        If TicketStatus.Trim().ToLower() = "answered" OrElse Not String.IsNullOrWhiteSpace(SupportReply) Then
            ' A non-empty reply makes the stars visible even when the status is not answered,
            ' overriding the hiding above, but ShowRating_MouseUp still refuses to save for such
            ' tickets.
            ShowRating.Visible = True

            If SupportRating.HasValue Then
                ' Already rated → show locked star rating
                ShowRating.Value = CType(SupportRating.Value, Single)
                ShowRating.ReadOnly = True
                ShowRating.Enabled = False
            Else
                ' Not yet rated → enable stars for selection
                ShowRating.Value = 0
                ShowRating.ReadOnly = False
                ShowRating.Enabled = True
            End If
        Else
            ShowRating.Visible = False
        End If

        isLoading = False
    End Sub


    Private Sub LinkLabel4_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel4.LinkClicked
        ' The Using block disposes the viewer once the modal dialog closes.
        Using viewer As New frmTicketMessagesViewer()
            viewer.txtMessage.Text = UserMessage
            viewer.MessageTitle = TicketTitle
            viewer.ShowDialog()
        End Using
    End Sub

    Private Sub SupportPreview_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles SupportPreview.LinkClicked
        ' With no reply, placeholder text is shown and MessageTitle is left unset.
        If String.IsNullOrWhiteSpace(SupportReply) Then
            Using viewer As New frmTicketMessagesViewer()
                viewer.txtMessage.Text = "Support has not replied yet."
                viewer.ShowDialog()
            End Using
        Else
            Using viewer As New frmTicketMessagesViewer()
                viewer.txtMessage.Text = SupportReply
                viewer.MessageTitle = "Reply: " & TicketTitle
                viewer.ShowDialog()
            End Using
        End If
    End Sub

    Private Sub ShowRating_ValueChanged(sender As Object, e As EventArgs) Handles ShowRating.ValueChanged
        If isLoading Then Exit Sub

    End Sub

    Private Sub SaveTicketRating(rating As Integer)
        Try
            Using conn As New MySqlConnection(frmConfirm.GetGlobalHelpDeskConnectionString())
                conn.Open()

                ' Only the ticket's own user may rate an answered, not yet rated ticket
                Dim query As String = "UPDATE feedback_tickets SET support_rating = @support_rating, support_rating_at = NOW() WHERE ticket_id = @ticket_id AND user_id = @user_id AND status = 'Answered' AND support_rating IS NULL"
                Using cmd As New MySqlCommand(query, conn)
                    cmd.Parameters.AddWithValue("@support_rating", rating)
                    cmd.Parameters.AddWithValue("@ticket_id", TicketID)
                    cmd.Parameters.AddWithValue("@user_id", UserID)

                    ' Zero rows means a WHERE condition failed, such as another user's ticket, a
                    ' status other than Answered, or a rating already stored, so the database
                    ' refuses the update even if this control's state is stale.
                    Dim rowsAffected As Integer = cmd.ExecuteNonQuery()

                    If rowsAffected > 0 Then
                        ' Update properties ONLY if database update was successful
                        SupportRating = rating
                        ' From here on, the ratingSaved flag stops later mouse-ups from attempting
                        ' another save.
                        ratingSaved = True
                        ShowRating.Value = rating

                        ' Lock the rating control after successful save
                        ShowRating.Enabled = False
                    Else
                        ' No rows updated (already rated or ticket not eligible)
                        ShowRating.Enabled = False ' Better to lock it anyway
                    End If
                End Using
            End Using
        Catch ex As Exception
            ' On an exception neither flag nor SupportRating changes and the stars stay enabled,
            ' so another click retries the save.
            MessageBox.Show("Error while saving rating: " & ex.Message)
        End Try
    End Sub

    Private Sub ShowRating_MouseUp(sender As Object, e As MouseEventArgs) Handles ShowRating.MouseUp
        Try
            If isLoading Then Exit Sub
            If ratingSaved Then Exit Sub

            ' The status check is repeated because the stars can be visible through reply text
            ' alone, and a value of zero means no star was picked.
            If TicketStatus.Trim().ToLower() <> "answered" Then Exit Sub
            If ShowRating.Value <= 0 Then Exit Sub

            ' CInt rounds a fractional value to the nearest whole number, sending a .5 case to the
            ' even one, so 3.5 is saved as 4 and 2.5 as 2.
            SaveTicketRating(CInt(ShowRating.Value))
        Catch ex As Exception
            MessageBox.Show("Error while saving rating: " & ex.Message)
        End Try
    End Sub


    Private Sub lblSupportAnswer_Click(sender As Object, e As EventArgs) Handles lblSupportAnswer.Click

    End Sub
End Class
