''' <summary>
''' Holds a proxy on/off flag plus the proxy host and port, both as strings.
''' </summary>
Public Class ProxyConfig
    Property SetProxi As Boolean
    Property ProxiIP As String
    Property ProxiPort As String
End Class
