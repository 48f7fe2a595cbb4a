' Wraps three calls to a remote HTTP API as shared async functions: one posts the access token as
' a form field to fetch user info, one posts to a token-bearing URL to get a share name, and one
' gets a file list. Each call sets process-wide ServicePointManager options and sends one request
' through a fresh HttpClient. It then reads the whole body and, on success, deserializes it with
' Newtonsoft.Json. Otherwise it reads the body as an error object and throws through
' ExceptionCls.CreateException with the status code. All three read Credentials.AccessToken, so it
' must be set before any call.
Imports System.Net
Imports System.Net.Http
Imports Newtonsoft.Json
Imports Newtonsoft.Json.Linq
Imports System.Web

Public Class GClient
    Implements IClient

    Shared Async Function GetUserInfo() As Task(Of JSON.JSON_UserInfo)
        ' These settings are global to the process, so they affect every later connection, not
        ' only this request, and TLS 1.2 replaces whatever protocols were set before.
        Net.ServicePointManager.Expect100Continue = True
        Net.ServicePointManager.SecurityProtocol = SecurityProtocolType.Tls12

        ''' Setup Variables to send.
        Dim Content As New Dictionary(Of String, String)
        ' The token travels in the form body under a field name taken from Global.A.Q.L, and
        ' FormUrlEncodedContent below encodes it.
        Content.Add(Global.A.Q.L(245), Credentials.AccessToken)
        Dim PostParamters As FormUrlEncodedContent = New FormUrlEncodedContent(Content)

        ''' Send:
        Using HTTP As New HttpClient
            Dim Message = New HttpRequestMessage()
            Message.RequestUri = New Uri(Credentials.APIbase + Global.A.Q.L(268))
            Message.Method = HttpMethod.Post
            Message.Content = PostParamters
            ' ResponseContentRead buffers the full body before this await completes, so the string
            ' read next comes from memory.
            Using respMessage As HttpResponseMessage = Await HTTP.SendAsync(Message, HttpCompletionOption.ResponseContentRead).ConfigureAwait(False)
                Dim JsonResponse As String = Await respMessage.Content.ReadAsStringAsync
                If respMessage.StatusCode = HttpStatusCode.OK Then
                    ''' All went well.
                    Dim UserInfoJSON As JSON.JSON_UserInfo = JsonConvert.DeserializeObject(Of JSON.JSON_UserInfo)(JsonResponse)
                    ' The raw body is also kept as a JToken on the result, so fields not mapped by
                    ' JSON_UserInfo stay reachable.
                    UserInfoJSON.JSON = JToken.Parse(JsonResponse)
                    Return UserInfoJSON
                End If
                ' Any status other than 200 OK reaches here, and the error's message plus the
                ' status code build the thrown exception.
                Dim GettError As JSON.JSON_Error = JsonConvert.DeserializeObject(Of JSON.JSON_Error)(JsonResponse)
                Throw ExceptionCls.CreateException(GettError._ErrorMessage, respMessage.StatusCode)
            End Using
        End Using
    End Function

    Shared Async Function DropBox_PostFiles_GetUrl() As Task(Of JSON.JSON_GetShareName)
        Net.ServicePointManager.Expect100Continue = True
        Net.ServicePointManager.SecurityProtocol = SecurityProtocolType.Tls12

        ''' Send:
        Using HTTP As New HttpClient
            Dim Message = New HttpRequestMessage()
            ' Unlike the other two calls, this URL is not prefixed with Credentials.APIbase, and
            ' the token is substituted into the format string, so the request carries no body.
            Message.RequestUri = New Uri(String.Format(Global.A.Q.L(285), Credentials.AccessToken))
            Message.Method = HttpMethod.Post
            Using respMessage As HttpResponseMessage = Await HTTP.SendAsync(Message, HttpCompletionOption.ResponseContentRead).ConfigureAwait(False)
                Dim GetJson As String = Await respMessage.Content.ReadAsStringAsync
                ' Both 200 OK and 201 Created count as success here, while the other calls accept
                ' only 200.
                If respMessage.StatusCode = HttpStatusCode.OK OrElse respMessage.StatusCode = HttpStatusCode.Created Then
                    ''' All went well.
                    Dim GetShareName As JSON.JSON_GetShareName = JsonConvert.DeserializeObject(Of JSON.JSON_GetShareName)(GetJson)
                    GetShareName.JSON = JToken.Parse(GetJson)
                    Return GetShareName
                End If
                Dim GettError As JSON.JSON_Error = JsonConvert.DeserializeObject(Of JSON.JSON_Error)(GetJson)
                Throw ExceptionCls.CreateException(GettError._ErrorMessage, respMessage.StatusCode)
            End Using
        End Using
    End Function

    Shared Async Function ListMfiles_inShareFolder() As Task(Of List(Of JSON.JSON_ListFiles))
        Net.ServicePointManager.Expect100Continue = True
        Net.ServicePointManager.SecurityProtocol = SecurityProtocolType.Tls12

        ''' Send:
        Using HTTP As New HttpClient
            Dim Message = New HttpRequestMessage()
            Message.RequestUri = New Uri(Credentials.APIbase + String.Format(Global.A.Q.L(739), Credentials.AccessToken))
            Message.Method = HttpMethod.Get
            Using respMessage As HttpResponseMessage = Await HTTP.SendAsync(Message, HttpCompletionOption.ResponseContentRead).ConfigureAwait(False)
                Dim GetJson As String = Await respMessage.Content.ReadAsStringAsync
                If respMessage.StatusCode = HttpStatusCode.OK Then
                    ''' All went well.
                    Dim ListFiles_JSON As List(Of JSON.JSON_ListFiles) = JsonConvert.DeserializeObject(Of List(Of JSON.JSON_ListFiles))(GetJson)
                    Return ListFiles_JSON
                End If
                Dim GettError As JSON.JSON_Error = JsonConvert.DeserializeObject(Of JSON.JSON_Error)(GetJson)
                Throw ExceptionCls.CreateException(GettError._ErrorMessage, respMessage.StatusCode)
            End Using
        End Using
    End Function

End Class
