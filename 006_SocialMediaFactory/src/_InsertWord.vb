' Deletes Word-generated markup from an HTML string by removing every match of a fixed list of
' regular expressions, and adds a helper that replaces listed text with HTML entities.
Imports System.Text.RegularExpressions
Public Class _InsertWord

    Private Sub _InsertWord_Load(sender As Object, e As EventArgs) Handles MyBase.Load
    End Sub
    Public Function CleanWordHtml(ByVal html As String) As String
        Dim expressions() As String = New String(7) {
            "<!--(\w|\W)+?-->", _
            "<title>(\w|\W)+?</title>", _
            "\s?class=\w+", _
            "\s+style='[^']+'", _
            "<(meta|link|/?o:|/?style|/?div|/?st\d|/?head|/?html|body|/?body|/?span|!\[)[^>]*?>", _
            "(<[^>]+>){1}&nbsp;(</\w+>){1}", _
            "\s+v:\w+=""[^""]+""", _
            "(\n\r){2,}"
        }


        ' Patterns run in array order on the result so far, so comments and titles go whole before
        ' the tag pattern strips tags alone.
        For Each key As String In expressions
            html = Regex.Replace(html, key, "", RegexOptions.IgnoreCase)
        Next

        Return html
    End Function

    Private Shared Function FixEntities(ByVal html As String) As String
        Dim entities As New System.Collections.Specialized.NameValueCollection
        entities.Add("""", "&ldquo;")
        entities.Add("""", "&rdquo;")
        entities.Add("Ã¢â‚¬â€œ", "&mdash;")

        ' Both quote entries share one key, so the indexer returns "&ldquo;,&rdquo;" for it.
        For Each key As String In entities.Keys
            html = html.Replace(key, entities(key))
        Next

        Return html
    End Function

End Class
