' Re-indents an HTML string in a single pass driven by Formatted. Formatted resets the shared
' state and picks the indent unit. It then keeps asking ProcessNext for a token and appends the
' token's text to the result, inserting line breaks according to the LineBreak flags on the
' previous and current tokens. ProcessNext alternates between GetToken and GetTag according to
' currentAction. Right after a script tag, it instead reads the script body up to its closing tag
' and hands it to JsBeautifier. NewTag and RemoveTag keep a parent chain of open tags in the
' currentTag dictionary, so the indent in force when a tag opened can be restored when it closes.
Imports System.Text.RegularExpressions
Imports App.Core

Namespace WYSIWYG.HtmlEditorControl

    Partial Public Class HtmlFormatter
        ' default to indent html tags
        Dim _indentHtml As Boolean = True

        ' default to indent script tag content
        Dim _indentScript As Boolean = True

        ' default to 4 spaces
        Dim _indentSpaces As Integer = 4

        ' default to spaces
        Dim _indentWithTabs As Boolean = False

        ' default to wrap attributes in quotes
        Dim _quoteAttributes As Boolean = True

        ' default to lower case tags
        Dim _lowercaseTags As Boolean = True

        ' default to break before br
        Dim _breakBeforeBR As Boolean = True

        ' default to explicitly close single tags
        Dim _closeSingleTags As Boolean = True
        ''' <summary>
        ''' Character tables for line breaks, indent characters and word separators; each entry is a
        ''' one-character string.
        ''' </summary>
        Dim lineBreaks As String() = New String() {vbLf, vbCr}
        Dim indentTypes As String() = New String() {vbTab, " "}
        Dim wordBreaks As String() = New String() {" ", vbTab, vbLf, vbCr}
        ''' <summary>
        ''' Tag names are stored lowercase and without angle brackets, and the list includes the
        ''' declaration forms "?xml" and "!doctype"; "img" appears in both this list and the inline
        ''' list.
        ''' </summary>
        Dim tagsSingle As String() = New String() {"area", "base", "basefont", "br", "col", "embed", "frame", "hr", "img", "input", "isindex", "keygen", "link", "meta", "param", "source", "track", "wbr", "?xml", "!doctype"}
        Dim tagsInline As String() = New String() {"a", "abbr", "acronym", "b", "bdi", "bdo", "big", "cite", "del", "dialog", "em", "font", "i", "img", "ins", "kbd", "mark", "q", "rp", "rt", "samp", "small", "span", "strike", "strong", "sub", "sup", "time", "tt", "u", "var"}
        Dim tagsTextSensitive As String() = New String() {"canvas", "caption", "colgroup", "command", "dd", "dt", "button", "figcaption", "h1", "h2", "h3", "h4", "h5", "h6", "label", "legend", "li", "menuitem", "meter", "option", "output", "p", "progress", "summary", "td", "th", "title"}

        ' text to be processed (formatted)
        Dim rawHtmlText As String

        ' the formatted result
        Dim htmlText As String = ""

        ' current character position within rawHtmlText
        Dim currentPosition As Integer = 0

        ' information about the current tag
        Dim currentTag As Dictionary(Of String, Object) = New Dictionary(Of String, Object)
        ''' <summary>
        ''' Chooses the next reader in ProcessNext: Markup calls GetToken and Text calls GetTag.
        ''' Formatted sets it to Text after a text token and to Markup after any tag token.
        ''' </summary>
        Dim currentAction As ContentState = ContentState.Markup
        Dim firstAttribute As Boolean = False
        ''' <summary>
        ''' Last non-empty token returned. Its type routes ProcessNext into script reading, and its
        ''' NewLine flag decides whether a break precedes the next token.
        ''' </summary>
        Dim currentTagNode As HtmlToken = New HtmlToken
        ''' <summary>
        ''' Holds either one tab or IndentSpaces spaces, chosen at the start of each Formatted call
        ''' and passed to JsBeautifier as the indent unit.
        ''' </summary>
        Dim indentString As Object = ""
        ''' <summary>
        ''' Nesting level counter: NewLine raises it after an opening tag, NewTag records its value
        ''' per tag, and RemoveTag restores the recorded value.
        ''' </summary>
        Dim currentIndent As Integer = 0

        ' --------------------------------------------------------------------------------
        ' replaces special characters with their html entities
        Private Function ReplaceSpecialCharacter(match As Match) As String
            ' The match is compared to single characters by code point; each listed one becomes
            ' its named entity, for example code 169 gives "&copy;".
            Dim value As String = match.Value
            If value = Convert.ToChar(8482) Then
                Return "&trade;"
            End If
            If value = Convert.ToChar(169) Then
                Return "&copy;"
            End If
            If value = Convert.ToChar(174) Then
                Return "&reg;"
            End If
            If value = Convert.ToChar(9824) Then
                Return "&spades;"
            End If
            If value = Convert.ToChar(9827) Then
                Return "&clubs;"
            End If
            If value = Convert.ToChar(9829) Then
                Return "&hearts;"
            End If
            If value = Convert.ToChar(9830) Then
                Return "&diams;"
            End If
            ' Anything not in the list, including a match longer than one character, is returned
            ' unchanged, so the function can serve as a Regex MatchEvaluator that only rewrites
            ' the listed symbols.
            Return match.Value
        End Function

        ' --------------------------------------------------------------------------------
        ' resets hash and currentTag information
        Private Sub ResetTagInfoStorages()
            currentTag.Clear()
            ' Seeds the root of the parent chain: "parent" names the sentinel "parent1", which has
            ' no "parent1parent" entry. A parent walk in RemoveTag therefore ends there.
            currentTag.Add("parentcount", 1)
            currentTag.Add("parent1", "")
            currentTag.Add("parent", "parent1")
            currentPosition = 0
            currentAction = ContentState.Markup
            firstAttribute = False
            currentTagNode = New HtmlToken
            currentIndent = 0
        End Sub

        ''' <summary>
        ''' Emits no characters; it only deepens the indent level, and only when IndentHtmlTags is
        ''' on, so with indenting off every line stays at level 0.
        ''' </summary>
        Private Sub NewLine()
            If (IndentHtmlTags) Then
                currentIndent += 1
            End If
        End Sub

        ' Sub concat
        Private Sub ConcatToResult(s As String)
            htmlText &= s
        End Sub

        ''' <summary>
        ''' Stores each open tag under its name plus an occurrence number, for example "div1",
        ''' together with the indent at opening and the previous "parent". "parent" then moves to
        ''' this tag. The dictionary values are Object, so the count arithmetic relies on late
        ''' binding.
        ''' </summary>
        Private Sub NewTag(tagname As String)
            If (currentTag.ContainsKey(tagname & "count")) Then
                currentTag(tagname & "count") += 1
            Else
                currentTag.Add(tagname & "count", 1)
            End If

            ' Overwrites any leftover entry with the same numbered key instead of calling Add,
            ' which would throw on a duplicate key.
            If currentTag.ContainsKey(tagname & currentTag(tagname & "count")) Then
                currentTag(tagname & currentTag(tagname & "count")) = currentIndent
                currentTag(tagname & currentTag(tagname & "count") & "parent") = currentTag("parent")
            Else
                currentTag.Add(tagname & currentTag(tagname & "count"), currentIndent)
                currentTag.Add(tagname & currentTag(tagname & "count") & "parent", currentTag("parent"))
            End If

            currentTag("parent") = tagname & currentTag(tagname & "count")
        End Sub

        ''' <summary>
        ''' Trace: NewTag("div") at indent 0, then NewTag("p") at indent 1, then RemoveTag("div").
        ''' The lookup goes from "p1" to "div1" and matches, so the indent becomes 0 and "parent"
        ''' becomes "parent1". Closing an outer tag thus also leaves the unclosed inner tags. A tag
        ''' name with no count entry is ignored.
        ''' </summary>
        Private Sub RemoveTag(tagname As String)
            ' remove the current tag information and set the current tag to the 
            ' parent tag
            If (currentTag.ContainsKey(tagname & "count")) Then
                Dim lookup As String = currentTag("parent")

                ' walk up the parent chain until the tag is found
                While Not String.IsNullOrEmpty(lookup)
                    If (tagname & currentTag(tagname & "count")) = lookup Then
                        Exit While
                    End If
                    If currentTag.ContainsKey(lookup & "parent") Then
                        lookup = currentTag(lookup & "parent")
                        Continue While
                    End If
                    ' The chain ended without finding the tag; clearing lookup makes the step
                    ' below leave "parent" unchanged, while the indent is still restored and the
                    ' entries are still removed.
                    lookup = ""
                    Exit While
                End While

                currentIndent = currentTag(tagname & currentTag(tagname & "count"))

                If Not String.IsNullOrEmpty(lookup) Then
                    currentTag("parent") = currentTag(lookup & "parent")
                End If

                currentTag.Remove(tagname & currentTag(tagname & "count") & "parent")
                currentTag.Remove(tagname & currentTag(tagname & "count"))

                ' The count entry is dropped at 1 instead of kept at 0, so a later NewTag for this
                ' name starts again from numbered key 1.
                If currentTag(tagname & "count") = 1 Then
                    currentTag.Remove(tagname & "count")
                Else
                    currentTag(tagname & "count") -= 1
                End If
            End If
        End Sub

        ' Gets next piece to be formatted.
        ' returns Tag object
        Private Function ProcessNext() As HtmlToken
            ' A script tag was the last token, so the next piece is the raw script body rather
            ' than markup; only a Text result is reindented, at the current indent level.
            If currentTagNode.TokenType = TokenKind.ScriptTag Then
                Dim returnnode As HtmlToken = GetScript()
                If returnnode.TokenType = TokenKind.Text Then
                    'Make identation for script
                    Dim beautifier As JsBeautifier = New JsBeautifier
                    beautifier.AllowIndent = IndentScript
                    beautifier.IndentString = indentString
                    beautifier.IndentLevel = currentIndent
                    returnnode.TokenText = beautifier.FormatCss(returnnode.TokenText)
                End If
                Return returnnode
            Else
                If currentAction = ContentState.Markup Then
                    Return GetToken()
                ElseIf currentAction = ContentState.Text Then
                    Return GetTag()
                Else
                    ' Any other currentAction value ends formatting; with two enum members this
                    ' branch is reached only for values outside Markup and Text.
                    Return New HtmlToken(TokenKind.EndOfInput)
                End If
            End If
        End Function

        ' Read string until find the string
        ' returns String
        Private Function ReadUntil(s As String, ignoreIfIsInNotSensetiveRegion As String) As String
            ' A non-empty second argument that already contains s short-circuits to an empty
            ' result without moving currentPosition.
            If ignoreIfIsInNotSensetiveRegion.Length > 0 Then
                If ignoreIfIsInNotSensetiveRegion.IndexOf(s) <> -1 Then
                    Return ""
                End If
            End If

            Dim returnstring As String = ""
            While currentPosition < rawHtmlText.Length
                ' The test runs before each append, so the result includes s itself: reading
                ' "ab-->cd" for "-->" returns "ab-->" and leaves the position at "c". Without a
                ' match it returns everything to the end.
                If returnstring.IndexOf(s) <> -1 Then
                    Exit While
                End If
                returnstring &= rawHtmlText(currentPosition)
                currentPosition += 1
            End While
            Return returnstring
        End Function

        'Get xmp content from current element
        Private Function GetXmp() As String
            Dim myChar As String = ""
            Dim returnString As String = ""

            ' The search starts at the current position; endItem covers the closing tag itself, so
            ' the returned text ends with "</xmp...>". Without a closing tag, the rest of the
            ' input is taken.
            Dim regex As New Regex("</xmp[^>]*?>", RegexOptions.IgnoreCase Or RegexOptions.Multiline)
            Dim match As Match = regex.Match(rawHtmlText, currentPosition)
            Dim endItem As Integer = rawHtmlText.Length

            If match.Success Then
                endItem = match.Index + match.Length
            End If

            While currentPosition < endItem
                If currentPosition < rawHtmlText.Length Then
                    myChar = rawHtmlText(currentPosition)
                    currentPosition += 1
                    returnString &= myChar
                Else
                    Exit While
                End If
            End While

            Return returnString
        End Function

        'Get pre content from current element
        Private Function GetPre() As String
            Dim myChar As String = ""
            Dim returnString As String = ""

            ' Same approach as GetXmp: the content of a pre block is copied verbatim up to and
            ' including its closing tag, so its whitespace is never reformatted.
            Dim regex As New Regex("</pre[^>]*?>", RegexOptions.IgnoreCase Or RegexOptions.Multiline)
            Dim match As Match = regex.Match(rawHtmlText, currentPosition)
            Dim endItem As Integer = rawHtmlText.Length

            If match.Success Then
                endItem = match.Index + match.Length
            End If

            While currentPosition < endItem
                If currentPosition < rawHtmlText.Length Then
                    myChar = rawHtmlText(currentPosition)
                    currentPosition += 1
                    returnString &= myChar
                Else
                    Exit While
                End If
            End While

            Return returnString
        End Function

        'Get script from current element
        Private Function GetScript() As HtmlToken
            Dim myChar As String = ""
            Dim returnString As String = ""

            Dim regex As New Regex("</script[^>]*?>", RegexOptions.IgnoreCase Or RegexOptions.Multiline)
            Dim match As Match = regex.Match(rawHtmlText, currentPosition)
            Dim endItem As Integer = rawHtmlText.Length

            If match.Success Then
                ' Unlike GetXmp and GetPre, the script stops before its closing tag, leaving
                ' "</script>" in the input to be read afterwards as an ordinary tag token.
                endItem = match.Index
            End If

            While currentPosition < endItem
                If currentPosition < rawHtmlText.Length Then
                    myChar = rawHtmlText(currentPosition)
                    currentPosition += 1
                    returnString &= myChar
                Else
                    If returnString.Length > 0 Then
                        Exit While
                    Else
                        Return New HtmlToken(TokenKind.EndOfInput)
                    End If
                End If
            End While

            ' A body that is empty because the closing tag follows at once still comes back as a
            ' Text token with empty text, not as EndOfInput.
            Return New HtmlToken(TokenKind.Text, returnString)
        End Function

        ' main function
        Public Function Formatted(htmlText As String) As String
            ' State is reset before each call, so one instance can be reused; the result buffer is
            ' cleared separately below.
            ResetTagInfoStorages()
            If IndentWithTabs Then
                indentString = vbTab
            Else
                ' IndentSpaces never holds a negative value, so Space always gets a valid count; 0
                ' gives an empty indent unit.
                indentString = Space(_indentSpaces)
            End If

            Me.rawHtmlText = htmlText
            Me.htmlText = ""

            While True
                Dim node As HtmlToken = ProcessNext()

                Select Case node.TokenType
                    Case TokenKind.EndOfInput
                        Exit While

                    Case TokenKind.Text ' Characters
                        ' A break is written when the previous token asked for one after itself or
                        ' this token asks for one before itself. For example, an After tag
                        ' followed by text puts the text on a new line.
                        If (currentTagNode.NewLine = LineBreak.After OrElse currentTagNode.NewLine = LineBreak.Both) OrElse (node.NewLine = LineBreak.Before OrElse node.NewLine = LineBreak.Both) Then
                            ConcatNewLine()
                        End If

                        ' Just concatenate each token to our result.
                        ConcatToResult(node.TokenText)
                        currentAction = ContentState.Text

                    Case TokenKind.OpenTag, TokenKind.ScriptTag
                        If (currentTagNode.NewLine = LineBreak.After OrElse currentTagNode.NewLine = LineBreak.Both) OrElse (node.NewLine = LineBreak.Before OrElse node.NewLine = LineBreak.Both) Then
                            ConcatNewLine()
                        End If
                        ConcatToResult(node.TokenText)
                        ' Only opening and script tags deepen the indent here; closing tags append
                        ' their text without changing currentIndent in this method.
                        NewLine()
                        currentAction = ContentState.Markup

                    Case TokenKind.CloseTag, TokenKind.SelfClosingTag
                        If (currentTagNode.NewLine = LineBreak.After OrElse currentTagNode.NewLine = LineBreak.Both) OrElse (node.NewLine = LineBreak.Before OrElse node.NewLine = LineBreak.Both) Then
                            ConcatNewLine()
                        End If
                        ConcatToResult(node.TokenText)
                        currentAction = ContentState.Markup

                    ' All other token kinds are handled above, so only Empty reaches this branch.
                    Case Else
                        currentAction = ContentState.Text

                End Select


                ' Empty tokens never replace the previous token. A line-break request they carry
                ' is moved onto that token instead, so the break is applied before the next real
                ' token.
                If node.TokenType <> TokenKind.Empty Then
                    currentTagNode = node
                ElseIf node.NewLine <> LineBreak.None Then
                    currentTagNode.NewLine = node.NewLine
                End If
            End While

            Return Me.htmlText
        End Function

#Region "--- basic properties ---"
        ' indent html tags
        Public Property IndentHtmlTags() As Boolean
            Get
                Return _indentHtml
            End Get
            Set(value As Boolean)
                _indentHtml = value
            End Set
        End Property

        ' indent script tags
        Public Property IndentScript() As Boolean
            Get
                Return _indentScript
            End Get
            Set(value As Boolean)
                _indentScript = value
            End Set
        End Property

        ' how many spaces to indent
        Public Property IndentSpaces() As Integer
            Get
                Return _indentSpaces
            End Get
            Set(value As Integer)
                ' Negative values are ignored, leaving the previous count in place.
                If value < 0 Then Return
                _indentSpaces = value
            End Set
        End Property

        ' use tabs instead of spaces
        Public Property IndentWithTabs() As Boolean
            Get
                Return _indentWithTabs
            End Get
            Set(value As Boolean)
                _indentWithTabs = value
            End Set
        End Property

        ' quote attribute values
        Public Property QuoteAttributeValues() As Boolean
            Get
                Return _quoteAttributes
            End Get
            Set(value As Boolean)
                _quoteAttributes = value
            End Set
        End Property

        ' lowercase tags
        Public Property LowercaseTags() As Boolean
            Get
                Return _lowercaseTags
            End Get
            Set(value As Boolean)
                _lowercaseTags = value
            End Set
        End Property

        ' break before br
        Public Property BreakBeforeBR() As Boolean
            Get
                Return _breakBeforeBR
            End Get
            Set(value As Boolean)
                _breakBeforeBR = value
            End Set
        End Property

        ' close single tags explicitly
        Public Property ClosingSingleTags() As Boolean
            Get
                Return _closeSingleTags
            End Get
            Set(value As Boolean)
                _closeSingleTags = value
            End Set
        End Property

#End Region

        ''' <summary>
        ''' Value holder for one piece of output: its kind, its literal text and where it wants a
        ''' line break. The parameterless constructor yields an Empty token with no text and no
        ''' break.
        ''' </summary>
        Private Class HtmlToken
            Dim _tokenType As TokenKind = TokenKind.Empty
            Dim _tokenText As String = ""
            Dim _newLine As LineBreak = LineBreak.None
            ' --------------------------------------------------------------------------------

            Sub New()
                _tokenType = TokenKind.Empty
                _tokenText = ""
                _newLine = LineBreak.None
            End Sub

            ' --------------------------------------------------------------------------------
            Sub New(tokenType As TokenKind)
                ' Text stays empty and NewLine stays None from the field initializers, which suits
                ' the EndOfInput marker created in ProcessNext.
                _tokenType = tokenType
            End Sub

            ' --------------------------------------------------------------------------------
            Sub New(tokenType As TokenKind, newline As LineBreak)
                _tokenType = tokenType
                _newLine = newline
            End Sub

            ' --------------------------------------------------------------------------------
            Sub New(tokenType As TokenKind, tokenText As String)
                _tokenType = tokenType
                _tokenText = tokenText
            End Sub

            ' --------------------------------------------------------------------------------
            Sub New(tokenType As TokenKind, tokenText As String, newline As LineBreak)
                _tokenType = tokenType
                _tokenText = tokenText
                _newLine = newline
            End Sub

#Region "--- properties ---"
            Public Property TokenType() As TokenKind
                Get
                    Return _tokenType
                End Get
                Set(value As TokenKind)
                    _tokenType = value
                End Set
            End Property

            Public Property TokenText() As String
                Get
                    Return _tokenText
                End Get
                Set(value As String)
                    _tokenText = value
                End Set
            End Property

            Public Property NewLine() As LineBreak
                Get
                    Return _newLine
                End Get
                Set(value As LineBreak)
                    _newLine = value
                End Set
            End Property
#End Region
        End Class

        ' Tag Marking Flags used in current_action variable
        Private Enum ContentState
            Markup
            Text
        End Enum

        ' Character New Line tokens
        Friend Enum LineBreak
            None
            Before
            After
            Both
        End Enum

        ' Character Type tokens
        Friend Enum TokenKind
            Empty
            Text
            OpenTag
            CloseTag
            ScriptTag
            SelfClosingTag
            EndOfInput
        End Enum
    End Class
End Namespace
