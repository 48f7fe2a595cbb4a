' Downloads a proxy list from the proxy-list.download API, filtered by type, anonymity and
' country, and turns each "IP:port" line of the plain-text reply into a JSON_ProxyListDownload
' record. The filters go into a dictionary that rOyutilities.AsQueryString turns into the query of
' a single GET.
Imports System.Net.Http
Imports System.Runtime.CompilerServices
Imports System.Threading.Tasks
Imports Newtonsoft.Json
Imports Newtonsoft.Json.Linq

Public Class ProxyListDownload

    Public Shared Async Function ProxyListDownload(proxyProvider As SolriRio.Enum.EnumProxyProvider, ProxyType As SolriRio.Enum.EnumProxyType, Optional anon As SolriRio.Enum.EnumProxyAnon = SolriRio.Enum.EnumProxyAnon.Transparent) As Task(Of List(Of SolriRio.JSON.JSON_ProxyListDownload))
        ' SecurityProtocol is a process-wide static setting, so this also affects other requests
        ' made in the same process.
        System.Net.ServicePointManager.SecurityProtocol = System.Net.SecurityProtocolType.Tls12

        Dim q As New Dictionary(Of String, String)
        q.Add("type", ProxyType.ToString)
        q.Add("anon", anon.ToString)
        ' The country parameter takes the name of the provider enum value.
        q.Add("country", proxyProvider.ToString)
        Using webClient As New HttpClient()
            Using request As HttpRequestMessage = New HttpRequestMessage
                request.RequestUri = New Uri("http://proxy-list.download/api/v1/get?" & SolriRio.rOyutilities.AsQueryString(q))
                request.Method = HttpMethod.Get

                Using sendResult As HttpResponseMessage = Await webClient.SendAsync(request, HttpCompletionOption.ResponseContentRead).ConfigureAwait(False)
                    ' A non-success status raises HttpRequestException here, so the caller must
                    ' handle it.
                    sendResult.EnsureSuccessStatusCode()
                    If sendResult.IsSuccessStatusCode Then
                        Using content As HttpContent = sendResult.Content
                            Dim rJSON As String = Await content.ReadAsStringAsync
                            Dim a = New List(Of String)()

                            ' Splitting on both CRLF and LF accepts either line ending, and
                            ' RemoveEmptyEntries drops blank lines so they produce no record.
                            For Each s As String In rJSON.Split(New String() {vbCrLf, vbLf}, StringSplitOptions.RemoveEmptyEntries)
                                a.Add(s)
                            Next

                            Dim xxx = (From t In a Select New JSON.JSON_ProxyListDownload With {.IP = t.Split(":")(0), .Port = t.Split(":")(1)}).Cast(Of JSON.JSON_ProxyListDownload).ToList

                            Return xxx

                        End Using
                    End If
                End Using

            End Using
        End Using
    End Function

End Class
