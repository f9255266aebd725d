''' <summary>
''' Fills a chat bubble control with a message's text and the time it was sent.
''' </summary>
Public Class ChatBubble
    Public Sub New(message As String, sender As String, time As Date)
        InitializeComponent()
        LabelMessage.Text = message
        ' Uses a 24-hour clock without seconds, so 2:05:30 PM shows as "14:05".
        LabelTime.Text = time.ToString("HH:mm")

    End Sub
    Private Sub ChatBubble_Load(sender As Object, e As EventArgs) Handles MyBase.Load

    End Sub

End Class
