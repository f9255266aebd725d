''' <summary>
''' CCP monitoring logs page of the HACCP tree. The dashboards only create and show it; its list
''' and entry form belong to the CCP logs issue.
''' </summary>
Public Class UC_CCPLogs

End Class
