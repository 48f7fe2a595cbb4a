''' <summary>
''' Requests a proxy from the gimmeproxy.com API by async GET, passing 10000 and the caller's
''' cancellation token, and returns the reply as JSONgimmeProxy.
''' </summary>
Public Class GimmeProxy
    Public Shared Async Function GET_ProxyFromGimmeProxy(Optional token As Threading.CancellationToken = Nothing) As Threading.Tasks.Task(Of JSON.JSONgimmeProxy)
        Return Await Http.Request.NewConnection(Of JSON.JSONgimmeProxy)("https://gimmeproxy.com/api/getProxy", Http.Request.RequestType.GET, , , 10000, token)
    End Function
End Class
