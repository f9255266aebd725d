''' <summary>
''' Organization licence check used by FormLicenseActivation and frmConfirm. Only what those callers
''' use is declared here; the check itself belongs to the licensing issue, so until then no licence
''' is accepted.
''' </summary>
Public Class LicenseService

    Public Class LicenseStatus
        Public Property IsValid As Boolean
        Public Property Organization As String
    End Class

    Public Shared Function ValidateLicenseOnline(org As String, key As String) As LicenseStatus
        Throw New NotImplementedException("The licence check is not available yet.")
    End Function

    Public Shared Function ValidateLicenseFromCache() As LicenseStatus
        Throw New NotImplementedException("The licence check is not available yet.")
    End Function
End Class
