Public Class Form1

    Public Sub New()
        InitializeComponent()
    End Sub

End Class
