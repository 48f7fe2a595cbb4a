Public Class GettException
    Inherits Exception
    ''' <summary>
    ''' Only the message is passed to the base Exception; errorCode is not stored on the object.
    ''' </summary>
    Public Sub New(errorMessage As String, errorCode As String)
        MyBase.New(errorMessage)
    End Sub

End Class
