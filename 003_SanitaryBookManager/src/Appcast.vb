''' <summary>
''' Plain data holder with four string properties and one Boolean flag, and no logic.
''' </summary>
Public Class Appcast
    Public Property version As String
    Public Property url As String
    Public Property sha256 As String
    Public Property changelog As String
    Public Property mandatory As Boolean
End Class
