' Stand-in for a plain web site that the HTML editor (004) opens pages from by URL.
' PUT stores a page under its path; GET serves a stored page back as text/html; any other path is 404.
Namespace Services.WebPages
    Public Class WebPagesService
        Implements IService

        Private Shared ReadOnly pages As New Dictionary(Of String, Byte())(StringComparer.OrdinalIgnoreCase)

        Public ReadOnly Property Hosts As String() Implements IService.Hosts
            Get
                Return {"wysiwyg.pages.test"}
            End Get
        End Property

        Public Function Handle(req As StubRequest) As StubResponse Implements IService.Handle
            Dim key As String = req.Host & req.Path
            SyncLock pages
                Select Case req.Method.ToUpperInvariant()
                    Case "PUT"
                        pages(key) = req.Body
                        Return StubResponse.Text("stored " & req.Path, status:=201)
                    Case "GET"
                        If pages.ContainsKey(key) Then
                            Return StubResponse.Bytes(pages(key), "text/html; charset=utf-8")
                        End If
                        Return StubResponse.Text("<html><body>Not Found</body></html>", "text/html; charset=utf-8", 404)
                End Select
            End SyncLock
            Return Nothing
        End Function
    End Class
End Namespace
