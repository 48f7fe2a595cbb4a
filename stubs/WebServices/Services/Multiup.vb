' Stand-in for multiup.org's remote upload that 007_PrireLorWebDav's share calls: POST
' www.multiup.org/api/remote-upload (username, password, fileName, link) fetches the file from the link
' (Basic credentials taken from the link's user:password@ part, no proxy), stores it and answers
' {"error":"success","link":...,"fileName":...,"size":...}; multiup.org serves the stored file back. A link
' that can't be fetched answers 400 with {"error":...}.
Namespace Services.Multiup
    Public Class MultiupService
        Implements IService

        Public ReadOnly Property Hosts As String() Implements IService.Hosts
            Get
                Return {"www.multiup.org", "multiup.org"}
            End Get
        End Property

        Public Function Handle(req As StubRequest) As StubResponse Implements IService.Handle
            If req.Host <> "www.multiup.org" OrElse req.Method <> "POST" OrElse req.Path <> "/api/remote-upload" Then Return Nothing
            Dim link = req.Field("link")
            Dim name = If(req.Field("fileName"), "")
            Dim target As Uri = Nothing
            If String.IsNullOrEmpty(link) OrElse Not Uri.TryCreate(link, UriKind.Absolute, target) OrElse (target.Scheme <> "http" AndAlso target.Scheme <> "https") Then
                Return StubResponse.Json(New JObject From {{"error", "link is not valid"}}, 400)
            End If
            Dim data As Byte()
            Try
                Dim fetch = DirectCast(WebRequest.Create(target.GetLeftPart(UriPartial.Path)), HttpWebRequest)
                fetch.Proxy = Nothing
                If target.UserInfo <> "" Then
                    fetch.Headers("Authorization") = "Basic " & Convert.ToBase64String(Encoding.UTF8.GetBytes(Uri.UnescapeDataString(target.UserInfo)))
                End If
                Using resp = fetch.GetResponse(), s = resp.GetResponseStream(), ms As New MemoryStream()
                    s.CopyTo(ms)
                    data = ms.ToArray()
                End Using
            Catch ex As WebException
                Dim code = If(TryCast(ex.Response, HttpWebResponse)?.StatusCode.ToString(), ex.Status.ToString())
                Return StubResponse.Json(New JObject From {{"error", "can't download the file: " & code}}, 400)
            End Try
            If name = "" Then name = IO.Path.GetFileName(Uri.UnescapeDataString(target.AbsolutePath))
            Dim stored = Store.Save("multiup.org", name, data)
            Return StubResponse.Json(New JObject From {{"error", "success"}, {"link", stored}, {"fileName", name}, {"size", data.Length.ToString()}})
        End Function
    End Class
End Namespace
