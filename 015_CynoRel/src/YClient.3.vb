' Wraps four Yandex.Disk REST calls (resource metadata, operation status, move and delete), and
' each is built the same way. Query parameters go into a string dictionary, a new HttpClient
' carries an OAuth header taken from the shared authToken field, and one request goes to an
' address under APIbase or to a link the caller supplies. Success is decided by the status code
' alone, and any other code becomes an exception from ExceptionCls.CreateException. A move that
' the server finishes later returns a link in JobID, which GetOperationStatusAsync can then poll.
Imports System.Net
Imports System.Net.Http
Imports Newtonsoft.Json
Imports Newtonsoft.Json.Linq
Imports System.Web

''' <summary>
''' Поддерживает запросы к Яндекс.Диск
''' </summary>

Partial Public Class YClient
    Implements IClient

#Region "GET requests"

    ''' <summary>
    ''' Получение метаинформации о ресурсе
    ''' </summary>
    ''' <param name="FilePath">Путь к ресурсу на Диске</param>
    ''' <param name="preview_crop">Обрезать ли превью</param>
    ''' <param name="preview_size">Размер превью</param>
    ''' <returns></returns>
    Public Async Function GetFileInfoAsync(FilePath As String, preview_crop As Boolean, preview_size As String) As Task(Of JSONyandex.JSONFilesandFolders)
        ' Values go into a string dictionary, so the Integer and Boolean arguments below are
        ' converted by Visual Basic rules: 1 becomes "1" and True becomes "True".
        Dim djson As New Dictionary(Of String, String)

        djson.Add("path", ToStr(FilePath))
        djson.Add("limit", 1)
        djson.Add("offset", 0)
        djson.Add("preview_crop", preview_crop)
        djson.Add("preview_size", preview_size)
        djson.Add("fields", "path")

        Using w As New HttpClient
            w.DefaultRequestHeaders.Add("Authorization", "OAuth " & authToken)

            Dim request As New HttpRequestMessage()
            request.RequestUri = New Uri(APIbase & "/resources/?" & djson.AsQueryString())
            request.Method = HttpMethod.[Get]

            ' ResponseContentRead makes SendAsync wait until the whole body is buffered, so the
            ' later ReadAsStringAsync reads from memory; ConfigureAwait(False) applies to this
            ' await only.
            Using w2 = Await w.SendAsync(request, HttpCompletionOption.ResponseContentRead).ConfigureAwait(False)

                Using h = w2.Content
                    Dim JSONstr As String = Await h.ReadAsStringAsync()
                    ' The body is deserialized before the status check so that, on failure, the
                    ' description field of the error reply can be passed to the exception.
                    Dim JSONrez = JsonConvert.DeserializeObject(Of JSONyandex.JSONFilesandFolders)(JSONstr)
                    If w2.StatusCode = HttpStatusCode.OK Then
                        ' Keeps the full parsed reply in JSON alongside the typed fields, and does
                        ' so only for a 200 reply.
                        JSONrez.JSON = JToken.Parse(JSONstr)
                        Return JSONrez
                    End If
                    Throw ExceptionCls.CreateException(JSONrez.description, w2.StatusCode)
                End Using
            End Using

        End Using

    End Function

    ''' <summary>
    ''' Получение статуса операции
    ''' </summary>
    ''' <param name="href">Ссылка на операцию</param>
    ''' <returns></returns>
    Public Async Function GetOperationStatusAsync(href As String) As Task(Of JSONyandex.JSON_CopyingMovingDeletingUrluploadingOperationStatus)

        Using w As New HttpClient
            w.DefaultRequestHeaders.Add("Authorization", "OAuth " & authToken)

            Dim request As New HttpRequestMessage()
            ' href is used as the whole address rather than appended to APIbase, so it must be an
            ' absolute URI, such as the JobID from MoveFileAsync; a relative string makes the Uri
            ' constructor throw.
            request.RequestUri = New Uri(href)

            request.Method = HttpMethod.Get

            Using w2 = Await w.SendAsync(request, HttpCompletionOption.ResponseContentRead).ConfigureAwait(False)

                Using h = w2.Content
                    Dim JSONstr As String = Await h.ReadAsStringAsync()
                    Dim JSONrez = JsonConvert.DeserializeObject(Of JSONyandex.JSON_CopyingMovingDeletingUrluploadingOperationStatus)(JSONstr)
                    If w2.StatusCode = HttpStatusCode.OK Then
                        JSONrez.JSON = JToken.Parse(JSONstr)
                        Return JSONrez
                    End If
                    Throw ExceptionCls.CreateException(w2.StatusCode, w2.StatusCode)
                End Using
            End Using

        End Using

    End Function
#End Region

#Region "POST requests"

    ''' <summary>
    ''' Перемещение ресурса
    ''' </summary>
    ''' <param name="path">Путь к перемещаемому ресурсу</param>
    ''' <param name="FilePath">Путь к папке нового расположения ресурса</param>
    ''' <param name="FileName">Имя ресурса в новом расположении</param>
    ''' <param name="ForcedReplacement">Перезаписывать ли существующий ресурс</param>
    ''' <returns></returns>
    Public Async Function MoveFileAsync(path As String, FilePath As String, FileName As String, ForcedReplacement As Boolean) As Task(Of JSONyandex.JSONLink)
        Dim djson As New Dictionary(Of String, String)

        djson.Add("from", ToStr(path))
        ' The target folder and name are joined with exactly one slash: "disk:/a/" with "b.txt"
        ' trims to "disk:/a" and gives "disk:/a/b.txt", and "disk:/a" gives the same result.
        djson.Add("path", ToStr(FilePath).TrimEnd("/"c) & "/" & FileName)
        djson.Add("sort", "name")
        djson.Add("overwrite", ForcedReplacement)

        Using w As New HttpClient
            w.DefaultRequestHeaders.Add("Authorization", "OAuth " & authToken)

            Dim request As New HttpRequestMessage()
            request.RequestUri = New Uri(APIbase & "/resources/move?" & djson.AsQueryString())
            request.Method = HttpMethod.[Post]

            Using w2 = Await w.SendAsync(request, HttpCompletionOption.ResponseContentRead).ConfigureAwait(False)

                Using h = w2.Content
                    Dim JSONstr As String = Await h.ReadAsStringAsync()
                    Dim JSONrez = JsonConvert.DeserializeObject(Of JSONyandex.JSONLink)(JSONstr)

                    ' Created means the move is finished. Accepted means the server will finish it
                    ' later, so the href from the reply is copied to JobID for polling with
                    ' GetOperationStatusAsync. Both cases set Success, and every other code
                    ' throws.
                    If w2.StatusCode = HttpStatusCode.Created Then
                        JSONrez.JSON = JToken.Parse(JSONstr)
                        JSONrez.Success = True
                        Return JSONrez
                    ElseIf w2.StatusCode = HttpStatusCode.Accepted Then
                        JSONrez.JSON = JToken.Parse(JSONstr)
                        JSONrez.Success = True
                        JSONrez.JobID = JSONrez.href
                        Return JSONrez
                    Else
                        Throw ExceptionCls.CreateException(JSONrez.description, w2.StatusCode)
                    End If
                End Using

            End Using
        End Using

    End Function

#End Region

#Region "DELETE requests"

    ''' <summary>
    ''' Удаление ресурса
    ''' </summary>
    ''' <param name="path">Путь к ресурсу на Диске</param>
    ''' <param name="FileSort">Сортировка</param>
    ''' <returns></returns>
    Public Async Function DeleteResourceAsync(path As String, FileSort As eFileSort) As Task(Of JSONyandex.JSONLink)
        Dim djson As New Dictionary(Of String, String)

        ' The path is sent as given, without the ToStr conversion that the other methods apply.
        djson.Add("path", path)
        djson.Add("force_async", "false")
        ' The sort value is the enum member's name, produced by ToString.
        djson.Add("sort", FileSort.ToString())

        Using w As New HttpClient
            w.DefaultRequestHeaders.Add("Authorization", "OAuth " & authToken)

            Dim request As New HttpRequestMessage()
            request.RequestUri = New Uri(APIbase & "/resources?" & djson.AsQueryString())

            request.Method = HttpMethod.Delete

            Using w2 = Await w.SendAsync(request, HttpCompletionOption.ResponseContentRead).ConfigureAwait(False)

                Using h = w2.Content
                    ' A 204 reply returns a new JSONLink with only Success set and without reading
                    ' the body, so JSON and the other fields stay at their defaults.
                    If w2.StatusCode = HttpStatusCode.NoContent Then
                        Dim Deleted As New JSONyandex.JSONLink With {.Success = True}
                        Return Deleted
                    End If

                    ' Every other status reaches this point and throws, including 202 and 200,
                    ' after the error reply is parsed for its description.
                    Dim JSONstr As String = Await h.ReadAsStringAsync()
                    Dim JSONrez = JsonConvert.DeserializeObject(Of JSONyandex.JSONLink)(JSONstr)
                    Throw ExceptionCls.CreateException(JSONrez.description, w2.StatusCode)
                End Using
            End Using

        End Using

    End Function

#End Region
End Class
