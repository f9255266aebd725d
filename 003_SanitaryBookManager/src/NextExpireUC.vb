''' <summary>
''' Tints the control WhiteSmoke while the pointer hovers over it or its child controls, and resets
''' it to Transparent on leave.
''' </summary>
Public Class NextExpireUC

    Private Sub NextExpireUC_Load(sender As Object, e As EventArgs) Handles MyBase.Load

    End Sub

    Private Sub NextExpireUC_MouseHover_1(sender As Object, e As EventArgs) Handles MyBase.MouseHover, fullname.MouseHover, enddata.MouseHover, lblDaysLeft.MouseHover, picUser.MouseHover
        Me.BackColor = Color.WhiteSmoke
    End Sub

    ''' <summary>
    ''' Moving from a child onto the control's own surface also fires this, clearing the tint until
    ''' the next hover.
    ''' </summary>
    Private Sub NextExpireUC_MouseLeave(sender As Object, e As EventArgs) Handles MyBase.MouseLeave, fullname.MouseLeave, enddata.MouseLeave, lblDaysLeft.MouseLeave, picUser.MouseLeave
        Me.BackColor = Color.Transparent

    End Sub
End Class
