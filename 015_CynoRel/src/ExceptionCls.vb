Public Class YandexException
    Inherits Exception

    Sub New(errorMessage As String, errorCode As String)
        MyBase.New(errorMessage)
        Me.ErrorCode = errorCode
    End Sub

    ReadOnly Property ErrorCode As String

End Class
Public Class ExceptionCls

    Public Shared Function CreateException(ByVal errorMesage As String, Optional ByVal errorCode As String = Nothing) As YandexException
        Return New YandexException(errorMesage, errorCode)
    End Function

End Class
