' Posts the client id, the redirect URI and fixed parameters as a query string to a fixed
' endpoint, then splits the reply text and returns its second piece or throws, depending on which
' marker the third piece matches.
Imports System.Net.Http

Namespace PrireLor.ZohoDocsSDK
Partial Public Class GetToken
    ''' <summary>
    ''' Форматированная ссылка на получение временого кода.
    ''' </summary>
    ''' <returns>Временный код для доступа в Zoho Docs</returns>
    Public Shared Async Function GetCode(clientId As String, redirectUri As String) As Task(Of String)

        Dim listReqApi As New Dictionary(Of String, String)
        listReqApi.Add(Z01, Z04)
        listReqApi.Add(Z02, clientId)
        listReqApi.Add(Z03, redirectUri)
        listReqApi.Add(Z20, Z22)

        Using client = New HttpClient()

            Dim requestMessage As New HttpRequestMessage

            ' All parameters travel in the query string, and no request body is set.
            requestMessage.RequestUri = New Uri(Z21 & ZhOutilities.QueryStr(listReqApi))
            requestMessage.Method = HttpMethod.Post
            Using respons As HttpResponseMessage = Await client.SendAsync(requestMessage, HttpCompletionOption.ResponseContentRead).ConfigureAwait(False)

                Using content As HttpContent = respons.Content

                    Dim strResult = Await content.ReadAsStringAsync
                    ' A reply with fewer than three pieces makes the index 2 checks below throw.
                    Dim str = strResult.ToString.Split(New String() {Z14, Z14}, System.StringSplitOptions.None)

                    ' If the third piece matches neither marker, control falls through and the
                    ' function returns Nothing.
                    If str(2).ToString().Trim = Z23 Then
                        Return str(1).Replace(Z24, vbNullString)

                    ElseIf str(2).ToString().Trim = Z25 Then
                        Throw ExceptionCls.CreateException(str(1).Replace(Z24, vbNullString), CStr(respons.StatusCode))
                    End If

                End Using
            End Using
        End Using

    End Function

End Class
End Namespace
