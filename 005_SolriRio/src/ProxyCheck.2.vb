Imports System.Net.Http
Imports System.Runtime.CompilerServices
Imports System.Threading
Imports System.Threading.Tasks
Imports Newtonsoft.Json
Imports Newtonsoft.Json.Linq

Partial Public Class ProxyCheck

    ''' <summary>
    ''' Esegue il check dei dati di un proxy
    ''' </summary>
    ''' <param name="nIP">Indirizzo IP del Proxy</param>
    ''' <param name="nPort">Porta del Proxy</param>
    ''' <returns></returns>
    Public Shared Async Function checkProxy(nIP As String, nPort As String, Optional cancellationToken As CancellationToken = Nothing) As Task(Of SolriRio.JSON.JSONproxyCheck)
        Dim rjs As SolriRio.JSON.JSONproxyCheck     'dichiara la mia variabile di tipo JSON

        Using webClient As New HttpClient()
            Using request As HttpRequestMessage = New HttpRequestMessage
                request.RequestUri = New Uri($"https://checkerproxy.net/api/raw_server/{nIP}/{nPort}")
                request.Method = HttpMethod.Get

                ' ConfigureAwait(False) means the rest of this method does not run on the UI
                ' thread. The token can cancel the request.
                Using sendResult As HttpResponseMessage = Await webClient.SendAsync(request, HttpCompletionOption.ResponseContentRead, cancellationToken).ConfigureAwait(False)
                    ' Any status other than 2xx throws HttpRequestException, so callers get an
                    ' exception rather than Nothing.
                    sendResult.EnsureSuccessStatusCode()
                    If sendResult.IsSuccessStatusCode Then
                        Using content As HttpContent = sendResult.Content
                            Dim rJSON As String = Await content.ReadAsStringAsync
                            rjs = JsonConvert.DeserializeObject(Of SolriRio.JSON.JSONproxyCheck)(rJSON)
                            ' Keeps the whole parsed response, so fields the class does not map
                            ' can still be read.
                            rjs.JSON = JToken.Parse(rJSON)
                            ' The proxy's details stand under a key that changes with the address:
                            ' read the first object-valued property of the reply.
                            Dim details = rjs.JSON.Children(Of JProperty)().FirstOrDefault(Function(p) p.Value.Type = JTokenType.Object)
                            rjs._1852824918 = If(details Is Nothing, Nothing, details.Value.ToObject(Of SolriRio.JSON._1852824918)())
                            Return rjs
                        End Using
                    End If
                End Using

            End Using
        End Using
    End Function

End Class
