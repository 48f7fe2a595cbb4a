Public Class PasteeeException
    Inherits Exception

    Sub New(errorMessage As String, errorCode As String)
        MyBase.New(errorMessage)
        Me.ErrorCode = errorCode
    End Sub

    ReadOnly Property ErrorCode As String

End Class
Public Class ExceptionCls

    Public Shared Function CreateException(ByVal errorMesage As String, ByVal errorCode As String) As PasteeeException
        Return New PasteeeException(errorMesage, errorCode)
    End Function

End Class
