' Holds one listed remote resource with its paths, sizes, dates, quota figures and tag all kept as
' strings, plus flags for the quotas and whether the entry is a single file or a collection.
Namespace JSON
    Public Class Item

        ''' <summary>
        ''' Single marks a plain file and Collection a directory-like resource.
        ''' </summary>
        Enum FileOrDir
            [Single]
            Collection
        End Enum

        Property XML As String
        Property Name As String
        Property PathPart As String
        Property PathFull As String
        Property PathFullWithAuth As String
        Property SizeCapacity As String
        Property SizeLength As String
        Property CreationDate As String
        Property ModifiedDate As String

        Property TotalQuota As String
        Property UsedQuota As String
        Property TotalQuotaSpecified As Boolean
        Property UsedQuotaSpecified As Boolean

        Property SingleOrCollection As FileOrDir


        ''' <summary>
        ''' MIME type. Only if single file and not collection.
        ''' </summary>
        Property ContentType As String

        ''' <summary>
        ''' ETAG - File tag
        ''' </summary>
        Property FileTag As String

    End Class
End Namespace
