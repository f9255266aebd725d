''' <summary>
''' Shows one record's name and optional picture as a clickable entry: clicking the control, its
''' picture or its label opens frmResultViewer modally for HbId, and hovering turns it white.
''' </summary>
Public Class ResultItemControl
    Public Property HbId As Integer


    Public Sub New(hbId As Integer, fullName As String, img As Image)
        ' This call is required by the designer.
        InitializeComponent()
        Me.HbId = hbId
        Me.LblName.Text = fullName
        ' Without an image, the picture box keeps whatever image the designer gave it.
        If img IsNot Nothing Then
            Me.PicUser.Image = img
        End If
    End Sub

    Private Sub ResultItemControl_Click(sender As Object, e As EventArgs) Handles Me.Click, PicUser.Click, LblName.Click
        ' Using disposes the dialog once ShowDialog returns, since closing a modal form only hides
        ' it.
        Using frm As New frmResultViewer(Me.HbId)
            frm.ShowDialog()
        End Using
    End Sub

    Private Sub ResultItemControl_Load(sender As Object, e As EventArgs) Handles MyBase.Load

    End Sub

    Private Sub ResultItemControl_MouseEnter(sender As Object, e As EventArgs) Handles Me.MouseEnter
        Me.BackColor = Color.White
    End Sub

    Private Sub ResultItemControl_MouseLeave(sender As Object, e As EventArgs) Handles Me.MouseLeave
        Me.BackColor = Color.Transparent
    End Sub

    ''' <summary>
    ''' Entering the label raises MouseLeave on the control, so the label puts the highlight back
    ''' itself.
    ''' </summary>
    Private Sub LblName_MouseEnter(sender As Object, e As EventArgs) Handles LblName.MouseEnter
        Me.BackColor = Color.White
    End Sub

    Private Sub LblName_MouseLeave(sender As Object, e As EventArgs) Handles LblName.MouseLeave
        Me.BackColor = Color.Transparent
    End Sub
End Class
