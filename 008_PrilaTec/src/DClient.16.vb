' Lists and creates shares over an HTTP JSON API using bearer-style header authorization. Each
' method builds its own HttpClient with identical headers and sends one request. It reads the
' whole body and deserializes it into a typed result before checking the status. On success it
' attaches the parsed raw token to the result; otherwise it throws through ExceptionCls with the
' server's error message and status code.
Imports Newtonsoft
Imports System.Net
Imports System.Net.Http
Imports System.Net.Http.Formatting
Imports System.Net.Http.Headers
Imports System.Text
Imports Newtonsoft.Json
Imports System.Threading

Partial Public Class DClient
    Implements IClient

    Public Async Function GetSharesAsync(Optional getPassword As ShareQueryOption = Nothing, Optional offset As Integer = 0, Optional limit As Integer = 0, Optional itemTypeFilter As Integer? = Nothing, Optional secondaryItemTypeFilter As Integer? = Nothing) As Task(Of JSON.JSON_ListShares)

        Dim Result As JSON.JSON_ListShares

        ' This sets a process-wide setting for all ServicePointManager connections, not just this
        ' client, and must happen before the request is sent.
        ServicePointManager.SecurityProtocol = SecurityProtocolType.Tls12

        Dim querydict As New Dictionary(Of String, String)

        ' When getPassword is omitted, the value stored is Nothing, so AsQueryString receives a
        ' null entry for this key.
        querydict.Add("get_password", getPassword?.Value)
        ' The integers convert implicitly to strings, so the defaults send "0" for both offset and
        ' limit.
        querydict.Add("offset", offset)
        querydict.Add("limit", limit)
        ' For example, itemTypeFilter 3 with secondary 5 gives "3,5". Without a secondary, it
        ' gives "3," followed by the pooled string. Without itemTypeFilter, the entry is Nothing
        ' regardless of the secondary.
        querydict.Add("item_type_filter", If(itemTypeFilter.HasValue, itemTypeFilter.ToString() & "," & If(secondaryItemTypeFilter.HasValue, secondaryItemTypeFilter.ToString(), Support.StringPool.ReadString(2815)), Nothing))

        Using hand As New HttpClient

            'call::Says that Json data is acceptable
            hand.DefaultRequestHeaders.Accept.Add(New MediaTypeWithQualityHeaderValue("application/json"))
            'call::sets authorization token for the API
            hand.DefaultRequestHeaders.Add("Authorization", ConnectionSettings.authToken)

            hand.DefaultRequestHeaders.UserAgent.ParseAdd(Support.StringPool.ReadString(1109)) ' sets the useragent

            ' This asks the server to close the connection after the response, so no connection is
            ' reused across calls.
            hand.DefaultRequestHeaders.ConnectionClose = True
            ''call::Makes HttpClient run without a timeout
            hand.Timeout = Timeout.InfiniteTimeSpan

            Dim request As New HttpRequestMessage
            request.Method = HttpMethod.Get
            request.RequestUri = New Uri(ConnectionSettings.APIbase & Support.StringPool.ReadString(2822) & DrAutilities.AsQueryString(querydict))

            ' ResponseContentRead buffers the full body before returning, and
            ' ConfigureAwait(False) lets the rest run off the caller's context.
            Dim Ans As HttpResponseMessage = Await hand.SendAsync(request, HttpCompletionOption.ResponseContentRead).ConfigureAwait(False)

            ' Reading the response
            Using Ansreader As HttpContent = Ans.Content

                Dim str As String = Await Ansreader.ReadAsStringAsync

                ' The body is deserialized before the status check so that the error message field
                ' is available when the call fails.
                Result = JsonConvert.DeserializeObject(Of JSON.JSON_ListShares)(str)

                ' Only exactly 200 counts as success here, whereas CreateSharesAsync accepts any
                ' 2xx code.
                If Ans.StatusCode = 200 Then

                    ' The raw parsed token is kept alongside the typed fields for callers needing
                    ' unmapped data.
                    Result.JSON = Newtonsoft.Json.Linq.JToken.Parse(str)

                    Return Result
                Else
                    Throw ExceptionCls.CreateException(Result._ErrorMessage, Ans.StatusCode)
                End If

            End Using

        End Using

    End Function

    Public Async Function CreateSharesAsync(nodeId As Long, name As String, password As String, expiration As String) As Task(Of JSON.JSON_SharesItem) Implements IClient.CreateSharesAsync

        Dim Result As JSON.JSON_SharesItem

        Dim content As StringContent

        ServicePointManager.SecurityProtocol = SecurityProtocolType.Tls12
        'Call::HttpClient allows to send requests POST GET over http
        Using hand As New HttpClient

            'call::Says that Json data is acceptable
            hand.DefaultRequestHeaders.Accept.Add(New MediaTypeWithQualityHeaderValue("application/json"))
            'call::sets authorization token for the API
            hand.DefaultRequestHeaders.Add("Authorization", ConnectionSettings.authToken)

            hand.DefaultRequestHeaders.UserAgent.ParseAdd(Support.StringPool.ReadString(1109)) ' sets the useragent

            hand.DefaultRequestHeaders.ConnectionClose = True


            ''call::Makes HttpClient run without a timeout
            hand.Timeout = Timeout.InfiniteTimeSpan

            Dim request As New HttpRequestMessage
            request.Method = HttpMethod.Post
            request.RequestUri = New Uri(ConnectionSettings.APIbase & Support.StringPool.ReadString(2822))

            ' The four arguments pass straight into the request body without any checks.
            Dim shareRequest As ShareCreateRequest = New ShareCreateRequest With {.NodeId = nodeId, .Name = name, .Password = password, .Expiration = expiration}

            ' The JSON body is sent as UTF-8 with an application/json content type.
            content = New StringContent(JsonConvert.SerializeObject(shareRequest), Encoding.UTF8, "application/json")
            request.Content = content

            Dim Ans As HttpResponseMessage = Await hand.SendAsync(request, HttpCompletionOption.ResponseContentRead).ConfigureAwait(False)

            ' Reading the response

            Using Ansreader As HttpContent = Ans.Content

                Dim str As String = Await Ansreader.ReadAsStringAsync

                Result = JsonConvert.DeserializeObject(Of JSON.JSON_SharesItem)(str)

                ' IsSuccessStatusCode is true for any status from 200 to 299.
                If Ans.IsSuccessStatusCode Then

                    Result.JSON = Newtonsoft.Json.Linq.JToken.Parse(str)

                    Return Result
                Else

                    Throw ExceptionCls.CreateException(Result._ErrorMessage, Ans.StatusCode)
                End If

            End Using

        End Using

    End Function

End Class
