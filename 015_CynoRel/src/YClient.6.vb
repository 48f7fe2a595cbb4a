' Carries out remote disk operations (delete, forced background delete, move, folder creation and
' upload) as OAuth-authorized HTTP calls. Each method puts its query values in a dictionary and
' appends them through AsQueryString to the httpYandexiskAPI base address. It then sends one
' request through a new HttpClient, buffers the whole reply and deserializes it into a JSONLink.
' Accepted statuses set Success, and a 202 also copies href into JobID so the caller can follow
' the pending operation. Any other status throws the exception that ExceptionCls.CreateException
' builds from the body's description and the status code.
Imports System.IO
Imports System.Net
Imports System.Net.Http
Imports Newtonsoft.Json
Imports CynoRel.JSONyandex

''' <summary>
''' Yandex.Client class
''' </summary>
Partial Public Class YClient
	Implements IClient
    ''' <summary>
    ''' Deletes the item at FullPath and waits for the result. Type's member name is sent as the
    ''' permanently value. A 204 returns a fresh JSONLink with only Success set, ignoring the
    ''' deserialized body, while a 202 returns the parsed body with its href copied to JobID.
    ''' </summary>
    Async Function DelAsync(FullPath As String, Type As DELType) As Task(Of JSONLink) Implements IClient.DelAsync
        Dim parameters As New Dictionary(Of String, String)
        parameters.Add("path", ToStr(FullPath))
        parameters.Add("permanently", Type.ToString)
        ' The Boolean goes into a String dictionary, so VB converts it implicitly and the query
        ' carries the text "False".
        parameters.Add("force_async", False)
        Using HClient As New HttpClient()
            HClient.DefaultRequestHeaders.Add("Authorization", "OAuth " & authToken)
            Dim Message As New HttpRequestMessage()
            Message.RequestUri = New Uri(httpYandexiskAPI & AsQueryString(parameters))
            Message.Method = HttpMethod.Delete

            ' ResponseContentRead makes SendAsync complete only once the body is buffered, so the
            ' read below does not wait on the network.
            Using response = Await HClient.SendAsync(Message, HttpCompletionOption.ResponseContentRead).ConfigureAwait(False)
                Using content As HttpContent = response.Content
                    Dim responseMessage As String = Await content.ReadAsStringAsync()
                    Dim jsonResponse As String = responseMessage
                    ' The body is deserialized before the status is checked so that the error
                    ' branch can pass its description to the exception.
                    Dim JLink As JSONLink = JsonConvert.DeserializeObject(Of JSONLink)(jsonResponse)
                    If response.StatusCode = HttpStatusCode.NoContent Then ' 204 - deleted
                        Dim Link = New JSONLink With {.Success = True}
                        Return Link
                    ElseIf response.StatusCode = HttpStatusCode.Accepted Then '202 - process previously started
                        ' JToken.Parse reads the same text again so the result keeps the raw JSON
                        ' tree next to the typed fields.
                        JLink.JSON = Newtonsoft.Json.Linq.JToken.Parse(jsonResponse)
                        JLink.Success = True
                        JLink.JobID = JLink.href
                        Return JLink
                    Else
                        Throw ExceptionCls.CreateException(JLink.description, response.StatusCode)
                    End If
                End Using
            End Using
        End Using
    End Function

    ''' <summary>
    ''' Matches DelAsync in request and status handling except that force_async is sent as True. A
    ''' 202 reply is therefore mapped to JobID in the same way.
    ''' </summary>
    Async Function DelForceAsync(FullPath As String, Type As DELType) As Task(Of JSONLink) Implements IClient.DelForceAsync
        Dim parameters As New Dictionary(Of String, String)
        parameters.Add("path", ToStr(FullPath))
        parameters.Add("permanently", Type.ToString)
        parameters.Add("force_async", True)
        Using HClient As New HttpClient()
            HClient.DefaultRequestHeaders.Add("Authorization", "OAuth " & authToken)
            Dim Message As New HttpRequestMessage()
            Message.RequestUri = New Uri(httpYandexiskAPI & AsQueryString(parameters))
            Message.Method = HttpMethod.Delete

            Using response = Await HClient.SendAsync(Message, HttpCompletionOption.ResponseContentRead).ConfigureAwait(False)
                Using content As HttpContent = response.Content
                    Dim responseMessage As String = Await content.ReadAsStringAsync()
                    Dim jsonResponse As String = responseMessage
                    ' Deserialized up front for the same reason as in DelAsync: the failure branch
                    ' needs description.
                    Dim JLink As JSONLink = JsonConvert.DeserializeObject(Of JSONLink)(jsonResponse)
                    If response.StatusCode = HttpStatusCode.NoContent Then ' 204 - deleted
                        Dim Link = New JSONLink With {.Success = True}
                        Return Link
                    ElseIf response.StatusCode = HttpStatusCode.Accepted Then '202 - process previously started
                        JLink.JSON = Newtonsoft.Json.Linq.JToken.Parse(jsonResponse)
                        JLink.Success = True
                        JLink.JobID = JLink.href
                        Return JLink
                    Else
                        Throw ExceptionCls.CreateException(JLink.description, response.StatusCode)
                    End If
                End Using
            End Using
        End Using
    End Function
    ''' <summary>
    ''' Sends a PUT whose query holds a single entry, path, taken from NewFullPath. Only a 200
    ''' counts as success and returns the body with its JSON tree attached. Any other status,
    ''' including 201 or 202, throws.
    ''' </summary>
    Async Function MoveAsync(FullPath As String, NewFullPath As String) As Task(Of JSONLink) Implements IClient.MoveAsync
        Dim parameters As New Dictionary(Of String, String)
        parameters.Add("path", ToStr(NewFullPath))
        Using HClient As New HttpClient()
            HClient.DefaultRequestHeaders.Add("Authorization", "OAuth " & authToken)
            Dim Message As New HttpRequestMessage()
            Message.RequestUri = New Uri(httpYandexiskAPI & AsQueryString(parameters))
            Message.Method = HttpMethod.Put

            Using response = Await HClient.SendAsync(Message, HttpCompletionOption.ResponseContentRead).ConfigureAwait(False)
                Using content As HttpContent = response.Content
                    Dim responseMessage As String = Await content.ReadAsStringAsync()
                    Dim jsonResponse As String = responseMessage
                    ' Typed fields and the JSON tree both come from the same buffered body text.
                    Dim JLink As JSONLink = JsonConvert.DeserializeObject(Of JSONLink)(jsonResponse)
                    If response.StatusCode = HttpStatusCode.OK Then
                        JLink.JSON = Newtonsoft.Json.Linq.JToken.Parse(jsonResponse)
                        JLink.Success = True
                        Return JLink
                    Else
                        Throw ExceptionCls.CreateException(JLink.description, response.StatusCode)
                    End If
                End Using
            End Using
        End Using
    End Function
    ''' <summary>
    ''' Creates a folder with a PUT. FullPath goes into the query as given, without the ToStr step
    ''' the other methods apply. Only a 200 is accepted, and every other status throws.
    ''' </summary>
    Async Function PutMakeDir(FullPath As String) As Task(Of JSONLink) Implements IClient.PutMakeDir
        Dim parameters As New Dictionary(Of String, String)
        parameters.Add("path", FullPath)

        Using HClient As New HttpClient()
            HClient.DefaultRequestHeaders.Add("Authorization", "OAuth " & authToken)
            Dim Message As New HttpRequestMessage()
            Message.RequestUri = New Uri(httpYandexiskAPI & AsQueryString(parameters))
            Message.Method = HttpMethod.Put

            Using response = Await HClient.SendAsync(Message, HttpCompletionOption.ResponseContentRead).ConfigureAwait(False)
                Using content As HttpContent = response.Content
                    Dim responseMessage As String = Await content.ReadAsStringAsync()
                    Dim jsonResponse As String = responseMessage
                    Dim JLink As JSONLink = JsonConvert.DeserializeObject(Of JSONLink)(jsonResponse)
                    If response.StatusCode = HttpStatusCode.OK Then
                        JLink.JSON = Newtonsoft.Json.Linq.JToken.Parse(jsonResponse)
                        JLink.Success = True
                        Return JLink
                    Else
                        Throw ExceptionCls.CreateException(JLink.description, response.StatusCode)
                    End If
                End Using
            End Using
        End Using
    End Function
    ''' <summary>
    ''' Sends a POST whose query names a source (from) and a target path built from the local path.
    ''' Both 201 and 202 count as success, but only 202 fills JobID, because only that reply refers
    ''' to a pending operation.
    ''' </summary>
    Async Function Upload(LocalFilePath As String, FullPath As String, Optional Overwrite As Boolean = False) As Task(Of JSONLink) Implements IClient.Upload
        Dim parameters = New Dictionary(Of String, String)
        parameters.Add("from", ToStr(LocalFilePath))
        ' The target joins the local directory, with spaces changed to underscores, to FullPath.
        ' For example, if ToStr leaves C:\My Docs\a.txt unchanged and FullPath is b.txt, the path
        ' sent is C:\My_Docs_b.txt.
        parameters.Add("path", Path.GetDirectoryName(ToStr(LocalFilePath)).Replace(" ", "_") & "_" & FullPath)
        ' Both flag values go through the same String dictionary, so the Boolean becomes "True"
        ' here and "False" is already text.
        parameters.Add("overwrite", True)
        parameters.Add("permanently", "False")

        Using HClient As New HttpClient()
            HClient.DefaultRequestHeaders.Add("Authorization", "OAuth " & authToken)
            Dim Message As New HttpRequestMessage()
            Message.RequestUri = New Uri(httpYandexiskAPI & AsQueryString(parameters))
            Message.Method = HttpMethod.Post
            Using response = Await HClient.SendAsync(Message, HttpCompletionOption.ResponseContentRead).ConfigureAwait(False)
                Using content As HttpContent = response.Content
                    Dim responseMessage As String = Await content.ReadAsStringAsync()
                    Dim jsonResponse As String = responseMessage
                    Dim JLink As JSONLink = JsonConvert.DeserializeObject(Of JSONLink)(jsonResponse)
                    ' A 201 means the item already exists, so the body is returned without a
                    ' JobID.
                    If (response.StatusCode = HttpStatusCode.Created) Then ' 201 - created
                        JLink.JSON = Newtonsoft.Json.Linq.JToken.Parse(jsonResponse)
                        JLink.Success = True
                        Return JLink
                    ElseIf response.StatusCode = HttpStatusCode.Accepted Then '202 - process previously started
                        JLink.JSON = Newtonsoft.Json.Linq.JToken.Parse(jsonResponse)
                        JLink.Success = True
                        JLink.JobID = JLink.href
                        Return JLink
                    Else
                        ' Any status other than 201 or 202 ends here, and the exception replaces a
                        ' return value.
                        Throw ExceptionCls.CreateException(JLink.description, response.StatusCode)
                    End If
                End Using
            End Using
        End Using
    End Function

End Class
