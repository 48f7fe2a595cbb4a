Namespace CloudinarySDK
    ''' <summary>
    ''' The numeric fields are Strings, so a consumer has to parse them before doing any arithmetic.
    ''' </summary>
    Public Class ReportStatus
        Public Property ProgressPercentage As String
        Public Property BytesTransferred As String
        Public Property TotalBytes As String
        Public Property TextStatus As String
        Public Property Finished As Boolean
    End Class
End Namespace
