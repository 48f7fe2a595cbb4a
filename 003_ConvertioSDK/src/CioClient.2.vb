' Wraps a remote file-conversion HTTP API in asynchronous calls that start a conversion from a
' URL, poll its status, download the result as Base64 or byte-oriented JSON, and list past
' conversions. Each method follows the same path: force TLS 1.2, build an HttpRequestMessage, send
' it with a fresh HttpClient, read the whole body as text, and deserialize it into a typed result.
' On HTTP 200 the method attaches the parsed JToken to that result; otherwise it throws what
' ExceptionCls.CreateException builds from the body's error and code. The only shared state is the
' token kept by the constructor, which only the POST methods put into their bodies.
Imports System
Imports System.IO
Imports System.Collections.Generic
Imports System.Net
Imports System.Net.Http
Imports System.Net.Http.Formatting
Imports Newtonsoft.Json
Imports Newtonsoft.Json.Linq
Imports System.Threading.Tasks


Partial Public Class CioClient : Implements ICioClient
    '' Authentification token got at cabinet.convertio.co
    Dim authToken As String

    ''' <summary>
    ''' Keeps the token for the lifetime of the client. Only StartNewConversion and
    ''' ListAllConversions send it, as the apikey field; the GET methods send no token.
    ''' </summary>
    Sub New(authToken As String)
        Me.authToken = authToken
    End Sub


