Imports System.Text.RegularExpressions
Imports App.Core

Namespace WYSIWYG.HtmlEditorControl
''' <summary>
''' Editing commands. In the design view they go to the browser's editing commands; in the source
''' they wrap or unwrap the selected text in the matching tags.
''' </summary>
Partial Public Class MstHtmlEditor

#Region "Design view commands"
    Private Sub Exec(command As String, Optional value As Object = Nothing)
        wbDesign.Document.ExecCommand(command, False, value)
        m_IsChanged = True
    End Sub

    Private Function QueryState(command As String) As Boolean
        Return CBool(wbDesign.Document.DomDocument.queryCommandState(command))
    End Function

    Private Function QueryValue(command As String) As Object
        Return wbDesign.Document.DomDocument.queryCommandValue(command)
    End Function

    Private Function QueryEnabled(command As String) As Boolean
        Return CBool(wbDesign.Document.DomDocument.queryCommandEnabled(command))
    End Function
#End Region

#Region "Source commands"
    ''' <summary>
    ''' True when the selected source is one element of the given tag, e.g. "&lt;b&gt;x&lt;/b&gt;".
    ''' </summary>
    Private Function SelectionIsWrapped(tagNames As String) As Boolean
        Return Regex.IsMatch(txtSource.SelectedText, "^<(" & tagNames & ")\b[^>]*>.*</(" & tagNames & ")\s*>$", RegexOptions.IgnoreCase Or RegexOptions.Singleline)
    End Function

    ''' <summary>
    ''' Puts the selected source between openTag and closeTag and keeps it selected.
    ''' </summary>
    Private Sub WrapSelection(openTag As String, closeTag As String)
        Dim start As Integer = txtSource.SelectionStart
        Dim wrapped As String = openTag & txtSource.SelectedText & closeTag
        txtSource.SelectedText = wrapped
        txtSource.Select(start, wrapped.Length)
    End Sub

    ''' <summary>
    ''' Removes the outer element of the selected source when it is one of tagNames.
    ''' </summary>
    Private Sub UnwrapSelection(tagNames As String)
        If Not SelectionIsWrapped(tagNames) Then Return
        Dim start As Integer = txtSource.SelectionStart
        Dim inner As String = Regex.Replace(txtSource.SelectedText, "^<(" & tagNames & ")\b[^>]*>|</(" & tagNames & ")\s*>$", "", RegexOptions.IgnoreCase)
        txtSource.SelectedText = inner
        txtSource.Select(start, inner.Length)
    End Sub

    Private Sub SetTagState(value As Boolean, tagName As String, tagNames As String)
        If value Then
            If Not SelectionIsWrapped(tagNames) Then WrapSelection("<" & tagName & ">", "</" & tagName & ">")
        Else
            UnwrapSelection(tagNames)
        End If
    End Sub

    ''' <summary>
    ''' The value of a CSS property in the style of a span that is the whole selection; "" if none.
    ''' </summary>
    Private Function SelectionSpanStyle(propertyName As String) As String
        Dim span As Match = Regex.Match(txtSource.SelectedText, "^<span\b[^>]*\bstyle\s*=\s*""([^""]*)""[^>]*>", RegexOptions.IgnoreCase)
        If Not span.Success Then Return ""
        Return method_31(span.Groups(1).Value, propertyName, EditorStyleMode.Normal)
    End Function

    Private Sub WrapInSpan(propertyName As String, value As String)
        WrapSelection("<span style=""" & propertyName & ": " & value & """>", "</span>")
    End Sub
#End Region

#Region "Selection"
    Friend Property SelectionFontName() As String
        Get
            If InDesign Then Return CStr(QueryValue("FontName"))
            Return SelectionSpanStyle("font-family")
        End Get
        Set(value As String)
            If InDesign Then Exec("FontName", value) Else WrapInSpan("font-family", value)
        End Set
    End Property

    ''' <summary>
    ''' Font size in pixels. The design view knows the HTML sizes 1 to 7 only; they map to 10, 13,
    ''' 16, 18, 24, 32 and 48 pixels.
    ''' </summary>
    Friend Property SelectionFontSize() As Integer
        Get
            If InDesign Then
                Dim size As Integer = CInt(Val(QueryValue("FontSize")))
                Return If(size >= 1 AndAlso size <= 7, htmlFontSizes(size - 1), 0)
            End If
            Return CInt(Val(SelectionSpanStyle("font-size")))
        End Get
        Set(value As Integer)
            If InDesign Then
                Dim size As Integer = 1
                While size < 7 AndAlso htmlFontSizes(size - 1) < value
                    size += 1
                End While
                Exec("FontSize", size)
            Else
                WrapInSpan("font-size", value & "px")
            End If
        End Set
    End Property
    Private Shared ReadOnly htmlFontSizes As Integer() = {10, 13, 16, 18, 24, 32, 48}

    Friend Property SelectionBold() As Boolean
        Get
            Return If(InDesign, QueryState("Bold"), SelectionIsWrapped("b|strong"))
        End Get
        Set(value As Boolean)
            If InDesign Then
                If QueryState("Bold") <> value Then Exec("Bold")
            Else
                SetTagState(value, "b", "b|strong")
            End If
        End Set
    End Property

    Friend Property SelectionItalic() As Boolean
        Get
            Return If(InDesign, QueryState("Italic"), SelectionIsWrapped("i|em"))
        End Get
        Set(value As Boolean)
            If InDesign Then
                If QueryState("Italic") <> value Then Exec("Italic")
            Else
                SetTagState(value, "i", "i|em")
            End If
        End Set
    End Property

    Friend Property SelectionUnderline() As Boolean
        Get
            Return If(InDesign, QueryState("Underline"), SelectionIsWrapped("u"))
        End Get
        Set(value As Boolean)
            If InDesign Then
                If QueryState("Underline") <> value Then Exec("Underline")
            Else
                SetTagState(value, "u", "u")
            End If
        End Set
    End Property

    Friend Property SelectionStrikethrough() As Boolean
        Get
            Return If(InDesign, QueryState("StrikeThrough"), SelectionIsWrapped("strike|s"))
        End Get
        Set(value As Boolean)
            If InDesign Then
                If QueryState("StrikeThrough") <> value Then Exec("StrikeThrough")
            Else
                SetTagState(value, "strike", "strike|s")
            End If
        End Set
    End Property

    Friend Property SelectionSuperscript() As Boolean
        Get
            Return If(InDesign, QueryState("Superscript"), SelectionIsWrapped("sup"))
        End Get
        Set(value As Boolean)
            If InDesign Then
                If QueryState("Superscript") <> value Then Exec("Superscript")
            Else
                SetTagState(value, "sup", "sup")
            End If
        End Set
    End Property

    Friend Property SelectionSubscript() As Boolean
        Get
            Return If(InDesign, QueryState("Subscript"), SelectionIsWrapped("sub"))
        End Get
        Set(value As Boolean)
            If InDesign Then
                If QueryState("Subscript") <> value Then Exec("Subscript")
            Else
                SetTagState(value, "sub", "sub")
            End If
        End Set
    End Property

    Friend Property SelectionNumbering() As Boolean
        Get
            Return If(InDesign, QueryState("InsertOrderedList"), SelectionIsWrapped("ol"))
        End Get
        Set(value As Boolean)
            If InDesign Then
                If QueryState("InsertOrderedList") <> value Then Exec("InsertOrderedList")
            ElseIf value Then
                If Not SelectionIsWrapped("ol") Then WrapSelection("<ol><li>", "</li></ol>")
            Else
                UnwrapSelection("ol")
            End If
        End Set
    End Property

    Friend Property SelectionBullets() As Boolean
        Get
            Return If(InDesign, QueryState("InsertUnorderedList"), SelectionIsWrapped("ul"))
        End Get
        Set(value As Boolean)
            If InDesign Then
                If QueryState("InsertUnorderedList") <> value Then Exec("InsertUnorderedList")
            ElseIf value Then
                If Not SelectionIsWrapped("ul") Then WrapSelection("<ul><li>", "</li></ul>")
            Else
                UnwrapSelection("ul")
            End If
        End Set
    End Property

    Friend Property SelectionAlignment() As Alignment
        Get
            If InDesign Then
                If QueryState("JustifyCenter") Then Return Alignment.Center
                If QueryState("JustifyRight") Then Return Alignment.Right
                If QueryState("JustifyFull") Then Return Alignment.Justify
                Return Alignment.Left
            End If
            Dim div As Match = Regex.Match(txtSource.SelectedText, "^<div\b[^>]*\bstyle\s*=\s*""([^""]*)""", RegexOptions.IgnoreCase)
            Select Case If(div.Success, method_31(div.Groups(1).Value, "text-align", EditorStyleMode.Block).ToLower, "")
                Case "center" : Return Alignment.Center
                Case "right" : Return Alignment.Right
                Case "justify" : Return Alignment.Justify
                Case "left" : Return Alignment.Left
                Case Else : Return Alignment.None
            End Select
        End Get
        Set(value As Alignment)
            Dim name As String = value.ToString.ToLower
            If InDesign Then
                Exec(If(value = Alignment.Justify, "JustifyFull", "Justify" & value.ToString))
            ElseIf value <> Alignment.None Then
                WrapSelection("<div style=""text-align: " & name & """>", "</div>")
            End If
        End Set
    End Property

    Friend Property SelectionForeColor() As Color
        Get
            If InDesign Then Return ColorTranslator.FromOle(CInt(QueryValue("ForeColor")))
            Dim value As String = SelectionSpanStyle("color")
            Return If(value = "", Color.Empty, ColorTranslator.FromHtml(value))
        End Get
        Set(value As Color)
            If InDesign Then Exec("ForeColor", ColorTranslator.ToHtml(value)) Else WrapInSpan("color", ColorTranslator.ToHtml(value))
        End Set
    End Property

    Friend Property SelectionBackColor() As Color
        Get
            If InDesign Then Return ColorTranslator.FromOle(CInt(QueryValue("BackColor")))
            Dim value As String = SelectionSpanStyle("background-color")
            Return If(value = "", Color.Empty, ColorTranslator.FromHtml(value))
        End Get
        Set(value As Color)
            If InDesign Then Exec("BackColor", ColorTranslator.ToHtml(value)) Else WrapInSpan("background-color", ColorTranslator.ToHtml(value))
        End Set
    End Property

    Friend ReadOnly Property SelectionCanCut() As Boolean
        Get
            Return QueryEnabled("Cut")
        End Get
    End Property

    Friend ReadOnly Property SelectionCanCopy() As Boolean
        Get
            Return QueryEnabled("Copy")
        End Get
    End Property

    Friend ReadOnly Property SelectionCanPaste() As Boolean
        Get
            Return QueryEnabled("Paste")
        End Get
    End Property

    Friend ReadOnly Property SelectionCanDelete() As Boolean
        Get
            Return QueryEnabled("Delete")
        End Get
    End Property

    ''' <summary>
    ''' The selected HTML, markup included.
    ''' </summary>
    Friend ReadOnly Property SelectionOuterHtml() As String
        Get
            If InDesign Then Return CStr(wbDesign.Document.DomDocument.selection.createRange().htmlText)
            Return txtSource.SelectedText
        End Get
    End Property

    ''' <summary>
    ''' The selected text without markup.
    ''' </summary>
    Friend Function getSelectedText() As String
        If InDesign Then Return CStr(wbDesign.Document.DomDocument.selection.createRange().text)
        Return Net.WebUtility.HtmlDecode(Regex.Replace(txtSource.SelectedText, "<[^>]*>", ""))
    End Function

    ''' <summary>
    ''' Removes the character formatting (b, i, u, font, span ...) from the selection.
    ''' </summary>
    Friend Sub method_54()
        If InDesign Then
            Exec("RemoveFormat")
            Return
        End If
        StripSelectionTags("b|strong|i|em|u|strike|s|sub|sup|font|span")
    End Sub

    ''' <summary>
    ''' Decreases the indent of the selected paragraphs.
    ''' </summary>
    Friend Sub method_61()
        If InDesign Then Exec("Outdent") Else UnwrapSelection("blockquote")
    End Sub

    ''' <summary>
    ''' Increases the indent of the selected paragraphs.
    ''' </summary>
    Friend Sub method_62()
        If InDesign Then Exec("Indent") Else WrapSelection("<blockquote>", "</blockquote>")
    End Sub

    Friend Sub method_64()
        Exec("Cut")
    End Sub

    Friend Sub method_67()
        wbDesign.Document.ExecCommand("Copy", False, Nothing)
    End Sub

    Friend Sub method_68()
        Exec("Paste")
    End Sub

    Friend Sub method_69()
        Exec("Delete")
    End Sub

    ''' <summary>
    ''' Removes the hyperlinks in the selection, keeping their text.
    ''' </summary>
    Friend Sub Unlink()
        If InDesign Then
            Exec("Unlink")
            Return
        End If
        StripSelectionTags("a")
    End Sub

    ''' <summary>
    ''' Removes the opening and closing tags of the given names from the selected source, keeping
    ''' what they enclose, and keeps the result selected.
    ''' </summary>
    Private Sub StripSelectionTags(tagNames As String)
        Dim start As Integer = txtSource.SelectionStart
        Dim plain As String = Regex.Replace(txtSource.SelectedText, "</?(" & tagNames & ")\b[^>]*>", "", RegexOptions.IgnoreCase)
        txtSource.SelectedText = plain
        txtSource.Select(start, plain.Length)
    End Sub

    Friend Sub Undo()
        If InDesign Then Exec("Undo") Else txtSource.Undo()
    End Sub

    Friend Sub Redo()
        If InDesign Then Exec("Redo") Else txtSource.Redo()
    End Sub

    Friend Sub SelectAll()
        If InDesign Then
            wbDesign.Document.ExecCommand("SelectAll", False, Nothing)
        Else
            txtSource.SelectAll()
        End If
    End Sub
#End Region

#Region "Find and replace"
    ''' <summary>
    ''' Index of the next match of text in source from position on (or before it, searching up),
    ''' skipping matches inside tags; -1 when there is none.
    ''' </summary>
    Private Function FindInSource(source As String, text As String, position As Integer, direction As SearchDirection, flags As SearchFlag) As Integer
        Dim comparison As StringComparison = If((flags And SearchFlag.MatchCase) = SearchFlag.MatchCase, StringComparison.Ordinal, StringComparison.OrdinalIgnoreCase)
        Dim index As Integer = position
        Do
            If direction = SearchDirection.Up Then
                If index < 0 Then Return -1
                index = source.LastIndexOf(text, Math.Min(index + text.Length - 1, source.Length - 1), comparison)
            Else
                If index > source.Length Then Return -1
                index = source.IndexOf(text, index, comparison)
            End If
            If index = -1 Then Return -1
            Dim insideTag As Boolean = source.LastIndexOf("<"c, Math.Max(index - 1, 0)) > source.LastIndexOf(">"c, Math.Max(index - 1, 0)) AndAlso index > 0
            Dim wholeWord As Boolean = (index = 0 OrElse Not IsWordChar(source(index - 1))) AndAlso
                                       (index + text.Length >= source.Length OrElse Not IsWordChar(source(index + text.Length)))
            If Not insideTag AndAlso ((flags And SearchFlag.FindWholeWordOnly) = 0 OrElse wholeWord) Then
                Return index
            End If
            index = If(direction = SearchDirection.Up, index - 1, index + 1)
        Loop
    End Function

    Private Shared Function IsWordChar(c As Char) As Boolean
        Return Char.IsLetterOrDigit(c) OrElse c = "_"c
    End Function

    ''' <summary>
    ''' Selects the next match of text. The first search after the dialog opens (init) starts at the
    ''' caret; later ones start past the current match. False when there is no further match.
    ''' </summary>
    Public Function FindText(text As String, direction As SearchDirection, flags As SearchFlag, init As Boolean) As Boolean
        If String.IsNullOrEmpty(text) Then Return False
        If InDesign Then
            Dim range As Object = wbDesign.Document.DomDocument.selection.createRange()
            If Not init Then range.collapse(direction = SearchDirection.Up)
            Dim found As Boolean = CBool(range.findText(text, If(direction = SearchDirection.Up, -1000000, 1000000), CInt(flags)))
            If found Then range.select()
            Return found
        End If
        Dim position As Integer
        If direction = SearchDirection.Up Then
            position = txtSource.SelectionStart - If(init, 0, 1)
        Else
            position = txtSource.SelectionStart + If(init, 0, txtSource.SelectionLength)
        End If
        Dim index As Integer = FindInSource(txtSource.Text, text, position, direction, flags)
        If index = -1 Then Return False
        txtSource.Select(index, text.Length)
        txtSource.ScrollToCaret()
        Return True
    End Function

    ''' <summary>
    ''' Replaces the selection when it is a match of findText. The caller then finds the next one.
    ''' </summary>
    Public Function Replace(findText As String, replaceText As String, direction As SearchDirection, flags As SearchFlag) As Boolean
        If String.IsNullOrEmpty(findText) Then Return False
        Dim comparison As StringComparison = If((flags And SearchFlag.MatchCase) = SearchFlag.MatchCase, StringComparison.Ordinal, StringComparison.OrdinalIgnoreCase)
        If InDesign Then
            Dim range As Object = wbDesign.Document.DomDocument.selection.createRange()
            If Not String.Equals(CStr(range.text), findText, comparison) Then Return False
            range.text = replaceText
            m_IsChanged = True
            Return True
        End If
        If Not String.Equals(txtSource.SelectedText, findText, comparison) Then Return False
        txtSource.SelectedText = If(replaceText, "")
        Return True
    End Function

    ''' <summary>
    ''' Replaces every match of findText in the document and returns how many were replaced.
    ''' </summary>
    Public Function ReplaceAll(findText As String, replaceText As String, direction As SearchDirection, flags As SearchFlag) As Integer
        If String.IsNullOrEmpty(findText) Then Return 0
        Dim count As Integer = 0
        If InDesign Then
            Dim range As Object = wbDesign.Document.DomDocument.body.createTextRange()
            While CBool(range.findText(findText, 1000000, CInt(flags)))
                range.text = replaceText
                range.collapse(False)
                count += 1
            End While
            If count > 0 Then m_IsChanged = True
            Return count
        End If
        Dim source As String = txtSource.Text
        Dim result As New Text.StringBuilder
        Dim position As Integer = 0
        Do
            Dim index As Integer = FindInSource(source, findText, position, SearchDirection.Down, flags)
            If index = -1 Then Exit Do
            result.Append(source, position, index - position).Append(replaceText)
            position = index + findText.Length
            count += 1
        Loop
        If count > 0 Then
            result.Append(source, position, source.Length - position)
            txtSource.Text = result.ToString
        End If
        Return count
    End Function
#End Region

#Region "Spelling"
    Friend Property DictionaryFile() As DictionaryFile
        Get
            Return m_DictionaryFile
        End Get
        Set(value As DictionaryFile)
            m_DictionaryFile = If(value, New DictionaryFile)
        End Set
    End Property

    Friend Property EnableCustomDictionary() As Boolean
        Get
            Return m_EnableCustomDictionary
        End Get
        Set(value As Boolean)
            m_EnableCustomDictionary = value
        End Set
    End Property

    Friend Property CustomDictionaryFile() As String
        Get
            Return m_CustomDictionaryFile
        End Get
        Set(value As String)
            m_CustomDictionaryFile = If(value, "")
        End Set
    End Property

    Friend Property IgnoreUpperCaseWords() As Boolean
        Get
            Return m_IgnoreUpperCaseWords
        End Get
        Set(value As Boolean)
            m_IgnoreUpperCaseWords = value
        End Set
    End Property

    Friend Property IgnoreWordsWithNumbers() As Boolean
        Get
            Return m_IgnoreWordsWithNumbers
        End Get
        Set(value As Boolean)
            m_IgnoreWordsWithNumbers = value
        End Set
    End Property

    Friend Property IgnoreUrls() As Boolean
        Get
            Return m_IgnoreUrls
        End Get
        Set(value As Boolean)
            m_IgnoreUrls = value
        End Set
    End Property

    Friend ReadOnly Property UserWords() As Hashtable
        Get
            Return m_UserWords
        End Get
    End Property

    Friend Sub method_110(word As String)
        m_UserWords(word.ToLower) = word
    End Sub

    Friend Sub method_111()
        m_UserWords.Clear()
    End Sub

    Friend Sub method_112(word As String)
        m_UserWords.Remove(word.ToLower)
    End Sub

    Friend Sub method_113()
        m_IgnoreList.Clear()
    End Sub

    ''' <summary>
    ''' Words of a dictionary file: one a line, "word/flags" as in Hunspell .dic files; a first line
    ''' holding only the word count is skipped.
    ''' </summary>
    Private Shared Sub ReadDictionary(path As String, words As HashSet(Of String))
        If String.IsNullOrEmpty(path) OrElse Not IO.File.Exists(path) Then Return
        For Each line As String In IO.File.ReadAllLines(path)
            Dim word As String = line.Split("/"c)(0).Trim
            If word <> "" AndAlso Not IsNumeric(word) Then words.Add(word.ToLower)
        Next
    End Sub

    ''' <summary>
    ''' Checks the words of the document's text against the dictionary, the custom dictionary and
    ''' the user words, and returns the first word not found; Nothing when all are known. The word is
    ''' selected in the source and added to the ignore list, so the next check goes on past it.
    ''' </summary>
    Friend Function CheckSpelling() As String
        Dim words As New HashSet(Of String)
        ReadDictionary(m_DictionaryFile.DictionaryPath, words)
        If m_EnableCustomDictionary Then
            ReadDictionary(If(m_CustomDictionaryFile <> "", m_CustomDictionaryFile, m_DictionaryFile.CustomDictionaryFile), words)
        End If
        Dim source As String = DocumentHTML
        Dim bodyStart As Match = Regex.Match(source, "<body\b[^>]*>", RegexOptions.IgnoreCase)
        Dim position As Integer = If(bodyStart.Success, bodyStart.Index + bodyStart.Length, 0)
        Do
            Dim span As WordSpan = WordSpan.FindWord(source, position, False)
            If span.Length = 0 Then Return Nothing
            position = span.Start + span.Length
            ' Markup, URLs and entities are not words of the text.
            Dim insideTag As Boolean = source.LastIndexOf("<"c, span.Start) > source.LastIndexOf(">"c, span.Start)
            If insideTag OrElse (span.Start > 0 AndAlso source(span.Start - 1) = "&"c) Then Continue Do
            Dim word As String = span.Word
            If m_IgnoreUrls AndAlso (word.Contains("://") OrElse word.StartsWith("www.", StringComparison.OrdinalIgnoreCase)) Then Continue Do
            If m_IgnoreUpperCaseWords AndAlso word = word.ToUpper AndAlso word <> word.ToLower Then Continue Do
            If m_IgnoreWordsWithNumbers AndAlso Regex.IsMatch(word, "\d") Then Continue Do
            Dim key As String = word.ToLower
            If words.Contains(key) OrElse m_UserWords.ContainsKey(key) OrElse m_IgnoreList.ContainsKey(key) Then Continue Do
            m_IgnoreList(key) = word
            If Not InDesign Then txtSource.Select(span.Start, span.Length)
            Return word
        Loop
    End Function
#End Region
End Class
End Namespace
