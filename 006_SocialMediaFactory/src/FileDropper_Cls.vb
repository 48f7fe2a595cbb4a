' Sends the row's file to file-dropper in a file[] form part and, when the reply echoes file[],
' takes the download link's href from the HTML and writes it, joined to the site root, to
' Col_output with a finished status. Any other reply marks the row failed.
Imports System.Net.Http
Imports Newtonsoft.Json
Imports System.IO
Imports System.Text.RegularExpressions

Public Class FileDropper_Cls


    Public Shared Async Function Upload_FileDropper(ByVal UploaderData As DataGridViewRow) As Task
        Dim FileFullPath As String = CStr(UploaderData.Cells("Col_imglocation").Value)
        Dim FileFullName As String = Path.GetFileNameWithoutExtension(FileFullPath)
        UploaderData.Cells("Col_status").Value = My.Resources.ProgressUploader_uploading
        Dim httpClient As New HttpClient()

        Dim g As MultipartFormDataContent = New MultipartFormDataContent()
        ' The part name is file[] and the file name is sent without its extension, for example
        ' photo.jpg as photo.
        g.Add(New StreamContent(New FileStream(FileFullPath, FileMode.Open)), "file[]", FileFullName)
        Dim response = Await httpClient.PostAsync("http://www.file-dropper.com/upload", g, DirectCast(UploaderData, DataGridViewFileUpRow)._Token)

        Dim responseString = Await response.Content.ReadAsStringAsync()
        Dim Result = responseString
        If Result.Contains("file[]") Then
            Dim url As String = Nothing
            ' The match is the download link's href value, up to its closing double quote.
            Dim Regx As New Regex("(?<='#downloadlink'>]+href="")(.*?)(?="")")
            Dim Match As Match = Regx.Match(Result)
            If Match.Success Then
                Dim Namee As String = Match.Groups(0).Value.ToString
                ' The href is appended to the site root with no separator added, so a relative
                ' path that starts with a slash is joined as it stands.
                url = "http://www.file-dropper.com" & Namee
                UploaderData.Cells("Col_output").Value = url
                UploaderData.Cells("Col_status").Value = My.Resources.ProgressUploader_Finished
            End If
            ' Leaves after the marker check even when no href matched, so such a row keeps the
            ' uploading status.
            Exit Function
        End If

        UploaderData.Cells("Col_status").Value = My.Resources.ProgressUploader_Failed
    End Function

End Class
