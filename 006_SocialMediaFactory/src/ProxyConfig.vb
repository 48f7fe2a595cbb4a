''' <summary>
''' Carries proxy settings: an on/off flag, plus the address and port held as strings.
''' </summary>
Public Class ProxyConfig
    Public Property SetProxi As Boolean
    Public Property ProxiIP As String
    Public Property ProxiPort As String
End Class
