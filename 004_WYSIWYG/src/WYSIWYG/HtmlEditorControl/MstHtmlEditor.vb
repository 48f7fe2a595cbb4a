Imports System.Text.RegularExpressions
Imports App.Core
Imports App.Dialogs2

Namespace WYSIWYG.HtmlEditorControl
''' <summary>
''' The HTML editor's document surfaces: wbDesign, the browser's editable design view, and txtSource,
''' the HTML source. Where the browser has no engine (Mono), the editor stays in Source mode and
''' does every job on the source text.
''' </summary>
Partial Public Class MstHtmlEditor
    Inherits UserControl

    Friend WithEvents wbDesign As WebBrowser
    Friend WithEvents txtSource As UndoTextBox

    ''' <summary>
    ''' The browser can hold an editable document only on Windows' own runtime.
    ''' </summary>
    Private Shared ReadOnly hasDesignEngine As Boolean = Type.GetType("Mono.Runtime") Is Nothing
    Private Const NewDocumentHtml As String = "<html>" & vbCrLf & "<head>" & vbCrLf & "<title></title>" & vbCrLf & "</head>" & vbCrLf & "<body>" & vbCrLf & "</body>" & vbCrLf & "</html>"

    Private m_EditorMode As EditorMode = EditorMode.Source
    Private m_DocumentUrl As String = ""
    Private m_Encoding As Text.Encoding = New Text.UTF8Encoding(False)
    Private m_IsChanged As Boolean
    Private m_Loading As Boolean
    Private m_ClickElement As HtmlElement
    Private m_FormatHtmlOptions As New FormatHtmlOptions
    Private m_FormatHtmlCode As Boolean = True
    Private m_LanguageConfig As String
    Private m_Body As Body
    Private m_Selection As Selection

    ' spelling
    Private m_DictionaryFile As New DictionaryFile
    Private m_EnableCustomDictionary As Boolean
    Private m_CustomDictionaryFile As String = ""
    Private m_IgnoreUpperCaseWords As Boolean = True
    Private m_IgnoreWordsWithNumbers As Boolean = True
    Private m_IgnoreUrls As Boolean = True
    Private m_UserWords As New Hashtable
    Private m_IgnoreList As New Hashtable

    Public Sub New()
        wbDesign = New WebBrowser With {.Dock = DockStyle.Fill, .Name = "wbDesign", .Visible = False}
        txtSource = New UndoTextBox With {.Dock = DockStyle.Fill, .Name = "txtSource", .Multiline = True,
                                          .ScrollBars = ScrollBars.Both, .WordWrap = False, .AcceptsTab = True,
                                          .Font = New Font("Courier New", 9.75!), .HideSelection = False}
        Controls.Add(wbDesign)
        Controls.Add(txtSource)
        m_Body = New Body(Me)
        m_Selection = New Selection(Me)
        SetSourceText(NewDocumentHtml)
        If hasDesignEngine Then
            EditorMode = EditorMode.Design
        End If
    End Sub

