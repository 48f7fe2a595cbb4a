' Posts a user name or email and a password as a URL-encoded form to the authentication endpoint
' and returns the typed reply. Two flags add set_token and remember_me fields, and an optional
' proxy is set on the handler, which is wrapped in a ProgressMessageHandler before the HttpClient
' is built. A successful reply is deserialized and its raw JSON kept; otherwise an exception is
' built from the error body.
Imports System.Net.Http
Imports Newtonsoft.Json
Imports Newtonsoft.Json.Linq
Imports System.Net.Http.Formatting
Imports System.Net.Http.Headers
Imports System.Net.Http.Handlers
Imports ImageshackSDK.JSON
Imports System.Threading
Imports System.Threading.Tasks
Imports ImageshackSDK.Events

Partial Public Class Get_Token


    Public Async Function [Get](
                              ByVal UserNameOrEmail As String, ByVal Password As String, _
                              ByVal u As Boolean, ByVal Remember As Boolean, _
                              ByVal MinifiedJSON As Boolean, _
                              ByVal Options As ProxyOptions, _
                              ByVal t As CancellationToken
                              ) As Task(Of JSON_Authentication)

        Dim Post_Values As New Dictionary(Of String, String)
        Post_Values.Add(URLs.Other.UserNameOrEmail, UserNameOrEmail)
        Post_Values.Add(URLs.Other.Password, Password)

        Dim Values As Dictionary(Of String, String)
        ' Values refers to the same dictionary as Post_Values, so the optional fields below join
        ' the credentials in one form.
        Values = Post_Values
        If u = True Then
            ' The field is sent only when the flag is True, with the value "1".
            Values.Add(URLs.Other.set_token, "1")
        End If

        If Remember = True Then
            Values.Add(URLs.Other.remember_me, "1")
        End If

        Dim Content As FormUrlEncodedContent
        Content = New FormUrlEncodedContent(Values)

        Try

            Dim Client_Handler As New System.Net.Http.HttpClientHandler With {
                .MaxRequestContentBufferSize = 1024 * 1024
            }

            Dim Handler As HttpClientHandler
            Handler = Client_Handler

            If Options.SetProxi = True Then
                ' The proxy address joins ProxiIP and ProxiPort with a colon.
                Handler.Proxy = New System.Net.WebProxy(String.Format("{0}:{1}",
                                                       Options.ProxiIP,
                                                       Options.ProxiPort))

                Handler.UseProxy = Options.SetProxi
            End If

            Dim ProgressHandler As ProgressMessageHandler
            ProgressHandler = New ProgressMessageHandler(Handler)

            Dim Client As New HttpClient(ProgressHandler)

            Client.DefaultRequestHeaders.UserAgent.ParseAdd("SDK Imageshack")
            Client.DefaultRequestHeaders.Accept.Clear()
            Client.DefaultRequestHeaders.ConnectionClose = True
            ' With no timeout, only the cancellation token t can stop a stalled request.
            Client.Timeout = System.Threading.Timeout.InfiniteTimeSpan

            Dim Request As HttpRequestMessage
            Request = New HttpRequestMessage

            Request.Method = HttpMethod.Post
            Request.RequestUri = New Uri(Imageshack.Other.AuthenticationTokenURL4)
            Request.Content = Content

            ' ResponseContentRead makes SendAsync finish only after the whole body is buffered, so
            ' the read below works from memory.
            Using Response As HttpResponseMessage = Await Client.SendAsync(Request, HttpCompletionOption.ResponseContentRead, t).ConfigureAwait(False)

                Using HttpContent As HttpContent = Response.Content

                    Dim Result As String
                    Result = Await HttpContent.ReadAsStringAsync

                    Dim Authentication As JSON_Authentication
                    Authentication = JsonConvert.DeserializeObject(Of JSON_Authentication)(Result)

                    ' The success field decides which shape the same body is parsed as.
                    If Authentication.success = True Then
                        ' The full reply is kept as a JToken beside the typed fields.
                        Authentication.JSON = JToken.Parse(Result)
                        Return Authentication
                    Else
                        Dim Error_JSON As JSON_error
                        Error_JSON = JsonConvert.DeserializeObject(Of JSON_error)(Result)
                        ' This exception is caught by the handler below, so it never reaches the
                        ' caller.
                        Throw ExceptionCls.CreateException(Error_JSON.error.error_message, CStr(Error_JSON.error.error_code))
                    End If

                End Using

            End Using

        Catch ex As Exception
            ' Every failure, including a rejected login, is shown in a message box instead of
            ' being rethrown.
            MsgBox(ex.Message)
        End Try

        ' Reached only after a caught exception, so callers must check for Nothing.
        Return Nothing

    End Function

End Class
