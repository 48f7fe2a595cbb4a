' Tells whether a resource exists on Yandex.Disk by asking for its metadata with nearly the same
' query as GetFileInfoAsync and using only the reply's status code.
Imports System.Net
Imports System.Net.Http
Imports Newtonsoft.Json
Imports System.Web

''' <summary>
''' Поддерживает запросы к Яндекс.Диск
''' </summary>

Partial Public Class YClient

    ''' <summary>
    ''' Проверка существования файла.
    ''' </summary>
    ''' <param name="path">Путь к проверяемому файлу</param>
    ''' <returns></returns>
    Public Async Function isExistsFileAsync(path As String) As Task(Of Boolean)
        Dim djson As New Dictionary(Of String, String)

        djson.Add("path", ToStr(path))
        djson.Add("sort", "path")
        ' The Integer and Boolean values become "1", "0" and "True" when stored in the string
        ' dictionary.
        djson.Add("limit", 1)
        djson.Add("offset", 0)
        djson.Add("preview_crop", True)
        djson.Add("fields", "path")

        Using w As New HttpClient
            w.DefaultRequestHeaders.Add("Authorization", "OAuth " & authToken)

            Dim request As New HttpRequestMessage()
            request.RequestUri = New Uri(APIbase & "/resources/?" & djson.AsQueryString())
            request.Method = HttpMethod.[Get]

            Using w2 = Await w.SendAsync(request, HttpCompletionOption.ResponseContentRead).ConfigureAwait(False)

                Using h = w2.Content
                    Dim JSONstr As String = Await h.ReadAsStringAsync()

                    ' The body is read, but only the status decides the result: 200 gives True and
                    ' 404 gives False, so a missing resource is not an error, while other failures
                    ' still throw.
                    If w2.StatusCode = HttpStatusCode.OK Then
                        Dim D = w2.EnsureSuccessStatusCode()
                        Return True
                    ElseIf w2.StatusCode = HttpStatusCode.NotFound Then
                        Return False
                    Else
                        Throw ExceptionCls.CreateException(w2.StatusCode, w2.StatusCode)
                    End If
                End Using
            End Using

        End Using

    End Function

End Class
