' Requests a session token over HTTP GET and returns the server's reply as a typed object. Both
' overloads build the same query parameters, append them to a base address from A.QI.L, send the
' request with a new HttpClient and deserialize the body into JSON_GetSessionToken. A 200 reply
' also gets its raw JSON attached. Any other status throws an exception built by ExceptionCls. The
' two overloads differ only in the value sent under one key.
Imports System.Net.Http
Imports Newtonsoft.Json
Imports Newtonsoft.Json.Linq

Public Class GetToken
    'Get session token with your APP ID.
    Public Shared Async Function GetSessionToken(ByVal applicationId As String,
                                          ByVal apiSignature As String) As Task(Of JSON.JSON_GetSessionToken)

        ' Keys and values come from A.QI.L, apart from the caller's two strings and a signature
        ' that FMutilities.Signature computes from those same two strings.
        Dim parameters = New Dictionary(Of String, String) From {
            {A.QI.L(565), applicationId},
            {A.QI.L(576), apiSignature},
            {A.QI.L(593), A.QI.L(28)},
            {A.QI.L(622), FMutilities.Signature(applicationId, apiSignature)},
            {A.QI.L(641), A.QI.L(668)},
            {A.QI.L(671), A.QI.L(702)}
        }

        Using client As New HttpClient()
            Dim request As New HttpRequestMessage()
            request.RequestUri = New Uri(A.QI.L(711) & FMutilities.AsQueryString(parameters))
            request.Method = HttpMethod.Get

            ' ResponseContentRead buffers the whole body before SendAsync completes.
            ' ConfigureAwait(False) lets the code after it resume off the caller's context.
            Using response = Await client.SendAsync(request, HttpCompletionOption.ResponseContentRead).ConfigureAwait(False)
                Using content = response.Content
                    Dim result = Await content.ReadAsStringAsync()

                    ' The body is deserialized before the status check, so the error path can read
                    ' the server's error message from the same object.
                    Dim jsonO = JsonConvert.DeserializeObject(Of JSON.JSON_GetSessionToken)(result)
                    If response.StatusCode = Net.HttpStatusCode.OK Then
                        ' The parsed JToken keeps the full reply, including fields the typed class
                        ' does not map.
                        jsonO.JSON = JToken.Parse(result)
                        Return jsonO
                    End If

                    ' The numeric status becomes the code string, so 404 gives "404".
                    Throw ExceptionCls.CreateException(jsonO.response._ErrorMessage, CStr(CInt(response.StatusCode)))
                End Using
            End Using
        End Using
    End Function

    'Get session token with your APP ID and EMAIL.
    Public Shared Async Function GetSessionToken(ByVal applicationId As String,
                                           ByVal apiSignature As String,
                                           ByVal Email As String) As Task(Of JSON.JSON_GetSessionToken)
        Dim parameters = New Dictionary(Of String, String) From {
            {A.QI.L(565), applicationId},
            {A.QI.L(576), apiSignature},
            {A.QI.L(593), A.QI.L(28)},
            {A.QI.L(622), FMutilities.Signature(applicationId, apiSignature)},
            {A.QI.L(641), A.QI.L(832)},
            {A.QI.L(671), A.QI.L(702)}
        }

        Using client As New HttpClient()
            Dim request As New HttpRequestMessage()
            request.RequestUri = New Uri(A.QI.L(711) & FMutilities.AsQueryString(parameters))
            request.Method = HttpMethod.Get

            Using response = Await client.SendAsync(request, HttpCompletionOption.ResponseContentRead).ConfigureAwait(False)
                Using content = response.Content
                    Dim result = Await content.ReadAsStringAsync()

                    Dim jsonO = JsonConvert.DeserializeObject(Of JSON.JSON_GetSessionToken)(result)
                    If response.StatusCode = Net.HttpStatusCode.OK Then
                        jsonO.JSON = JToken.Parse(result)
                        Return jsonO
                    End If

                    ' This has the same failure path as the first overload.
                    Throw ExceptionCls.CreateException(jsonO.response._ErrorMessage, CStr(CInt(response.StatusCode)))
                End Using
            End Using
        End Using
    End Function
End Class
