' Uploads the row's file to file.io and reads the JSON reply as text: a reply starting with a
' success flag has its link value cut out by a regex, unescaped and written to Col_output as
' finished; any other reply marks the row failed.
Imports System.Net.Http
Imports Newtonsoft.Json
Imports System.IO
Imports System.Text.RegularExpressions

Public Class FileIO_Cls


    Public Shared Async Function Upload_FileIO(ByVal UploaderData As DataGridViewRow) As Task
        Dim FileFullPath As String = CStr(UploaderData.Cells("Col_imglocation").Value)
        Dim FileFullName As String = Path.GetFileNameWithoutExtension(FileFullPath)
        UploaderData.Cells("Col_status").Value = My.Resources.ProgressUploader_uploading
        Dim httpClient As New HttpClient()

        Dim g As MultipartFormDataContent = New MultipartFormDataContent()
        g.Add(New StreamContent(New FileStream(FileFullPath, FileMode.Open)), "file", FileFullName)
        Dim response = Await httpClient.PostAsync("https://file.io/", g, DirectCast(UploaderData, DataGridViewFileUpRow)._Token)

        Dim responseString = Await response.Content.ReadAsStringAsync()
        Dim Result = responseString
        If Result.Contains("{""success"":true,") Then
            ' When the link pattern fails, ToString of the failed match is an empty string, which
            ' is still written with a finished status.
            Dim url = Regex.Match(Result, "(?<=""link"":"").*?(?="",""private"")").ToString
            ' Removes JSON escape backslashes, so a value such as a\/b becomes a/b.
            Dim Results = url.Replace("\", Nothing)
            UploaderData.Cells("Col_output").Value = Results
            UploaderData.Cells("Col_status").Value = My.Resources.ProgressUploader_Finished
            Exit Function
        End If

        UploaderData.Cells("Col_status").Value = My.Resources.ProgressUploader_Failed
    End Function


End Class
