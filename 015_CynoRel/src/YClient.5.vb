' Wraps a remote file service's REST calls for downloading, uploading, creating folders, copying
' and moving, returning each reply as a JSONLink. Each method follows the same path. It fills a
' query dictionary, opens a fresh HttpClient carrying a header built from the shared authToken
' field, sends one request, reads the whole body, and deserializes it. The status code then
' decides whether the object is returned with its raw JSON attached or turned into an exception.
' The methods share no state besides authToken and GetString lookups, so they can be called in any
' order.
Imports System.IO
Imports System.Net.Http.Formatting
Imports System.Net.Http
Imports System.Threading
Imports CynoRel.AppConst
Imports System.Web
Imports Newtonsoft.Json
Imports Newtonsoft.Json.Linq
Imports CynoRel.JSONyandex

Partial Public Class YClient
    Implements IClient

    ''' <summary>
    ''' Builds the target path from the folder and local name and sends a GET. Only a 200 reply is
    ''' returned, with the parsed body kept in JSON. Any other status raises an exception.
    ''' </summary>
    Public Async Function Download(path As String, checkThis As CheckMode, localPath As String, overwite As Boolean) As Task(Of JSONLink) Implements IClient.Download

        Dim queryString As New Dictionary(Of String, String)

        ' TrimEnd strips every trailing slash, so "docs" and "docs//" both become "docs" before
        ' the GetString(1503) text and localPath are appended.
        queryString.Add(GetString(840), ToStr(path).TrimEnd("/") & GetString(1503) & localPath)
        queryString.Add(GetString(1118), checkThis.ToString)
        ' The Boolean goes into a string dictionary through implicit conversion, so the query
        ' value is "True" or "False".
        queryString.Add(GetString(978), overwite)

        Using httpClient As New HttpClient()
            ' The header value is the GetString(827) prefix followed by authToken, so authToken
            ' must be set before any call.
            httpClient.DefaultRequestHeaders.Add(
                    GetString(800), GetString(827) & authToken)

            ' YdXutilities.AsQueryString turns the dictionary into the query part that is appended
            ' to the base address.
            Dim rqMessage As New HttpRequestMessage With {.RequestUri = New Uri(GetString(2361) & YdXutilities.AsQueryString(queryString)),
                                                          .Method = HttpMethod.Get}

            ' ResponseContentRead buffers the whole body before SendAsync completes.
            ' ConfigureAwait(False) lets the continuation run off the caller's context.
            Using rsMessage As HttpResponseMessage = Await httpClient.SendAsync(rqMessage, HttpCompletionOption.ResponseContentRead).
                    ConfigureAwait(False)

                Using content As HttpContent = rsMessage.Content
                    Dim answer As String = Await content.ReadAsStringAsync

                    ' The body is deserialized before the status check so that error replies can
                    ' supply their description to the exception below.
                    Dim jsResult As JSONLink = JsonConvert.DeserializeObject(Of JSONLink)(answer)

                    If rsMessage.StatusCode = Net.HttpStatusCode.OK Then
                        jsResult.JSON = JToken.Parse(answer)
                        Return jsResult
                    End If
                    ' The numeric status is passed as text, for example NotFound becomes "404".
                    Throw ExceptionCls.CreateException(jsResult.description, CStr(CInt(rsMessage.StatusCode)))

                End Using
            End Using
        End Using
    End Function

    ''' <summary>
    ''' Requests an upload for a local file and accepts either an immediate reply or a queued job.
    ''' The two cases differ only in how JobID is filled.
    ''' </summary>
    Public Async Function Upload(YPath As String, fileName As String, checkThis As CheckMode, localPath As String, overWrite As Boolean) As Task(Of JSONLink) Implements IClient.Upload
        Dim querystring As New Dictionary(Of String, String)

        ' The remote name is localPath when it is given. Otherwise it is the file part of
        ' fileName, so "C:\tmp\a.txt" with an empty localPath becomes "a.txt".
        querystring.Add(GetString(840), ToStr(YPath).TrimEnd("/") & GetString(1503) &
                        If(Not String.IsNullOrEmpty(localPath), localPath, Path.GetFileName(fileName)))

        querystring.Add(GetString(2468), fileName)
        querystring.Add(GetString(1118), checkThis.ToString)
        querystring.Add(GetString(2475), overWrite)

        Using httpClient As New HttpClient

            httpClient.DefaultRequestHeaders.Add(GetString(800), GetString(827) & authToken)

            Dim rqMessage As New HttpRequestMessage With {.RequestUri = New Uri(GetString(2361) &
                                                                                YdXutilities.AsQueryString(querystring)),
                                                          .Method = HttpMethod.Get}

            Using rsMessage As HttpResponseMessage = Await httpClient.SendAsync(rqMessage, HttpCompletionOption.ResponseContentRead).
                    ConfigureAwait(False)
                Using content As HttpContent = rsMessage.Content
                    Dim answer As String = Await content.ReadAsStringAsync
                    Dim jsResult As JSONLink = JsonConvert.DeserializeObject(Of JSONLink)(answer)

                    If rsMessage.StatusCode = Net.HttpStatusCode.OK Then
                        jsResult.JSON = JToken.Parse(answer)
                        jsResult.Success = True
                        ' On 200, JobID is built by inserting operation_id into the
                        ' GetString(2510) format.
                        jsResult.JobID = String.Format(GetString(2510), jsResult.operation_id)
                        Return jsResult
                    ElseIf rsMessage.StatusCode = Net.HttpStatusCode.Accepted Then
                        jsResult.JSON = JToken.Parse(answer)
                        jsResult.Success = True
                        ' On 202 Accepted, the href returned by the service serves as the job
                        ' identifier.
                        jsResult.JobID = jsResult.href
                        Return jsResult
                    End If
                    Throw ExceptionCls.CreateException(jsResult.description, CStr(CInt(rsMessage.StatusCode)))
                End Using
            End Using
        End Using

    End Function

    ''' <summary>
    ''' Creates folderName under fldr with a PUT. Unlike the other methods it accepts a cancellation
    ''' token.
    ''' </summary>
    Public Async Function CreatFolder(checkThis As CheckMode, fldr As String, folderName As String, cancelToken As CancellationToken) As Task(Of JSONLink) Implements IClient.CreatFolder
        Dim querystring As New Dictionary(Of String, String)
        querystring.Add(GetString(840), ToStr(fldr).TrimEnd("/") & GetString(1503) & folderName)
        querystring.Add(GetString(1118), checkThis.ToString)

        Using httpClient As New HttpClient

            httpClient.DefaultRequestHeaders.Add(GetString(800), GetString(827) & authToken)

            Dim rqMessage As New HttpRequestMessage
            rqMessage.RequestUri = New Uri(GetString(1632) & YdXutilities.AsQueryString(querystring))

            rqMessage.Method = HttpMethod.Put

            ' The token is passed only to SendAsync, so cancelling stops the send but not the body
            ' read that follows.
            Using rsMessage As HttpResponseMessage = Await httpClient.SendAsync(rqMessage, HttpCompletionOption.ResponseContentRead, cancelToken).ConfigureAwait(False)
                Using content As HttpContent = rsMessage.Content
                    Dim answerStr = Await content.ReadAsStringAsync

                    Dim jsObj As JSONLink = JsonConvert.DeserializeObject(Of JSONLink)(answerStr)
                    ' Only 201 Created counts as success here. Any other status, including 200,
                    ' reaches the throw.
                    If rsMessage.StatusCode = Net.HttpStatusCode.Created Then
                        jsObj.JSON = JToken.Parse(answerStr)
                        jsObj.Success = True
                        Return jsObj
                    End If

                    Throw ExceptionCls.CreateException(jsObj.description, CStr(CInt(rsMessage.StatusCode)))

                End Using
            End Using
        End Using
    End Function

    ''' <summary>
    ''' Copies sPath to dName inside dPath with a POST. 201 means the copy is done, and 202 means it
    ''' was queued and JobID holds the href for tracking.
    ''' </summary>
    Public Async Function CopyFile(sPath As String, dPath As String, dName As String, checkThis As CheckMode, [overWrite] As Boolean) As Task(Of JSONLink) Implements IClient.CopyFile
        Dim querystring As New Dictionary(Of String, String)
        querystring.Add(GetString(840), ToStr(dPath).TrimEnd("/") & GetString(1503) & dName)
        querystring.Add(GetString(1118), checkThis.ToString)

        querystring.Add(GetString(978), [overWrite])
        ' The source path goes through ToStr but is not trimmed, unlike the destination.
        querystring.Add(GetString(1494), ToStr(sPath))

        Using httpClient As New HttpClient

            httpClient.DefaultRequestHeaders.Add(GetString(800), GetString(827) & authToken)

            Dim rqMessage As New HttpRequestMessage
            rqMessage.RequestUri = New Uri(GetString(1506) & YdXutilities.AsQueryString(querystring))

            rqMessage.Method = HttpMethod.Post

            Using rsMessage As HttpResponseMessage = Await httpClient.SendAsync(rqMessage, HttpCompletionOption.ResponseContentRead).ConfigureAwait(False)
                Using content As HttpContent = rsMessage.Content
                    Dim answerStr = Await content.ReadAsStringAsync

                    Dim jsObj As JSONLink = JsonConvert.DeserializeObject(Of JSONLink)(answerStr)
                    If rsMessage.StatusCode = Net.HttpStatusCode.Created Then
                        jsObj.JSON = JToken.Parse(answerStr)
                        jsObj.Success = True
                        Return jsObj
                    ElseIf rsMessage.StatusCode = Net.HttpStatusCode.Accepted Then
                        jsObj.JSON = JToken.Parse(answerStr)
                        jsObj.Success = True
                        ' JobID is set only on 202. A 201 result leaves it as whatever
                        ' deserialization produced.
                        jsObj.JobID = jsObj.href
                        Return jsObj
                    End If
                    Throw ExceptionCls.CreateException(jsObj.description, CStr(CInt(rsMessage.StatusCode)))
                End Using
            End Using
        End Using

    End Function

    ''' <summary>
    ''' Matches CopyFile in its query, status handling and JobID rule. It differs only in the
    ''' endpoint taken from GetString(1747).
    ''' </summary>
    Public Async Function MoveFile(sPath As String, dPath As String, dName As String, checkThis As CheckMode, [overWrite] As Boolean) As Task(Of JSONLink) Implements IClient.MoveFile
        Dim querystring As New Dictionary(Of String, String)
        querystring.Add(GetString(840), ToStr(dPath).TrimEnd("/") & GetString(1503) & dName)
        querystring.Add(GetString(1118), checkThis.ToString)

        querystring.Add(GetString(978), [overWrite])
        querystring.Add(GetString(1494), ToStr(sPath))

        Using httpClient As New HttpClient

            httpClient.DefaultRequestHeaders.Add(GetString(800), GetString(827) & authToken)

            Dim rqMessage As New HttpRequestMessage
            rqMessage.RequestUri = New Uri(GetString(1747) & YdXutilities.AsQueryString(querystring))

            rqMessage.Method = HttpMethod.Post

            Using rsMessage As HttpResponseMessage = Await httpClient.SendAsync(rqMessage, HttpCompletionOption.ResponseContentRead).ConfigureAwait(False)
                Using content As HttpContent = rsMessage.Content
                    Dim answerStr = Await content.ReadAsStringAsync

                    Dim jsObj As JSONLink = JsonConvert.DeserializeObject(Of JSONLink)(answerStr)
                    If rsMessage.StatusCode = Net.HttpStatusCode.Created Then
                        jsObj.JSON = JToken.Parse(answerStr)
                        jsObj.Success = True
                        Return jsObj
                    ElseIf rsMessage.StatusCode = Net.HttpStatusCode.Accepted Then
                        jsObj.JSON = JToken.Parse(answerStr)
                        jsObj.Success = True
                        jsObj.JobID = jsObj.href
                        Return jsObj
                    End If
                    ' Both 201 and 202 return before this line, so every other status, such as 409
                    ' for an existing target, becomes an exception carrying the service's
                    ' description.
                    Throw ExceptionCls.CreateException(jsObj.description, CStr(CInt(rsMessage.StatusCode)))
                End Using
            End Using
        End Using

    End Function

End Class
