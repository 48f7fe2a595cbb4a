' Wraps list-style HTTP calls to a remote file service. Each method builds its own HttpClient,
' posts to ApiEndpoint.BaseUrl with an authorization header built from AccessToken, and turns the
' reply into a typed JSON result. The folder methods fill a ListFolderArg from their parameters
' and serialize it with Newtonsoft.Json as a UTF-8 request body, while ListAllFiles posts with no
' body. Every success path deserializes the buffered response text and also stores the parsed
' JToken on the result's JSON property. Every failure path throws an exception built by
' ExceptionCls.CreateException.
Imports dropboxSDK.dropNet
Imports dropboxSDK.JSON
Imports dropboxSDK.PARAMETERS
Imports System.IO
Imports System.Text
Imports System.Net.Http
Imports Newtonsoft.Json
Imports Newtonsoft.Json.Linq

Partial Public Class List

   Implements IList

#Region "Fields "

#End Region

#Region " Constructors "
   Public Sub New()

   End Sub
#End Region

   ''' <summary>
   ''' Posts a request without a body and returns the listing as JSON_ListAllFiles; a non-success
   ''' status always becomes an exception carrying the error tag and the numeric status code.
   ''' </summary>
   Public Async Function ListAllFiles() As Task(Of JSON_ListAllFiles)
      Using client As New HttpClient()
         ' The header is added to a fresh client on each call, so a changed AccessToken takes
         ' effect on the next call, and the client is disposed when the Using block ends.
         client.DefaultRequestHeaders.Add("", "" & AccessToken)
         Dim request As New HttpRequestMessage()
         request.RequestUri = New Uri(ApiEndpoint.BaseUrl & "")
         request.Method = HttpMethod.Post
         ' ResponseContentRead buffers the whole body before SendAsync completes, so the later
         ' read does not wait on the network; ConfigureAwait(False) lets the continuation run off
         ' the caller's synchronization context.
         Using response As HttpResponseMessage = Await client.SendAsync(request, HttpCompletionOption.ResponseContentRead).ConfigureAwait(False)
            Using content As HttpContent = response.Content
               ' The body is read before the status check because both the success branch and the
               ' error branch deserialize the same text.
               Dim result As String = Await content.ReadAsStringAsync()
               If response.IsSuccessStatusCode Then
                  Dim files As JSON_ListAllFiles = JsonConvert.DeserializeObject(Of JSON_ListAllFiles)(result)
                  ' Keeping the raw token beside the typed object lets callers reach fields that
                  ' the typed class does not map.
                  files.JSON = JToken.Parse(result)
                  Return files
               End If
               Dim errors As JSON_ListAllFiles_ERRORS = JsonConvert.DeserializeObject(Of JSON_ListAllFiles_ERRORS)(result)
               ' Reached only on a non-success status; CInt on the status enum gives its number,
               ' e.g. 409, which is passed as the string "409".
               Throw ExceptionCls.CreateException(errors.error.tag, CStr(CInt(response.StatusCode)))
            End Using
         End Using
      End Using
   End Function

   ''' <summary>
   ''' Lists one folder; limit arrives as a string and is converted with CInt, which throws
   ''' InvalidCastException before anything is sent if it is not numeric, e.g. "abc".
   ''' </summary>
   Public Async Function ListFolder(path As String, recursive As Boolean, includeMediaInfo As Boolean, includeDeleted As Boolean, includeSharedMembers As Boolean, includeMountedFolders As Boolean, limit As String) As Task(Of JSON_ListFolderResult)
      Using client As New HttpClient()
         client.DefaultRequestHeaders.Add("", "" & AccessToken)
         client.DefaultRequestHeaders.TryAddWithoutValidation("", "")
         Dim request As New HttpRequestMessage()
         request.RequestUri = New Uri(ApiEndpoint.BaseUrl & "")
         request.Method = HttpMethod.Post
         Dim args As New ListFolderArg()
         ' The path passes through NormalizePath before it is stored, and CStr converts whatever
         ' that call returns to a string.
         args.Z = CStr(NormalizePath(path))
         args.H = recursive
         args.Y = includeMediaInfo
         args.B = includeDeleted
         args.R = includeSharedMembers
         args.U = includeMountedFolders
         args.F = CInt(limit)
         Dim body As ListFolderArg = args
         Dim requestContent As New StringContent(JsonConvert.SerializeObject(body), Encoding.UTF8, "")
         request.Content = requestContent
         Using response As HttpResponseMessage = Await client.SendAsync(request, HttpCompletionOption.ResponseContentRead).ConfigureAwait(False)
            Using content As HttpContent = response.Content
               Dim result As String = Await content.ReadAsStringAsync()
               If response.IsSuccessStatusCode Then
                  Dim folder As JSON_ListFolderResult = JsonConvert.DeserializeObject(Of JSON_ListFolderResult)(result)
                  folder.JSON = JToken.Parse(result)
                  Return folder
               End If
               ' A body that lacks the checked text is thrown as-is with the numeric status code;
               ' only otherwise is it parsed into JSON_ERRORS, whose summary and reason become the
               ' exception.
               If Not result.Contains("") Then Throw ExceptionCls.CreateException(result, CStr(CInt(response.StatusCode)))
               Dim errors As JSON_ERRORS = JsonConvert.DeserializeObject(Of JSON_ERRORS)(result)
               Throw ExceptionCls.CreateException(errors.error_summary, errors.ErrorReason.Reason.ToString())
            End Using
         End Using
      End Using
   End Function

   ''' <summary>
   ''' Lists the root folder; unlike ListFolder, it takes limit as an Integer, so no string
   ''' conversion can fail here.
   ''' </summary>
   Public Async Function ListRootFolder(includeMediaInfo As Boolean, includeDeleted As Boolean, includeSharedMembers As Boolean, includeMountedFolders As Boolean, limit As Integer) As Task(Of JSON_ListFolderResult)
      Using client As New HttpClient()
         client.DefaultRequestHeaders.Add("", "" & AccessToken)
         client.DefaultRequestHeaders.TryAddWithoutValidation("", "")
         Dim request As New HttpRequestMessage()
         request.RequestUri = New Uri(ApiEndpoint.BaseUrl & "")
         request.Method = HttpMethod.Post
         Dim args As New ListFolderArg()
         ' The root is requested with an empty path and with recursion forced off, whatever the
         ' caller passes.
         args.Z = String.Empty
         args.H = False
         args.Y = includeMediaInfo
         args.B = includeDeleted
         args.R = includeSharedMembers
         args.U = includeMountedFolders
         args.F = limit
         Dim body As ListFolderArg = args
         Dim requestContent As New StringContent(JsonConvert.SerializeObject(body), Encoding.UTF8, "")
         request.Content = requestContent
         Using response As HttpResponseMessage = Await client.SendAsync(request, HttpCompletionOption.ResponseContentRead).ConfigureAwait(False)
            Using content As HttpContent = response.Content
               Dim result As String = Await content.ReadAsStringAsync()
               If response.IsSuccessStatusCode Then
                  Dim folder As JSON_ListFolderResult = JsonConvert.DeserializeObject(Of JSON_ListFolderResult)(result)
                  folder.JSON = JToken.Parse(result)
                  Return folder
               End If
               If Not result.Contains("") Then Throw ExceptionCls.CreateException(result, CStr(CInt(response.StatusCode)))
               Dim errors As JSON_ERRORS = JsonConvert.DeserializeObject(Of JSON_ERRORS)(result)
               Throw ExceptionCls.CreateException(errors.error_summary, errors.ErrorReason.Reason.ToString())
            End Using
         End Using
      End Using
   End Function

   ''' <summary>
   ''' Sends the same kind of request as ListFolder, but first rewrites the path according to
   ''' pathMode and reads the result as JSON_LatestUploadedOrModifiedIntoFolder.
   ''' </summary>
   Public Async Function LatestUploadedOrModifiedIntoFolder(path As String, pathMode As PathType, recursive As Boolean, includeMediaInfo As Boolean, includeDeleted As Boolean, includeSharedMembers As Boolean, includeMountedFolders As Boolean, limit As String) As Task(Of JSON_LatestUploadedOrModifiedIntoFolder)
      Using client As New HttpClient()
         client.DefaultRequestHeaders.Add("", "" & AccessToken)
         client.DefaultRequestHeaders.TryAddWithoutValidation("", "")
         Dim request As New HttpRequestMessage()
         request.RequestUri = New Uri(ApiEndpoint.BaseUrl & "")
         request.Method = HttpMethod.Post
         ' For PathType.path, trailing slashes are removed, so "/Photos/" becomes "/Photos". For
         ' id and rev, the enum name is prefixed through the literal between them and every
         ' leading "i" or "r" is trimmed, so "iabc" ends in "abc". Any other mode leaves path
         ' unchanged.
         Select Case pathMode
            Case PathType.path
               path = path.TrimEnd("/"c)
            Case PathType.id
               path = pathMode.ToString() & "" & path.TrimStart("i"c)
            Case PathType.rev
               path = pathMode.ToString() & "" & path.TrimStart("r"c)
         End Select
         Dim args As New ListFolderArg()
         args.Z = path
         args.H = recursive
         args.Y = includeMediaInfo
         args.B = includeDeleted
         args.R = includeSharedMembers
         args.U = includeMountedFolders
         args.F = CInt(limit)
         Dim body As ListFolderArg = args
         Dim requestContent As New StringContent(JsonConvert.SerializeObject(body), Encoding.UTF8, "")
         request.Content = requestContent
         Using response As HttpResponseMessage = Await client.SendAsync(request, HttpCompletionOption.ResponseContentRead).ConfigureAwait(False)
            Using content As HttpContent = response.Content
               Dim result As String = Await content.ReadAsStringAsync()
               If response.IsSuccessStatusCode Then
                  Dim latest As JSON_LatestUploadedOrModifiedIntoFolder = JsonConvert.DeserializeObject(Of JSON_LatestUploadedOrModifiedIntoFolder)(result)
                  latest.JSON = JToken.Parse(result)
                  Return latest
               End If
               ' The error handling matches ListFolder: a raw-body exception with the status code,
               ' or a parsed summary and reason.
               If Not result.Contains("") Then Throw ExceptionCls.CreateException(result, CStr(CInt(response.StatusCode)))
               Dim errors As JSON_ERRORS = JsonConvert.DeserializeObject(Of JSON_ERRORS)(result)
               Throw ExceptionCls.CreateException(errors.error_summary, errors.ErrorReason.Reason.ToString())
            End Using
         End Using
      End Using
   End Function

End Class
