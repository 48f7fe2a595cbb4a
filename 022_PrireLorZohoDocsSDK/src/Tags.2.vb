' Wraps the tag calls of the Zoho Docs API: listing tags, adding one or several tags to a
' resource, and removing tags from it. Each method builds query parameters from the ZHO access
' token and scope plus its own arguments, sends them with a new HttpClient, reads the whole body
' as text, and deserializes it into a typed result. On a success status the raw JSON is also
' attached to that result as a JToken. On any other status an exception is built through
' ExceptionCls.CreateException with the HTTP status code.
Imports Newtonsoft.Json
Imports Newtonsoft.Json.Linq
Imports System.Net
Imports System.Net.Http
Imports System.Net.Http.Formatting
Imports System.Net.Http.Headers
Imports System.Threading.Tasks
Imports PrireLor.ZohoDocsSDK.JSON

Namespace PrireLor.ZohoDocsSDK
    Partial Public Class Tags
        Implements ITags

        Async Function ListTags() As Task(Of JSON_ListTags) Implements ITags.ListTags
            ' Assigning the value replaces whatever protocols were enabled before, and it applies
            ' to the whole process, so other connections made through ServicePointManager also use
            ' TLS 1.2 afterwards.
            ServicePointManager.SecurityProtocol = SecurityProtocolType.Tls12
            Dim Parameters = New Dictionary(Of String, String)
            Parameters.Add("authtoken", ZHO.Access_Token)
            Parameters.Add("scope", ZHO.Scope)
            Using Client As New HttpClient
                Dim Req As New HttpRequestMessage
                ' All parameters, including the token, go into the URI after the '?' in the form
                ' returned by ZhOutilities.QueryStr; no request body is sent.
                Req.RequestUri = New Uri("https://docsapi.zoho.com/docs/file/gettags?" & ZhOutilities.QueryStr(Parameters))
                Req.Method = HttpMethod.Get
                ' ResponseContentRead makes SendAsync finish only after the body is buffered.
                ' ConfigureAwait(False) lets the rest of the method continue without the captured
                ' context.
                Using Response As HttpResponseMessage = Await Client.SendAsync(Req, HttpCompletionOption.ResponseContentRead).ConfigureAwait(False)
                    Dim JSON As String
                    Using Content As HttpContent = Response.Content
                        JSON = Await Content.ReadAsStringAsync()
                        ' Deserialization runs before the status check, so an error body is also
                        ' parsed into JSON_ListTags; a body that is not valid JSON throws here
                        ' before the status branch is reached.
                        Dim JS = JsonConvert.DeserializeObject(Of JSON_ListTags)(JSON)
                        If Response.IsSuccessStatusCode Then
                            ' The untyped token keeps the complete body, so callers can read
                            ' fields that the typed class does not map.
                            JS.JSON = JToken.Parse(JSON)
                            Return JS
                        Else
                            ' For a failure, the message comes from the top-level "message"
                            ' property of the raw body, not from the typed object.
                            Dim Jerror As JObject = JObject.Parse(JSON)
                            Throw ExceptionCls.CreateException(CStr(Jerror("message")), Response.StatusCode)
                        End If
                    End Using
                End Using
            End Using
        End Function

        ''' <summary>
        ''' Single-tag overload: TagName is sent unchanged as the tagname parameter.
        ''' </summary>
        Async Function AddFileTag(ResourceId As String, TagName As String) As Task(Of JSON_AddFileTag) Implements ITags.AddFileTag
            ServicePointManager.SecurityProtocol = SecurityProtocolType.Tls12
            Dim Parameters = New Dictionary(Of String, String)
            Parameters.Add("authtoken", ZHO.Access_Token)
            Parameters.Add("scope", ZHO.Scope)
            Parameters.Add("resid", ResourceId)
            Parameters.Add("tagname", TagName)
            Using Client As New HttpClient
                Dim Req As New HttpRequestMessage
                Req.RequestUri = New Uri("https://docsapi.zoho.com/docs/file/addtag?" & ZhOutilities.QueryStr(Parameters))
                Req.Method = HttpMethod.Post
                Using Response As HttpResponseMessage = Await Client.SendAsync(Req, HttpCompletionOption.ResponseContentRead).ConfigureAwait(False)
                    Dim JSON As String
                    Using Content As HttpContent = Response.Content
                        JSON = Await Content.ReadAsStringAsync()
                        Dim JS = JsonConvert.DeserializeObject(Of JSON_AddFileTag)(JSON)
                        If Response.IsSuccessStatusCode Then
                            JS.JSON = JToken.Parse(JSON)
                            Return JS
                        Else
                            ' Unlike ListTags, the error text is read from response.message of the
                            ' typed object, so that nested property must be present in the error
                            ' body.
                            Throw ExceptionCls.CreateException(JS.response.message, Response.StatusCode)
                        End If
                    End Using
                End Using
            End Using
        End Function

        ''' <summary>
        ''' Array overload: tags are sent as one tagname value joined with ";". For example,
        ''' {"red","blue"} becomes "red;blue", and an empty array sends an empty string.
        ''' </summary>
        Async Function AddFileTag(ResourceId As String, TagName As String()) As Task(Of JSON_AddFileTag) Implements ITags.AddFileTag
            ServicePointManager.SecurityProtocol = SecurityProtocolType.Tls12
            Dim Parameters = New Dictionary(Of String, String)
            Parameters.Add("authtoken", ZHO.Access_Token)
            Parameters.Add("scope", ZHO.Scope)
            Parameters.Add("resid", ResourceId)
            Parameters.Add("tagname", String.Join(";", TagName))
            Using Client As New HttpClient
                Dim Req As New HttpRequestMessage
                Req.RequestUri = New Uri("https://docsapi.zoho.com/docs/file/addtag?" & ZhOutilities.QueryStr(Parameters))
                Req.Method = HttpMethod.Post
                Using Response As HttpResponseMessage = Await Client.SendAsync(Req, HttpCompletionOption.ResponseContentRead).ConfigureAwait(False)
                    Dim JSON As String
                    Using Content As HttpContent = Response.Content
                        JSON = Await Content.ReadAsStringAsync()
                        Dim JS = JsonConvert.DeserializeObject(Of JSON_AddFileTag)(JSON)
                        If Response.IsSuccessStatusCode Then
                            JS.JSON = JToken.Parse(JSON)
                            Return JS
                        Else
                            Throw ExceptionCls.CreateException(JS.response.message, Response.StatusCode)
                        End If
                    End Using
                End Using
            End Using
        End Function

        Async Function RemoveFileTag(ResourceId As String, TagName As String()) As Task(Of JSON_RemoveFileTag) Implements ITags.RemoveFileTag
            ServicePointManager.SecurityProtocol = SecurityProtocolType.Tls12
            Dim Parameters = New Dictionary(Of String, String)
            Parameters.Add("authtoken", ZHO.Access_Token)
            Parameters.Add("scope", ZHO.Scope)
            Parameters.Add("resid", ResourceId)
            ' Uses the same ";"-joined format as the array overload of AddFileTag.
            Parameters.Add("tagname", String.Join(";", TagName))
            Using Client As New HttpClient
                Dim Req As New HttpRequestMessage
                ' Uses POST to the removetag endpoint, with all parameters still in the query
                ' string.
                Req.RequestUri = New Uri("https://docsapi.zoho.com/docs/file/removetag?" & ZhOutilities.QueryStr(Parameters))
                Req.Method = HttpMethod.Post
                Using Response As HttpResponseMessage = Await Client.SendAsync(Req, HttpCompletionOption.ResponseContentRead).ConfigureAwait(False)
                    Dim JSON As String
                    Using Content As HttpContent = Response.Content
                        JSON = Await Content.ReadAsStringAsync()
                        Dim JS = JsonConvert.DeserializeObject(Of JSON_RemoveFileTag)(JSON)
                        If Response.IsSuccessStatusCode Then
                            JS.JSON = JToken.Parse(JSON)
                            Return JS
                        Else
                            ' Here the exception message is the entire raw response body rather
                            ' than a single extracted field.
                            Throw ExceptionCls.CreateException(JSON, Response.StatusCode)
                        End If
                    End Using
                End Using
            End Using
        End Function
    End Class
End Namespace
