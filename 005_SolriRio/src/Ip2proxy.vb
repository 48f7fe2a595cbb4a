''' <summary>
''' POSTs a form with curltype=externalip and the given ip to ip2proxy.com and returns the reply
''' deserialized as JSONip2proxy. The new Request in the With block only carries that form content
''' into the shared NewConnection call.
''' </summary>
Public Class ip2proxy

    Public Shared Async Function Post_CheckProxyStatus(IP As String, Optional token As Threading.CancellationToken = Nothing) As Threading.Tasks.Task(Of JSON.JSONip2proxy)

        With New SolriRio.Http.Request
            .Content = New Http.WebContent("curltype", "externalip")
            .Content.Add("ip", IP)
            Return Await Http.Request.NewConnection(Of JSON.JSONip2proxy)("https://www.ip2proxy.com/index.php?xs=YOUR_XS_TOKEN", Http.Request.RequestType.POST_, .Content, , 10000, token)
        End With
    End Function

End Class
