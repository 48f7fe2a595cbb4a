''' <summary>
''' Progress snapshot passed through IProgress: percentage, byte counts, message and finished flag.
''' </summary>
Public Class ReportStatus
    Public Property ProgressPercentage As String
    Public Property BytesTransferred As String
    Public Property TotalBytes As String
    Public Property TextStatus As String
    Public Property Finished As Boolean
End Class
