''' <summary>
''' Requests a proxy from the getproxylist.com API by async GET, passing 10000 and the caller's
''' cancellation token, and returns the reply as JSONgetProxyList.
''' </summary>
Public Class GetProxyList
    Public Shared Async Function GET_ProxyFromGetProxyList(Optional token As Threading.CancellationToken = Nothing) As Threading.Tasks.Task(Of JSON.JSONgetProxyList)
        Return Await Http.Request.NewConnection(Of JSON.JSONgetProxyList)("https://api.getproxylist.com/proxy", Http.Request.RequestType.GET, , , 10000, token)
    End Function
End Class
