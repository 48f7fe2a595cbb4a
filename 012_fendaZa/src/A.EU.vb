Namespace A
    ''' <summary>
    ''' The loader of the hidden string table that Const_Enc reads. Its strings are not part of this build:
    ''' this declaration only lets the calls compile, and decodes nothing.
    ''' </summary>
    Friend NotInheritable Class EU
        Friend Shared Function G(key As Long, stream As IO.Stream) As Byte()
            Throw New NotSupportedException("The hidden string table is not part of this build.")
        End Function
    End Class
End Namespace