#Region "Base functionality"
    ''' <summary>
    ''' Starts a conversion operation - https://convertio.co/api/docs/#start_a_new_conversion
    ''' </summary>
    ''' <param name="url">URL of the file to convert</param>
    ''' <param name="filename">Name of the input file</param>
    ''' <param name="outputformat">Output format</param>
    ''' <returns>JSON_StartaNewConversion</returns>
    Public Async Function StartNewConversion(url As String, filename As String, outputformat As OutputFormat) As Task(Of JSON.JSON_StartaNewConversion) Implements ICioClient.StartNewConversion, ICioClient.WebPageUrl2Img
        ' Sets the process-wide ServicePointManager protocol before every request so the HTTPS
        ' call negotiates TLS 1.2. The setting reaches every connection in the process, not only
        ' this client.
        ServicePointManager.SecurityProtocol = SecurityProtocolType.Tls12

        ' A new HttpClient is created per call and disposed by the Using block when the method
        ' returns or throws, so no connection state carries over between calls.
        Dim client As New HttpClient
        Using client


            Dim request As HttpRequestMessage = New HttpRequestMessage()
            request.RequestUri = New Uri("https://api.convertio.co/convert")
            request.Method = HttpMethod.Post

            '' Generate request
            Dim objConversionOptions As New StartaNewConversion_Options
            ' The options object is serialized as the JSON body, so its property names become the
            ' request's field names. The input field is the literal "url", while file carries the
            ' caller's url argument.
            objConversionOptions.apikey = Me.authToken
            objConversionOptions.input = "url"
            objConversionOptions.file = url
            objConversionOptions.filename = filename
            ' ToString on the enum yields the member's name as text, so the request carries that
            ' name rather than its numeric value.
            objConversionOptions.outputformat = outputformat.ToString
            Dim jsonConversionOptions = objConversionOptions

            '' Serialize request to JSON
            Dim requestData = New StringContent(JsonConvert.SerializeObject(jsonConversionOptions), Text.Encoding.UTF8, "application/json")

            request.Content = requestData

            '' Send request
            Using response = Await client.SendAsync(request, HttpCompletionOption.ResponseContentRead).ConfigureAwait(False)
                ' ResponseContentRead makes SendAsync complete only after the whole body is
                ' buffered, so the read below does not wait on the network again.
                Dim responseBody As String
                Using content = response.Content
                    responseBody = Await content.ReadAsStringAsync()
                    '' Deserialize response
                    Dim responseObj = JsonConvert.DeserializeObject(Of JSON.JSON_StartaNewConversion)(responseBody)
                    ' The body is deserialized before the status check so that error responses
                    ' also yield their error and code fields. On HTTP 200 the raw body is parsed a
                    ' second time into a JToken and attached, giving callers the full response
                    ' tree alongside the typed fields. Any other status throws instead of
                    ' returning, including other 2xx codes such as 201.
                    If response.StatusCode = Net.HttpStatusCode.OK Then
                        '' Conversion process started successfully
                        responseObj.JSON = JToken.Parse(responseBody)
                        Return responseObj
                    Else
                        '' Some error
                        Throw ExceptionCls.CreateException(responseObj.error, responseObj.code)
                    End If
                End Using
            End Using

        End Using
    End Function


    ''' <summary>
    ''' Gets the conversion status - https://convertio.co/api/docs/#conversion_status
    ''' </summary>
    ''' <param name="id">ID of a conversion operation</param>
    ''' <returns>JSON_GetStatusOfConversion</returns>
    Public Async Function GetStatusOfConversion(id As String) As Task(Of JSON.JSON_GetStatusOfConversion) Implements ICioClient.GetStatusOfConversion
        ' Each method sets the TLS protocol itself, so any of them can be the first call made on a
        ' new client.
        ServicePointManager.SecurityProtocol = SecurityProtocolType.Tls12

        Dim client As New HttpClient()
        Using client

            Dim request As HttpRequestMessage = New HttpRequestMessage()
            ' String.Format places the id directly into the path, so for id "abc" the request goes
            ' to /convert/abc/status.
            request.RequestUri = New Uri(String.Format("https://api.convertio.co/convert/{0}/status", id))
            request.Method = HttpMethod.Get

            '' Send request
            Using Response = Await client.SendAsync(request, HttpCompletionOption.ResponseContentRead).ConfigureAwait(False)
                Dim responseBody As String
                Using content = Response.Content
                    responseBody = Await content.ReadAsStringAsync()
                    '' Deserialize response
                    Dim responseObj = JsonConvert.DeserializeObject(Of JSON.JSON_GetStatusOfConversion)(responseBody)
                    ' As in StartNewConversion, only an exact 200 returns the object with JSON
                    ' attached; every other status throws with the body's error and code.
                    If Response.StatusCode = Net.HttpStatusCode.OK Then
                        '' Request succeeded
                        responseObj.JSON = JToken.Parse(responseBody)
                        Return responseObj
                    Else
                        '' Some error
                        Throw ExceptionCls.CreateException(responseObj.error, responseObj.code)
                    End If
                End Using
            End Using

        End Using
    End Function


    ''' <summary>
    ''' Downloading of the converted file (as Base64) - https://convertio.co/api/docs/#conversion_download
    ''' </summary>
    ''' <param name="id">ID of a conversion operation</param>
    ''' <returns>JSON_GetConversionAsBase64</returns>
    Public Async Function GetConversionAsBase64(id As String) As Task(Of JSON.JSON_GetConversionAsBase64) Implements ICioClient.GetConversionAsBase64
        ServicePointManager.SecurityProtocol = SecurityProtocolType.Tls12

        Dim client As New HttpClient
        Using client

            Dim request As HttpRequestMessage = New HttpRequestMessage()
            ' This uses the same /dl address as GetConversionAsBytesStream; the two methods differ
            ' only in the type the body is deserialized into.
            request.RequestUri = New Uri(String.Format("https://api.convertio.co/convert/{0}/dl", id))
            request.Method = HttpMethod.Get

            '' Send request
            Using Response = Await client.SendAsync(request, HttpCompletionOption.ResponseContentRead).ConfigureAwait(False)
                Dim responseBody As String
                Using content = Response.Content
                    responseBody = Await content.ReadAsStringAsync()
                    '' Deserialize response
                    Dim responseObj = JsonConvert.DeserializeObject(Of JSON.JSON_GetConversionAsBase64)(responseBody)
                    ' The whole response body, including the encoded file content, is held as one
                    ' string and then parsed twice on success, so memory use grows with the size
                    ' of the converted file.
                    If Response.StatusCode = Net.HttpStatusCode.OK Then
                        '' Request succeeded
                        responseObj.JSON = JToken.Parse(responseBody)
                        Return responseObj
                    Else
                        '' Some error
                        Throw ExceptionCls.CreateException(responseObj.error, responseObj.code)
                    End If
                End Using
            End Using

        End Using
    End Function


    ''' <summary>
    ''' Downloading of the converted file (as bytes) - https://convertio.co/api/docs/#conversion_download
    ''' </summary>
    ''' <param name="id">ID of a conversion operation</param>
    ''' <returns>JSON_GetConversionAsBytesStream</returns>
    Public Async Function GetConversionAsBytesStream(id As String) As Task(Of JSON.JSON_GetConversionAsBytesStream) Implements ICioClient.GetConversionAsBytesStream
        ServicePointManager.SecurityProtocol = SecurityProtocolType.Tls12

        Dim client As New HttpClient
        Using client

            Dim request As HttpRequestMessage = New HttpRequestMessage()
            ' This is the same /dl request as GetConversionAsBase64. The response is still read as
            ' text and deserialized from JSON, so the bytes come from what the result type makes
            ' of the JSON body, not from a raw binary stream.
            request.RequestUri = New Uri(String.Format("https://api.convertio.co/convert/{0}/dl", id))
            request.Method = HttpMethod.Get

            '' Send request
            Using Response = Await client.SendAsync(request, HttpCompletionOption.ResponseContentRead).ConfigureAwait(False)
                Dim responseBody As String
                Using content = Response.Content
                    responseBody = Await content.ReadAsStringAsync().ConfigureAwait(False)
                    '' Deserialize response
                    Dim responseObj = JsonConvert.DeserializeObject(Of JSON.JSON_GetConversionAsBytesStream)(responseBody)
                    If Response.StatusCode = Net.HttpStatusCode.OK Then
                        '' Request succeeded
                        responseObj.JSON = JToken.Parse(responseBody)
                        Return responseObj
                    Else
                        '' Some error
                        Throw ExceptionCls.CreateException(responseObj.error, responseObj.code)
                    End If
                End Using
            End Using

        End Using
    End Function
