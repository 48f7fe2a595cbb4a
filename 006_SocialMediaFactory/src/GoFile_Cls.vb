' Uploads the row's file to GoFile and, when the JSON text mentions linkPage, writes that value to
' Col_output with a finished status; otherwise the row is marked failed.
Imports System.Net.Http
Imports Newtonsoft.Json
Imports System.IO
Imports System.Text.RegularExpressions

Public Class GoFile_Cls

    Public Shared Async Function Upload_GoFile(ByVal UploaderData As DataGridViewRow) As Task
        Dim FileFullPath As String = CStr(UploaderData.Cells("Col_imglocation").Value)
        Dim FileFullName As String = Path.GetFileNameWithoutExtension(FileFullPath)
        UploaderData.Cells("Col_status").Value = My.Resources.ProgressUploader_uploading
        Dim httpClient As New HttpClient()

        Dim g As MultipartFormDataContent = New MultipartFormDataContent()
        g.Add(New StreamContent(New FileStream(FileFullPath, FileMode.Open)), "file", FileFullName)
        Dim response = Await httpClient.PostAsync("https://upload.gofile.io/upload", g, DirectCast(UploaderData, DataGridViewFileUpRow)._Token)

        Dim responseString = Await response.Content.ReadAsStringAsync()
        Dim Result = responseString
        If Result.Contains("linkPage") Then
            ' The value is the text between the linkPage and downloadPage keys, taken without
            ' removing escape characters; if the pattern fails the empty string is written and the
            ' row is still marked finished.
            Dim url = Regex.Match(Result, "(?<=""linkPage"":"").*?(?="",""downloadPage"")").ToString
            UploaderData.Cells("Col_output").Value = url
            UploaderData.Cells("Col_status").Value = My.Resources.ProgressUploader_Finished
            Exit Function
        End If

        UploaderData.Cells("Col_status").Value = My.Resources.ProgressUploader_Failed
    End Function

End Class
