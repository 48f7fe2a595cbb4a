Imports System.Net.Http
Imports Newtonsoft.Json
Imports System.IO
Imports System.Text.RegularExpressions

Public Class FileDropper_Cls


    ''' <summary>
    ''' Posts the file as field "file[]". Success is judged only by "file[]" appearing in the reply.
    ''' </summary>
    Public Shared Async Function Upload_FileDropper(ByVal UploaderData As DataGridViewRow) As Task
        Dim FileFullPath As String = CStr(UploaderData.Cells("Col_file").Value)
        Dim FileFullName As String = Path.GetFileNameWithoutExtension(FileFullPath)
        UploaderData.Cells("Col_log").Value = My.Resources.ProgressUploader_uploading
        Dim httpClient As New HttpClient()

        Dim g As MultipartFormDataContent = New MultipartFormDataContent()
        g.Add(New StreamContent(New FileStream(FileFullPath, FileMode.Open)), "file[]", FileFullName)
        Dim response = Await httpClient.PostAsync("http://www.file-dropper.com/upload", g).ConfigureAwait(False)

        Dim responseString = Await response.Content.ReadAsStringAsync()
        Dim Result = responseString
        If Result.Contains("file[]") Then
            Dim url As String = Nothing
            ' The empty lookbehind alternative always holds. The match is the text from the start
            ' of the first line holding a double quote up to that quote.
            Dim Regx As New Regex("(?<=|'#downloadlink'>]+href="")(.*?)(?="")")
            Dim Match As Match = Regx.Match(Result)
            If Match.Success Then
                Dim Namee As String = Match.Groups(0).Value.ToString
                ' The matched text is appended straight to the host, so it needs a leading slash
                ' to form a path.
                url = "http://www.file-dropper.com" & Namee
                UploaderData.Cells("Col_Link").Value = url
                UploaderData.Cells("Col_log").Value = My.Resources.ProgressUploader_Finished
            End If
            ' A failed match leaves the uploading status in place.
            Exit Function
        End If

        UploaderData.Cells("Col_log").Value = My.Resources.ProgressUploader_Failed
    End Function

End Class
