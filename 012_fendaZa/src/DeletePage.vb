' Asks the server to delete a sub-page with one GET to the same /dlt address used for page
' creation, here with pg=dltsub, and returns the reply deserialized as JSON_DeletePage. The
' handler and proxy setup follow the page-creation pattern, and any exception, cancellation
' included, becomes a result with status "Error" rather than being thrown.
Imports System.Net
Imports System.Net.Http
Imports System.Net.Http.Formatting
Imports System.Net.Http.Handlers
Imports System.Threading
Imports Newtonsoft
Partial Public Class DeletePage

    Public Shared Async Function POST_DeletePage(TheWebPageUrl As String, TheAuthorityPassword As String, Optional _proxi As ProxyConfig = Nothing, Optional ByVal token As CancellationToken = Nothing) As Task(Of JSON.JSON_DeletePage)

        ' Returned only when the request and deserialization complete; every failure path returns
        ' the error object instead.
        Dim loadPage As New JSON.JSON_DeletePage
        Try
            ' Every space is removed after trimming, so "old page" becomes "oldpage".
            Dim TheWebPageUrlNew As String = Replace(TheWebPageUrl.Trim, " ", "")

            ' Under Mono a WebRequestHandler without a proxy goes direct: it is given the system's
            ' default proxy, as .NET Framework uses by itself.
            Dim handler = New WebRequestHandler() With {.Proxy = WebRequest.DefaultWebProxy}

            ' The custom proxy is used only when given and SetProxi is True; a ProxiIP:ProxiPort
            ' string that is not a valid Uri throws into the Catch.
            If _proxi IsNot Nothing Then
                If _proxi.SetProxi = True Then
                    Dim proxy As New WebProxy
                    proxy.Address = New Uri(_proxi.ProxiIP & ":" & _proxi.ProxiPort)
                    proxy.UseDefaultCredentials = True
                    handler.Proxy = proxy
                End If
            End If

            Using client = New HttpClient(handler)


                Using progressHandler = New ProgressMessageHandler(handler)

                    ' TheAuthorityPassword goes into the query as the sub value, next to
                    ' GlobalInfo._trxToken as c.
                    Dim Fulladdress As String = GlobalInfo._httpFullAddress & "/dlt?c=" & GlobalInfo._trxToken & "&url=" & TheWebPageUrlNew & "&sub=" & TheAuthorityPassword & "&pg=dltsub"
                    Dim res = Await client.GetAsync(Fulladdress, token)

                    ' The body is read as JSON whatever the status code; a body that cannot be
                    ' read throws and becomes an error result.
                    loadPage = Await res.Content.ReadAsAsync(Of JSON.JSON_DeletePage)()
                End Using
            End Using
        Catch ex As Exception
            Dim errorJson As New JSON.JSON_DeletePage

            errorJson.status = "Error"
            errorJson.error_msg = ex.Message
            errorJson.error_type = ex.ToString
            Return errorJson
        End Try
        Return loadPage
    End Function

    ''' <summary>
    ''' A separate type from the ProxyConfig of the other classes, so callers must build this one
    ''' for POST_DeletePage.
    ''' </summary>
    Public Class ProxyConfig
        Public Property SetProxi As Boolean
        Public Property ProxiIP As String
        Public Property ProxiPort As String
    End Class
End Class
Namespace JSON
        ' Its members stand in JSON/JSON_DeletePage.vb.
        Partial Public Class JSON_DeletePage
        End Class
    End Namespace
