' The hidden string tables that MClient.6.vb (A.EG.S), GetToken.vb (A.QI.L) and MClient.5.vb (E.IDKS) read.
' Their text is not part of this source, so nothing is decoded here: every call throws.
Namespace Global.A
    Friend NotInheritable Class EG
        Public Shared Function S(index As Integer) As String
            Throw New NotSupportedException("The hidden string table EG is not available.")
        End Function
    End Class

    Friend NotInheritable Class QI
        Public Shared Function L(index As Integer) As String
            Throw New NotSupportedException("The hidden string table QI is not available.")
        End Function
    End Class
End Namespace

Friend NotInheritable Class E
    Public Shared Function IDKS(index As Integer) As String
        Throw New NotSupportedException("The hidden string table E is not available.")
    End Function
End Class
