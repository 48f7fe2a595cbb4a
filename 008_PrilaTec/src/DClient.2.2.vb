' Calls a REST API with JSON requests and turns the replies into typed result objects. Each call
' builds a fresh HttpClient that sends the class's authToken in the X-Sds-Auth-Token header and
' targets a path under APIbase, so both values must be set before any call. The whole body is read
' and deserialized, and the raw text is attached as a JToken. Accepted status codes return the
' object, while other codes throw through ExceptionCls.CreateException with the server's error
' message and the numeric status. The nested private classes at the end are the request-body
' shapes that JsonConvert serializes.
Imports Newtonsoft.Json
Imports Newtonsoft.Json.Linq
Imports PrilaTec.JSON
Imports System.Net.Http
Imports System.Net
Imports System.Net.Http.Headers

Partial Public Class DClient
    Implements IClient

#Region "Default Client"

    Public Function UploadFile() As Boolean Implements IClient.UploadFile

    End Function
#End Region

#Region "GetFileDownloadUrl"
    ''' <summary>
    ''' Fragt die Download-Adresse einer Datei beim API-Server an.
    ''' </summary>
    ''' <param name="nodeId">Kennung der Datei</param>
    ''' <returns>Die Antwort des Servers mit der Download-Adresse.</returns>
    Public Async Function GetFileDownloadUrl(ByVal nodeId As Long) As Task(Of JSON.JSON_GetFileDownloadUrl)
        ' This assignment is process-wide, so it also sets the allowed protocol for every other
        ' ServicePointManager-based connection in the application.
        System.Net.ServicePointManager.SecurityProtocol = System.Net.SecurityProtocolType.Tls12

        ' The client lives only for this call and is disposed at the end of the Using, so the
        ' headers added to DefaultRequestHeaders affect only this one request.
        Using client = New HttpClient()
            client.DefaultRequestHeaders.Accept.Add(New MediaTypeWithQualityHeaderValue("application/json"))
            client.DefaultRequestHeaders.Add("X-Sds-Auth-Token", authToken)
            client.DefaultRequestHeaders.UserAgent.ParseAdd("SolnenexCA/2.0.0.11 (build 180)")
            ' Sends "Connection: close", so the underlying connection is dropped after the reply
            ' rather than kept for reuse.
            client.DefaultRequestHeaders.ConnectionClose = True
            ' With no timeout and no cancellation token, the await below waits until the server
            ' answers or the connection fails.
            client.Timeout = System.Threading.Timeout.InfiniteTimeSpan

            Dim request = New HttpRequestMessage With {
                .Method = System.Net.Http.HttpMethod.Post,
                .RequestUri = New Uri(APIbase + "/nodes/files/downloads")}

            ' With default Newtonsoft settings the property name becomes the JSON member, so
            ' nodeId 42 is sent as {"G":42}.
            Dim data = New DClient.FileDownloadUrlData With {.G = nodeId}
            Dim json_data As String = JsonConvert.SerializeObject(data)
            request.Content = New StringContent(json_data,
                                                System.Text.Encoding.UTF8,
                                                "application/json")
            ' ResponseContentRead buffers the full body before the await completes, and
            ' ConfigureAwait(False) lets the rest of the method resume on a thread-pool thread.
            Dim response = Await client.SendAsync(request, HttpCompletionOption.ResponseContentRead).ConfigureAwait(False)

            Using content As HttpContent = response.Content
                Dim result As String
                result = Await content.ReadAsStringAsync()

                ' The body is deserialized before the status is checked, so an error reply fills
                ' the same type and supplies _ErrorMessage; a body that is not valid JSON makes
                ' JsonConvert throw before the status is looked at.
                Dim JSON_GetFileDownloadUrl As JSON.JSON_GetFileDownloadUrl = JsonConvert.DeserializeObject(Of JSON.JSON_GetFileDownloadUrl)(result)
                ' IsSuccessStatusCode accepts any code from 200 to 299.
                If response.IsSuccessStatusCode Then
                    ' The text is parsed a second time into a JToken and kept next to the typed
                    ' fields, so callers can reach members the class does not map.
                    JSON_GetFileDownloadUrl.JSON = JToken.Parse(result)
                    Return JSON_GetFileDownloadUrl
                Else
                    ' The status is passed as its integer text, for example NotFound becomes
                    ' "404".
                    Throw ExceptionCls.CreateException(JSON_GetFileDownloadUrl._ErrorMessage, CStr(CInt(response.StatusCode)))
                End If
            End Using
        End Using
    End Function
#End Region

#Region "List Rooms"
    ''' <summary>
    ''' Listet die Räume eines Users auf
    ''' </summary>
    ''' <param name="ProjectID">Wert für den Parameter 'projectId'</param>
    ''' <param name="ParentID">Wert für den Parameter 'parentId'</param>
    ''' <param name="Limit">
    ''' Anzahl der maximal zurückzugebenden Einträge
    ''' </param>
    ''' <param name="Offset">
    ''' Gibt an ab welcher Raumnummer die Rückgabeliste gefüllt wird.
    ''' </param>
    ''' <returns></returns>
    Public Async Function ListRooms(ByVal ProjectID As Long,
                          ByVal ParentID As Long,
                          Optional Limit As Integer? = Nothing,
                          Optional Offset As Integer? = Nothing) As Task(Of JSON.JSON_ListRooms)
        System.Net.ServicePointManager.Expect100Continue = False
        ' Only the last of these two assignments takes effect, so Expect100Continue ends up True
        ' for the whole process.
        System.Net.ServicePointManager.Expect100Continue = True
        System.Net.ServicePointManager.SecurityProtocol = System.Net.SecurityProtocolType.Tls12

        ' The dictionary holds strings, so the numeric and Boolean arguments below are converted
        ' implicitly, for example 1 becomes "1", False becomes "False" and a Long ID becomes its
        ' decimal text.
        Dim params = New Dictionary(Of String, String)
        params.Add("filter", 1)
        ' The offset query value is always "0", whatever is passed in Offset.
        params.Add("offset", 0)
        params.Add("orderDir", False)
        params.Add("orderBy", "NameCaseInsensitive")
        params.Add("projectId", ProjectID)
        params.Add("parentId", ParentID)
        params.Add("limit", If(Limit.HasValue, Limit.ToString(), Nothing) & "" & If(Offset.HasValue, Offset.ToString(), "0"))

        Using client = New HttpClient()
            client.DefaultRequestHeaders.Accept.Add(New MediaTypeWithQualityHeaderValue("application/json"))
            client.DefaultRequestHeaders.Add("X-Sds-Auth-Token", authToken)
            client.DefaultRequestHeaders.UserAgent.ParseAdd("SolnenexCA/2.0.0.11 (build 180)")
            client.DefaultRequestHeaders.ConnectionClose = True
            client.Timeout = System.Threading.Timeout.InfiniteTimeSpan

            Dim request = New HttpRequestMessage With {
                .Method = System.Net.Http.HttpMethod.Get,
                .RequestUri = New Uri(APIbase + "/rooms?" + DrAutilities.AsQueryString(params))
            }
            Dim response = Await client.SendAsync(request, HttpCompletionOption.ResponseContentRead).ConfigureAwait(False)

            Using content As HttpContent = response.Content
                Dim result As String
                result = Await content.ReadAsStringAsync()

                ' This is the same string as result, and no re-encoding happens here.
                Dim result_UTF8 As String = result
                Dim settings = New JsonSerializerSettings()
                ' JSON members that have no matching property on JSON_ListRooms are skipped
                ' instead of causing an exception.
                settings.MissingMemberHandling = MissingMemberHandling.Ignore
                Dim JSON_ListRooms As JSON.JSON_ListRooms = JsonConvert.DeserializeObject(Of JSON.JSON_ListRooms)(result_UTF8, settings)
                ' Only exactly 200 counts as success here, so another 2xx code such as 204 reaches
                ' the throw below.
                If response.StatusCode = HttpStatusCode.OK Then
                    JSON_ListRooms.JSON = JToken.Parse(result)
                    Return JSON_ListRooms
                Else
                    Throw ExceptionCls.CreateException(JSON_ListRooms._ErrorMessage, CStr(CInt(response.StatusCode)))
                End If
            End Using
        End Using
    End Function

#End Region


#Region "CreateNewFolder"
    ''' <summary>
    ''' Erstellt einen neuen Ordner unter einem gesetzten Namen.
    ''' </summary>
    ''' <param name="folderName">Name des neuen Ordners</param>
    ''' <param name="parentId">Wert für das Feld 'M' der Anfrage</param>
    ''' <returns>
    ''' Die Antwort des Servers; Success ist 'True', falls der Ordner erstellt werden konnte,
    ''' und 'False' mit Status AlreadyExists, falls er bereits existiert.
    ''' </returns>
    Public Async Function CreateNewFolder(ByVal folderName As Object, Optional ByVal parentId As List(Of String) = Nothing) As Task(Of JSON_CreateNewFolder)
        System.Net.ServicePointManager.SecurityProtocol = System.Net.SecurityProtocolType.Tls12

        Using client = New HttpClient()
            client.DefaultRequestHeaders.Accept.Add(New MediaTypeWithQualityHeaderValue("application/json"))
            client.DefaultRequestHeaders.Add("X-Sds-Auth-Token", authToken)

            client.DefaultRequestHeaders.UserAgent.ParseAdd("SolnenexCA/2.0.0.11 (build 180)")
            client.DefaultRequestHeaders.ConnectionClose = True
            client.Timeout = System.Threading.Timeout.InfiniteTimeSpan

            Dim request = New HttpRequestMessage With {
                .Method = Net.Http.HttpMethod.Post,
                .RequestUri = New Uri(APIbase + "/nodes/folders")}

            ' CStr converts the Object argument to text, and a missing parentId is serialized as
            ' null, so "Docs" without a parent is sent as {"X":"Docs","M":null}.
            Dim data = New DClient.NewFolderData With {.X = CStr(folderName), .M = parentId}
            Dim json_data As String = JsonConvert.SerializeObject(data)
            request.Content = New StringContent(json_data,
                                                System.Text.Encoding.UTF8,
                                                "application/json")
            Dim response = Await client.SendAsync(request, HttpCompletionOption.ResponseContentRead).ConfigureAwait(False)

            Using content As HttpContent = response.Content
                Dim result As String
                result = Await content.ReadAsStringAsync()

                Dim JSON_CreateNewFolder As JSON.JSON_CreateNewFolder = JsonConvert.DeserializeObject(Of JSON.JSON_CreateNewFolder)(result)
                ' Success is only 201 Created, so even a 200 reply leads to the exception below.
                If response.StatusCode = HttpStatusCode.Created Then
                    JSON_CreateNewFolder.JSON = JToken.Parse(result)
                    JSON_CreateNewFolder.Success = True
                    Return JSON_CreateNewFolder
                ElseIf response.StatusCode = HttpStatusCode.Conflict Then
                    JSON_CreateNewFolder.Status = JSON.JSON_CreateNewFolder.StatusEnum.AlreadyExists
                    JSON_CreateNewFolder.Success = False
                    Return JSON_CreateNewFolder
                Else
                    Throw ExceptionCls.CreateException(JSON_CreateNewFolder._ErrorMessage, CStr(CInt(response.StatusCode)))
                End If

            End Using
        End Using


    End Function
