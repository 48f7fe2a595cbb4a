#Region "Exception Classes"
Public Class ExceptionCls
    ''' <summary>
    ''' Every SDK failure is built through this helper, so all of them come out as GettException.
    ''' </summary>
    Public Shared Function CreateException(errorMesage As String, errorCode As String) As GettException
        Return New GettException(errorMesage, errorCode)
    End Function
End Class
#End Region
