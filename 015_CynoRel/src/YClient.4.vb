' Wraps a cloud disk REST API behind IClient: creating folders, checking existence, moving,
' reading, publishing and deleting resources, requesting upload links, and downloading files or
' folders. Each call builds its query string from a dictionary with YdXutilities.AsQueryString,
' opens a new HttpClient that sends the instance's authToken as an OAuth Authorization header, and
' targets one of the SUP_ base addresses. The response body is read as text and, except after a
' successful delete, deserialized into JSONLink. On success the raw body is also attached as a
' JToken; otherwise the object's description and the status code go to
' ExceptionCls.CreateException and the result is thrown. Exists can reuse GetResource, and both
' download methods check the .zip suffix and then call DownloadItem.
Imports System.IO
Imports System.Net.Http.Formatting
Imports System.Net
Imports System.Net.Http
Imports System.Net.Http.Headers
Imports Newtonsoft.Json
Imports Newtonsoft.Json.Linq
Imports CynoRel.JSONyandex

Partial Public Class YClient
    Implements IClient
    ''' <summary>
    ''' Sends a PUT with the folder path in the query; on a 2xx status the parsed body is attached
    ''' and Success is set before returning.
    ''' </summary>
    Public Async Function NewFolder(folder As String) As Task(Of JSONLink) Implements IClient.NewFolder
        Dim props As New Dictionary(Of String, String)
        props.Add("path", ToStr(folder))
        Using client As New HttpClient()
            client.DefaultRequestHeaders.Add("Authorization", "OAuth " & Me.authToken)
            Using response = Await client.SendAsync(New HttpRequestMessage(HttpMethod.Put, SUP_PUT & YdXutilities.AsQueryString(props))).ConfigureAwait(False)
                Using content = response.Content
                    Dim json = Await content.ReadAsStringAsync
                    ' Deserializing before the status check lets one object serve as the result on
                    ' success and as the source of the error description on failure.
                    Dim ErrorObj = JsonConvert.DeserializeObject(Of JSONLink)(json)
                    ' StatusCode is compared by its numeric value, so 200 through 299 pass; for
                    ' example 201 returns the link, while 409 throws.
                    If (response.StatusCode > 199 AndAlso response.StatusCode < 300) Then
                        ErrorObj.JSON = JToken.Parse(json)
                        ErrorObj.Success = True
                        Return ErrorObj
                    Else
                        Throw ExceptionCls.CreateException(ErrorObj.description, response.StatusCode)
                    End If

                End Using
            End Using
        End Using

    End Function

    ''' <summary>
    ''' With throwExcept True the check goes through GetResource, so a missing resource surfaces as
    ''' GetResource's exception rather than False; with throwExcept False the same GET is made
    ''' inline and any non-2xx status returns False.
    ''' </summary>
    Public Async Function Exists(folder As String, Optional throwExcept As Boolean = True) As Task(Of Boolean) Implements IClient.Exists
        Dim result As JSONLink = Nothing
        If throwExcept Then
            ' Only the fields parameter differs from a plain GetResource call; the default offset
            ' 0 and limit 20 are still sent.
            result = Await GetResource(folder, responseFields:=New String() {"type"})
        Else

            Dim props As New Dictionary(Of String, String)
            props.Add("path", ToStr(folder))
            Using client As New HttpClient()
                client.DefaultRequestHeaders.Add("Authorization", "OAuth " & Me.authToken)
                Using response = Await client.SendAsync(New HttpRequestMessage(HttpMethod.Get, SUP_GET & YdXutilities.AsQueryString(props))).ConfigureAwait(False)
                    Using content As HttpContent = response.Content
                        Dim json As String = Await content.ReadAsStringAsync
                        result = JsonConvert.DeserializeObject(Of JSONLink)(json)
                        If (response.StatusCode > 199 AndAlso response.StatusCode < 300) Then
                            result.JSON = JToken.Parse(json)
                        Else
                            ' Returning here skips the final check, so the deserialized error body
                            ' never decides the answer.
                            Return False
                        End If
                    End Using
                End Using
            End Using

        End If
        ' On the throwing path GetResource either returns an object or throws, so reaching this
        ' line with its result gives True; on the quiet path it is True when the 2xx body
        ' deserialized to something other than Nothing.
        Return Not result Is Nothing

    End Function
    ''' <summary>
    ''' Appends ".zip" when the target lacks it, comparing in lower case: "docs/report" becomes
    ''' "docs/report.zip", while "A.ZIP" is left unchanged; the name then goes to DownloadItem with
    ''' the other options as given.
    ''' </summary>
    Public Async Function DownloadFile(tar As String, dest As String, Optional preserveName As Boolean = True, Optional OverwriteMode As Boolean = False, Optional DeleteTarget As Boolean = False) As Task Implements IClient.DownloadFile
        If Not tar.ToLower.EndsWith(".zip") Then
            tar &= ".zip"
        End If
        Await DownloadItem(tar, dest, preserveName, OverwriteMode:=OverwriteMode, DeleteTarget:=DeleteTarget)
    End Function

    ''' <summary>
    ''' Unlike DownloadFile, it adds no suffix: a target not ending in ".zip" in any letter case
    ''' throws before any request is made.
    ''' </summary>
    Public Async Function DownloadFolder(tar As String, dest As String, Optional preserveName As Boolean = True, Optional OverwriteMode As Boolean = False, Optional DeleteTarget As Boolean = False) As Task Implements IClient.DownloadFolder
        If Not tar.ToLower.EndsWith(".zip") Then
            Throw ExceptionCls.CreateException("Валидный, источника выгрузки не найден!<br>Выгружаемый элемент должен содержать очищенный URL для скачивания!")
        End If
        Await DownloadItem(tar, dest, preserveName, OverwriteMode:=OverwriteMode, DeleteTarget:=DeleteTarget)
    End Function

    ''' <summary>
    ''' Sends a POST with source ("from"), destination ("path") and the overwrite flag; on a 2xx
    ''' status it returns the parsed link with Success set, otherwise it throws with the server's
    ''' description.
    ''' </summary>
    Public Async Function Move(tar As String, dest As String, Optional overwrite As Boolean = True) As Task(Of JSONLink) Implements IClient.Move
        Dim props As New Dictionary(Of String, String)

        props.Add("from", ToStr(tar))
        props.Add("path", ToStr(dest))
        ' The Boolean is converted implicitly to its string form, "True" or "False", when stored
        ' in the string dictionary.
        props.Add("overwrite", overwrite)

        Using client As New HttpClient()
            client.DefaultRequestHeaders.Add("Authorization", "OAuth " & Me.authToken)

            Using response = Await client.SendAsync(New HttpRequestMessage(HttpMethod.Post, SUP_POST & YdXutilities.AsQueryString(props))).ConfigureAwait(False)
                Using content As HttpContent = response.Content
                    Dim json = Await content.ReadAsStringAsync
                    Dim resObj = JsonConvert.DeserializeObject(Of JSONLink)(json)

                    If (response.StatusCode > 199 AndAlso response.StatusCode < 300) Then
                        resObj.JSON = JToken.Parse(json)
                        resObj.Success = True
                        Return resObj
                    Else
                        Throw ExceptionCls.CreateException(resObj.description, response.StatusCode)
                    End If

                End Using
            End Using
        End Using
    End Function
    ''' <summary>
    ''' Reads a resource page by offset and limit (defaults 0 and 20), optionally restricting the
    ''' returned fields; unlike NewFolder and Move it leaves Success unset on the result.
    ''' </summary>
    Public Async Function GetResource(resourceAdress As String, Optional AoffSet As Integer = 0, Optional ALimit As Integer = 20, Optional responseFields As String() = Nothing) As Task(Of JSONLink)
        Dim props As New Dictionary(Of String, String)
        ' Integers are stored as their decimal strings, so limit 20 becomes "20".
        props.Add("limit", ALimit)
        props.Add("offset", AoffSet)
        props.Add("path", ToStr(resourceAdress))
        If responseFields IsNot Nothing Then
            ' The field names array goes through ToStr to become one query value; the fields key
            ' is left out entirely when no array is given.
            props.Add("fields", ToStr(responseFields))
        End If
        Using client As New HttpClient()
            client.DefaultRequestHeaders.Add("Authorization", "OAuth " & Me.authToken)
            Using response = Await client.SendAsync(New HttpRequestMessage(HttpMethod.Get, SUP_GET & YdXutilities.AsQueryString(props))).ConfigureAwait(False)
                Using content As HttpContent = response.Content
                    Dim json = Await content.ReadAsStringAsync
                    Dim resObj = JsonConvert.DeserializeObject(Of JSONLink)(json)
                    If (response.StatusCode > 199 AndAlso response.StatusCode < 300) Then
                        resObj.JSON = JToken.Parse(json)
                        Return resObj
                    Else
                        Throw ExceptionCls.CreateException(resObj.description, response.StatusCode)
                    End If
                End Using
            End Using
        End Using
    End Function

    ''' <summary>
    ''' Publishing appends "/publish" to SUP_PUT and treats only status 200 as success; any other
    ''' code, including other 2xx values, takes the exception branch.
    ''' </summary>
    Public Async Function PublishResource(resourceAdress As String) As Task(Of JSONLink) Implements IClient.PublishResource
        Dim props As New Dictionary(Of String, String)
        props.Add("path", ToStr(resourceAdress))
        Using client As New HttpClient()
            client.DefaultRequestHeaders.Add("Authorization", "OAuth " & Me.authToken)
            Dim message As New HttpRequestMessage()
            message.RequestUri = New Uri(SUP_PUT & "/publish" & YdXutilities.AsQueryString(props))
            message.Method = HttpMethod.Put
            ' ResponseContentRead makes SendAsync complete only after the whole body is buffered,
            ' so the following read does not wait on the network.
            Using response = Await client.SendAsync(message, HttpCompletionOption.ResponseContentRead).ConfigureAwait(False)
                Using content = response.Content
                    Dim json = Await content.ReadAsStringAsync
                    Dim otvet = JsonConvert.DeserializeObject(Of JSONLink)(json)
                    If (response.StatusCode = HttpStatusCode.OK) Then
                        otvet.JSON = JToken.Parse(json)
                        otvet.Success = True

                        Return otvet
                    Else
                        Throw ExceptionCls.CreateException(otvet.description, response.StatusCode)
                    End If

                End Using
            End Using
        End Using
    End Function


    ''' <summary>
    ''' Deletion succeeds only on 204 and returns nothing; any other status, even another 2xx,
    ''' deserializes the body and throws with its description.
    ''' </summary>
    Public Async Function DeleteResource(resourceAdress As String) As Task Implements IClient.DeleteResource
        Dim props As New Dictionary(Of String, String)
        props.Add("path", ToStr(resourceAdress))
        Using client As New HttpClient()
            client.DefaultRequestHeaders.Add("Authorization", "OAuth " & Me.authToken)
            Dim message As New HttpRequestMessage()
            message.RequestUri = New Uri(SUP_DEL & YdXutilities.AsQueryString(props))
            message.Method = HttpMethod.Delete
            Using response = Await client.SendAsync(message, HttpCompletionOption.ResponseContentRead).ConfigureAwait(False)
                Using content = response.Content
                    ' The body is read before the status check but parsed only on the failure
                    ' branch.
                    Dim json = Await content.ReadAsStringAsync
                    If (response.StatusCode = 204) Then
                        ' Exit Function still disposes the content, response and client of the
                        ' enclosing Using blocks.
                        Exit Function
                    Else
                        Dim otvet = JsonConvert.DeserializeObject(Of JSONLink)(json)
                        Throw ExceptionCls.CreateException(otvet.description, response.StatusCode)
                    End If

                End Using
            End Using
        End Using
    End Function

    ''' <summary>
    ''' Requests an upload link for filePath with a GET on SUP_GET plus "/upload", passing overwrite
    ''' as "True" or "False"; on a 2xx status the result carries the parsed body in JSON, and
    ''' Success is left unset.
    ''' </summary>
    Public Async Function CreateUploadLink(filePath As String, Optional overWriteOnExists As Boolean = True) As Task(Of JSONLink) Implements IClient.CreateUploadLink
        Dim props As New Dictionary(Of String, String)
        props.Add("path", ToStr(filePath))
        props.Add("overwrite", overWriteOnExists)
        Using client As New HttpClient()
            client.DefaultRequestHeaders.Add("Authorization", "OAuth " & Me.authToken)
            Dim message As New HttpRequestMessage()
            message.RequestUri = New Uri(SUP_GET & "/upload" & YdXutilities.AsQueryString(props))
            message.Method = HttpMethod.Get
            Using response = Await client.SendAsync(message, HttpCompletionOption.ResponseContentRead).ConfigureAwait(False)
                Using content = response.Content
                    Dim json = Await content.ReadAsStringAsync
                    Dim otvet = JsonConvert.DeserializeObject(Of JSONLink)(json)
                    If (response.StatusCode > 199 AndAlso response.StatusCode < 300) Then
                        otvet.JSON = JToken.Parse(json)
                        Return otvet
                    Else
                        Throw ExceptionCls.CreateException(otvet.description, response.StatusCode)
                    End If
                End Using
            End Using
        End Using
    End Function
End Class
