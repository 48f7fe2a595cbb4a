Namespace Support

    ''' <summary>
    ''' The string table that some members of this client read their texts from. Its contents are not part
    ''' of this source, so it decodes nothing: each read throws NotSupportedException.
    ''' </summary>
    Friend NotInheritable Class StringPool

        Private Sub New()
        End Sub

        Friend Shared Function ReadString(index As Integer) As String
            Throw New NotSupportedException("PrilaTec.Support.StringPool holds no strings in this build (entry " & index & ").")
        End Function

    End Class

End Namespace
