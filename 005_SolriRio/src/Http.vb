Imports System.Net
Imports System.Threading
Imports Newtonsoft.Json
Imports Newtonsoft.Json.Linq

Namespace Http

    ''' <summary>The form fields of a POST_ request.</summary>
    Public Class WebContent
        Inherits Dictionary(Of String, String)

        Public Sub New()
        End Sub

        Public Sub New(key As String, value As String)
            Add(key, value)
        End Sub
    End Class

    Public Class Request

        Public Enum RequestType
            [GET]
            POST_
        End Enum

        ''' <summary>The form fields a caller builds before passing them to NewConnection.</summary>
        Public Property Content As WebContent

        ''' <summary>
        ''' Sends the request (a POST_ sends content as a form), reads the reply into T and sets its JSON.
        ''' proxy, when set, is the proxy the request goes through; timeout is in milliseconds.
        ''' </summary>
        Public Shared Async Function NewConnection(Of T)(url As String, type As RequestType, Optional content As WebContent = Nothing, Optional proxy As ProxyConfig = Nothing, Optional timeout As Integer = 100000, Optional token As CancellationToken = Nothing) As Tasks.Task(Of T)
            Dim handler As New Net.Http.HttpClientHandler()
            If proxy IsNot Nothing AndAlso proxy.SetProxi Then
                handler.Proxy = New WebProxy(proxy.ProxiIP, CInt(proxy.ProxiPort))
                handler.UseProxy = True
            End If
            Using client As New Net.Http.HttpClient(handler)
                client.Timeout = TimeSpan.FromMilliseconds(timeout)
                Using request As New Net.Http.HttpRequestMessage(If(type = RequestType.GET, Net.Http.HttpMethod.Get, Net.Http.HttpMethod.Post), url)
                    If type = RequestType.POST_ Then request.Content = New Net.Http.FormUrlEncodedContent(If(content, New WebContent))
                    Using response = Await client.SendAsync(request, token).ConfigureAwait(False)
                        Dim text = Await response.Content.ReadAsStringAsync().ConfigureAwait(False)
                        Dim result As Object = JsonConvert.DeserializeObject(Of T)(text)
                        result.JSON = JToken.Parse(text)
                        Return result
                    End Using
                End Using
            End Using
        End Function

    End Class

End Namespace
