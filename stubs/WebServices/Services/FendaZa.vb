' Stand-in for the page service that 012_fendaZa calls (GlobalInfo._httpFullAddress, britetro.com):
' /dlt?pg=newsubpg creates a page from the posted file and answers its link and password; /dlt?pg=dltsub
' deletes one by name and password; /lcntnt serves a page's content; PUT on a page's link replaces (or,
' with append=true, appends to) its content and DELETE removes it, both with the page's password as the
' Authorization value; GET on a page's link serves it.
Namespace Services.FendaZa
    Public Class FendaZaService
        Implements IService

        Private Class Page
            Public Content As Byte()
            Public Pass As String
        End Class

        Private Shared ReadOnly Pages As New Dictionary(Of String, Page)(StringComparer.Ordinal)

        Public ReadOnly Property Hosts As String() Implements IService.Hosts
            Get
                Return {"britetro.com"}
            End Get
        End Property

        Private Shared Function Reply(status As String, message As String, Optional errorMsg As String = Nothing, Optional code As Integer = 200) As StubResponse
            Dim j As New JObject From {{"status", status}, {"message", message}}
            If errorMsg IsNot Nothing Then
                j("error_msg") = errorMsg
                j("error_type") = code.ToString()
            End If
            Return StubResponse.Json(j, code)
        End Function

        ''' <summary>A page's name from its name or its link.</summary>
        Private Shared Function NameOf_(value As String) As String
            If value Is Nothing Then Return ""
            Dim u As Uri = Nothing
            If Uri.TryCreate(value, UriKind.Absolute, u) Then Return Uri.UnescapeDataString(u.AbsolutePath.Trim("/"c))
            Return value.Trim("/"c)
        End Function

        Public Function Handle(req As StubRequest) As StubResponse Implements IService.Handle
            Dim page As Page = Nothing
            Select Case req.Path
                Case "/dlt"
                    Dim name = NameOf_(req.Field("url"))
                    Select Case req.Field("pg")
                        Case "newsubpg"
                            If req.Method <> "POST" Then Return Nothing
                            If name = "" OrElse name.Contains("/") Then Return Reply("false", "page is not created", "a page name is needed", 400)
                            If Pages.ContainsKey(name) Then Return Reply("false", "page is not created", "the page " & name & " already exists", 409)
                            If req.Files.Count = 0 Then Return Reply("false", "page is not created", "no page content was sent", 400)
                            Dim pass = Store.NewId()
                            Pages(name) = New Page With {.Content = req.Files(0).Data, .Pass = pass}
                            Dim j As New JObject From {{"status", "true"}, {"message", "page is successfully created"}, {"pageurl", "https://" & req.Host & "/" & Uri.EscapeDataString(name)}, {"pass", pass}}
                            Return StubResponse.Json(j)
                        Case "dltsub"
                            If Not Pages.TryGetValue(name, page) Then Return Reply("false", "page is not removed", "the page " & name & " does not exist", 404)
                            If page.Pass <> req.Field("sub") Then Return Reply("false", "page is not removed", "wrong password", 401)
                            Pages.Remove(name)
                            Return Reply("true", "page is successfully removed")
                    End Select
                    Return Nothing

                Case "/lcntnt"
                    If Not Pages.TryGetValue(NameOf_(req.Field("url")), page) Then Return StubResponse.Text("page not found", status:=404)
                    Return StubResponse.Bytes(page.Content, "text/html; charset=utf-8")
            End Select

            Dim pageName = NameOf_(req.Path)
            If Not Pages.TryGetValue(pageName, page) Then
                If req.Method = "GET" Then Return Nothing
                Return Reply("false", "no such page", "the page " & pageName & " does not exist", 404)
            End If
            Select Case req.Method
                Case "GET"
                    Return StubResponse.Bytes(page.Content, "text/html; charset=utf-8")
                Case "PUT"
                    If page.Pass <> req.Headers("Authorization") Then Return Reply("false", "page is not changed", "wrong password", 401)
                    If req.Query("append") = "true" Then
                        page.Content = page.Content.Concat(req.Body).ToArray()
                        Return Reply("true", "page is successfully appended")
                    End If
                    page.Content = req.Body
                    Return Reply("true", "page is successfully replaced")
                Case "DELETE"
                    If page.Pass <> req.Headers("Authorization") Then Return Reply("false", "page is not removed", "wrong password", 401)
                    Pages.Remove(pageName)
                    Return Reply("true", "page is successfully removed")
            End Select
            Return Nothing
        End Function
    End Class
End Namespace
