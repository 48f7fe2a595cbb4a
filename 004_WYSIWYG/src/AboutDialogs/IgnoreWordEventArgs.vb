' Event data that adds one flag to the WordSpan kept by WordEventArgs: whether every occurrence of
' the word should be ignored, or only this one.
Imports App.Core

Namespace AboutDialogs
Friend Class IgnoreWordEventArgs
    Inherits WordEventArgs

    Private ignoreAllValue As Boolean

    Public Sub New(word As WordSpan, allWords As Boolean)
        MyBase.New(word)

        Me.ignoreAllValue = allWords
    End Sub

    Public ReadOnly Property IgnoreAllWords() As Boolean
        Get
            Return Me.ignoreAllValue
        End Get
    End Property
End Class
End Namespace
