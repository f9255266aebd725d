''' <summary>
''' Turns an optional expiry date into days left or a status, both counted from today's date.
''' </summary>
Public Module ExpiryHelpers
    Public Function CalcDaysLeft(validUntil As Date?) As Integer?
        If Not validUntil.HasValue Then Return Nothing
        Dim d = (validUntil.Value.Date - Date.Today).Days
        Return d
    End Function

    Public Function CalcStatus(validUntil As Date?) As String
        If Not validUntil.HasValue Then Return "Valid (no expiry)"
        Dim d = (validUntil.Value.Date - Date.Today).Days
        If d < 0 Then Return "Expired"
        ' Expiring today (d = 0) is Expiring soon; six days ahead is Valid.
        If d <= 5 Then Return "Expiring soon"
        Return "Valid"
    End Function
End Module
