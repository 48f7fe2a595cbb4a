' Wraps one REST call per public method for deleting, creating folders, copying, moving and asking
' for upload links, and turns each reply into a JSONLink. Each method builds a query dictionary
' whose keys and values come from QA.L, with paths passed through ToStr. It then sends the query
' with a new HttpClient whose default header is QA.L(827) followed by the class field authToken,
' using YdXutilities.AsQueryString to append the encoded query to a base address from QA.L. The
' success statuses differ per method, and on Accepted the link's href is copied into JobID. Any
' other status throws the exception that ExceptionCls.CreateException builds from the parsed
' description.
Imports System.Net.Http
Imports System.Net
Imports Newtonsoft.Json
Imports A
Imports CynoRel.JSONyandex

Partial Public Class YClient
    Implements IClient

#Region "Методы класса"

#Region "DELETE"
   ''' <summary>
   ''' Задача: удаляет файл или папку
   ''' </summary>
   ''' <param name="aPath">удаляемая папка</param>
   ''' <param name="aFromTrash">true – корзину следует очистить от объектов (переданных в метод), 
   ''' false – в ходе выполнения метода удалённые объекты следует переместить в Корзину. По умолчанию параметр принимает значение false.</param>
   ''' <param name="aForce_async">Выполнять ли удаление в фоновом режиме. Задумано для удаления больших объемов данных</param>
   ''' <returns></returns>
   Public Async Function DeleteAsync(aPath As String, aFromTrash As Boolean, aForce_async As TriState) As Task(Of JSONLink)

      ' aForce_async is sent as its enum name, so TriState.True, TriState.False and
      ' TriState.UseDefault give "True", "False" and "UseDefault".
      Dim dic = New Dictionary(Of String, String) From {
             {QA.L(840), ToStr(aPath)},
             {QA.L(1609), QA.L(219)},
             {QA.L(1118), aForce_async.ToString()}
     }

      ' A client is created and disposed for each call, so the header added below reaches only
      ' this request.
      Using Client As New System.Net.Http.HttpClient()

         ' authToken is read when the call runs, and every method in this class builds the same
         ' header from it.
         Client.DefaultRequestHeaders.Add(QA.L(800), (QA.L(827) & authToken))

            ' AsQueryString returns "" for an empty dictionary and otherwise a string starting
            ' with "?", so the URI is the QA.L(1632) address plus that suffix.
            Dim request = New HttpRequestMessage() With {
               .RequestUri = New Uri(QA.L(1632) & YdXutilities.AsQueryString(dic)),
                .Method = HttpMethod.Delete
            }

            ' ResponseContentRead buffers the whole body before SendAsync completes, and
            ' ConfigureAwait(False) lets the rest of the method resume off the caller's
            ' synchronization context.
            Using response As HttpResponseMessage = Await Client.SendAsync(request, HttpCompletionOption.ResponseContentRead).ConfigureAwait(False)

            Using HttpContent As HttpContent = response.Content
                Dim Sresult As String = Await HttpContent.ReadAsStringAsync

                ' The body is parsed before the status is checked, so a body that is not valid
                ' JSON makes DeserializeObject throw before the branches below run.
                Dim link = JsonConvert.DeserializeObject(Of JSONLink)(Sresult)

                ' On 204 the parsed object is dropped and a fresh JSONLink with only Success set
                ' is returned, so JSON, href and JobID stay unset.
                If response.StatusCode = HttpStatusCode.NoContent Then Return New JSONLink With {.Success = True}

                    If response.StatusCode = HttpStatusCode.Accepted Then
                        link.JSON = Newtonsoft.Json.Linq.JToken.Parse(Sresult)
                        link.Success = True
                        ' On 202 the delete continues in the background, and href is reused as
                        ' JobID so the caller has one field to follow it.
                        link.JobID = link.href
                        Return link
                    End If

                    ' Every status other than 204 and 202, including 200, ends here.
                    Throw ExceptionCls.CreateException(link.description, response.StatusCode)

            End Using
            End Using
      End Using
   End Function

#End Region

#Region "GET"


#End Region

#Region "PATCH"


#End Region