#End Region

#Region "RequestDownload"
    Sub RequestDownload(ByVal Filename As String, ByVal verbosity As Integer, ByVal pageSize As Integer)

    End Sub
#End Region

End Class


Partial Public Class DClient
    ''' <summary>
    ''' The JSON member names in these request bodies are the property names exactly as written,
    ''' because no naming attributes or settings are applied to them.
    ''' </summary>
    Private Class NewFolderData
        Public Property X As String
        Public Property M As List(Of String)
    End Class
    Private Class FileDownloadUrlData
        Public Property G As Long
    End Class
    Private Class FileStatusData
        Public Property Data As String
        Public Property Filter As Boolean
    End Class
    Private Class FileStatus
        Public Property Data As String
        Public Property HashMethod As HashMethods
        Public Property Filter As Boolean
    End Class
    Private Class AbortUploadModel
        Public Property Data As String
        Public Property Filter As Boolean
    End Class
    Private Class CompleteUpload
        Public Property Data As String
        Public Property DataX As String
        Public Property FilterA As Boolean
        Public Property FilterB As List(Of String)
    End Class
    Private Class CreateNodeModel
        Public Property Data As String
        Public Property DataX As String
        Public Property Filter As Boolean
    End Class
    Private Class FileUploadRequest
        Public Property Guid As String
        Public Property DataX As String
        Public Property someCrypto As String
        Public Property mature As Boolean
    End Class
    Private Class PerformanceConfig
        Public Property Value As Integer
    End Class
    ''' <summary>
    ''' KEY starts as a new Keys instance, so a fresh KeyDelegation serializes with a nested object
    ''' holding IV, Algo and Key instead of null.
    ''' </summary>
    Private Class KeyDelegation
        Public Property K As String
        Public Property NoF As Boolean
        Public Property KEY As New Keys
        Public Class Keys
            Public Property IV As String
            Public Property Algo As String
            Public Property Key As String
        End Class
    End Class
    Private Class ChangeRoomStatus
        Public Property Status As ChangeRoomStatusEnumStatus
        Public Property Filter As Boolean

        ''' <summary>
        ''' The members take the values 0 to 5 in declaration order, for example Encrypted is 4, and
        ''' default Newtonsoft settings write an enum as that number.
        ''' </summary>
        Public Enum ChangeRoomStatusEnumStatus
            Unencrytped
            Pending
            PendingUser
            Pending2
            Encrypted
            KeyDelegation
        End Enum
    End Class
End Class