#Region "Document"
    ''' <summary>
    ''' The surface that shows the document: the design view, or the source text box (also behind
    ''' the preview).
    ''' </summary>
    Private ReadOnly Property InDesign() As Boolean
        Get
            Return m_EditorMode = EditorMode.Design AndAlso wbDesign.Document IsNot Nothing AndAlso wbDesign.Document.Body IsNot Nothing
        End Get
    End Property

    Private Sub SetSourceText(html As String)
        m_Loading = True
        txtSource.Text = html
        txtSource.SelectionStart = 0
        m_Loading = False
    End Sub

    Private Sub txtSource_TextChanged(sender As Object, e As EventArgs) Handles txtSource.TextChanged
        If Not m_Loading Then m_IsChanged = True
    End Sub

    Private Sub wbDesign_DocumentCompleted(sender As Object, e As WebBrowserDocumentCompletedEventArgs) Handles wbDesign.DocumentCompleted
        If wbDesign.Document Is Nothing Then Return
        wbDesign.Document.DomDocument.designMode = If(m_EditorMode = EditorMode.Design, "On", "Off")
        AddHandler wbDesign.Document.MouseDown, Sub(s As Object, args As HtmlElementEventArgs) m_ClickElement = wbDesign.Document.GetElementFromPoint(args.ClientMousePosition)
    End Sub

    ''' <summary>
    ''' The HTML formatted by FormatHtmlOptions; the HTML as given where the formatter fails.
    ''' </summary>
    Private Function FormatHtml(html As String) As String
        Try
            Dim formatter As New HtmlFormatter
            formatter.IndentHtmlTags = m_FormatHtmlOptions.IndentHtmlTags
            formatter.IndentScript = m_FormatHtmlOptions.IndentScript
            formatter.IndentSpaces = m_FormatHtmlOptions.IndentSpaces
            formatter.IndentWithTabs = m_FormatHtmlOptions.IndentWithTabs
            formatter.QuoteAttributeValues = m_FormatHtmlOptions.QuoteAttributeValues
            formatter.LowercaseTags = m_FormatHtmlOptions.LowercaseTags
            formatter.BreakBeforeBR = m_FormatHtmlOptions.BreakBeforeBR
            formatter.ClosingSingleTags = m_FormatHtmlOptions.ClosingSingleTags
            Return formatter.Formatted(html)
        Catch
            Return html
        End Try
    End Function

    ''' <summary>
    ''' Shows html as a new document read from url; the source view gets it formatted when
    ''' FormatHtmlCode is on.
    ''' </summary>
    Private Sub LoadDocument(html As String, url As String, encoding As Text.Encoding)
        m_DocumentUrl = url
        m_Encoding = encoding
        m_ClickElement = Nothing
        SetSourceText(If(m_FormatHtmlCode, FormatHtml(html), html))
        txtSource.ClearHistory()
        If m_EditorMode <> EditorMode.Source AndAlso hasDesignEngine Then
            wbDesign.DocumentText = html
        End If
        m_IsChanged = False
    End Sub

    Public Property EditorMode() As EditorMode
        Get
            Return m_EditorMode
        End Get
        Set(value As EditorMode)
            ' Without a browser engine there is no design view or preview: the source stays.
            If Not hasDesignEngine Then value = EditorMode.Source
            If value = m_EditorMode AndAlso (value = EditorMode.Source OrElse wbDesign.Visible) Then Return
            Dim html As String = DocumentHTML
            m_EditorMode = value
            If value = EditorMode.Design Then
                wbDesign.DocumentText = html
            Else
                Dim changed As Boolean = m_IsChanged
                SetSourceText(If(m_FormatHtmlCode, FormatHtml(html), html))
                m_IsChanged = changed
                If value = EditorMode.Preview Then wbDesign.DocumentText = html
            End If
            wbDesign.Visible = value <> EditorMode.Source
            txtSource.Visible = value = EditorMode.Source
            OnEditorModeChanged()
        End Set
    End Property

    ''' <summary>
    ''' Lets the toolbar follow a change of mode.
    ''' </summary>
    Protected Overridable Sub OnEditorModeChanged()
    End Sub

    ''' <summary>
    ''' The document's HTML. In the design view it is read from the browser, formatted when
    ''' FormatHtmlCode is on; otherwise it is the source text.
    ''' </summary>
    Public Property DocumentHTML() As String
        Get
            If InDesign Then
                Dim html As String = wbDesign.Document.GetElementsByTagName("HTML")(0).OuterHtml
                Return If(m_FormatHtmlCode, FormatHtml(html), html)
            End If
            Return txtSource.Text
        End Get
        Set(value As String)
            LoadDocument(value, m_DocumentUrl, m_Encoding)
            m_IsChanged = True
        End Set
    End Property

    ''' <summary>
    ''' The path or URL the document was opened from or saved to; "" for a new document or one
    ''' read from a stream.
    ''' </summary>
    Public ReadOnly Property DocumentUrl() As String
        Get
            Return m_DocumentUrl
        End Get
    End Property

    ''' <summary>
    ''' The text of the document's title element. Setting it writes the title, adding a title
    ''' element (and a head) where the document has none.
    ''' </summary>
    Public Property DocumentTitle() As String
        Get
            If InDesign Then Return wbDesign.Document.Title
            Dim title As Match = Regex.Match(txtSource.Text, "<title\b[^>]*>(.*?)</title\s*>", RegexOptions.IgnoreCase Or RegexOptions.Singleline)
            If Not title.Success Then Return ""
            Return Net.WebUtility.HtmlDecode(title.Groups(1).Value.Trim)
        End Get
        Set(value As String)
            If value Is Nothing Then value = ""
            If value = DocumentTitle Then Return
            If InDesign Then
                wbDesign.Document.Title = value
                m_IsChanged = True
                Return
            End If
            Dim html As String = txtSource.Text
            Dim encoded As String = Net.WebUtility.HtmlEncode(value)
            Dim title As Match = Regex.Match(html, "(<title\b[^>]*>)(.*?)(</title\s*>)", RegexOptions.IgnoreCase Or RegexOptions.Singleline)
            If title.Success Then
                html = html.Remove(title.Groups(2).Index, title.Groups(2).Length).Insert(title.Groups(2).Index, encoded)
            Else
                Dim head As Match = Regex.Match(html, "<head\b[^>]*>", RegexOptions.IgnoreCase)
                If head.Success Then
                    html = html.Insert(head.Index + head.Length, "<title>" & encoded & "</title>")
                Else
                    Dim root As Match = Regex.Match(html, "<html\b[^>]*>", RegexOptions.IgnoreCase)
                    Dim at As Integer = If(root.Success, root.Index + root.Length, 0)
                    html = html.Insert(at, "<head><title>" & encoded & "</title></head>")
                End If
            End If
            ' A caret after the title keeps its place in the text.
            Dim caret As Integer = txtSource.SelectionStart
            Dim added As Integer = html.Length - txtSource.TextLength
            Dim titleEnd As Integer = Regex.Match(html, "</title\s*>", RegexOptions.IgnoreCase).Index
            txtSource.Text = html
            txtSource.SelectionStart = If(caret + added > titleEnd, caret + added, caret)
        End Set
    End Property

    ''' <summary>
    ''' Opens an HTML file, or an http(s) URL, read with the given encoding (UTF-8 when Nothing).
    ''' A local file is read at once, before the call returns. False when the file is missing or
    ''' the server answers with an error.
    ''' </summary>
    Public Async Function OpenFile(path As String, encoding As Text.Encoding) As Task(Of Boolean)
        If String.IsNullOrEmpty(path) Then Return False
        If encoding Is Nothing Then encoding = New Text.UTF8Encoding(False)
        Dim html As String
        If path.StartsWith("http://", StringComparison.OrdinalIgnoreCase) OrElse path.StartsWith("https://", StringComparison.OrdinalIgnoreCase) Then
            Dim bytes As Byte()
            Try
                Using client As New Net.Http.HttpClient()
                    Using response As Net.Http.HttpResponseMessage = Await client.GetAsync(path)
                        If Not response.IsSuccessStatusCode Then Return False
                        bytes = Await response.Content.ReadAsByteArrayAsync()
                    End Using
                End Using
            Catch ex As Net.Http.HttpRequestException
                Return False
            End Try
            html = encoding.GetString(bytes)
        Else
            If Not IO.File.Exists(path) Then Return False
            html = IO.File.ReadAllText(path, encoding)
        End If
        LoadDocument(html, path, encoding)
        Return True
    End Function

    ''' <summary>
    ''' Opens the HTML held in a stream, read with the given encoding (UTF-8 when Nothing).
    ''' </summary>
    Public Sub OpenStream(stream As IO.MemoryStream, encoding As Text.Encoding)
        If encoding Is Nothing Then encoding = New Text.UTF8Encoding(False)
        LoadDocument(encoding.GetString(stream.ToArray()), "", encoding)
    End Sub

    ''' <summary>
    ''' Starts an empty document.
    ''' </summary>
    Public Sub NewDocument()
        LoadDocument(NewDocumentHtml, "", New Text.UTF8Encoding(False))
    End Sub

    ''' <summary>
    ''' Saves the document to the file it came from; a new document, or one read from a URL or
    ''' stream, asks for a file name first. Returns the path saved to, or DocumentUrl when nothing
    ''' was saved.
    ''' </summary>
    Public Async Function Save() As Task(Of String)
        Dim path As String = m_DocumentUrl
        If path = "" OrElse path.Contains("://") Then
            Using dialog As New SaveFileDialog With {.Filter = "HTML Files|*.html;*.htm", .DefaultExt = ".html", .AddExtension = True}
                If dialog.ShowDialog() <> DialogResult.OK Then Return m_DocumentUrl
                path = dialog.FileName
            End Using
        End If
        Dim html As String = DocumentHTML
        Using writer As New IO.StreamWriter(path, False, m_Encoding)
            Await writer.WriteAsync(html)
        End Using
        m_DocumentUrl = path
        m_IsChanged = False
        Return path
    End Function

    ''' <summary>
    ''' Saves the document to path, which becomes DocumentUrl. False when the file can't be written.
    ''' </summary>
    Public Function SaveAs(path As String) As Boolean
        Try
            IO.File.WriteAllText(path, DocumentHTML, m_Encoding)
        Catch ex As Exception When TypeOf ex Is IO.IOException OrElse TypeOf ex Is UnauthorizedAccessException OrElse TypeOf ex Is ArgumentException OrElse TypeOf ex Is NotSupportedException
            Return False
        End Try
        m_DocumentUrl = path
        m_IsChanged = False
        Return True
    End Function

    Public Property IsChanged() As Boolean
        Get
            Return m_IsChanged
        End Get
        Set(value As Boolean)
            m_IsChanged = value
        End Set
    End Property

    Public Property FormatHtmlOptions() As FormatHtmlOptions
        Get
            Return m_FormatHtmlOptions
        End Get
        Set(value As FormatHtmlOptions)
            m_FormatHtmlOptions = If(value, New FormatHtmlOptions)
        End Set
    End Property

    ''' <summary>
    ''' When on (the default), HTML shown in the source view and read from the design view is
    ''' formatted by FormatHtmlOptions.
    ''' </summary>
    Public Property FormatHtmlCode() As Boolean
        Get
            Return m_FormatHtmlCode
        End Get
        Set(value As Boolean)
            m_FormatHtmlCode = value
        End Set
    End Property

    ''' <summary>
    ''' Path of the language file ([section] key=value) that the dialogs read their captions from;
    ''' Nothing for the built-in English captions.
    ''' </summary>
    Public Property LanguageConfig() As String
        Get
            Return m_LanguageConfig
        End Get
        Set(value As String)
            m_LanguageConfig = value
        End Set
    End Property

    Public ReadOnly Property Body() As Body
        Get
            Return m_Body
        End Get
    End Property

    Public ReadOnly Property Selection() As Selection
        Get
            Return m_Selection
        End Get
    End Property
#End Region

#Region "Elements"
    ''' <summary>
    ''' The element the dialogs edit: the one last clicked in the design view, or in the source the
    ''' tag at (or before) the caret.
    ''' </summary>
    Friend ReadOnly Property ClickElement() As Object
        Get
            If InDesign Then
                Return If(m_ClickElement, wbDesign.Document.ActiveElement)
            End If
            Dim text As String = txtSource.Text
            If text.Length = 0 Then Return Nothing
            Dim index As Integer = text.LastIndexOf("<"c, Math.Min(txtSource.SelectionStart, text.Length - 1))
            While index >= 0 AndAlso index + 1 < text.Length AndAlso (text(index + 1) = "/"c OrElse text(index + 1) = "!"c)
                index = If(index = 0, -1, text.LastIndexOf("<"c, index - 1))
            End While
            If index < 0 Then Return Nothing
            Return New SourceElement(Me, index)
        End Get
    End Property

    ''' <summary>
    ''' Inserts the HTML of one element at the caret and makes it the ClickElement.
    ''' </summary>
    Friend Sub InsertElement(html As String)
        If InDesign Then
            Dim id As String = "editorInserted" & Environment.TickCount
            InsertHtml(Regex.Replace(html, "^<(\w+)", "<$1 id=""" & id & """"))
            m_ClickElement = wbDesign.Document.GetElementById(id)
            If m_ClickElement IsNot Nothing Then m_ClickElement.DomElement.removeAttribute("id")
            Return
        End If
        InsertHtml(html)
        txtSource.SelectionStart = txtSource.SelectionStart - html.Length + 1
        txtSource.SelectionLength = 0
    End Sub

    ''' <summary>
    ''' Inserts HTML in place of the selection. In the source, a caret outside the body moves to
    ''' the end of the body first.
    ''' </summary>
    Public Sub InsertHtml(html As String)
        If InDesign Then
            wbDesign.Document.DomDocument.selection.createRange().pasteHTML(html)
            m_IsChanged = True
            Return
        End If
        Dim text As String = txtSource.Text
        Dim bodyStart As Match = Regex.Match(text, "<body\b[^>]*>", RegexOptions.IgnoreCase)
        Dim bodyEnd As Integer = text.IndexOf("</body", StringComparison.OrdinalIgnoreCase)
        If bodyStart.Success AndAlso bodyEnd > bodyStart.Index Then
            If txtSource.SelectionStart < bodyStart.Index + bodyStart.Length OrElse txtSource.SelectionStart + txtSource.SelectionLength > bodyEnd Then
                txtSource.Select(bodyEnd, 0)
            End If
        End If
        txtSource.SelectedText = html
    End Sub

    Public Sub InsertSymbol(symbol As Char)
        If InDesign Then
            wbDesign.Document.DomDocument.selection.createRange().text = symbol.ToString
            m_IsChanged = True
            Return
        End If
        InsertHtml(Net.WebUtility.HtmlEncode(symbol.ToString))
    End Sub

    ''' <summary>
    ''' Removes a style sheet link element from the design view's document.
    ''' </summary>
    Friend Sub method_44(element As HtmlElement)
        If element IsNot Nothing Then element.DomElement.removeNode(True)
    End Sub

    Friend Sub RemoveAttribute(element As Object, attributeName As String)
        If element Is Nothing Then Return
        If TypeOf element Is SourceElement Then
            DirectCast(element, SourceElement).RemoveAttribute(attributeName)
        Else
            DirectCast(element, HtmlElement).DomElement.removeAttribute(attributeName)
        End If
    End Sub

    Friend Sub RemoveElementAttribute(element As Object, attributeName As String)
        RemoveAttribute(element, attributeName)
    End Sub
#End Region

#Region "Style strings"
    ''' <summary>
    ''' The value of a property in a CSS declaration list ("color: red; margin-left: 4px"); "" when
    ''' it is not there. Names compare without case.
    ''' </summary>
    Friend Function method_31(style As String, propertyName As String, mode As EditorStyleMode) As String
        For Each declaration As String In If(style, "").Split(";"c)
            Dim colon As Integer = declaration.IndexOf(":"c)
            If colon > 0 AndAlso String.Equals(declaration.Substring(0, colon).Trim, propertyName, StringComparison.OrdinalIgnoreCase) Then
                Return declaration.Substring(colon + 1).Trim
            End If
        Next
        Return ""
    End Function

    Friend Function HasStyleProperty(style As String, propertyName As String, mode As EditorStyleMode) As Boolean
        Return method_31(style, propertyName, mode) <> ""
    End Function

    Friend Function hasAttribute(style As String, propertyName As String, mode As EditorStyleMode) As Boolean
        Return HasStyleProperty(style, propertyName, mode)
    End Function

    Friend Function method_29(style As String, propertyName As String, mode As EditorStyleMode) As Boolean
        Return HasStyleProperty(style, propertyName, mode)
    End Function

    ''' <summary>
    ''' The declaration list with the property set to value, or removed when value is Nothing or "".
    ''' </summary>
    Friend Function SetStyleProperty(style As String, propertyName As String, value As String, mode As EditorStyleMode) As String
        Dim declarations As New List(Of String)
        Dim found As Boolean = False
        For Each declaration As String In If(style, "").Split(";"c)
            If declaration.Trim = "" Then Continue For
            Dim colon As Integer = declaration.IndexOf(":"c)
            If colon > 0 AndAlso String.Equals(declaration.Substring(0, colon).Trim, propertyName, StringComparison.OrdinalIgnoreCase) Then
                found = True
                If Not String.IsNullOrEmpty(value) Then declarations.Add(propertyName & ": " & value)
            Else
                declarations.Add(declaration.Trim)
            End If
        Next
        If Not found AndAlso Not String.IsNullOrEmpty(value) Then declarations.Add(propertyName & ": " & value)
        Return String.Join("; ", declarations)
    End Function

    Friend Function setCssPropertyValue(style As String, propertyName As String, value As String, mode As EditorStyleMode) As String
        Return SetStyleProperty(style, propertyName, value, mode)
    End Function
#End Region

#Region "Body"
    Private Function SourceBody() As SourceElement
        Dim body As Match = Regex.Match(txtSource.Text, "<body\b", RegexOptions.IgnoreCase)
        Return If(body.Success, New SourceElement(Me, body.Index), Nothing)
    End Function

    Private Function GetBodyAttribute(attributeName As String) As String
        If InDesign Then Return wbDesign.Document.Body.GetAttribute(attributeName)
        Dim body As SourceElement = SourceBody()
        Return If(body Is Nothing, "", body.GetAttribute(attributeName))
    End Function

    ''' <summary>
    ''' Writes an attribute of the body element; "" removes it.
    ''' </summary>
    Private Sub SetBodyAttribute(attributeName As String, value As String)
        If InDesign Then
            If value = "" Then
                wbDesign.Document.Body.DomElement.removeAttribute(attributeName)
            Else
                wbDesign.Document.Body.SetAttribute(attributeName, value)
            End If
            m_IsChanged = True
            Return
        End If
        Dim body As SourceElement = SourceBody()
        If body Is Nothing Then Return
        If value = "" Then
            body.RemoveAttribute(attributeName)
        Else
            body.SetAttribute(attributeName, value)
        End If
    End Sub

    Private Function GetBodyColor(attributeName As String) As Color
        Dim value As String = GetBodyAttribute(attributeName)
        If value = "" Then Return Color.Empty
        Return ColorTranslator.FromHtml(value)
    End Function

    Private Sub SetBodyColor(attributeName As String, value As Color)
        SetBodyAttribute(attributeName, If(value.IsEmpty, "", ColorTranslator.ToHtml(value)))
    End Sub

    Private Function GetBodyNumber(attributeName As String) As Integer
        Return CInt(Val(GetBodyAttribute(attributeName)))
    End Function

    Friend Property BodyStyle() As String
        Get
            Return GetBodyAttribute("style")
        End Get
        Set(value As String)
            SetBodyAttribute("style", If(value, ""))
        End Set
    End Property

    Friend Property BodyBackground() As String
        Get
            Return GetBodyAttribute("background")
        End Get
        Set(value As String)
            SetBodyAttribute("background", If(value, ""))
        End Set
    End Property

    ''' <summary>
    ''' A watermark background stays in place while the page scrolls (bgProperties="fixed").
    ''' </summary>
    Friend Property BackgroundWatermark() As Boolean
        Get
            Return GetBodyAttribute("bgProperties").ToLower = "fixed"
        End Get
        Set(value As Boolean)
            SetBodyAttribute("bgProperties", If(value, "fixed", ""))
        End Set
    End Property

    Friend Property BodyBackColor() As Color
        Get
            Return GetBodyColor("bgColor")
        End Get
        Set(value As Color)
            SetBodyColor("bgColor", value)
        End Set
    End Property

    Friend Property BodyForeColor() As Color
        Get
            Return GetBodyColor("text")
        End Get
        Set(value As Color)
            SetBodyColor("text", value)
        End Set
    End Property

    Friend Property BodyLinkColor() As Color
        Get
            Return GetBodyColor("link")
        End Get
        Set(value As Color)
            SetBodyColor("link", value)
        End Set
    End Property

    Friend Property BodyVisitedLinkColor() As Color
        Get
            Return GetBodyColor("vLink")
        End Get
        Set(value As Color)
            SetBodyColor("vLink", value)
        End Set
    End Property

    Friend Property BodyActiveLinkColor() As Color
        Get
            Return GetBodyColor("aLink")
        End Get
        Set(value As Color)
            SetBodyColor("aLink", value)
        End Set
    End Property

    Friend Property BodyTopMargin() As Integer
        Get
            Return GetBodyNumber("topMargin")
        End Get
        Set(value As Integer)
            SetBodyAttribute("topMargin", value.ToString)
        End Set
    End Property

    Friend Property BodyRightMargin() As Integer
        Get
            Return GetBodyNumber("rightMargin")
        End Get
        Set(value As Integer)
            SetBodyAttribute("rightMargin", value.ToString)
        End Set
    End Property

    Friend Property BodyBottomMargin() As Integer
        Get
            Return GetBodyNumber("bottomMargin")
        End Get
        Set(value As Integer)
            SetBodyAttribute("bottomMargin", value.ToString)
        End Set
    End Property

    Friend Property BodyLeftMargin() As Integer
        Get
            Return GetBodyNumber("leftMargin")
        End Get
        Set(value As Integer)
            SetBodyAttribute("leftMargin", value.ToString)
        End Set
    End Property

    Friend Property BodyMarginWidth() As String
        Get
            Return GetBodyAttribute("marginWidth")
        End Get
        Set(value As String)
            SetBodyAttribute("marginWidth", If(value, ""))
        End Set
    End Property

    Friend Property BodyMarginHeight() As String
        Get
            Return GetBodyAttribute("marginHeight")
        End Get
        Set(value As String)
            SetBodyAttribute("marginHeight", If(value, ""))
        End Set
    End Property
#End Region
End Class
End Namespace
