Namespace Global.A
    ''' <summary>
    ''' The hidden string table that YClient.7.vb reads; its text is not part of this source, so
    ''' nothing is decoded here.
    ''' </summary>
    Friend NotInheritable Class QA
        Public Shared Function L(index As Integer) As String
            Throw New NotSupportedException("The hidden string table QA is not available.")
        End Function
    End Class
End Namespace
