Public Class MediafireException
    Inherits Exception

    Sub New(errorMessage As String, errorCode As String)
        MyBase.New(errorMessage)
        Me.ErrorCode = errorCode
    End Sub

    ReadOnly Property ErrorCode As String

End Class
''' <summary>Builds the exception every call raises; the part's files call it with and without the module name.</summary>
Public Module ExceptionCls

    Public Function CreateException(ByVal errorMesage As String, ByVal errorCode As String) As MediafireException
        Return New MediafireException(errorMesage, errorCode)
    End Function

End Module
