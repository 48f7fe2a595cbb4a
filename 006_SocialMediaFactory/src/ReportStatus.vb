''' <summary>
''' Carries transfer progress as preformatted strings, with a flag that marks completion.
''' </summary>
Public Class ReportStatus
    Public Property ProgressPercentage As String
    Public Property BytesTransferred As String
    Public Property TotalBytes As String
    Public Property TextStatus As String
    Public Property Finished As Boolean

End Class
