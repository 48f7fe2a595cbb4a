' Implements part of the IClient contract on YClient as asynchronous HTTP GET calls. Each method
' builds a string dictionary of query parameters, turns it into a query string with
' YdXutilities.AsQueryString, and sends the request through a fresh HttpClient whose authorization
' header is built from Me.authToken. The whole response body is read as text. On HTTP 200 the text
' is deserialized into a typed result, and that result's JSON property receives the same text
' parsed as a JToken tree. Any other status becomes an exception built by
' ExceptionCls.CreateException.
Imports System.Net.Http
Imports System.Web
Imports Newtonsoft.Json
Imports Newtonsoft.Json.Linq
Imports CynoRel.JSONyandex
Imports System.Net
Imports A

Partial Public Class YClient
    Implements IClient
    ''' <summary>
    ''' Returns True on HTTP 200 and False on 404, and throws for every other status. The public key
    ''' goes through Me.ToStr before it is placed in the query.
    ''' </summary>
    Async Function DownloadFromYandexPublic(ByVal URL As String, ByVal path2save As String, Public_Key As String, Optional password As String = Nothing) As Task(Of Boolean) Implements IClient.DownloadFromYandexPublic
        Dim params As New Dictionary(Of String, String)
        params.Add(QA.L(840), Me.ToStr(Public_Key))
        params.Add(QA.L(1118), QA.L(840))
        ' With implicit conversion the Integer 1 is stored as the string "1", and True on a later
        ' line is stored as "True", because the dictionary only holds strings.
        params.Add(QA.L(1161), 1)
        params.Add(QA.L(1364), 0)
        params.Add(QA.L(1193), True)
        params.Add(QA.L(1377), QA.L(840))
        Using client As HttpClient = New HttpClient
        ' The header value is a fixed prefix joined directly to Me.authToken, so an empty token
        ' still sends the prefix alone.
        client.DefaultRequestHeaders.Add(QA.L(800), QA.L(827) & Me.authToken)
        Dim Request As New HttpRequestMessage
        Request.RequestUri = New Uri(Me.APIbase & QA.L(1131) & YdXutilities.AsQueryString(params))
        Request.Method = HttpMethod.Get
        ' ResponseContentRead buffers the whole body before SendAsync completes, so the later
        ' ReadAsStringAsync works on data already in memory.
        Using Response = Await client.SendAsync(Request, HttpCompletionOption.ResponseContentRead).ConfigureAwait(False)
            Using content = Response.Content
                Dim JSONreply = Await content.ReadAsStringAsync
                Select Case Response.StatusCode
                    Case HttpStatusCode.OK
                        Response.EnsureSuccessStatusCode()
                        Return True
                    Case HttpStatusCode.NotFound
                        Return False
                    Case Else
                        ' Statuses outside 200 and 404, such as 401 or 500, are all thrown, so
                        ' callers only ever see True or False for those two codes.
                        Throw ExceptionCls.CreateException(Response.StatusCode, Response.StatusCode)
                End Select
            End Using
        End Using
        End Using
    End Function

    ''' <summary>
    ''' Получение информации о свойствах Яндекс.Диска и смонтированных внешних хранилищ.
    ''' </summary>
    ''' <returns>СЛОВАРЬ</returns>
    Async Function GetDiskInfo() As Task(Of IJSON_VARS) Implements IClient.GetDiskInfo
        ' Unlike the other methods, no query string is added; the URI is APIbase plus a single
        ' path segment.
        Using client As HttpClient = New HttpClient
            client.DefaultRequestHeaders.Add(QA.L(800), QA.L(827) & Me.authToken)
            Using Request As New HttpRequestMessage
                Request.RequestUri = New Uri(Me.APIbase & QA.L(1131))
                Request.Method = HttpMethod.Get
                Using Response = Await client.SendAsync(Request, HttpCompletionOption.ResponseContentRead).ConfigureAwait(False)
                    Dim JSONreply = Await Response.Content.ReadAsStringAsync
                    ' The body is deserialized before the status is checked, so the error branch
                    ' can read description from the same object.
                    Dim Tempdisk As JSON_Embedded = JsonConvert.DeserializeObject(Of JSON_Embedded)(JSONreply)
                    Select Case Response.StatusCode
                        Case HttpStatusCode.OK
                            ' The typed object is kept, and the raw text is also parsed into a
                            ' JToken tree so both views of the reply travel together.
                            Tempdisk.JSON = JToken.Parse(JSONreply)
                            Return Tempdisk
                        Case Else
                            Throw ExceptionCls.CreateException(Tempdisk.description, Response.StatusCode)
                    End Select
                End Using
            End Using
        End Using
    End Function

    ''' <summary>
    ''' Optional string parameters are added even when they are Nothing. Only offset is left out
    ''' when it has no value, and a value of 20 is sent as "20".
    ''' </summary>
    Async Function GetFilesList(ByVal sort As SortType, _
               Optional ByVal preview_size As String = Nothing, _
               Optional ByVal fields As String = Nothing, _
               Optional ByVal media_type As String = Nothing, _
               Optional ByVal offset As Int32? = Nothing _
               ) As Task(Of JSON_Embedded) Implements IClient.GetFolderList
        Dim params As New Dictionary(Of String, String)
        params.Add(QA.L(1118), sort.ToString)
        params.Add(QA.L(1161), preview_size)
        params.Add(QA.L(1364), fields)
        params.Add(QA.L(1218), media_type)
        If offset.HasValue Then params.Add(QA.L(2742), offset.ToString)
        Using client As HttpClient = New HttpClient
            client.DefaultRequestHeaders.Add(QA.L(800), QA.L(827) & Me.authToken)
            Dim Request As New HttpRequestMessage
            ' The address starts with QA.L(2751) instead of Me.APIbase, so changing APIbase does
            ' not affect this call.
            Request.RequestUri = New Uri(QA.L(2751) & YdXutilities.AsQueryString(params))
            Request.Method = HttpMethod.Get
            Using Response = Await client.SendAsync(Request, HttpCompletionOption.ResponseContentRead).ConfigureAwait(False)
                Using content = Response.Content
                    Dim JSONreply = Await content.ReadAsStringAsync
                    Dim TEMPFiles As JSON_Embedded = JsonConvert.DeserializeObject(Of JSON_Embedded)(JSONreply)
                    Select Case Response.StatusCode
                        Case HttpStatusCode.OK
                            TEMPFiles.JSON = JToken.Parse(JSONreply)
                            Return TEMPFiles
                        Case Else
                            Throw ExceptionCls.CreateException(TEMPFiles.description, Response.StatusCode)
                    End Select
                End Using
            End Using
        End Using
    End Function

    ''' <summary>
    ''' preview_crop is a Boolean, so its Nothing default means False. CStr on a later line then
    ''' always sends either "False" or "True", never an omitted value.
    ''' </summary>
    Async Function GetFolderMetdaData(path As String, Optional sort As String = Nothing, _
                                     Optional preview_size As String = Nothing, Optional preview_crop As Boolean = Nothing, _
                                      Optional limit As Int32? = Nothing, Optional fields As String = Nothing, _
                                      Optional media_type As String = Nothing) As Task(Of JSONFilesandFolders) Implements IClient.GetFolderMetdaData
        Dim params As New Dictionary(Of String, String)
        ' The path is encoded before it goes into the dictionary, so "/docs/a b.txt" becomes
        ' "%2fdocs%2fa+b.txt".
        params.Add(QA.L(2858), HttpUtility.UrlEncode(path))
        params.Add(QA.L(840), sort)
        params.Add(QA.L(1161), preview_size)
        params.Add(QA.L(1364), fields)
        params.Add(QA.L(1193), CStr(preview_crop))
        params.Add(QA.L(1218), media_type)
        ' As in GetFilesList, the limit parameter is sent only when the caller supplies a number.
        If limit.HasValue Then params.Add(QA.L(1377), limit.ToString)
        Using client As HttpClient = New HttpClient
            client.DefaultRequestHeaders.Add(QA.L(800), QA.L(827) & Me.authToken)
            Dim Request As New HttpRequestMessage
            Request.RequestUri = New Uri(Me.APIbase & QA.L(2879) & YdXutilities.AsQueryString(params))
            Request.Method = HttpMethod.Get
            Using Response = Await client.SendAsync(Request, HttpCompletionOption.ResponseContentRead).ConfigureAwait(False)
                Using content = Response.Content
                    Dim JSONrep = Await content.ReadAsStringAsync
                    ' An error reply is mapped into the same JSONFilesandFolders type so that its
                    ' description can feed the exception.
                    Dim TEMPFiles As JSONFilesandFolders = JsonConvert.DeserializeObject(Of JSONFilesandFolders)(JSONrep)
                    Select Case Response.StatusCode
                        Case HttpStatusCode.OK
                            TEMPFiles.JSON = JToken.Parse(JSONrep)
                            Return TEMPFiles
                        Case Else
                            Throw ExceptionCls.CreateException(TEMPFiles.description, Response.StatusCode)
                    End Select
                End Using
            End Using
        End Using
    End Function

    ''' <summary>
    ''' overwrite is taken as a string and passed through unchanged, so the caller chooses its exact
    ''' text.
    ''' </summary>
    Async Function GetLinktoUpload(path As String, Optional ByVal overwrite As String = Nothing) As Task(Of JSONLink) Implements IClient.GetLinktoUpload
        '##	GET /v1/disk/resources/upload
        Dim params As Dictionary(Of String, String) = New Dictionary(Of String, String)
        ' The path is URL-encoded here in the same way as in GetFolderMetdaData.
        params.Add(QA.L(2858), HttpUtility.UrlEncode(path))
        params.Add(QA.L(840), overwrite)
        Using client As HttpClient = New HttpClient
            client.DefaultRequestHeaders.Add(QA.L(800), QA.L(827) & Me.authToken)
            Dim Request As New HttpRequestMessage
            Request.RequestUri = New Uri(Me.APIbase & QA.L(2912) & YdXutilities.AsQueryString(params))
            Request.Method = HttpMethod.Get
            Using Response = Await client.SendAsync(Request, HttpCompletionOption.ResponseContentRead).ConfigureAwait(False)
                Using content = Response.Content
                    Dim JSONreply = Await content.ReadAsStringAsync
                    Dim Templink As JSONLink = JsonConvert.DeserializeObject(Of JSONLink)(JSONreply)
                    Select Case Response.StatusCode
                        Case HttpStatusCode.OK
                            Templink.JSON = JToken.Parse(JSONreply)
                            ' Success is set only on the 200 branch, and every other status
                            ' throws, so any JSONLink this method returns has Success set to True.
                            Templink.Success = True
                            Return Templink
                        Case Else '##	В остальных случаях — код HTTP-статуса и описание ошибки в заголовке description.
                            ' The error's description text and the HTTP status code together
                            ' decide the exception that reaches the caller.
                            Throw ExceptionCls.CreateException(Templink.description, Response.StatusCode)
                    End Select
                End Using
            End Using
        End Using
    End Function

End Class
