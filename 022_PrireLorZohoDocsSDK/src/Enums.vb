Namespace PrireLor.ZohoDocsSDK
    Public Class Enums
        ''' <summary>
        ''' What the users a folder or file is shared with may do.
        ''' </summary>
        Public Enum Sharing_RolesInfo
            view
            edit
        End Enum
    End Class

    ''' <summary>
    ''' Which revisions FileRevisionDetails of File.vb reads.
    ''' </summary>
    Public Enum FileRevisionOptions
        all
        latest
    End Enum

    ''' <summary>
    ''' The id of a folder, as List takes it; a String converts to it.
    ''' </summary>
    Public Class ID
        Public Property Value As String

        Public Overrides Function ToString() As String
            Return Value
        End Function

        Public Shared Widening Operator CType(value As String) As ID
            Return New ID With {.Value = value}
        End Operator
    End Class
End Namespace
