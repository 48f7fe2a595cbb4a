''' <summary>
''' The progress and proxy types that DELETE_DeletePage takes.
''' </summary>
Public Class SavePage

    Public Class ReportStatus
        Public Property ProgressPercentage As String
        Public Property BytesTransferred As String
        Public Property TotalBytes As String
        Public Property TextStatus As String
        Public Property Finished As Boolean
    End Class

    Public Class ProxyConfig
        Public Property SetProxi As Boolean
        Public Property ProxiIP As String
        Public Property ProxiPort As String
    End Class

End Class
