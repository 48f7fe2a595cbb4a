' Builds a request to the MediaFire folder get_content endpoint and returns the folder listing as
' a typed object. The caller supplies a folder key, a content type, paging values and optional
' filter or order settings. These become query parameters, the request is sent, and the JSON reply
' is deserialized into JSON_ListFolder. On HTTP 200 the raw parsed reply is attached to the
' result. Any other status raises an exception carrying the reply's error message and the numeric
' status code.
Imports System.Net
Imports System.Net.Http
Imports Newtonsoft.Json
Imports Newtonsoft.Json.Linq

Namespace CalneLin
Partial Public Class mediafireAPI

    Private Const MEDIAFIRE_FOLDER_GETCONTENT_URI = "https://www.mediafire.com/api/1.5/folder/get_content.php"

#Region "Folder Content"
    ''' <summary>
    ''' Only the filter and order pair that matches content_type is sent, and the other pair is
    ''' ignored. chunk and chunk_size are passed through unchanged as paging values.
    ''' </summary>
    Public Shared Async Function Folder_GetContent(folder_key As String, content_type As Get_Type, chunk As Integer, chunk_size As Integer,
                                                   Optional filesFilterValue As Nullable(Of FilesFilter) = Nothing,
                                                   Optional filesOrderByValue As Nullable(Of FilesOrderBy) = Nothing,
                                                   Optional foldersFilterValue As Nullable(Of FoldersFilter) = Nothing,
                                                   Optional foldersOrderByValue As Nullable(Of FoldersOrderBy) = Nothing) As Task(Of JSON.JSON_ListFolder)

        Dim params As New Dictionary(Of String, String)
        params.Add("folder_key", folder_key)
        params.Add("content_type", content_type.ToString())

        If content_type = Get_Type.files Then
            ' ToString on a Nullable that has a value gives the enum member's name, and that name
            ' is sent as the parameter value.
            If filesFilterValue.HasValue Then params.Add("filter", filesFilterValue.ToString())
            If filesOrderByValue.HasValue Then params.Add("order_by", filesOrderByValue.ToString())
        ElseIf content_type = Get_Type.folders Then
            If foldersFilterValue.HasValue Then params.Add("filter", foldersFilterValue.ToString())
            If foldersOrderByValue.HasValue Then params.Add("order_by", foldersOrderByValue.ToString())
        End If

        params.Add("chunk", CStr(chunk))
        params.Add("chunk_size", CStr(chunk_size))
        ' These two values are fixed for every call, so the reply is always JSON that the
        ' deserializer below can read.
        params.Add("details", "yes")
        params.Add("response_format", "json")

        Using client As New HttpClient()
            Dim request = New HttpRequestMessage()
            ' All parameters go in the URI query string even though the method is POST, and no
            ' body is sent.
            request.RequestUri = New Uri(MEDIAFIRE_FOLDER_GETCONTENT_URI & AsQueryString(params))
            request.Method = HttpMethod.Post

            Using response = Await client.SendAsync(request, HttpCompletionOption.ResponseContentRead).ConfigureAwait(False)
                Using content = response.Content
                    Dim responseText = Await content.ReadAsStringAsync()
                    ' Deserialization runs before the status check so the error branch can read
                    ' the error message from the same object.
                    Dim result = JsonConvert.DeserializeObject(Of JSON.JSON_ListFolder)(responseText)

                    If response.StatusCode = HttpStatusCode.OK Then
                        ' The text is parsed a second time into a JToken so the full raw reply is
                        ' kept next to the typed fields.
                        result.JSON = JToken.Parse(responseText)
                        Return result
                    End If

                    ' The status code is passed as its numeric text, so 403 becomes "403".
                    Throw ExceptionCls.CreateException(result.response.ErrorMessage, CStr(CInt(response.StatusCode)))
                End Using
            End Using
        End Using

    End Function
#End Region

End Class
End Namespace
