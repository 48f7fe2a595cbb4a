' Event data that reports the spelling-check ignore settings after a change: uppercase words, URLs
' and words containing numbers. Handlers read them through read-only properties.
Namespace WYSIWYG.HtmlEditorControl
Public Class SpellingOptionsChangedEventArgs
    Inherits System.EventArgs

    Private upperCaseValue As Boolean

    Private urlsValue As Boolean

    Private containingNumbersValue As Boolean

    ''' <summary>
    ''' Declared Friend, so only this assembly can create it. The arguments map in order to
    ''' IgnoreUpperCaseWords, IgnoreUrls and IgnoreWordsWithNumbers.
    ''' </summary>
    Friend Sub New(iUpperCaseWords As Boolean, iUrls As Boolean, iWordsWithNumbers As Boolean)
        Me.upperCaseValue = iUpperCaseWords
        Me.urlsValue = iUrls
        Me.containingNumbersValue = iWordsWithNumbers

    End Sub

    Public ReadOnly Property IgnoreUpperCaseWords() As Boolean
        Get
            Return upperCaseValue
        End Get
    End Property

    Public ReadOnly Property IgnoreUrls() As Boolean
        Get
            Return urlsValue
        End Get
    End Property

    Public ReadOnly Property IgnoreWordsWithNumbers() As Boolean
        Get
            Return containingNumbersValue
        End Get
    End Property
End Class
End Namespace
