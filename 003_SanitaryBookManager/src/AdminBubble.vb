''' <summary>
''' Shows a message with its 24-hour HH:mm time, with a 40-pixel left margin against 10 on the
''' right.
''' </summary>
Public Class AdminBubble
    Public Sub New(ByVal message As String, time As DateTime)
        InitializeComponent()

        LabelMessage.Text = message
        LabelTime.Text = time.ToString("HH:mm")

        Me.Margin = New Padding(40, 5, 10, 5)
    End Sub
End Class