#End Region

#Region "Advanced"
    ''' <summary>
    ''' Listing of all conversions - https://convertio.co/api/docs/#listing_of_all_conversions
    ''' </summary>
    ''' <param name="status">Status of the conversions to list</param>
    ''' <param name="count">Number of conversions to list</param>
    ''' <returns>JSON_ListAllConversions</returns>
    Public Async Function ListAllConversions(status As ConversionStatus, count As Integer) As Task(Of JSON.JSON_ListAllConversions) Implements ICioClient.ListAllConversions
        ServicePointManager.SecurityProtocol = SecurityProtocolType.Tls12

        Dim client As New HttpClient
        Using client

            Dim request As HttpRequestMessage = New HttpRequestMessage()
            ' The listing has its own address under /convert.
            request.RequestUri = New Uri("https://api.convertio.co/convert/list")
            ' The listing goes out as a POST because the token and filters travel in the JSON body
            ' rather than in the query string.
            request.Method = HttpMethod.Post

            '' Generate request
            Dim objListOptions As New ListAllConversions_Options
            objListOptions.apikey = Me.authToken
            ' The status is sent as the enum member's name and count as a plain integer. Neither
            ' is range-checked here, so zero or negative counts reach the server as given.
            objListOptions.status = status.ToString
            objListOptions.count = count

            '' Serialize request to JSON
            Dim requestData = New StringContent(JsonConvert.SerializeObject(objListOptions), Text.Encoding.UTF8, "application/json")

            request.Content = requestData

            '' Send request
            Using response = Await client.SendAsync(request, HttpCompletionOption.ResponseContentRead).ConfigureAwait(False)
                Dim responseBody As String
                Using content = response.Content
                    responseBody = Await content.ReadAsStringAsync()
                    '' Deserialize response
                    Dim responseObj = JsonConvert.DeserializeObject(Of JSON.JSON_ListAllConversions)(responseBody)
                    ' On success the list result carries both the typed data and the raw JToken;
                    ' any non-200 status turns the body's error and code into the thrown
                    ' exception.
                    If response.StatusCode = Net.HttpStatusCode.OK Then
                        '' Request succeeded
                        responseObj.JSON = JToken.Parse(responseBody)
                        Return responseObj
                    Else
                        '' Some error
                        Throw ExceptionCls.CreateException(responseObj.error, responseObj.code)
                    End If
                End Using
            End Using

        End Using
    End Function

#End Region
End Class
