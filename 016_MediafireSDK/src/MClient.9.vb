' Wraps the remote folder and file info and link endpoints as async calls that return typed JSON
' results. Each method builds a parameter dictionary with the session token and json response
' format, appends it as a query string to APIbase plus an endpoint path, sends it with a fresh
' HttpClient, and reads the whole body as text. That text is deserialized into the result type
' before the status is checked. On success the result also gets the raw text parsed as a JToken;
' on any other status the deserialized error message and the status code go to
' ExceptionCls.CreateException. The multi-key variants pass a comma-joined key list through the
' same endpoints.
Imports System.Runtime.CompilerServices
Imports System.Security.Cryptography
Imports MediafireSDK.JSON

Partial Class MClient
    Implements IClient

#Region "GetStuff"

    'Only folderKey supported for now
    Public Async Function GetFolderMetadata(folderKey As String) As Task(Of JSON_GetFolderMetadata) Implements IClient.GetFolderMetadata
        Dim parameters As New Dictionary(Of String, String)
        ' session_token is read from authToken at call time, so every request uses whichever token
        ' the partial class currently holds.
        parameters.Add("session_token", authToken)
        parameters.Add("response_format", "json")
        parameters.Add("folder_key", folderKey)
        ' A new HttpClient is created and disposed for each call, and the nested Using blocks
        ' release the request, response and content once the result is returned or the exception
        ' is thrown.
        Using client As New Net.Http.HttpClient()
            Using requestObj As New Net.Http.HttpRequestMessage
                ' Parameters travel only in the query string, and the POST request carries no
                ' body.
                requestObj.RequestUri = New Uri(APIbase & "/folder/get_info.php" & FMutilities.AsQueryString(parameters))
                requestObj.Method = Net.Http.HttpMethod.Post
                ' ResponseContentRead makes SendAsync finish only after the full body is buffered,
                ' so the read below works on data already in memory; ConfigureAwait(False) lets
                ' the rest of the method run off the caller's context.
                Using response As Net.Http.HttpResponseMessage = Await client.SendAsync(requestObj, Net.Http.HttpCompletionOption.ResponseContentRead).ConfigureAwait(False)
                    Using content As Net.Http.HttpContent = response.Content
                        Dim responseText As String = Await content.ReadAsStringAsync()
                        Dim jsonSerializerSettings As New Newtonsoft.Json.JsonSerializerSettings()
                        jsonSerializerSettings.MissingMemberHandling = Newtonsoft.Json.MissingMemberHandling.Ignore
                        ' Deserializing before the status check lets the error branch read the
                        ' server's message from the same object. Ignore keeps unmapped JSON fields
                        ' from raising an error, but a body that is not JSON makes Json.NET throw
                        ' here rather than reaching the status exception.
                        Dim JSONObj As JSON_GetFolderMetadata = Newtonsoft.Json.JsonConvert.DeserializeObject(Of JSON_GetFolderMetadata)(responseText, jsonSerializerSettings)
                        If response.StatusCode = System.Net.HttpStatusCode.OK Then
                            ' The raw response is also kept as a JToken so callers can reach
                            ' fields the typed class does not map.
                            JSONObj.JSON = Newtonsoft.Json.Linq.JToken.Parse(responseText)
                            Return JSONObj
                        Else
                            ' Any status other than 200, including other 2xx codes, ends here with
                            ' the server's error message and the status code.
                            Throw ExceptionCls.CreateException(JSONObj.response._ErrorMessage, response.StatusCode)
                        End If
                    End Using
                End Using
            End Using
        End Using
    End Function

    'Only fileKey supported for now
    Public Async Function GetFileMetadata(fileKey As String) As Task(Of JSON_GetFileMetadata) Implements IClient.GetFileMetadata
        Dim parameters As New Dictionary(Of String, String)
        parameters.Add("session_token", authToken)
        parameters.Add("response_format", "json")
        ' quick_key takes a single file key here; GetFileMetadata_Multi puts the joined key list
        ' in the same parameter.
        parameters.Add("quick_key", fileKey)
        Using client As New Net.Http.HttpClient()
            Using requestObj As New Net.Http.HttpRequestMessage
                requestObj.RequestUri = New Uri(APIbase & "/file/get_info.php" & FMutilities.AsQueryString(parameters))
                requestObj.Method = Net.Http.HttpMethod.Post
                Using response As Net.Http.HttpResponseMessage = Await client.SendAsync(requestObj, Net.Http.HttpCompletionOption.ResponseContentRead).ConfigureAwait(False)
                    Using content As Net.Http.HttpContent = response.Content
                        Dim responseText As String = Await content.ReadAsStringAsync()
                        Dim jsonSerializerSettings As New Newtonsoft.Json.JsonSerializerSettings()
                        jsonSerializerSettings.MissingMemberHandling = Newtonsoft.Json.MissingMemberHandling.Ignore
                        Dim JSONObj As JSON_GetFileMetadata = Newtonsoft.Json.JsonConvert.DeserializeObject(Of JSON_GetFileMetadata)(responseText, jsonSerializerSettings)
                        If response.StatusCode = System.Net.HttpStatusCode.OK Then
                            JSONObj.JSON = Newtonsoft.Json.Linq.JToken.Parse(responseText)
                            Return JSONObj
                        Else
                            ' Errors follow the same path as in GetFolderMetadata: the message
                            ' comes from the body deserialized above.
                            Throw ExceptionCls.CreateException(JSONObj.response._ErrorMessage, response.StatusCode)
                        End If
                    End Using
                End Using
            End Using
        End Using
    End Function


    'Only fileKeys supported for now
    Public Async Function GetFileMetadata_Multi(fileKeys As IEnumerable(Of String)) As Task(Of JSON_GetFileMetadata) Implements IClient.GetFileMetadata_Multi
        Dim parameters As New Dictionary(Of String, String)
        parameters.Add("session_token", authToken)
        parameters.Add("response_format", "json")
        ' The keys are joined with commas, so {"k1","k2","k3"} becomes "k1,k2,k3". The list is
        ' sent as one quick_key to the same get_info endpoint, and one result object covers all
        ' the keys.
        parameters.Add("quick_key", String.Join(",", fileKeys))
        Using client As New Net.Http.HttpClient()
            Using requestObj As New Net.Http.HttpRequestMessage
                requestObj.RequestUri = New Uri(APIbase & "/file/get_info.php" & FMutilities.AsQueryString(parameters))
                requestObj.Method = Net.Http.HttpMethod.Post
                Using response As Net.Http.HttpResponseMessage = Await client.SendAsync(requestObj, Net.Http.HttpCompletionOption.ResponseContentRead).ConfigureAwait(False)
                    Using content As Net.Http.HttpContent = response.Content
                        Dim responseText As String = Await content.ReadAsStringAsync()
                        Dim jsonSerializerSettings As New Newtonsoft.Json.JsonSerializerSettings()
                        jsonSerializerSettings.MissingMemberHandling = Newtonsoft.Json.MissingMemberHandling.Ignore
                        Dim JSONObj As JSON_GetFileMetadata = Newtonsoft.Json.JsonConvert.DeserializeObject(Of JSON_GetFileMetadata)(responseText, jsonSerializerSettings)
                        If response.StatusCode = System.Net.HttpStatusCode.OK Then
                            JSONObj.JSON = Newtonsoft.Json.Linq.JToken.Parse(responseText)
                            Return JSONObj
                        Else
                            ' A failure for the batch throws once, with no per-key breakdown.
                            Throw ExceptionCls.CreateException(JSONObj.response._ErrorMessage, response.StatusCode)
                        End If
                    End Using
                End Using
            End Using
        End Using
    End Function

    'Only fileKey supported for now
    Public Async Function GetFileLinks(fileKey As String, Optional sourceSpecific As Byte? = Nothing) As Task(Of JSON_GetFileLinks) Implements IClient.GetFileLinks
        Dim parameters As New Dictionary(Of String, String)
        parameters.Add("session_token", authToken)
        parameters.Add("response_format", "json")
        parameters.Add("quick_key", fileKey)
        ' When sourceSpecific has a value, its number becomes the text, so 2 gives "2". Otherwise
        ' link_type is added with Nothing and left to AsQueryString to handle.
        parameters.Add("link_type", If(sourceSpecific.HasValue, sourceSpecific.ToString, Nothing))
        Using client As New Net.Http.HttpClient()
            Using requestObj As New Net.Http.HttpRequestMessage
                requestObj.RequestUri = New Uri(APIbase & "/file/get_links.php" & FMutilities.AsQueryString(parameters))
                requestObj.Method = Net.Http.HttpMethod.Post
                Using response As Net.Http.HttpResponseMessage = Await client.SendAsync(requestObj, Net.Http.HttpCompletionOption.ResponseContentRead).ConfigureAwait(False)
                    Using content As Net.Http.HttpContent = response.Content
                        Dim responseText As String = Await content.ReadAsStringAsync()
                        Dim jsonSerializerSettings As New Newtonsoft.Json.JsonSerializerSettings()
                        jsonSerializerSettings.MissingMemberHandling = Newtonsoft.Json.MissingMemberHandling.Ignore
                        Dim JSONObj As JSON_GetFileLinks = Newtonsoft.Json.JsonConvert.DeserializeObject(Of JSON_GetFileLinks)(responseText, jsonSerializerSettings)
                        If response.StatusCode = System.Net.HttpStatusCode.OK Then
                            JSONObj.JSON = Newtonsoft.Json.Linq.JToken.Parse(responseText)
                            Return JSONObj
                        Else
                            ' Same status rule as the metadata calls: only 200 returns a result.
                            Throw ExceptionCls.CreateException(JSONObj.response._ErrorMessage, response.StatusCode)
                        End If
                    End Using
                End Using
            End Using
        End Using
    End Function

    'Only fileKeys supported for now
    Public Async Function GetFileLinks_Multi(fileKeys As IEnumerable(Of String), Optional sourceSpecific As Byte? = Nothing) As Task(Of JSON_GetFileLinks) Implements IClient.GetFileLinks_Multi
        ' Reuses GetFileLinks with the comma-joined keys, so request building, parsing and error
        ' handling match the single-key call, including the optional link type.
        Dim JSONObj As JSON_GetFileLinks = Await GetFileLinks(String.Join(",", fileKeys), sourceSpecific)
        Return JSONObj
    End Function

    ''' <summary>
    ''' Fetches file data with a GET request built from the session, format and quick_key parameters
    ''' plus the flag and value arguments. It then parses and checks the response in the same way as
    ''' GetFileMetadata.
    ''' </summary>
    Public Async Function GetFileMetadataEx(fileKey As String, flag As Boolean?, value As String) As Task(Of JSON_GetFileMetadata)
        Dim parameters As New Dictionary(Of String, String)
        parameters.Add("session_token", authToken)
        parameters.Add("response_format", "json")
        parameters.Add("quick_key", fileKey)
        ' flag is added only when it has a value; CStr turns it into "True" or "False".
        If flag.HasValue Then
            parameters.Add("", CStr(flag))
        End If
        parameters.Add("", value)
        Using client As New Net.Http.HttpClient()
            Using requestObj As New Net.Http.HttpRequestMessage
                requestObj.RequestUri = New Uri(APIbase & "" & FMutilities.AsQueryString(parameters))
                ' Unlike the other methods here, this request uses GET.
                requestObj.Method = Net.Http.HttpMethod.Get
                Using response As Net.Http.HttpResponseMessage = Await client.SendAsync(requestObj, Net.Http.HttpCompletionOption.ResponseContentRead).ConfigureAwait(False)
                    Using content As Net.Http.HttpContent = response.Content
                        Dim responseText As String = Await content.ReadAsStringAsync()
                        Dim jsonSerializerSettings As New Newtonsoft.Json.JsonSerializerSettings()
                        jsonSerializerSettings.MissingMemberHandling = Newtonsoft.Json.MissingMemberHandling.Ignore
                        Dim JSONObj As JSON_GetFileMetadata = Newtonsoft.Json.JsonConvert.DeserializeObject(Of JSON_GetFileMetadata)(responseText, jsonSerializerSettings)
                        If response.StatusCode = System.Net.HttpStatusCode.OK Then
                            ' As elsewhere, the parsed JToken is attached only on a 200 response.
                            JSONObj.JSON = Newtonsoft.Json.Linq.JToken.Parse(responseText)
                            Return JSONObj
                        Else
                            Throw ExceptionCls.CreateException(JSONObj.response._ErrorMessage, response.StatusCode)
                        End If
                    End Using
                End Using
            End Using
        End Using
    End Function

#End Region

End Class
