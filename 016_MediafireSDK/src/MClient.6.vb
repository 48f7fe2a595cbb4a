Partial Public Class MClient
    Implements IClient

    ''' <summary>
    ''' Copies a folder from one parent to another.
    ''' </summary>
    ''' <param name="keys">The keys for the folder(s) to be copied.</param>
    ''' <param name="parent">The key for the destination folder.</param>
    Public Async Function CopyFolder(ByVal keys As IEnumerable(Of String), ByVal parent As String) As Task(Of JSON.JSON_CopyFolder) Implements IClient.CopyFolder
        ' The JSON reply is typed as JSON_CopyFolder. Dictionary.Add throws on a duplicate key, so
        ' each parameter name is added only once.
        Dim s As New Dictionary(Of String, String)
        s.Add(A.EG.S(835), authToken)
        s.Add(A.EG.S(671), A.EG.S(702))
        ' String.Join throws ArgumentNullException when keys is Nothing. An empty sequence sends
        ' an empty value. Two keys become one value with the A.EG.S(2658) separator between them.
        s.Add(A.EG.S(2567), String.Join(A.EG.S(2658), keys))
        s.Add(A.EG.S(2596), parent)

        Using httpClient As New Net.Http.HttpClient(),
            request As New Net.Http.HttpRequestMessage()
            ' Every parameter goes in the query string, even though the method is POST. The
            ' request has no body.
            request.RequestUri = New Uri(APIbase & A.EG.S(2625) & FMutilities.AsQueryString(s))
            request.Method = Net.Http.HttpMethod.Post
            ' ResponseContentRead means SendAsync completes only after the whole body is buffered,
            ' so the read below does not wait on the network.
            Using response As Net.Http.HttpResponseMessage = Await httpClient.SendAsync(request, Net.Http.HttpCompletionOption.ResponseContentRead).ConfigureAwait(False)
                Using content As Net.Http.HttpContent = response.Content
                    Dim result = Await content.ReadAsStringAsync()
                    Dim jsonText = result

                    Dim serializerSettings As New Newtonsoft.Json.JsonSerializerSettings()
                    ' Ignore lets the reply carry fields the result type does not declare without
                    ' failing deserialization.
                    serializerSettings.MissingMemberHandling = Newtonsoft.Json.MissingMemberHandling.Ignore
                    ' The body is deserialized before the status check because a failed call still
                    ' needs output.response to supply the service's error message.
                    Dim output As JSON.JSON_CopyFolder = Newtonsoft.Json.JsonConvert.DeserializeObject(Of JSON.JSON_CopyFolder)(jsonText, serializerSettings)

                    If (response.StatusCode = Net.HttpStatusCode.OK) Then
                        ' The raw reply is attached only on success. A thrown error carries just
                        ' the message and status code.
                        output.JSON = Newtonsoft.Json.Linq.JToken.Parse(jsonText)
                        Return output
                    Else
                        ' Any status other than 200 becomes an exception, including other 2xx
                        ' codes.
                        Throw ExceptionCls.CreateException(output.response._ErrorMessage, response.StatusCode)
                    End If
                End Using
            End Using
        End Using
    End Function

    ''' <summary>
    ''' Moves a folder from one parent to another.
    ''' </summary>
    ''' <param name="keys">The keys for the folder(s) to be moved.</param>
    ''' <param name="parent">The key for the destination folder.</param>
    Public Async Function MoveFolder(ByVal keys As IEnumerable(Of String), ByVal parent As String) As Task(Of JSON.JSON_MoveFolder) Implements IClient.MoveFolder
        ' This is the same request shape as CopyFolder. Only the endpoint path and the result type
        ' differ.
        Dim s As New Dictionary(Of String, String)
        s.Add(A.EG.S(835), authToken)
        s.Add(A.EG.S(671), A.EG.S(702))
        s.Add(A.EG.S(2567), String.Join(A.EG.S(2658), keys))
        s.Add(A.EG.S(2596), parent)

        Using httpClient As New Net.Http.HttpClient(),
            request As New Net.Http.HttpRequestMessage()
            request.RequestUri = New Uri(APIbase & A.EG.S(2661) & FMutilities.AsQueryString(s))
            request.Method = Net.Http.HttpMethod.Post
            Using response As Net.Http.HttpResponseMessage = Await httpClient.SendAsync(request, Net.Http.HttpCompletionOption.ResponseContentRead).ConfigureAwait(False)
                Using content As Net.Http.HttpContent = response.Content
                    Dim result = Await content.ReadAsStringAsync()
                    Dim jsonText = result

                    Dim serializerSettings As New Newtonsoft.Json.JsonSerializerSettings()
                    serializerSettings.MissingMemberHandling = Newtonsoft.Json.MissingMemberHandling.Ignore
                    Dim output As JSON.JSON_MoveFolder = Newtonsoft.Json.JsonConvert.DeserializeObject(Of JSON.JSON_MoveFolder)(jsonText, serializerSettings)

                    If (response.StatusCode = Net.HttpStatusCode.OK) Then
                        output.JSON = Newtonsoft.Json.Linq.JToken.Parse(jsonText)
                        Return output
                    Else
                        Throw ExceptionCls.CreateException(output.response._ErrorMessage, response.StatusCode)
                    End If
                End Using
            End Using
        End Using
    End Function

    ''' <summary>
    ''' Moves a folder from one parent to another.
    ''' </summary>
    ''' <param name="keys">The keys for the folder(s) to be moved. These can be a delimited list.</param>
    ''' <param name="parent">The key for the destination folder.</param>
    Public Async Function MoveFolder(ByVal keys As String, ByVal parent As String) As Task(Of JSON.JSON_MoveFolder) Implements IClient.MoveFolder
        ' This overload passes keys through unchanged. A delimited list must already use the
        ' A.EG.S(2658) separator that the other overloads join with.
        Dim s As New Dictionary(Of String, String)
        s.Add(A.EG.S(835), authToken)
        s.Add(A.EG.S(671), A.EG.S(702))
        s.Add(A.EG.S(2567), keys)
        s.Add(A.EG.S(2596), parent)

        Using httpClient As New Net.Http.HttpClient(),
            request As New Net.Http.HttpRequestMessage()
            request.RequestUri = New Uri(APIbase & A.EG.S(2661) & FMutilities.AsQueryString(s))
            request.Method = Net.Http.HttpMethod.Post
            Using response As Net.Http.HttpResponseMessage = Await httpClient.SendAsync(request, Net.Http.HttpCompletionOption.ResponseContentRead).ConfigureAwait(False)
                Using content As Net.Http.HttpContent = response.Content
                    Dim result = Await content.ReadAsStringAsync()
                    Dim jsonText = result

                    Dim serializerSettings As New Newtonsoft.Json.JsonSerializerSettings()
                    serializerSettings.MissingMemberHandling = Newtonsoft.Json.MissingMemberHandling.Ignore
                    Dim output As JSON.JSON_MoveFolder = Newtonsoft.Json.JsonConvert.DeserializeObject(Of JSON.JSON_MoveFolder)(jsonText, serializerSettings)

                    If (response.StatusCode = Net.HttpStatusCode.OK) Then
                        output.JSON = Newtonsoft.Json.Linq.JToken.Parse(jsonText)
                        Return output
                    Else
                        Throw ExceptionCls.CreateException(output.response._ErrorMessage, response.StatusCode)
                    End If
                End Using
            End Using
        End Using
    End Function

    ''' <summary>
    ''' Moves a folder from one parent to another.
    ''' </summary>
    ''' <param name="keys">The keys for the folder(s) to be moved.</param>
    ''' <param name="parent">The key for the destination folder.</param>
    Public Async Function MoveFolder(ByVal keys() As String, ByVal parent As String) As Task(Of JSON.JSON_MoveFolder) Implements IClient.MoveFolder
        ' An array behaves like the IEnumerable overload: Nothing throws and an empty array sends
        ' an empty value.
        Dim s As New Dictionary(Of String, String)
        s.Add(A.EG.S(835), authToken)
        s.Add(A.EG.S(671), A.EG.S(702))
        s.Add(A.EG.S(2567), String.Join(A.EG.S(2658), keys))
        s.Add(A.EG.S(2596), parent)

        Using httpClient As New Net.Http.HttpClient(),
            request As New Net.Http.HttpRequestMessage()
            request.RequestUri = New Uri(APIbase & A.EG.S(2661) & FMutilities.AsQueryString(s))
            request.Method = Net.Http.HttpMethod.Post
            Using response As Net.Http.HttpResponseMessage = Await httpClient.SendAsync(request, Net.Http.HttpCompletionOption.ResponseContentRead).ConfigureAwait(False)
                Using content As Net.Http.HttpContent = response.Content
                    Dim result = Await content.ReadAsStringAsync()
                    Dim jsonText = result

                    Dim serializerSettings As New Newtonsoft.Json.JsonSerializerSettings()
                    serializerSettings.MissingMemberHandling = Newtonsoft.Json.MissingMemberHandling.Ignore
                    Dim output As JSON.JSON_MoveFolder = Newtonsoft.Json.JsonConvert.DeserializeObject(Of JSON.JSON_MoveFolder)(jsonText, serializerSettings)

                    If (response.StatusCode = Net.HttpStatusCode.OK) Then
                        output.JSON = Newtonsoft.Json.Linq.JToken.Parse(jsonText)
                        Return output
                    Else
                        Throw ExceptionCls.CreateException(output.response._ErrorMessage, response.StatusCode)
                    End If
                End Using
            End Using
        End Using
    End Function

    ''' <summary>
    ''' Deletes a folder.
    ''' </summary>
    Public Async Function DeleteFolder(ByVal key As String) As Task(Of JSON.JSON_MoveFolder) Implements IClient.DeleteFolder
        ' The key goes under A.EG.S(1233), not the A.EG.S(2567) name used by copy and move. The
        ' reply is typed as JSON_MoveFolder.
        Dim s As New Dictionary(Of String, String)
        s.Add(A.EG.S(835), authToken)
        s.Add(A.EG.S(671), A.EG.S(702))
        s.Add(A.EG.S(1233), key)

        Using httpClient As New Net.Http.HttpClient(),
            request As New Net.Http.HttpRequestMessage()
            request.RequestUri = New Uri(APIbase & A.EG.S(2694) & FMutilities.AsQueryString(s))
            request.Method = Net.Http.HttpMethod.Post
            Using response As Net.Http.HttpResponseMessage = Await httpClient.SendAsync(request, Net.Http.HttpCompletionOption.ResponseContentRead).ConfigureAwait(False)
                Using content As Net.Http.HttpContent = response.Content
                    Dim result = Await content.ReadAsStringAsync()
                    Dim jsonText = result

                    Dim serializerSettings As New Newtonsoft.Json.JsonSerializerSettings()
                    serializerSettings.MissingMemberHandling = Newtonsoft.Json.MissingMemberHandling.Ignore
                    Dim output As JSON.JSON_MoveFolder = Newtonsoft.Json.JsonConvert.DeserializeObject(Of JSON.JSON_MoveFolder)(jsonText, serializerSettings)

                    If (response.StatusCode = Net.HttpStatusCode.OK) Then
                        output.JSON = Newtonsoft.Json.Linq.JToken.Parse(jsonText)
                        Return output
                    Else
                        Throw ExceptionCls.CreateException(output.response._ErrorMessage, response.StatusCode)
                    End If
                End Using
            End Using
        End Using
    End Function

    ''' <summary>
    ''' Deletes one or more folders.
    ''' </summary>
    Public Async Function DeleteFolder(ByVal keys() As String) As Task(Of JSON.JSON_MoveFolder) Implements IClient.DeleteFolder
        ' Joining and delegating sends all keys in a single request through the single-key
        ' overload, so they are reported back as one result or one error.
        Dim Result = Await DeleteFolder(String.Join(A.EG.S(2658), keys))

        Return Result
    End Function

    ''' <summary>
    ''' PurgeFolder has no Implements clause, so it cannot be reached through IClient. It uses the
    ''' same parameters as DeleteFolder on a different path and types the reply as JSON_CopyFolder.
    ''' </summary>
    Public Async Function PurgeFolder(ByVal key As String) As Task(Of JSON.JSON_CopyFolder)
        Dim s As New Dictionary(Of String, String)
        s.Add(A.EG.S(835), authToken)
        s.Add(A.EG.S(671), A.EG.S(702))
        s.Add(A.EG.S(1233), key)

        Using httpClient As New Net.Http.HttpClient(),
            request As New Net.Http.HttpRequestMessage()
            request.RequestUri = New Uri(APIbase & A.EG.S(2729) & FMutilities.AsQueryString(s))
            request.Method = Net.Http.HttpMethod.Post
            Using response As Net.Http.HttpResponseMessage = Await httpClient.SendAsync(request, Net.Http.HttpCompletionOption.ResponseContentRead).ConfigureAwait(False)
                Using content As Net.Http.HttpContent = response.Content
                    Dim result = Await content.ReadAsStringAsync()
                    Dim jsonText = result

                    Dim serializerSettings As New Newtonsoft.Json.JsonSerializerSettings()
                    serializerSettings.MissingMemberHandling = Newtonsoft.Json.MissingMemberHandling.Ignore
                    ' Parsing happens before the status check, as in the other calls, so the error
                    ' path can read output.response.
                    Dim output As JSON.JSON_CopyFolder = Newtonsoft.Json.JsonConvert.DeserializeObject(Of JSON.JSON_CopyFolder)(jsonText, serializerSettings)

                    If (response.StatusCode = Net.HttpStatusCode.OK) Then
                        output.JSON = Newtonsoft.Json.Linq.JToken.Parse(jsonText)
                        Return output
                    Else
                        Throw ExceptionCls.CreateException(output.response._ErrorMessage, response.StatusCode)
                    End If
                End Using
            End Using
        End Using
    End Function
End Class
