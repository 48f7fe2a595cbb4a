Imports System.Net.Http
Imports Newtonsoft.Json
Imports System.IO
Imports System.Text.RegularExpressions

Public Class AnonFiles_Cls

    ''' <summary>
    ''' Posts the file as field "file". A reply with "status":true counts as success; the link is
    ''' the file's full url in it.
    ''' </summary>
    Public Shared Async Function Upload_AnonFiles(ByVal UploaderData As DataGridViewRow) As Task
        Dim FileFullPath As String = CStr(UploaderData.Cells("Col_imglocation").Value)
        Dim FileFullName As String = Path.GetFileNameWithoutExtension(FileFullPath)
        UploaderData.Cells("Col_status").Value = My.Resources.ProgressUploader_uploading
        Dim httpClient As New HttpClient()

        Dim g As MultipartFormDataContent = New MultipartFormDataContent()
        g.Add(New StreamContent(New FileStream(FileFullPath, FileMode.Open)), "file", FileFullName)
        Dim response = Await httpClient.PostAsync("https://api.anonfiles.com/upload", g, DirectCast(UploaderData, DataGridViewFileUpRow)._Token)

        Dim responseString = Await response.Content.ReadAsStringAsync()
        Dim Result = responseString
        If Result.Contains("""status"":true") Then
            ' Takes the text between "full":" and the next double quote.
            Dim url = Regex.Match(Result, "(?<=""full"":"").*?(?="")").ToString
            UploaderData.Cells("Col_output").Value = url.Replace("\", Nothing)
            UploaderData.Cells("Col_status").Value = My.Resources.ProgressUploader_Finished
            Exit Function
        End If

        UploaderData.Cells("Col_status").Value = My.Resources.ProgressUploader_Failed
    End Function

End Class
