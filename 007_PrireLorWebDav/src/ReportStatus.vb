''' <summary>
''' Carries transfer progress values as strings, plus a text status, completion flag and time left.
''' </summary>
Public Class ReportStatus
    Property ProgressPercentage As String
    Property BytesTransferred As String
    Property TotalBytes As String
    Property TextStatus As String
    Property Finished As Boolean
    Property TimeLeft As String
End Class
