' Posts a remote-upload request for a file link to an external HTTP API and returns the parsed
' JSON reply. The form carries the credentials, the file name taken from the link and the link
' itself. The outcome goes to Report before the body is read, so both success and error replies
' are deserialized and returned.
Imports PrireLor.WebDav.JSON
Imports Newtonsoft.Json
Imports System.Net.Http

Partial Public Class DAVshare

    Private Async Function uploadFiletoLink(UserLogin As String, UserPassword As String, LinkFileMultifile As String) As Task(Of JSONmultiupRemoteupload)
        Dim dictionary = New Dictionary(Of String, String)()
        dictionary.Add("username", UserLogin)
        dictionary.Add("password", UserPassword)
        ' For a link ending in /dir/movie.mkv, GetFileName yields movie.mkv; a link ending in a
        ' slash yields an empty name.
        dictionary.Add("fileName", IO.Path.GetFileName(LinkFileMultifile))
        dictionary.Add("link", LinkFileMultifile)
        Dim parameters = dictionary
        Dim postContent = New FormUrlEncodedContent(parameters)
        Using client = New HttpClient
            Using _resp = Await client.PostAsync("https://www.multiup.org/api/remote-upload", postContent).ConfigureAwait(False)
                If _resp.IsSuccessStatusCode Then
                    Report(String.Format("[{0}] shared successfully.", IO.Path.GetFileName(LinkFileMultifile)))
                Else
                    Report(String.Format("Error code: {0}", _resp.StatusCode))
                End If
                Using content = _resp.Content
                    Dim jsonString = Await content.ReadAsStringAsync()
                    Dim _result As JSONmultiupRemoteupload = JsonConvert.DeserializeObject(Of JSONmultiupRemoteupload)(jsonString)
                    Return _result
                End Using
            End Using
        End Using
    End Function

End Class
