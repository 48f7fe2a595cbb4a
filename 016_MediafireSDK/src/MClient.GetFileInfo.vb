' Looks up one file's metadata by name through the MediaFire core API and returns it typed as
' JSON_GetFileMetadataByFilename. The name is checked first. It is then combined with the shared
' authToken and fixed options into query parameters for a GET to APIbase plus
' QueryForReadConnector. The body is always deserialized. On HTTP 200 the raw token tree and the
' requested name are attached and returned, and on any other status the server's error message is
' thrown. Each call creates and disposes its own HttpClient.
Imports Newtonsoft.Json
Imports Newtonsoft.Json.Linq
Imports System.IO
Imports System.Net.Http

Partial Public Class MClient
    Implements IClient


#Region "Folders related"

    ''' <summary>
    ''' See: http://www.mediafire.com/developers/core_api/1.5/file/#get_info
    ''' </summary>
    ''' <param name="FileName">Name of the file</param>
    ''' <param name="Async">Run this method asynchronously</param>
    ''' <param name="SSL">Use SSL call</param>
    ''' <param name="ResponseFormat">Response format: XML or JSON (always use JSON, we can't
    ''' map a XML response to a JSON object)</param>
    Public Async Function GetFileInfo(FileName As String, Optional [Async] As String = "1", Optional SSL As Boolean = True,
                                          Optional ResponseFormat As String = ResponseFormatType.JSON) As Task(Of JSON.JSON_GetFileMetadataByFilename)

        ' Names shorter than three characters, such as "ab", fail with code 129 before any request
        ' is made; a Nothing name throws from .Length instead.
        If FileName.Length < 3 Then Throw ExceptionCls.CreateException(Error_PathIsTooShort, 129)

        Dim tmpF As Dictionary(Of String, String) = New Dictionary(Of String, String)()

        tmpF.Add(MediaFireParameters.SessionToken, authToken)
        tmpF.Add(MediaFireParameters.ResponseFormat, ResponseFormatType.JSON)
        tmpF.Add(MediaFireParameters.UseSSL, If(SSL, "1", "0"))
        tmpF.Add(MediaFireParameters.FileName, FileName)
        tmpF.Add(MediaFireParameters.Async, [Async])
        tmpF.Add(MediaFireParameters.ResponseDetailLevel, "full")

        Using tmpAPICl As HttpClient = New HttpClient()
            Dim rm As New HttpRequestMessage

            rm.RequestUri = New Uri(APIbase & QueryForReadConnector & tmpF.AsQueryString())
            rm.Method = HttpMethod.Get

            Using hrm As HttpResponseMessage = Await tmpAPICl.SendAsync(rm, HttpCompletionOption.ResponseContentRead).ConfigureAwait(False)
                Using Content As HttpContent = hrm.Content

                    Dim ParsedResult As String
                    ParsedResult = Await Content.ReadAsStringAsync

                    ' Deserialized before the status check so that a failure body can still supply
                    ' _ErrorMessage for the exception below.
                    Dim RR = JsonConvert.DeserializeObject(Of JSON.JSON_GetFileMetadataByFilename)(ParsedResult)

                    If hrm.StatusCode = Net.HttpStatusCode.OK Then
                        RR.JSON = JToken.Parse(ParsedResult)
                        RR.response.FileNameToGet = FileName
                        Return RR
                    Else
                        Throw ExceptionCls.CreateException(RR.response._ErrorMessage, hrm.StatusCode)
                    End If
                End Using
            End Using
        End Using

    End Function

#End Region

End Class
