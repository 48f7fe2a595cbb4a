Imports Newtonsoft.Json
Imports Newtonsoft.Json.Linq
Imports System.Net
Imports System.Net.Http
Imports System.Net.Http.Headers
Imports CynoRel.Urls.URN


''' <summary>
''' Получение токена  
''' </summary>
Public Class GetToken


    ''' <summary>
    ''' Запрос на обмен кода авторизации (verification_code) на OAuth-токен
    ''' </summary>
    ''' <param name="verificationCode">Код, полученный от Яндекса. Обязательный параметр.</param>
    ''' <param name="deviceId">Идентификатор устройства. Строка длиной от 6 до 50 символов. Необязательный параметр.</param>
    ''' <param name="deviceName">Имя устройства. Длина строки не должна превышать 100 символов. Необязательный параметр.</param>
    ''' <returns>Объект авторизации </returns>
    Public Async Function RequestOAuthTokenAsync(ByVal verificationCode As String, ByVal deviceId As String, ByVal deviceName As String) As Task(Of JSONyandex.JSONexchangingVerificationCodeForToken)

        Dim requestUri As String = TOKEN
        ' Add throws on a repeated key, so each parameter name constant must be distinct.
        Dim paramCollection = New Dictionary(Of String, String)
        paramCollection.Add(grant_type, authorization_code)
        paramCollection.Add(code, verificationCode)
        paramCollection.Add(device_id, deviceId)
        paramCollection.Add(device_name, deviceName)
        paramCollection.Add(client_id, SettingsYaReg.ID)

        Using client = New HttpClient()
            Using request = New HttpRequestMessage
                ' All parameters travel in the query string, and the POST request carries no body.
                request.RequestUri = New Uri(requestUri & YdXutilities.AsQueryString(paramCollection))
                request.Method = HttpMethod.Post

                ' ResponseContentRead buffers the whole body before SendAsync completes.
                ' ConfigureAwait(False) lets the rest of the method run off the caller's context.
                Using response As HttpResponseMessage = Await client.SendAsync(request, HttpCompletionOption.ResponseContentRead).ConfigureAwait(False)
                    ' A non-success status from the service raises HttpRequestException here, so a
                    ' refused code surfaces as that exception.
                    response.EnsureSuccessStatusCode()
                    If response.IsSuccessStatusCode Then
                        Using content As HttpContent = response.Content
                            Dim json As String = Await content.ReadAsStringAsync()
                            Dim result As JSONyandex.JSONexchangingVerificationCodeForToken = JsonConvert.DeserializeObject(Of JSONyandex.JSONexchangingVerificationCodeForToken)(json)
                            ' The raw parsed JSON is kept next to the typed fields, so response
                            ' keys the class does not map stay readable.
                            result.JSON = JToken.Parse(json)
                            Return result
                        End Using
                    Else
                        Throw ExceptionCls.CreateException($"WebException: {response.StatusCode}", CStr(CInt(response.StatusCode)))
                    End If
                End Using
            End Using
        End Using

    End Function '  Exchanging authorization code (verification_code) for OAuth token

End Class
