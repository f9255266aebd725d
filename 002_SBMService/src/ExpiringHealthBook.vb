''' <summary>
''' One sanitary book that expires within the next 30 days, with its holder's address.
''' </summary>
Public Class ExpiringHealthBook
    Public Property Id As Integer
    Public Property UserId As Integer
    Public Property FullName As String
    Public Property UserEmail As String
    Public Property EndDate As DateTime
    Public Property DaysLeft As Integer
End Class
