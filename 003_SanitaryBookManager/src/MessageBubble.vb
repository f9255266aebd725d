''' <summary>
''' Chat bubble that shows a message and its time as HH:mm, docked right in light blue for the
''' user's own messages and left in light gray otherwise.
''' </summary>
Public Class MessageBubble
    Public Sub New(text As String, time As DateTime, isUser As Boolean)
        InitializeComponent()

        LabelMessage.Text = text
        LabelTime.Text = time.ToString("HH:mm")

        ' default style
        If isUser Then
            Me.BackColor = Color.LightBlue
            Me.Dock = DockStyle.Right
        Else
            Me.BackColor = Color.LightGray
            Me.Dock = DockStyle.Left
        End If
    End Sub

    Private Sub Guna2CustomGradientPanel1_Paint(sender As Object, e As PaintEventArgs)

    End Sub
End Class
