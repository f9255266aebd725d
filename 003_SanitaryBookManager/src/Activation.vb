''' <summary>
''' Licence activation window opened from the dashboards and from TrialOver. Only the controls those
''' callers use are declared so far; the activation itself belongs to the licensing issue.
''' </summary>
Public Class Activation

End Class
