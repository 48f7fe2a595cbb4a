Imports System.Net
Imports System.Net.Http
Imports Newtonsoft.Json.Linq

Namespace JSON
''' <summary>
''' The reply classes that SClient calls through CL(Of T).CreateTask derive from this class.
''' </summary>
Public MustInherit Class JSON_Base

    Public Class CL(Of T As New)

        ''' <summary>
        ''' Sends a GET to the service's address and reads the reply into T, with its JSON and Success
        ''' (False when the status fails or the reply holds an errorcode or error).
        ''' A template holding {0} gets the encoded URL there; one without it gets "&amp;url=" and the URL
        ''' appended. A template without a scheme is taken as http.
        ''' </summary>
        Public Shared Async Function CreateTask(template As String, _Url As String) As Task(Of T)
            Dim address As String
            If template.Contains("{0}") Then
                address = String.Format(template, WebUtility.UrlEncode(_Url))
            Else
                address = template & "&url=" & WebUtility.UrlEncode(_Url)
            End If
            If Not address.Contains("://") Then address = "http://" & address

            Using client As New HttpClient()
                Using response = Await client.GetAsync(address)
                    Dim token = JToken.Parse(Await response.Content.ReadAsStringAsync())
                    Dim result As Object = token.ToObject(Of T)()
                    result.JSON = token
                    result.Success = response.IsSuccessStatusCode AndAlso token("errorcode") Is Nothing AndAlso token("error") Is Nothing
                    Return result
                End Using
            End Using
        End Function

    End Class

End Class
End Namespace