#Region "POST"
   ''' <summary>
   ''' Задача: создает новую папку
   ''' </summary>
   ''' <param name="aSavePath"></param>
   ''' <returns></returns>
   Public Async Function CreateFolderAsync(aSavePath As String) As Task(Of JSONLink)

            ' With only one entry, the query becomes "?key=value" after URL encoding.
            Dim dic = New Dictionary(Of String, String) From {
                    {QA.L(840), ToStr(aSavePath)}
                }

            Using Client As New System.Net.Http.HttpClient() 'пока выполнение async операций, осовободим клиента (IDisposable)

                Client.DefaultRequestHeaders.Add(QA.L(800), (QA.L(827) & authToken))

                ' Folder creation sends PUT to the QA.L(1850) address, while the copy and move
                ' requests use POST.
                Dim request = New HttpRequestMessage() With {
                    .RequestUri = New Uri(QA.L(1850) & YdXutilities.AsQueryString(dic)),
                    .Method = HttpMethod.Put
                }

                Using response As HttpResponseMessage = Await Client.SendAsync(request, HttpCompletionOption.ResponseContentRead).ConfigureAwait(False)

                    Using HttpContent As HttpContent = response.Content
                        Dim Sresult As String = Await HttpContent.ReadAsStringAsync

                        Dim link = JsonConvert.DeserializeObject(Of JSONLink)(Sresult)

                        ' Only 200 counts as success here, so 201 or 202 fall through to the
                        ' exception, unlike in CopyMove_Async.
                        If response.StatusCode = HttpStatusCode.OK Then
                            link.JSON = Newtonsoft.Json.Linq.JToken.Parse(Sresult)
                            link.Success = True
                            Return link
                        End If

                        Throw ExceptionCls.CreateException(link.description, response.StatusCode)
                    End Using
                End Using
            End Using

   End Function

   ''' <summary>
   ''' Задача: скопировать
   ''' </summary>
   ''' <param name="aFromPath"></param>
   ''' <param name="aToPath"></param>
   ''' <param name="aFileName"></param>
   ''' <returns></returns>
    Public Function CopyAsync(aFromPath As String, aToPath As String, aFileName As String) As Task(Of JSONLink)

        ' CopyAsync passes True for aCopy, so copy and move share one request path and differ only
        ' in that flag.
        Return CopyMove_Async(aFromPath, aToPath, aFileName, True)

   End Function


    Public Function MoveAsync(aFromPath As String, aToPath As String, aFileName As String) As Task(Of JSONLink)

        ' Leaving out the fourth argument makes this a move, because aCopy defaults to False.
        Return CopyMove_Async(aFromPath, aToPath, aFileName)

   End Function

#End Region

#Region "Private Methods"

   ''' <summary>
   ''' Sends a source and destination pair to the QA.L(1747) address and returns on either 201
   ''' Created or 202 Accepted.
   ''' </summary>
   Private Async Function CopyMove_Async(aFromPathParam As String, aToPathParam As String, aFileNameParam As String, Optional aCopy As Boolean = False) As Task(Of JSONLink)


        ' Trailing '/' characters are trimmed from aToPathParam before QA.L(1503) and the file
        ' name are appended, so "a/b/" and "a/b" build the same destination. aCopy is stored
        ' through implicit conversion as "True" or "False", and the QA.L(1118) entry is always
        ' QA.L(1728).
        Dim dic = New Dictionary(Of String, String) From {
                {QA.L(1494), ToStr(aFromPathParam)},
                {QA.L(840), ToStr(aToPathParam).TrimEnd("/"c) & QA.L(1503) & aFileNameParam},
                {QA.L(978), aCopy}, 'ЗНАЧЕНИЕ: 'false' (или не указан) – переместить; 'true' – скопировать.
                {QA.L(1118), QA.L(1728)}
            }

        Using Client As New System.Net.Http.HttpClient()

            Client.DefaultRequestHeaders.Add(QA.L(800), (QA.L(827) & authToken))

            Dim request = New HttpRequestMessage() With {
                .RequestUri = New Uri(QA.L(1747) & YdXutilities.AsQueryString(dic)),
                .Method = HttpMethod.Post
                }

            Using Response As HttpResponseMessage = Await Client.SendAsync(request, HttpCompletionOption.ResponseContentRead).ConfigureAwait(False)

                Using HttpContent As HttpContent = Response.Content
                    Dim Sresult As String = Await HttpContent.ReadAsStringAsync

                        Dim link = JsonConvert.DeserializeObject(Of JSONLink)(Sresult)

                        ' On 201 the parsed link is returned with its raw JSON and no JobID, while
                        ' the 202 branch below also copies href into JobID.
                        If Response.StatusCode = HttpStatusCode.Created Then
                            link.JSON = Newtonsoft.Json.Linq.JToken.Parse(Sresult)
                            link.Success = True
                            Return link
                        End If

                        If Response.StatusCode = HttpStatusCode.Accepted Then
                            link.JSON = Newtonsoft.Json.Linq.JToken.Parse(Sresult)
                            link.Success = True
                            link.JobID = link.href
                            Return link
                        End If

                        ' Statuses other than 201 and 202 raise an exception carrying the
                        ' description parsed from the body.
                        Throw ExceptionCls.CreateException(link.description, Response.StatusCode)

                    End Using
            End Using
        End Using
    End Function

