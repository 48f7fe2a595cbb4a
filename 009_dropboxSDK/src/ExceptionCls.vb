Public Class DropboxException
    Inherits Exception

    Sub New(errorMessage As String, errorCode As String)
        MyBase.New(errorMessage)
        Me.ErrorCode = errorCode
    End Sub

    ''' <summary>The HTTP status number, or the service's error tag when the reply names one.</summary>
    ReadOnly Property ErrorCode As String

End Class
Public Class ExceptionCls

    Public Shared Function CreateException(ByVal errorMesage As String, ByVal errorCode As String) As DropboxException
        Return New DropboxException(errorMesage, errorCode)
    End Function

End Class
