Option Explicit On

Imports System.Runtime.CompilerServices 'Extensions
Imports System.Runtime.InteropServices
Imports System.Runtime.Serialization 'Serialisation
Imports System.Text 'StringBuilder
Imports System.Net.Http
Imports System.Threading.Tasks
Imports Newtonsoft.Json
Imports Newtonsoft.Json.Linq.JToken
Imports A

Partial Public Class PClient : Implements IClient

    ''' <summary>
    ''' Uses clientInstance_Opt's token when one is given, otherwise this client's token. A
    ''' non-success status throws with the server's error message and the numeric status as
    ''' text, for example 404 becomes "404".
    ''' </summary>
    Public Async Function GetUserInfo(Optional clientInstance_Opt As PClient = Nothing) As Task(Of JSON.JSON_UserInfo)

        ' A new HttpClient is created for each call and disposed when the call ends, so no
        ' headers or connections carry over between calls.
        Using GetUserInfoClient As New HttpClient
            ' The token goes in the default headers, so it is sent with every request made
            ' through this HttpClient instance.
            GetUserInfoClient.DefaultRequestHeaders.Add(XL.L(261), If(clientInstance_Opt, Me).authToken)

            Dim req As New Net.Http.HttpRequestMessage
            req.RequestUri = New Uri(XL.L(643))

            req.Method = Http.HttpMethod.Get

            'Send request
            Using response = Await GetUserInfoClient.SendAsync(req, Http.HttpCompletionOption.ResponseContentRead).ConfigureAwait(False)

                ' Disposing the content here releases the reply body before the response
                ' itself is disposed.
                Using ms = response.Content

                    'As per standard, everything will be returned (respsonse-wise as json)
                    Dim responseFromServer As String = Await ms.ReadAsStringAsync

                    'Object to deserialize the data back into
                    Dim RecurseObject = JsonConvert.DeserializeObject(Of JSON.JSON_UserInfo)(responseFromServer)

                    ' The body is deserialized before the status check so that a failure
                    ' reply's error message is available for the exception.
                    If response.IsSuccessStatusCode Then

                        'Preapre custom object("Layout") from the Async response
                        'Set success var to true since we got a 200 status code straight from the server response.
                        RecurseObject.success = True
                        'ACTUAL JSON
                        RecurseObject.JSON = Parse(responseFromServer) 'https://www.newtonsoft.com/json/help/html/M_Newtonsoft_Json_Linq_JToken_Parse.htm

                        ' The success flag is only set on this path. Objects built from
                        ' failure replies are never returned, and their flag stays False.
                        Return RecurseObject
                    Else
                        'Throw Exception if server responds with 400-500 etc..
                        'And populate the error message

                        Throw ExceptionCls.CreateException(RecurseObject.ErrorMessage,
                                                           CStr(CInt(response.StatusCode)))
                    End If

                End Using
            End Using
        End Using

    End Function

    ''' <summary>
    ''' Defaults are 25 items per page, page 1. This call always uses this client's token and
    ''' has no override instance.
    ''' </summary>
    Public Async Function ListPastes(Optional perPage As Integer = 25, Optional page As Integer = 1) _
            As Task(Of JSON.JSON_ListPastes)

        Dim parameters As New Dictionary(Of String, String)
        parameters.Add(XL.L(712), CStr(perPage))
        parameters.Add(XL.L(721), CStr(page))
        Dim content As New FormUrlEncodedContent(parameters)

        Using listpaste As New HttpClient
            listpaste.DefaultRequestHeaders.Add(XL.L(261), Me.authToken)

            Dim req As New Net.Http.HttpRequestMessage
            req.RequestUri = New Uri(XL.L(391))

            req.Method = Http.HttpMethod.Get

            'Send request
            Using response = Await listpaste.SendAsync(req, Http.HttpCompletionOption.ResponseContentRead).ConfigureAwait(False)

                'As per standard, everything will be returned (respsonse-wise as json)
                Dim responseFromServer As String = Await response.Content.ReadAsStringAsync

                'Object to deserialize the data back into
                Dim RecurseObject = JsonConvert.DeserializeObject(Of JSON.JSON_ListPastes) _
                    (responseFromServer)

                ' The same body string is deserialized into typed fields and also parsed into
                ' the raw JSON property, so both views come from one read.
                If response.IsSuccessStatusCode Then

                    'Preapre custom object("Layout") from the Async response
                    'Set success var to true since we got a 200 status code straight from the server response.
                    RecurseObject.success = True
                    'ACTUAL JSON
                    RecurseObject.JSON = Parse(responseFromServer) 'https://www.newtonsoft.com/json/help/html/M_Newtonsoft_Json_Linq_JToken_Parse.htm

                    Return RecurseObject
                Else
                    'Throw Exception if server responds with 400-500 etc..
                    'And populate the error message

                    Throw ExceptionCls.CreateException(RecurseObject.ErrorMessage,
                                                       CStr(CInt(response.StatusCode)))
                End If

            End Using
        End Using

    End Function

    Public Async Function GetPaste() As Task(Of JSON.Layout)

    End Function

    ''' <summary>
    ''' The paste ID is appended straight onto the base URL without escaping. A Nothing or empty
    ''' ID leaves the bare base URL, and DELETE is sent there.
    ''' </summary>
    Public Async Function DeletePaste(pasteID As String,
               Optional clientInstance_Opt As PClient = Nothing) As Task(Of JSON.JSON_DeletePaste)

        Using deletepastes As New HttpClient
            deletepastes.DefaultRequestHeaders.Add(XL.L(261), If(clientInstance_Opt, Me).authToken)

            Dim req As New Net.Http.HttpRequestMessage
            ' ListPastes uses the same base URL, so a change to that entry affects both calls.
            req.RequestUri = New Uri(XL.L(391) & pasteID)

            req.Method = Http.HttpMethod.Delete

            'Send request
            Using response = Await deletepastes.SendAsync(req, Http.HttpCompletionOption.ResponseContentRead).ConfigureAwait(False)

                'As per standard, everything will be returned (respsonse-wise as json)
                Dim responseFromServer As String = Await response.Content.ReadAsStringAsync

                'Object to deserialize the data back into
                Dim RecurseObject = JsonConvert.DeserializeObject(Of JSON.JSON_DeletePaste) _
                    (responseFromServer)

                ' Like the other calls, a failure throws instead of returning an object with
                ' success set to False. Callers must catch to see delete errors.
                If response.IsSuccessStatusCode Then

                    'Preapre custom object("Layout") from the Async response
                    'Set success var to true since we got a 200 status code straight from the server response.
                    RecurseObject.success = True
                    'ACTUAL JSON
                    RecurseObject.JSON = Parse(responseFromServer) 'https://www.newtonsoft.com/json/help/html/M_Newtonsoft_Json_Linq_JToken_Parse.htm

                    Return RecurseObject
                Else
                    'Throw Exception if server responds with 400-500 etc..
                    'And populate the error message

                    Throw ExceptionCls.CreateException(RecurseObject.ErrorMessage,
                                                       CStr(CInt(response.StatusCode)))
                End If

            End Using
        End Using

    End Function

    ''' <summary>
    ''' Always sends this client's token. There is no override instance and no paging for this
    ''' call.
    ''' </summary>
    Public Async Function GetSyntaxesList() As Task(Of JSON.JSON_GetSyntaxesList)

        Using listsyntaxes As New HttpClient

            listsyntaxes.DefaultRequestHeaders.Add(XL.L(261), Me.authToken)

            Dim req As New Net.Http.HttpRequestMessage
            req.RequestUri = New Uri(XL.L(1001))

            req.Method = Http.HttpMethod.Get

            'Send request
            Using response = Await listsyntaxes.SendAsync(req, Http.HttpCompletionOption.ResponseContentRead).ConfigureAwait(False)

                'As per standard, everything will be returned (respsonse-wise as json)
                Dim responseFromServer As String = Await response.Content.ReadAsStringAsync

                'Object to deserialize the data back into
                Dim RecurseObject = JsonConvert.DeserializeObject(Of JSON.JSON_GetSyntaxesList) _
                        (responseFromServer)

                ' The success flag is True only when the status is 2xx. The reply's own fields
                ' are not checked before returning.
                If response.IsSuccessStatusCode Then

                    'Preapre custom object("Layout") from the Async response
                    'Set success var to true since we got a 200 status code straight from the server response.
                    RecurseObject.success = True
                    'ACTUAL JSON
                    RecurseObject.JSON = Parse(responseFromServer) 'https://www.newtonsoft.com/json/help/html/M_Newtonsoft_Json_Linq_JToken_Parse.htm

                    Return RecurseObject
                Else
                    'Throw Exception if server responds with 400-500 etc..
                    'And populate the error message

                    Throw ExceptionCls.CreateException(RecurseObject.ErrorMessage,
                                                       CStr(CInt(response.StatusCode)))
                End If

            End Using
        End Using

    End Function

End Class