#End Region

#Region "PUT"
   ''' <summary>
   ''' Получение ссылки для last-загрузки
   ''' </summary>
   ''' <param name="aSavePathParam"></param>
   ''' <returns></returns>
    Public Async Function GetLink2UploadFileAsync(aSavePathParam As String) As Task(Of JSONLink)

        ' The request has the same shape as in CreateFolderAsync but goes to the QA.L(1959)
        ' address, and only the target path is sent.
        Dim dic = New Dictionary(Of String, String) From {
                {QA.L(840), ToStr(aSavePathParam)}
            }

        Using Client As New System.Net.Http.HttpClient()

            Client.DefaultRequestHeaders.Add(QA.L(800), (QA.L(827) & authToken))

            Dim request = New HttpRequestMessage() With {
                .RequestUri = New Uri(QA.L(1959) & YdXutilities.AsQueryString(dic)),
                .Method = HttpMethod.Put
            }

            Using Response As HttpResponseMessage = Await Client.SendAsync(request, HttpCompletionOption.ResponseContentRead).ConfigureAwait(False)

                Using HttpContent As HttpContent = Response.Content
                    Dim Sresult As String = Await HttpContent.ReadAsStringAsync

                    Dim link = JsonConvert.DeserializeObject(Of JSONLink)(Sresult)

                    ' Only 200 counts as success, and the parsed body, including href, is returned
                    ' with only JSON and Success added.
                    If Response.StatusCode = HttpStatusCode.OK Then
                        link.JSON = Newtonsoft.Json.Linq.JToken.Parse(Sresult)
                        link.Success = True
                        Return link
                    End If

                    Throw ExceptionCls.CreateException(link.description, Response.StatusCode)

                End Using
            End Using
        End Using

    End Function

   ''' <summary>
   ''' Задача: прислать УРЛ для загрузки файла в облако Ды
   ''' </summary>
   ''' <param name="aLocalPath"></param>
   ''' <param name="aSavePathParam"></param>
   ''' <param name="aOverwrite"></param>
   ''' <returns></returns>
    Public Async Function GetLink2UploadFileAsync(aLocalPath As String, aSavePathParam As String, aOverwrite As Boolean) As Task(Of JSONLink)

        ' This overload sends a copy request to the same QA.L(1747) address as CopyMove_Async,
        ' with the copy flag fixed to True. The destination is the parent directory of aLocalPath
        ' with QA.L(1725) replaced by QA.L(1503), then QA.L(1503), then aSavePathParam. If the
        ' path has no parent, GetDirectoryName returns Nothing and the Replace call throws.
        Dim dic = New Dictionary(Of String, String) From {
            {QA.L(1494), ToStr(aLocalPath)},
            {QA.L(840), System.IO.Path.GetDirectoryName(ToStr(aLocalPath)).Replace(QA.L(1725), QA.L(1503)) & QA.L(1503) & aSavePathParam},
            {QA.L(978), True},
            {QA.L(1118), QA.L(1728)}
        }

        Using Client As New System.Net.Http.HttpClient()

            Client.DefaultRequestHeaders.Add(QA.L(800), (QA.L(827) & authToken))

            Dim request = New HttpRequestMessage() With {
               .RequestUri = New Uri(QA.L(1747) & YdXutilities.AsQueryString(dic)),
                .Method = HttpMethod.Post
                }

            Using Response As HttpResponseMessage = Await Client.SendAsync(request, HttpCompletionOption.ResponseContentRead).ConfigureAwait(False)

                Using HttpContent As HttpContent = Response.Content
                    Dim Sresult As String = Await HttpContent.ReadAsStringAsync

                    Dim link = JsonConvert.DeserializeObject(Of JSONLink)(Sresult)

                    ' As in CopyMove_Async, a 201 reply returns the link without a JobID.
                    If Response.StatusCode = HttpStatusCode.Created Then
                        link.JSON = Newtonsoft.Json.Linq.JToken.Parse(Sresult)

                        link.Success = True
                        Return link
                    End If

                    ' On 202 the operation runs in the background, and href becomes JobID for
                    ' tracking.
                    If Response.StatusCode = HttpStatusCode.Accepted Then
                        link.JSON = Newtonsoft.Json.Linq.JToken.Parse(Sresult)
                        link.Success = True
                        link.JobID = link.href
                        Return link
                    End If

                    ' Any other status throws with the description parsed from the body.
                    Throw ExceptionCls.CreateException(link.description, Response.StatusCode)

                End Using
            End Using
        End Using

    End Function

#End Region

#End Region

End Class
