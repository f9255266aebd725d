''' <summary>
''' Plain holder for one user's name, email address and end date.
''' </summary>
Public Class ExpiringUser
    Public Property FirstName As String
    Public Property LastName As String
    Public Property EndDate As DateTime
    Public Property Email As String
End Class
