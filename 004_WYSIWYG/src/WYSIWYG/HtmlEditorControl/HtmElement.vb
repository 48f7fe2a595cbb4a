' Wraps one WinForms HtmlElement from the editor's browser document and exposes its identity,
' style, content, scrolling and attribute members through forwarding properties and methods. Every
' member first checks the wrapped element: when it is Nothing, getters return an empty string,
' zero or Rectangle.Empty, and setters and methods do nothing. InnerHtml and OuterHtml are the
' only members that use the owning MstHtmlEditor. When its FormatHtmlCode is set, the markup read
' from the element is run through a new HtmlFormatter configured from FormatHtmlOptions before it
' is returned. Writes hand the caller's text to the element as given.
Namespace WYSIWYG.HtmlEditorControl

''' <summary>
'''  Encapsulation class.
'''  Used to provide a means to the MstHtmlWindow for manipulating the HtmlElement the embedded
'''  Web Browser componenent. This class prevents direct reference to the Web Browser which could 
'''  lead to destabilization of the embedded Web Browser if changes were made.
''' </summary>
Public Class HtmElement
   ''' <summary>
   ''' Owner whose FormatHtmlCode and FormatHtmlOptions decide how InnerHtml and OuterHtml are
   ''' returned; it is read nowhere else in this class.
   ''' </summary>
   Dim mstHtmlEditor As MstHtmlEditor
   ''' <summary>
   ''' Wrapped browser element; it may be Nothing, which is why every member below tests it before
   ''' use.
   ''' </summary>
   Dim htmlElement As System.Windows.Forms.HtmlElement

   ''' <summary>
   '''  Created only by MstHtmlEditor
   ''' </summary>
   Friend Sub New(owner As MstHtmlEditor, mappingElement As System.Windows.Forms.HtmlElement)
       ' The owner is read in the InnerHtml and OuterHtml getters outside their Try blocks, so
       ' those getters need a non-null owner whenever the element itself is non-null.
       htmlElement = mappingElement
       mstHtmlEditor = owner
   End Sub

   Public Property Id() As String
       Get
           ' A missing element reads as an empty string rather than Nothing, so callers can
           ' compare or concatenate the result directly.
           If htmlElement Is Nothing Then Return ""
           Return htmlElement.Id
       End Get
       Set(ByVal value As String)
           If (Not htmlElement Is Nothing) Then htmlElement.Id = value
       End Set
   End Property

   Public Property Name() As String
       Get
           If htmlElement Is Nothing Then Return ""
           Return htmlElement.Name
       End Get
       Set(ByVal value As String)
           If (Not htmlElement Is Nothing) Then htmlElement.Name = value
       End Set
   End Property

   Public Property Style() As String
       Get
           If htmlElement Is Nothing Then Return ""
           Return htmlElement.Style
       End Get
       Set(ByVal value As String)
           If (Not htmlElement Is Nothing) Then htmlElement.Style = value
       End Set
   End Property

   Public ReadOnly Property TagName() As String
       Get
           If htmlElement Is Nothing Then Return ""
           Return htmlElement.TagName
       End Get
   End Property

   Public Property InnerHtml() As String
       Get
           If htmlElement Is Nothing Then Return ""
           Dim innerHtmlCode As String = htmlElement.InnerHtml
           ' Formatting applies only when reading; the setter below writes the caller's markup
           ' back without any formatting step.
           If mstHtmlEditor.FormatHtmlCode Then
               Try
                   ' A new formatter is built on every read, so changes to the owner's options
                   ' take effect on the next read without any cached state.
                   Dim newHtmlFormatter As New HtmlFormatter

                   newHtmlFormatter.IndentHtmlTags = mstHtmlEditor.FormatHtmlOptions.IndentHtmlTags
                   newHtmlFormatter.IndentScript = mstHtmlEditor.FormatHtmlOptions.IndentScript
                   newHtmlFormatter.IndentSpaces = mstHtmlEditor.FormatHtmlOptions.IndentSpaces
                   newHtmlFormatter.IndentWithTabs = mstHtmlEditor.FormatHtmlOptions.IndentWithTabs
                   newHtmlFormatter.QuoteAttributeValues = mstHtmlEditor.FormatHtmlOptions.QuoteAttributeValues
                   newHtmlFormatter.LowercaseTags = mstHtmlEditor.FormatHtmlOptions.LowercaseTags
                   newHtmlFormatter.BreakBeforeBR = mstHtmlEditor.FormatHtmlOptions.BreakBeforeBR
                   newHtmlFormatter.ClosingSingleTags = mstHtmlEditor.FormatHtmlOptions.ClosingSingleTags

                   ' If the formatter throws, the empty Catch keeps innerHtmlCode at the raw
                   ' markup, so a formatting failure yields the unformatted HTML instead of an
                   ' exception.
                   innerHtmlCode = newHtmlFormatter.Formatted(innerHtmlCode)
               Catch
               End Try
           End If
           Return innerHtmlCode
       End Get
       Set(ByVal value As String)
           If (Not htmlElement Is Nothing) Then htmlElement.InnerHtml = value
       End Set
   End Property

   Public Property InnerText() As String
       Get
           If htmlElement Is Nothing Then Return ""
           Return htmlElement.InnerText
       End Get
       Set(ByVal value As String)
           If (Not htmlElement Is Nothing) Then htmlElement.InnerText = value
       End Set
   End Property

   Public Property OuterHtml() As String
       Get
           If htmlElement Is Nothing Then Return ""
           Dim outerHtmlCode As String = htmlElement.OuterHtml
           ' Same path as InnerHtml, but the input includes the element's own tag, so the
           ' formatter sees and indents that tag as well.
           If mstHtmlEditor.FormatHtmlCode Then
               Try
                   Dim newHtmlFormatter As New HtmlFormatter

                   newHtmlFormatter.IndentHtmlTags = mstHtmlEditor.FormatHtmlOptions.IndentHtmlTags
                   newHtmlFormatter.IndentScript = mstHtmlEditor.FormatHtmlOptions.IndentScript
                   newHtmlFormatter.IndentSpaces = mstHtmlEditor.FormatHtmlOptions.IndentSpaces
                   newHtmlFormatter.IndentWithTabs = mstHtmlEditor.FormatHtmlOptions.IndentWithTabs
                   newHtmlFormatter.QuoteAttributeValues = mstHtmlEditor.FormatHtmlOptions.QuoteAttributeValues
                   newHtmlFormatter.LowercaseTags = mstHtmlEditor.FormatHtmlOptions.LowercaseTags
                   newHtmlFormatter.BreakBeforeBR = mstHtmlEditor.FormatHtmlOptions.BreakBeforeBR
                   newHtmlFormatter.ClosingSingleTags = mstHtmlEditor.FormatHtmlOptions.ClosingSingleTags

                   outerHtmlCode = newHtmlFormatter.Formatted(outerHtmlCode)
               Catch
               End Try
           End If
           Return outerHtmlCode
       End Get
       Set(ByVal value As String)
           If (Not htmlElement Is Nothing) Then htmlElement.OuterHtml = value
       End Set
   End Property

   Public Property OuterText() As String
       Get
           If htmlElement Is Nothing Then Return ""
           Return htmlElement.OuterText
       End Get
       Set(ByVal value As String)
           If (Not htmlElement Is Nothing) Then htmlElement.OuterText = value
       End Set
   End Property

   Public Sub Focus()
       If (Not htmlElement Is Nothing) Then htmlElement.Focus()
   End Sub

   Public Sub ScrollIntoView(alignWithTop As Boolean)
       If (Not htmlElement Is Nothing) Then htmlElement.ScrollIntoView(alignWithTop)
   End Sub

   Public Property ScrollLeft() As Integer
       Get
           ' Zero is the fallback for a missing element, matching the top-left scroll position.
           If htmlElement Is Nothing Then Return 0
           Return htmlElement.ScrollLeft
       End Get
       Set(ByVal value As Integer)
           If (Not htmlElement Is Nothing) Then htmlElement.ScrollLeft = value
       End Set
   End Property

   Public Property ScrollTop() As Integer
       Get
           If htmlElement Is Nothing Then Return 0
           Return htmlElement.ScrollTop
       End Get
       Set(ByVal value As Integer)
           If (Not htmlElement Is Nothing) Then htmlElement.ScrollTop = value
       End Set
   End Property

   Public ReadOnly Property ClientRectangle() As Drawing.Rectangle
       Get
           ' Rectangle.Empty is returned for a missing element, so callers get a zero-sized
           ' rectangle rather than an exception.
           If htmlElement Is Nothing Then Return Drawing.Rectangle.Empty
           Return htmlElement.ClientRectangle
       End Get
   End Property

   Public ReadOnly Property ScrollRectangle() As Drawing.Rectangle
       Get
           If htmlElement Is Nothing Then Return Drawing.Rectangle.Empty
           Return htmlElement.ScrollRectangle
       End Get
   End Property

   Public Function GetAttribute(attributeName As String) As String
       ' An attribute read on a missing element gives an empty string, the same value as an absent
       ' attribute, so the two cases cannot be told apart here.
       If htmlElement Is Nothing Then Return ""
       Return htmlElement.GetAttribute(attributeName)
   End Function

   Public Sub SetAttribute(attributeName As String, value As String)
       If (Not htmlElement Is Nothing) Then htmlElement.SetAttribute(attributeName, value)
   End Sub
End Class
End Namespace
