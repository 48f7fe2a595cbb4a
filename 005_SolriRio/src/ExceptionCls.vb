Public Class SolriRioException
    Inherits Exception

    Sub New(errorMessage As String, errorCode As String)
        MyBase.New(errorMessage)
    End Sub

End Class
Public Class ExceptionCls

    Public Shared Function CreateException(ByVal errorMesage As String, ByVal errorCode As String) As SolriRioException
        Return New SolriRioException(errorMesage, errorCode)
    End Function

End Class
