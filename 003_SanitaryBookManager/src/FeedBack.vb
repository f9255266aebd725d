''' <summary>
''' Feedback / help-desk ticket form. frmConfirm reads its fields and fills FloatPanel1 with the
''' ticket history; only the controls those callers use are declared so far, the form's own
''' behaviour and layout belong to the feedback issue.
''' </summary>
Public Class FeedBack

End Class
