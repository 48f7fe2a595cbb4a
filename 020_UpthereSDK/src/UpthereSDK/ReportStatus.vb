Namespace UpthereSDK
    ''' <summary>
    ''' The numeric fields are Strings, so a consumer has to parse them before doing any arithmetic.
    ''' </summary>
    Public Class ReportStatus
        Public Property ProgressPercentage As String
        Public Property BytesTransferred As String
        Public Property TotalBytes As String
        Public Property TextStatus As String
        Public Property Finished As Boolean
        ''' <summary>
        ''' The name the HTML screen's import reads for BytesTransferred.
        ''' </summary>
        Public ReadOnly Property TransferredBytes As String
            Get
                Return BytesTransferred
            End Get
        End Property
    End Class
End Namespace
