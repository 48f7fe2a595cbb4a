' Uploads the row's file to filebin as multipart form data, then scrapes the anchor text out of
' the HTML reply and joins it to the site root to make the link written to Col_output. Col_status
' goes from uploading to finished, or to failed when the reply holds no href.
Imports System.Net.Http
Imports System.Net.Http.Formatting
Imports Newtonsoft.Json
Imports System.IO
Imports System.Text.RegularExpressions

Public Class FileBin_Cls


    Public Shared Async Function Upload_FileBin(ByVal UploaderData As DataGridViewRow) As Task
        Dim FileFullPath As String = CStr(UploaderData.Cells("Col_imglocation").Value)
        Dim FileFullName As String = Path.GetFileNameWithoutExtension(FileFullPath)
        UploaderData.Cells("Col_status").Value = My.Resources.ProgressUploader_uploading
        Dim httpClient As New HttpClient()

        Dim g As MultipartFormDataContent = New MultipartFormDataContent()
        ' The form part carries the file name without its extension, so report.pdf is sent as
        ' report; a missing file makes the FileStream throw, leaving the status at uploading.
        g.Add(New StreamContent(New FileStream(FileFullPath, FileMode.Open)), "file", FileFullName)
        Dim response = Await httpClient.PostAsync("https://filebin.net/upload.php", g, DirectCast(UploaderData, DataGridViewFileUpRow)._Token)

        Dim responseString = Await response.Content.ReadAsStringAsync()
        Dim Result = responseString
        If Result.Contains("href=") Then
            Dim url As String = Nothing
            Dim Regx As New Regex("(?<="">)(.*?)(?=<\/a>)")
            Dim Match As Match = Regx.Match(Result)
            If Match.Success Then
                ' The lookarounds are zero-width, so group 0 is only the anchor text: for
                ' `"x">abc</a>` Namee is abc, the first such text in the reply.
                Dim Namee As String = Match.Groups(0).Value.ToString
                url = "https://filebin.net/" & Namee
                UploaderData.Cells("Col_output").Value = url
                UploaderData.Cells("Col_status").Value = My.Resources.ProgressUploader_Finished
            End If
            ' This runs whether or not the pattern matched, so the failed status below is written
            ' only when the reply has no href at all.
            Exit Function
        End If

        UploaderData.Cells("Col_status").Value = My.Resources.ProgressUploader_Failed
    End Function

End Class
