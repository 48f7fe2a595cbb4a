' Wraps several account endpoints of a remote HTTP API as async methods on the partial MClient
' class. Each method builds a parameter dictionary, appends it as a query string to APIbase plus
' an endpoint path, and sends a GET. It deserializes the JSON body into a typed result and
' attaches the raw parsed token to it. Every request carries the shared authToken field, which
' SessionRenewing keeps replacing in a loop, so a session token must exist before any of these
' calls. Replies other than 200 become exceptions built by ExceptionCls from the error message in
' the body.
Imports System.Net
Imports System.Net.Http
Imports System.Threading
Imports Newtonsoft.Json
Partial Public Class MClient
    Implements IClient

    ''' <summary>
    ''' Runs forever, renewing first and then waiting RenewInterval milliseconds, so the first
    ''' renewal happens immediately rather than after one interval. The loop ends only through an
    ''' exception, such as the one Task.Delay throws when CancelToken is cancelled, or a failure
    ''' from RenewToken.
    ''' </summary>
    Public Async Function SessionRenewing(RenewInterval As Integer, CancelToken As CancellationToken) As Task(Of Boolean) Implements IClient.RenewSession
        While True
            Dim RenewInfo As JSON.JSON_RenewToken
            RenewInfo = Await RenewToken(authToken)
            ' Overwriting the shared field means every request built after this point sends the
            ' renewed token. A request whose parameter dictionary was already filled keeps the
            ' value it copied.
            authToken = RenewInfo.response.session_token
            Await Task.Delay(RenewInterval, CancelToken)
        End While
        Return True
    End Function

    ''' <summary>
    ''' Asks for an action token of the kind given by ActionSet, passing a requested_lifespan of 24.
    ''' The "email" parameter carries FMutilities.Signature of Email and Password rather than the
    ''' raw Email.
    ''' </summary>
    Public Async Function GetActionToken(ActionSet As ActionTokenType) As Task(Of JSON.JSON_GetActionToken) Implements IClient.GET_Action_Token
        Dim response As String
        Dim OutJSON As JSON.JSON_GetActionToken
        Dim GetFunctionParameters = New Dictionary(Of String, String)
        GetFunctionParameters.Add("session_token", authToken)
        ' Enum ToString sends the member's name, not its numeric value, so renaming a member
        ' changes what the server receives.
        GetFunctionParameters.Add("type", ActionSet.ToString())
        GetFunctionParameters.Add("requested_lifespan", "24")
        GetFunctionParameters.Add("email", FMutilities.Signature(Email, Password))
        GetFunctionParameters.Add("response_format", "JSON")

        Using MFclient As New HttpClient
            Using request As New System.Net.Http.HttpRequestMessage()
                ' The query string is concatenated straight onto the path with no separator added
                ' here, so AsQueryString's output must supply its own leading separator.
                request.RequestUri = New Uri(APIbase + "/user/get_action_token.php" + FMutilities.AsQueryString(GetFunctionParameters))
                request.Method = HttpMethod.Get
                ' ResponseContentRead buffers the whole body before SendAsync completes.
                ' ConfigureAwait(False) lets the continuation resume off the caller's
                ' synchronization context. The HttpClient is created per call and disposed by its
                ' Using block.
                Dim HttpResponse As HttpResponseMessage = Await MFclient.SendAsync(request, HttpCompletionOption.ResponseContentRead).ConfigureAwait(False)
                Using Message = HttpResponse
                    Using content As HttpContent = Message.Content
                        response = Await content.ReadAsStringAsync
                        ' The body is deserialized before the status check so the error branch can
                        ' read _ErrorMessage from the same object.
                        OutJSON = JsonConvert.DeserializeObject(Of JSON.JSON_GetActionToken)(response)
                        If HttpResponse.StatusCode = HttpStatusCode.OK Then
                            ' The body is parsed a second time into a JToken so callers can reach
                            ' fields the typed class does not map.
                            OutJSON.JSON = Newtonsoft.Json.Linq.JToken.Parse(response)
                            Return OutJSON
                        Else
                            ' Any status other than 200 is thrown, including other 2xx codes, and
                            ' the exception carries the HTTP status code.
                            Throw ExceptionCls.CreateException(OutJSON.response._ErrorMessage, HttpResponse.StatusCode)
                        End If
                    End Using
                End Using
            End Using
        End Using
    End Function

    ''' <summary>
    ''' Revokes the given action token, sending it as the "token" parameter alongside the session
    ''' token. The request, parse and error flow match GetActionToken.
    ''' </summary>
    Public Async Function Revoke_Action_Token(Actiontoken As String) As Task(Of JSON.JSON_RevokeActionToken) Implements IClient.Revoke_Action_Token
        Dim revokeactiontoken As JSON.JSON_RevokeActionToken
        Dim HttpResponse As HttpResponseMessage
        Dim Response As String
        Dim GetFunctionParams = New Dictionary(Of String, String)
        GetFunctionParams.Add("session_token", authToken)
        GetFunctionParams.Add("response_format", "JSON")
        GetFunctionParams.Add("token", Actiontoken)
        Using MFclient As New HttpClient
            Using request As New HttpRequestMessage()
                request.RequestUri = New Uri(APIbase + "/user/revoke_action_token.php" + FMutilities.AsQueryString(GetFunctionParams))
                request.Method = HttpMethod.Get

                HttpResponse = Await MFclient.SendAsync(request, HttpCompletionOption.ResponseContentRead).ConfigureAwait(False)

                ' Disposing the response also disposes its content, so everything needed from the
                ' body is read and returned inside these blocks.
                Using message = HttpResponse
                    Using content As HttpContent = message.Content
                        Response = Await content.ReadAsStringAsync
                        revokeactiontoken = JsonConvert.DeserializeObject(Of JSON.JSON_RevokeActionToken)(Response)
                        If HttpResponse.StatusCode = HttpStatusCode.OK Then
                            revokeactiontoken.JSON = Newtonsoft.Json.Linq.JToken.Parse(Response)
                            Return revokeactiontoken
                        Else
                            ' The error text comes from the deserialized body, so a non-200 reply
                            ' is reported with the server's own message.
                            Throw ExceptionCls.CreateException(revokeactiontoken.response._ErrorMessage, HttpResponse.StatusCode)
                        End If
                    End Using
                End Using
            End Using
        End Using
    End Function

    ''' <summary>
    ''' Fetches the storage quota for the current session, sending only session_token and
    ''' response_format.
    ''' </summary>
    Public Async Function GetSpaceQuota() As Task(Of JSON.JSON_SpaceQuota) Implements IClient.GetQuota
        Dim response As String
        Dim spacequota As JSON.JSON_SpaceQuota
        Dim FunctionPrams As New Dictionary(Of String, String)
        FunctionPrams.Add("session_token", authToken)
        FunctionPrams.Add("response_format", "JSON")
        Using MFclient As New HttpClient
            Using request As New Net.Http.HttpRequestMessage()
                request.RequestUri = New Uri(APIbase + "/user/get_quota.php" + FMutilities.AsQueryString(FunctionPrams))
                request.Method = HttpMethod.Get
                Dim HttpResponse As HttpResponseMessage = Await MFclient.SendAsync(request, HttpCompletionOption.ResponseContentRead).ConfigureAwait(False)
                Using message = HttpResponse
                    Using content As HttpContent = message.Content
                        response = Await content.ReadAsStringAsync
                        spacequota = JsonConvert.DeserializeObject(Of JSON.JSON_SpaceQuota)(response)
                        If HttpResponse.StatusCode = HttpStatusCode.OK Then
                            ' Only successful results get the raw JToken; on failure nothing is
                            ' returned and the exception is thrown instead.
                            spacequota.JSON = Newtonsoft.Json.Linq.JToken.Parse(response)
                            Return spacequota
                        Else
                            Throw ExceptionCls.CreateException(spacequota.response._ErrorMessage, HttpResponse.StatusCode)
                        End If
                    End Using
                End Using
            End Using
        End Using
    End Function

    ''' <summary>
    ''' Fetches the account's user information for the current session using the same
    ''' request-and-deserialize pattern.
    ''' </summary>
    Public Async Function GetInfo() As Task(Of JSON.JSON_UserInfo) Implements IClient.GetUserInfo
        Dim response As String
        Dim userinfo As JSON.JSON_UserInfo
        Dim FunctionPrams As New Dictionary(Of String, String)
        FunctionPrams.Add("session_token", authToken)
        FunctionPrams.Add("response_format", "JSON")
        Using MFclient As New HttpClient
            Using request As New Net.Http.HttpRequestMessage()
                request.RequestUri = New Uri(APIbase + "/user/get_info.php" + FMutilities.AsQueryString(FunctionPrams))
                request.Method = HttpMethod.Get
                Dim HttpResponse As HttpResponseMessage = Await MFclient.SendAsync(request, HttpCompletionOption.ResponseContentRead).ConfigureAwait(False)
                Using message = HttpResponse
                    Using content As HttpContent = message.Content
                        response = Await content.ReadAsStringAsync
                        ' Deserialization runs even for error replies, so the typed class must
                        ' accept the error body's shape.
                        userinfo = JsonConvert.DeserializeObject(Of JSON.JSON_UserInfo)(response)
                        If HttpResponse.StatusCode = HttpStatusCode.OK Then
                            userinfo.JSON = Newtonsoft.Json.Linq.JToken.Parse(response)
                            Return userinfo
                        Else
                            Throw ExceptionCls.CreateException(userinfo.response._ErrorMessage, HttpResponse.StatusCode)
                        End If
                    End Using
                End Using
            End Using
        End Using
    End Function

    ''' <summary>
    ''' Fetches the account settings for the current session, sending only session_token and
    ''' response_format.
    ''' </summary>
    Public Async Function GetSettings() As Task(Of JSON.JSON_UserSettings) Implements IClient.GetUserSettings
        Dim response As String
        Dim usersettings As JSON.JSON_UserSettings
        Dim FunctionPrams As New Dictionary(Of String, String)
        FunctionPrams.Add("session_token", authToken)
        FunctionPrams.Add("response_format", "JSON")
        Using MFclient As New HttpClient
            Using request As New Net.Http.HttpRequestMessage()
                request.RequestUri = New Uri(APIbase + "/user/get_settings.php" + FMutilities.AsQueryString(FunctionPrams))
                request.Method = HttpMethod.Get
                Dim HttpResponse As HttpResponseMessage = Await MFclient.SendAsync(request, HttpCompletionOption.ResponseContentRead).ConfigureAwait(False)
                Using message = HttpResponse
                    Using content As HttpContent = message.Content
                        response = Await content.ReadAsStringAsync
                        usersettings = JsonConvert.DeserializeObject(Of JSON.JSON_UserSettings)(response)
                        If HttpResponse.StatusCode = HttpStatusCode.OK Then
                            usersettings.JSON = Newtonsoft.Json.Linq.JToken.Parse(response)
                            Return usersettings
                        Else
                            ' The status code passed here lets callers of ExceptionCls distinguish
                            ' failure kinds without re-reading the body.
                            Throw ExceptionCls.CreateException(usersettings.response._ErrorMessage, HttpResponse.StatusCode)
                        End If
                    End Using
                End Using
            End Using
        End Using
    End Function

End Class
