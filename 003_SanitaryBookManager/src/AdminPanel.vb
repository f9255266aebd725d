''' <summary>
''' Workgroup account settings opened from the dashboards and SettingsNew. Only the controls those
''' callers use are declared so far; the panel's behaviour belongs to its own issue.
''' </summary>
Public Class AdminPanel

End Class
