' Wraps four calls to the Paste.ee web API. Each call opens its own HttpClient, sends the
' authToken value in an X-Auth-Token header, and reads the whole response body as a string. Every
' method turns that body into its matching JSON_ result type before it checks the status code, so
' an error response still fills in ErrorMessage. On a success status the method marks the result
' as successful and attaches the parsed raw JSON tree. Otherwise it throws the exception that
' ExceptionCls.CreateException builds from the message and the status code text.
Imports PasteeeSDK.JSON
Imports System.Net.Http
Imports Newtonsoft.Json
Imports Newtonsoft.Json.Linq
Imports System.Net.Http.Formatting

Partial Public Class PClient
    Implements IClient

#Region "Public Methods "
    ''' <summary>
    ''' Sends a GET to the users endpoint with the token header and returns the deserialized body.
    ''' </summary>
    Public Async Function UserInfo() As Task(Of JSON_UserInfo) Implements IClient.UserInfo

        Using MemberHTTPClient As New HttpClient
            MemberHTTPClient.DefaultRequestHeaders.Add("X-Auth-Token", authToken)

            Dim UserReq As New HttpRequestMessage
            UserReq.RequestUri = New Uri("https://API.Paste.ee/v1/users/")

            UserReq.Method = HttpMethod.Get
            Using Response As HttpResponseMessage = Await MemberHTTPClient.SendAsync(UserReq, HttpCompletionOption.ResponseContentRead).ConfigureAwait(False)
                Using ResponseContent As HttpContent = Response.Content
                    Dim strResponse As String = Await ResponseContent.ReadAsStringAsync
                    ' The body is deserialized before the status check so that the error branch
                    ' can read ErrorMessage from the same object. If the body is not valid JSON,
                    ' Newtonsoft throws here instead.
                    Dim User_Info As JSON_UserInfo = JsonConvert.DeserializeObject(Of JSON_UserInfo)(strResponse)
                    If Response.IsSuccessStatusCode Then
                        User_Info.success = True
                        ' JSON keeps the full parsed response, so callers can read fields that the
                        ' typed class does not map.
                        User_Info.JSON = Newtonsoft.Json.Linq.JToken.Parse(strResponse)
                        Return User_Info
                    Else
                        ' A non-success status becomes an exception rather than a result whose
                        ' success flag is left unset.
                        Throw ExceptionCls.CreateException(User_Info.ErrorMessage, CStr(Response.StatusCode))
                    End If
                End Using
            End Using
        End Using
    End Function
    ''' <summary>
    ''' PageNumber and ItemsPerPage default to 1 and 25. They are sent as the page and perpage query
    ''' parameters.
    ''' </summary>
    Public Async Function ListPastes(Optional PageNumber As Integer = 1, Optional ItemsPerPage As Integer = 25) As Task(Of JSON_ListPastes) Implements IClient.ListPastes

        Dim form As Dictionary(Of String, String) = New Dictionary(Of String, String)
        form.Add("page", CStr(PageNumber))
        form.Add("perpage", CStr(ItemsPerPage))
        ' FormUrlEncodedContent is used only to produce an escaped query string. It is never sent
        ' as a request body.
        Dim Content As FormUrlEncodedContent = New FormUrlEncodedContent(form)
        Using MemberHTTPClient As New HttpClient
            MemberHTTPClient.DefaultRequestHeaders.Add("X-Auth-Token", authToken)

            Dim UserReq As New HttpRequestMessage
            ' With PageNumber 2 and ItemsPerPage 10, the pastes endpoint gets the suffix
            ' ?page=2&perpage=10.
            UserReq.RequestUri = New Uri("https://API.Paste.ee/v1/pastes/?" & Await Content.ReadAsStringAsync)

            UserReq.Method = HttpMethod.Get
            Using Response As HttpResponseMessage = Await MemberHTTPClient.SendAsync(UserReq, HttpCompletionOption.ResponseContentRead).ConfigureAwait(False)
                Dim strResponse As String = Await Response.Content.ReadAsStringAsync
                Dim User_Info As JSON_ListPastes = JsonConvert.DeserializeObject(Of JSON_ListPastes)(strResponse)
                If Response.IsSuccessStatusCode Then
                    User_Info.success = True
                    User_Info.JSON = Newtonsoft.Json.Linq.JToken.Parse(strResponse)
                    Return User_Info
                Else
                    Throw ExceptionCls.CreateException(User_Info.ErrorMessage, CStr(Response.StatusCode))
                End If
            End Using

        End Using
    End Function
    ''' <summary>
    ''' Sends a DELETE to the pastes endpoint with PasteID added unchanged to the end of the path.
    ''' </summary>
    Public Async Function DeletePaste(PasteID As String) As Task(Of JSON_DeletePaste) Implements IClient.DeletePaste

        Using MemberHTTPClient As New HttpClient
            MemberHTTPClient.DefaultRequestHeaders.Add("X-Auth-Token", authToken)

            Dim UserReq As New HttpRequestMessage
            UserReq.RequestUri = New Uri("https://API.Paste.ee/v1/pastes/" & PasteID)

            UserReq.Method = HttpMethod.Delete
            Using Response As HttpResponseMessage = Await MemberHTTPClient.SendAsync(UserReq, HttpCompletionOption.ResponseContentRead).ConfigureAwait(False)
                Dim strResponse As String = Await Response.Content.ReadAsStringAsync
                Dim Deleted_Paste As JSON_DeletePaste = JsonConvert.DeserializeObject(Of JSON_DeletePaste)(strResponse)
                If Response.IsSuccessStatusCode Then
                    Deleted_Paste.success = True
                    Deleted_Paste.JSON = Newtonsoft.Json.Linq.JToken.Parse(strResponse)
                    Return Deleted_Paste
                Else
                    Throw ExceptionCls.CreateException(Deleted_Paste.ErrorMessage, CStr(Response.StatusCode))
                End If
            End Using

        End Using
    End Function
    ''' <summary>
    ''' This method targets the create host rather than the versioned API host used by the others.
    ''' It still sends the same token header and handles errors the same way.
    ''' </summary>
    Public Async Function GetSyntaxesList() As Task(Of JSON_GetSyntaxesList) Implements IClient.GetSyntaxesList

        Using MemberHTTPClient As New HttpClient
            MemberHTTPClient.DefaultRequestHeaders.Add("X-Auth-Token", authToken)

            Dim UserReq As New HttpRequestMessage
            UserReq.RequestUri = New Uri("https://create.paste.ee/syntaxes")

            UserReq.Method = HttpMethod.Get
            Using Response As HttpResponseMessage = Await MemberHTTPClient.SendAsync(UserReq, HttpCompletionOption.ResponseContentRead).ConfigureAwait(False)
                Dim strResponse As String = Await Response.Content.ReadAsStringAsync
                Dim Syntaxes_List As JSON_GetSyntaxesList = JsonConvert.DeserializeObject(Of JSON_GetSyntaxesList)(strResponse)
                If Response.IsSuccessStatusCode Then
                    Syntaxes_List.success = True
                    Syntaxes_List.JSON = Newtonsoft.Json.Linq.JToken.Parse(strResponse)
                    Return Syntaxes_List
                Else
                    Throw ExceptionCls.CreateException(Syntaxes_List.ErrorMessage, CStr(Response.StatusCode))
                End If
            End Using

        End Using

    End Function


#End Region


End Class
