Imports Newtonsoft.Json.Linq
Imports System.Net.Http
Imports System.Net
Imports Newtonsoft.Json

''' <summary>
''' DELETE counterpart of PUT_ReplacePage, with the same buffer limit, proxy, header, status and
''' parsing rules.
''' </summary>
Partial Public Class DeletePage

    ''' <summary>
    ''' This Sub Is For Delete Web Pages Via the file api
    ''' </summary>
    ''' <param name="TheWebPageUrl">The Web page url Which Should Be Deleted</param>
    ''' <param name="TheAuthorityPassword">Password You Petitioned While Adding Your Domain In Service</param>
    ''' <param name="ReportCls">In Order To Use The Download Progress It  Should Be declared Otherwise set It As Nothing</param>
    ''' <param name="_proxi">If App Connected via Proxy so you should add Proxy configuration</param>
    ''' <returns></returns>
    Public Shared Async Function DELETE_DeletePage(
        TheWebPageUrl As String,
        TheAuthorityPassword As String,
        Optional ReportCls As IProgress(Of SavePage.ReportStatus) = Nothing,
        Optional _proxi As SavePage.ProxyConfig = Nothing,
        Optional Token As Threading.CancellationToken = Nothing) As Task(Of JSON.JSON_DeletePage)


        Dim Handler As Net.Http.HttpClientHandler = New HttpClientHandler()
        ' 1024 * 1024 = 1,048,576 bytes of request content may be buffered.
        Handler.MaxRequestContentBufferSize = 1024 * 1024L

        If _proxi IsNot Nothing AndAlso _proxi.SetProxi = True Then
            ' Applied only when a config is given and SetProxi is True, in "host:port" form.
            Handler.Proxy = New WebProxy($"{_proxi.ProxiIP}:{_proxi.ProxiPort}")
            Handler.UseProxy = _proxi.SetProxi
        End If

        Dim ProgressHandler As Handlers.ProgressMessageHandler = New Handlers.ProgressMessageHandler(Handler)

        Using DoWebRequest As HttpClient = New HttpClient(ProgressHandler)
            ' The password is sent verbatim as the Authorization value, with no scheme.
            DoWebRequest.DefaultRequestHeaders.Add("Authorization", TheAuthorityPassword)


            ' A DELETE carries no content, so no upload progress is raised.
            Dim Request = New HttpRequestMessage()
            Request.Method = HttpMethod.Delete
            ' TheWebPageUrl must be an absolute URL, or Uri(String) throws.
            Request.RequestUri = New Uri(TheWebPageUrl)

            Using Fun As HttpResponseMessage = Await DoWebRequest.SendAsync(Request, HttpCompletionOption.ResponseHeadersRead, Token).ConfigureAwait(False)
                ' A non-success status throws before the body is read.
                Fun.EnsureSuccessStatusCode()

                Using Response As HttpContent = Fun.Content
                    Dim CSH_DeletePage As JSON.JSON_DeletePage 'Get The Output As Json Format
                    Dim GetResult As String = Await Response.ReadAsStringAsync
                    CSH_DeletePage = JsonConvert.DeserializeObject(Of JSON.JSON_DeletePage)(GetResult)
                    ' An empty or malformed body throws instead of returning. The raw token keeps
                    ' every key.
                    CSH_DeletePage.JSON = JToken.Parse(GetResult)
                    Return CSH_DeletePage
                End Using
            End Using
        End Using

    End Function


End Class
