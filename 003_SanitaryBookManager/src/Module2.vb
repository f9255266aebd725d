Module Module2
    Public UseLocalHealthBooks As Boolean = False ' Koristimo lokalnu bazu za health books
    Public LoggedInDisplayName As String = "" ' za navbar
    Public TenantKey As String
    Public UseTenantDatabase As Boolean = False
    Public CurrentConnectionString As String
End Module
