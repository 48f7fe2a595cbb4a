' Calls the remote API for user details, a share name and the file list. Each method sets
' process-wide ServicePointManager options, sends one request on a new HttpClient and reads the
' whole body as text before it checks the status. Success bodies are deserialized with
' Newtonsoft.Json into the result type. Other statuses are read as JSON_Error and passed with the
' status code to ExceptionCls.CreateException, and its result is thrown.
Imports System.Net
Imports System.Net.Http
Imports System.Web.HttpUtility
Imports System.Net.Http.Formatting

Partial Public Class GClient
    Implements IClient

    Public Async Function UserInfo() As Task(Of GettSDK.JSON.JSON_UserInfo) Implements IClient.UserInfo
        ' These settings apply to the whole process, so they also govern later requests made
        ' elsewhere in the application; the mask allows TLS 1.0, 1.1 or 1.2.
        ServicePointManager.Expect100Continue = True
        ServicePointManager.SecurityProtocol = SecurityProtocolType.Tls Or SecurityProtocolType.Tls11 Or SecurityProtocolType.Tls12

        Dim PostParameters__ As New Dictionary(Of String, String)
        ' The token is the only form field, and its name is read from string resource 245.
        PostParameters__.Add(AppAccessors.StringResources.ReadString(245), B.AccessToken)
        Dim PostContent_ As New FormUrlEncodedContent(PostParameters__)

        Using HttpClient_ = New HttpClient()
            Dim request = New HttpRequestMessage()
            ' The endpoint is resource 268 appended directly to B.APIbase, with no separator
            ' added.
            request.RequestUri = New Uri(String.Concat(B.APIbase, AppAccessors.StringResources.ReadString(268)))
            request.Method = HttpMethod.Post
            request.Content = PostContent_
            Dim Postresponse = Await HttpClient_.SendAsync(request).ConfigureAwait(False)
            Using CPostresponse As HttpResponseMessage = Postresponse
                ' The body is read before the status check so both the success branch and the
                ' error branch can parse the same text.
                Dim hh = Await CPostresponse.Content.ReadAsStringAsync

                Dim JSON_ As String = hh

                If CPostresponse.StatusCode = HttpStatusCode.OK Then
                    Dim resp_ As JSON.JSON_UserInfo = Newtonsoft.Json.JsonConvert.DeserializeObject(Of JSON.JSON_UserInfo)(JSON_)
                    ' The parsed JToken is kept alongside the typed object so fields that
                    ' JSON_UserInfo does not map can still be reached.
                    resp_.JSON = Newtonsoft.Json.Linq.JToken.Parse(JSON_)
                    Return resp_
                Else
                    ' Any status other than 200 lands here, including other 2xx codes.
                    Dim errr__ = Newtonsoft.Json.JsonConvert.DeserializeObject(Of JSON.JSON_Error)(JSON_)
                    Throw ExceptionCls.CreateException(errr__._ErrorMessage, CPostresponse.StatusCode)
                End If
            End Using
        End Using
    End Function
    Public Shared Async Function GetShareName() As Task(Of GettSDK.JSON.JSON_GetShareName)
        ServicePointManager.Expect100Continue = True
        ServicePointManager.SecurityProtocol = SecurityProtocolType.Tls Or SecurityProtocolType.Tls11 Or SecurityProtocolType.Tls12

        Using HttpClient_ = New HttpClient()
            Dim request = New HttpRequestMessage()
            ' Unlike the other calls, B.APIbase is not prefixed: resource 285 is formatted with
            ' the token as the whole URL, and the POST carries no content.
            request.RequestUri = New Uri(String.Format(AppAccessors.StringResources.ReadString(285), B.AccessToken))
            request.Method = HttpMethod.Post
            Dim Postresponse = Await HttpClient_.SendAsync(request).ConfigureAwait(False)
            Using CPostresponse As HttpResponseMessage = Postresponse
                Dim hh = Await CPostresponse.Content.ReadAsStringAsync

                Dim JSON_ As String = hh

                Select Case CPostresponse.StatusCode
                    ' Both 201 and 200 count as success here.
                    Case HttpStatusCode.OK, HttpStatusCode.Created
                        Dim resp_ As JSON.JSON_GetShareName = Newtonsoft.Json.JsonConvert.DeserializeObject(Of JSON.JSON_GetShareName)(JSON_)
                        resp_.JSON = Newtonsoft.Json.Linq.JToken.Parse(JSON_)
                        Return resp_
                    Case Else
                        Dim errr__ = Newtonsoft.Json.JsonConvert.DeserializeObject(Of JSON.JSON_Error)(JSON_)
                        Throw ExceptionCls.CreateException(errr__._ErrorMessage, CPostresponse.StatusCode)
                End Select
            End Using
        End Using
    End Function
    Public Async Function ListFiles() As Task(Of List(Of GettSDK.JSON.JSON_ListFiles)) Implements IClient.ListFiles

        ServicePointManager.Expect100Continue = True
        ServicePointManager.SecurityProtocol = SecurityProtocolType.Tls Or SecurityProtocolType.Tls11 Or SecurityProtocolType.Tls12

        Using HttpClient_ = New HttpClient()
            Dim request = New HttpRequestMessage()
            ' The token fills a placeholder in resource 739, and the result is appended to
            ' B.APIbase.
            request.RequestUri = New Uri(String.Concat(B.APIbase, String.Format(AppAccessors.StringResources.ReadString(739), B.AccessToken)))
            request.Method = HttpMethod.Get
            Dim Postresponse = Await HttpClient_.SendAsync(request).ConfigureAwait(False)
            Using CPostresponse As HttpResponseMessage = Postresponse
                Dim hh = Await CPostresponse.Content.ReadAsStringAsync

                Dim JSON_ As String = hh

                If CPostresponse.StatusCode = HttpStatusCode.OK Then
                    Dim resp_ As List(Of JSON.JSON_ListFiles) = Newtonsoft.Json.JsonConvert.DeserializeObject(Of List(Of JSON.JSON_ListFiles))(JSON_)
                    Return resp_
                Else
                    Dim errr__ = Newtonsoft.Json.JsonConvert.DeserializeObject(Of JSON.JSON_Error)(JSON_)
                    Throw ExceptionCls.CreateException(errr__._ErrorMessage, CPostresponse.StatusCode)
                End If
            End Using
        End Using
    End Function

End Class
