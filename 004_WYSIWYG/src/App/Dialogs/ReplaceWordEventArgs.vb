' Event data for replacing a word. The base class keeps the WordSpan being replaced, and this
' class adds the replacement text and whether the change applies to all matching words. All three
' values are set once in the constructor and read back through read-only properties.
Imports App.Core

Namespace App.Dialogs
Friend Class ReplaceWordEventArgs
    Inherits WordEventArgs

    Private replacementWordValue As String
    Private allWordsValue As Boolean

    Public Sub New(word As WordSpan, newWord As String, allWords As Boolean)
        MyBase.New(word)
        Me.replacementWordValue = newWord
        Me.allWordsValue = allWords
    End Sub

    Public ReadOnly Property NewWord() As String
        Get
            Return Me.replacementWordValue
        End Get
    End Property

    Public ReadOnly Property ApplyToAllWords() As Boolean
        Get
            Return Me.allWordsValue
        End Get
    End Property
End Class
End Namespace
