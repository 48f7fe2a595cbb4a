''' <summary>
''' Wraps a message in an Exception subtype. ExceptionCls.CreateException passes both arguments to
''' the constructor, which keeps only the message.
''' </summary>
Public Class WebDavException
    Inherits Exception
    Sub New(errorMessage As String, errorCode As String)
        MyBase.New(errorMessage)
    End Sub
End Class

Public Class ExceptionCls
    Public Shared Function CreateException(errorMesage As String, errorCode As String) As WebDavException
        Return New WebDavException(errorMesage, errorCode)
    End Function
End Class
