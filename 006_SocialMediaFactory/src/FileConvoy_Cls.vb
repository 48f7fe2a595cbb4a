' Posts the row's file to FileConvoy in a filename[] form part, and when the reply carries
' filesender_url= it cuts the uuid out of the HTML and writes a filesender link built from it to
' Col_output with a finished status. A reply without that marker marks the row failed.
Imports System.Net.Http
Imports Newtonsoft.Json
Imports System.IO
Imports System.Text.RegularExpressions

Public Class FileConvoy_Cls

    Public Shared Async Function Upload_FileConvoy(ByVal UploaderData As DataGridViewRow) As Task
        Dim FileFullPath As String = CStr(UploaderData.Cells("Col_imglocation").Value)
        Dim FileFullName As String = Path.GetFileNameWithoutExtension(FileFullPath)
        UploaderData.Cells("Col_status").Value = My.Resources.ProgressUploader_uploading
        Dim httpClient As New HttpClient()

        Dim g As MultipartFormDataContent = New MultipartFormDataContent()
        g.Add(New StreamContent(New FileStream(FileFullPath, FileMode.Open)), "filename[]", FileFullName)
        ' The row must be a DataGridViewFileUpRow, whose _Token cancels the post; a cancelled or
        ' failed request throws out of this function and leaves the status at uploading.
        Dim response = Await httpClient.PostAsync("https://v2.fileconvoy.com/uploads/", g, DirectCast(UploaderData, DataGridViewFileUpRow)._Token)

        Dim responseString = Await response.Content.ReadAsStringAsync()
        Dim Result = responseString
        If Result.Contains("filesender_url=") Then
            Dim url As String = Nothing
            ' The match is the uuid, from after `";s:49:"` up to `</form`.
            Dim Regx As New Regex("(?<="";s:49:"")(.*?)(?=<\/form)")
            Dim Match As Match = Regx.Match(Result)
            If Match.Success Then
                Dim UUID As String = Match.Groups(0).Value.ToString
                url = "https://v2.fileconvoy.com/filesender.php?uuid=" & UUID & "&l=en-us"
                UploaderData.Cells("Col_output").Value = url
                UploaderData.Cells("Col_status").Value = My.Resources.ProgressUploader_Finished
            End If
            ' Reached whether or not the uuid matched; only a reply without the marker reaches the
            ' failed status below.
            Exit Function
        End If

        UploaderData.Cells("Col_status").Value = My.Resources.ProgressUploader_Failed
    End Function

End Class
