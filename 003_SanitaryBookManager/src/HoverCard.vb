''' <summary>
''' Borderless pop-up card that sqldatabaselist shows beside an employee's picture while the pointer
''' is over it. The row places, shows and closes it.
''' </summary>
Public Class HoverCard

    ' The card must not take the focus from the row under the pointer.
    Protected Overrides ReadOnly Property ShowWithoutActivation As Boolean
        Get
            Return True
        End Get
    End Property

    ''' <summary>
    ''' Texts are shown as given; daysLeft is "N day(s) left", "Expired" or "Unknown".
    ''' </summary>
    Public Sub SetData(fullName As String, startDate As String, endDate As String, daysLeft As String, picture As Image)
        lblFullName.Text = fullName
        lblStartDate.Text = "Start date: " & startDate
        lblEndDate.Text = "End date: " & endDate
        lblDaysLeft.Text = daysLeft
        lblDaysLeft.ForeColor = If(daysLeft = "Expired", Color.Red, Color.FromArgb(255, 128, 0))
        picUser.Image = picture
    End Sub
End Class
