' Posts the row's file to the wetransfer upload endpoint in a file[] part and, when the reply
' holds a url_tinify value, writes a link made from the site root and that value to Col_output
' with a finished status. A reply without the key marks the row failed.
Imports System.Net.Http
Imports System.Net.Http.Formatting
Imports Newtonsoft.Json
Imports System.IO
Imports System.Text.RegularExpressions

Public Class WeTransfer_Cls

    Public Shared Async Function Upload_WeTransfer(ByVal UploaderData As DataGridViewRow) As Task
        Dim FileFullPath As String = CStr(UploaderData.Cells("Col_imglocation").Value)
        Dim FileFullName As String = Path.GetFileNameWithoutExtension(FileFullPath)
        UploaderData.Cells("Col_status").Value = My.Resources.ProgressUploader_uploading
        Dim httpClient As New HttpClient()

        Dim g As MultipartFormDataContent = New MultipartFormDataContent()
        g.Add(New StreamContent(New FileStream(FileFullPath, FileMode.Open)), "file[]", FileFullName)
        Dim response = Await httpClient.PostAsync("https://www.wetransfer.com/upload.php", g, DirectCast(UploaderData, DataGridViewFileUpRow)._Token)

        Dim responseString = Await response.Content.ReadAsStringAsync()
        Dim Result = responseString
        ' The test needs the key followed by an opening quote, the same text the lookbehind below
        ' needs.
        If Result.Contains("""url_tinify"":""") Then
            Dim url As String = Nothing
            ' The match is the url_tinify value, up to the next `",`.
            Dim Regx As New Regex("(?<=""url_tinify"":"")(.*?)(?="",)")
            Dim Match As Match = Regx.Match(Result)
            If Match.Success Then
                ' For `"url_tinify":"k3x",` Namee is k3x, appended after the root's trailing
                ' slash.
                Dim Namee As String = Match.Groups(0).Value.ToString
                url = "https://www.wetransfer.com/" & Namee
                UploaderData.Cells("Col_output").Value = url
                UploaderData.Cells("Col_status").Value = My.Resources.ProgressUploader_Finished
            End If
            ' Returns whether or not the value matched, so only a reply without the key reaches
            ' the failed status.
            Exit Function
        End If

        UploaderData.Cells("Col_status").Value = My.Resources.ProgressUploader_Failed
    End Function

End Class
