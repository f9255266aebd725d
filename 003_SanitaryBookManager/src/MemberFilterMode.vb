''' <summary>
''' Which employees the dashboard list shows: everyone, expired books, books ending within 30 days,
''' or books with status Invalid.
''' </summary>
Public Enum MemberFilterMode
    All
    Expired
    Under30Days
    Invalid
End Enum
