' Event data that holds one WordSpan. It is set once in the constructor and read back through the
' read-only Word property, and it is the base for the ignore and replace word arguments.
Namespace App.Core
Friend Class WordEventArgs
    Inherits System.EventArgs

    Private wordStruct As WordSpan

    Public Sub New(word As WordSpan)
        Me.wordStruct = word
    End Sub

    Public ReadOnly Property Word() As WordSpan
        Get
            Return Me.wordStruct
        End Get
    End Property
End Class
End Namespace
