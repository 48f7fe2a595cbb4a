''' <summary>
''' Carries download, upload and combined speed text, plus an enabled flag.
''' </summary>
Public Class SpeedReportStatus
    Public Property Download As String
    Public Property Upload As String
    Public Property Both As String
    Public Property Enabled As Boolean
End Class
