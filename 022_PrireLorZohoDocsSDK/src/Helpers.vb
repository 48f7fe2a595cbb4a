Namespace PrireLor.ZohoDocsSDK
    Public Class ReportStatus
        Property ProgressPercentage As String
        Property BytesTransferred As String
        Property TotalBytes As String
        Property TextStatus As String
        Property Finished As Boolean
        Property OperationStatus As Object
        ''' <summary>Where a download was saved.</summary>
        Property FilePath As String
    End Class

    Public Class ProxyConfig
        Property SetProxi As Boolean
        Property ProxiIP As String
        Property ProxiPort As String
    End Class

    Public Class ZohoException
        Inherits Exception

        Sub New(errorMessage As String, errorCode As String)
            MyBase.New(errorMessage)
            Me.ErrorCode = errorCode
        End Sub

        ''' <summary>The HTTP status number of the failing reply.</summary>
        ReadOnly Property ErrorCode As String

    End Class

    Public Class ExceptionCls

        Public Shared Function CreateException(ByVal errorMesage As String, ByVal errorCode As String) As ZohoException
            Return New ZohoException(errorMesage, errorCode)
        End Function

    End Class
End Namespace
