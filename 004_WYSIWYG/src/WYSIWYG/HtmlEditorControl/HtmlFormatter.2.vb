Imports System.Text.RegularExpressions

Namespace WYSIWYG.HtmlEditorControl

    Partial Public Class HtmlFormatter

        ''' <summary>
        ''' Ends the current output line (dropping its trailing blanks) and indents the next one to
        ''' the current depth. Nothing is written before the first token.
        ''' </summary>
        Private Sub ConcatNewLine()
            htmlText = htmlText.TrimEnd(" "c, ChrW(9))
            If htmlText.Length = 0 Then
                Return
            End If
            htmlText &= vbCrLf
            For i As Integer = 1 To currentIndent
                htmlText &= indentString
            Next
        End Sub

        ''' <summary>
        ''' Reads the next piece after markup: a tag when one starts here, otherwise the text up to
        ''' the next tag with its white space collapsed. White space alone between tags gives an
        ''' Empty token.
        ''' </summary>
        Private Function GetToken() As HtmlToken
            If currentPosition >= rawHtmlText.Length Then
                Return New HtmlToken(TokenKind.EndOfInput)
            End If
            If rawHtmlText(currentPosition) = "<"c Then
                Return GetTag()
            End If

            Dim nextTag As Integer = rawHtmlText.IndexOf("<"c, currentPosition)
            If nextTag = -1 Then
                nextTag = rawHtmlText.Length
            End If
            Dim text As String = rawHtmlText.Substring(currentPosition, nextTag - currentPosition)
            currentPosition = nextTag

            text = Regex.Replace(text, "[ \t\r\n]+", " ")
            If text.Trim.Length = 0 Then
                Return New HtmlToken(TokenKind.Empty)
            End If
            ' Text that follows a line break starts at the indent, without its leading blank.
            If currentTagNode.NewLine = LineBreak.After OrElse currentTagNode.NewLine = LineBreak.Both Then
                text = text.TrimStart(" "c)
            End If
            text = Regex.Replace(text, "[\u2122\u00A9\u00AE\u2660\u2663\u2665\u2666]", AddressOf ReplaceSpecialCharacter)
            Return New HtmlToken(TokenKind.Text, text)
        End Function

        ''' <summary>
        ''' Reads the tag that starts here (or the text before it, if there is no tag yet), rewritten
        ''' by the options: lowercase names, quoted attribute values, single tags closed with " /&gt;".
        ''' Comments, declarations and pre/xmp blocks are kept as written.
        ''' </summary>
        Private Function GetTag() As HtmlToken
            If currentPosition >= rawHtmlText.Length Then
                Return New HtmlToken(TokenKind.EndOfInput)
            End If
            If rawHtmlText(currentPosition) <> "<"c Then
                Return GetToken()
            End If

            If String.Compare(rawHtmlText, currentPosition, "<!--", 0, 4, StringComparison.Ordinal) = 0 Then
                Return New HtmlToken(TokenKind.SelfClosingTag, ReadUntil("-->", ""), LineBreak.Both)
            End If

            ' The tag ends at the first ">" outside a quoted value.
            Dim start As Integer = currentPosition
            Dim quote As Char = ChrW(0)
            currentPosition += 1
            While currentPosition < rawHtmlText.Length
                Dim c As Char = rawHtmlText(currentPosition)
                currentPosition += 1
                If quote <> ChrW(0) Then
                    If c = quote Then quote = ChrW(0)
                ElseIf c = """"c OrElse c = "'"c Then
                    quote = c
                ElseIf c = ">"c Then
                    Exit While
                End If
            End While
            Dim raw As String = rawHtmlText.Substring(start, currentPosition - start)

            Dim nameMatch As Match = Regex.Match(raw, "^<\s*(/?)\s*([^\s/>]+)")
            If Not nameMatch.Success Then
                ' A lone "<" is text.
                Return New HtmlToken(TokenKind.Text, raw)
            End If
            Dim isClosing As Boolean = nameMatch.Groups(1).Value = "/"
            Dim tagName As String = nameMatch.Groups(2).Value
            Dim lowerName As String = tagName.ToLower

            If lowerName.StartsWith("!") OrElse lowerName.StartsWith("?") Then
                Return New HtmlToken(TokenKind.SelfClosingTag, raw, LineBreak.After)
            End If

            Dim isInline As Boolean = Array.IndexOf(tagsInline, lowerName) <> -1
            Dim isTextSensitive As Boolean = Array.IndexOf(tagsTextSensitive, lowerName) <> -1
            Dim isSingle As Boolean = Array.IndexOf(tagsSingle, lowerName) <> -1 OrElse raw.EndsWith("/>")
            If LowercaseTags Then
                tagName = lowerName
            End If

            If isClosing Then
                RemoveTag(lowerName)
                Dim closeBreak As LineBreak = LineBreak.Both
                If isInline Then
                    closeBreak = LineBreak.None
                ElseIf isTextSensitive Then
                    closeBreak = LineBreak.After
                End If
                Return New HtmlToken(TokenKind.CloseTag, "</" & tagName & ">", closeBreak)
            End If

            ' Attributes: name, or name=value with the value quoted, single-quoted or bare.
            Dim tagText As String = "<" & tagName
            Dim attributesText As String = raw.Substring(nameMatch.Length).TrimEnd(">"c).TrimEnd("/"c)
            For Each attribute As Match In Regex.Matches(attributesText, "([^\s=/>]+)(?:\s*=\s*(""[^""]*""|'[^']*'|[^\s>]+))?")
                Dim attributeName As String = attribute.Groups(1).Value
                If LowercaseTags Then
                    attributeName = attributeName.ToLower
                End If
                tagText &= " " & attributeName
                If attribute.Groups(2).Success Then
                    Dim value As String = attribute.Groups(2).Value
                    If QuoteAttributeValues AndAlso Not value.StartsWith("""") AndAlso Not value.StartsWith("'") Then
                        value = """" & value & """"
                    End If
                    tagText &= "=" & value
                End If
            Next

            If isSingle Then
                tagText &= If(ClosingSingleTags, " />", ">")
                Dim singleBreak As LineBreak = LineBreak.Both
                If lowerName = "br" Then
                    singleBreak = If(BreakBeforeBR, LineBreak.Both, LineBreak.After)
                ElseIf isInline Then
                    singleBreak = LineBreak.None
                End If
                Return New HtmlToken(TokenKind.SelfClosingTag, tagText, singleBreak)
            End If
            tagText &= ">"

            ' pre and xmp keep their content and closing tag exactly as written.
            If lowerName = "pre" Then
                Return New HtmlToken(TokenKind.SelfClosingTag, tagText & GetPre(), LineBreak.Both)
            End If
            If lowerName = "xmp" Then
                Return New HtmlToken(TokenKind.SelfClosingTag, tagText & GetXmp(), LineBreak.Both)
            End If

            NewTag(lowerName)
            If lowerName = "script" Then
                Return New HtmlToken(TokenKind.ScriptTag, tagText, LineBreak.Before)
            End If
            Dim openBreak As LineBreak = LineBreak.Both
            If isInline Then
                openBreak = LineBreak.None
            ElseIf isTextSensitive Then
                openBreak = LineBreak.Before
            End If
            Return New HtmlToken(TokenKind.OpenTag, tagText, openBreak)
        End Function

    End Class
End Namespace
