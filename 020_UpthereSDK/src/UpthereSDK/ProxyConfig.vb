Namespace UpthereSDK
    ''' <summary>
    ''' The port is a String, so any numeric check is left to the code that reads it.
    ''' </summary>
    Public Class ProxyConfig
        Public Property SetProxi As Boolean
        Public Property ProxiIP As String
        Public Property ProxiPort As String
    End Class
End Namespace
