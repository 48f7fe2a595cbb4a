' Holds the options that control how HTML gets formatted, such as indentation, attribute quoting,
' tag case and line breaks. Every flag starts as True except IndentWithTabs, which starts as
' False, and IndentSpaces starts at 4. The class only stores these values; it applies none of them
' itself.
Namespace WYSIWYG.HtmlEditorControl
Public Class FormatHtmlOptions
    ''' <summary>
    ''' Backs the IndentHtmlTags property, even though the field name suggests a general format
    ''' switch.
    ''' </summary>
    Private formatHtmlValue As Boolean = True
    Private indentScriptValue As Boolean = True
    Private indentSpacesValue As Integer = 4
    Private indentWithTabsValue As Boolean = False
    Private quoteAttributeValuesValue As Boolean = True
    Private lowercaseTagsValue As Boolean = True
    Private breakBeforeBrValue As Boolean = True
    Private closingSingleTagsValue As Boolean = True

    Public Property IndentHtmlTags() As Boolean
        Get
            Return Me.formatHtmlValue
        End Get
        Set(value As Boolean)
            Me.formatHtmlValue = value
        End Set
    End Property

    Public Property IndentScript() As Boolean
        Get
            Return Me.indentScriptValue
        End Get
        Set(value As Boolean)
            Me.indentScriptValue = value
        End Set
    End Property

    Public Property IndentSpaces() As Integer
        Get
            Return Me.indentSpacesValue
        End Get
        Set(value As Integer)
            ' A negative width is ignored without an error and the earlier value stays. For
            ' example, setting -2 after 4 leaves 4, while setting 0 is accepted.
            If value < 0 Then
                Return
            End If
            Me.indentSpacesValue = value
        End Set
    End Property

    Public Property IndentWithTabs() As Boolean
        Get
            Return Me.indentWithTabsValue
        End Get
        Set(value As Boolean)
            Me.indentWithTabsValue = value
        End Set
    End Property

    Public Property QuoteAttributeValues() As Boolean
        Get
            Return Me.quoteAttributeValuesValue
        End Get
        Set(value As Boolean)
            Me.quoteAttributeValuesValue = value
        End Set
    End Property

    Public Property LowercaseTags() As Boolean
        Get
            Return Me.lowercaseTagsValue
        End Get
        Set(value As Boolean)
            Me.lowercaseTagsValue = value
        End Set
    End Property

    Public Property BreakBeforeBR() As Boolean
        Get
            Return Me.breakBeforeBrValue
        End Get
        Set(value As Boolean)
            Me.breakBeforeBrValue = value
        End Set
    End Property

    Public Property ClosingSingleTags() As Boolean
        Get
            Return Me.closingSingleTagsValue
        End Get
        Set(value As Boolean)
            Me.closingSingleTagsValue = value
        End Set
    End Property
End Class
End Namespace
