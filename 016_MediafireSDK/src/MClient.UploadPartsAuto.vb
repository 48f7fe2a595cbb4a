' Empties the account's trash by POSTing only the session token and the JSON format flag to the
' purge endpoint. It follows the same build-URL, send, deserialize and check-status sequence as
' the other folder calls of MClient, with the token taken from CurrentClientState at call time.
Imports System.Net
Imports System.Net.Http
Imports MediafireSDK.C_FMTypes
Imports MediafireSDK.JSON
Imports Newtonsoft.Json
Imports Newtonsoft.Json.Linq

Partial Public Class MClient
    Implements IClient

#Region "1.3:  MediaFile Upload - http://www.mediafire.com/developers/core_api/1.3/mediafile_upload/"

    ''' <summary>
    ''' Takes no cancellation token and sends no keys, so it acts on the whole trash in one request.
    ''' It is not declared as implementing an IClient member.
    ''' </summary>
    Public Async Function Folder_PurgeAllFromTrash() As Task(Of JSON_NoResponse)

        Dim _POSTparams As New Dictionary(Of String, String) From {
            {Param_Session_Token, CurrentClientState.authToken},
            {url_common_response_format, url_json}
        }

        Dim post = New HttpRequestMessage With {
           .RequestUri = New Uri(CurrentClientState.APIbase & url_folder_purge & _POSTparams.AsQueryString),
           .Method = HttpMethod.Post
       }

        Using httpClient = New HttpClient()

            Using _response = Await httpClient.SendAsync(post, HttpCompletionOption.ResponseContentRead).ConfigureAwait(False)

                Using _content = _response.Content

                    Dim output = Await _content.ReadAsStringAsync()

                    ' A Nothing body makes the function complete with Nothing rather than throw.
                    If output IsNot Nothing Then

                        Dim responseJson As String = output

                        Dim JSON_Response = JsonConvert.DeserializeObject(Of JSON_NoResponse)(responseJson,
                                    New Newtonsoft.Json.JsonSerializerSettings With {.MissingMemberHandling = MissingMemberHandling.Ignore})

                        If _response.StatusCode = Net.HttpStatusCode.OK Then
                            'Us only upon success
                            JSON_Response.JSON = JToken.Parse(responseJson)

                            Return JSON_Response
                        End If

                        ' For example, a 500 reply throws with HttpStatusCode 500 and the message
                        ' parsed from its body.
                        Throw ExceptionCls.CreateException(JSON_Response.response._ErrorMessage, _response.StatusCode)

                    End If

                End Using
            End Using
        End Using

    End Function


#End Region

End Class
