Namespace Global.AppCore
    ''' <summary>
    ''' The code's hidden string table. Its strings are not part of this build: this declaration only lets
    ''' the calls compile, and decodes nothing.
    ''' </summary>
    Friend NotInheritable Class StringTable
        Public Shared Function ReadString(ByVal index As Integer) As String
            Throw New NotSupportedException("The hidden string table is not part of this build.")
        End Function
    End Class
End Namespace
