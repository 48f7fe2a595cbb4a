''' <summary>
''' Sort orders of the browse calls.
''' </summary>
Public NotInheritable Class QueryFilters

    Public Enum sort_order_filepath
        name
        path
        size
        updatedAt
    End Enum

    Public Enum sort_order
        name
        createdAt
        updatedAt
        size
    End Enum

End Class

''' <summary>
''' A node filter expression, e.g. "name:cn:report" (see Filtering).
''' </summary>
Public Class NodeFilter
    Public Property FilterString As String
    Public ReadOnly Property Query As String
        Get
            Return FilterString
        End Get
    End Property
End Class

''' <summary>
''' A filter expression of ListRoot.
''' </summary>
Public Class FilterParameter
    Public Property Expression As String
End Class

''' <summary>
''' The get_password option of the share listing.
''' </summary>
Public Class ShareQueryOption
    Public Property Value As String
End Class

''' <summary>
''' Where a listing starts: a room and a parent folder.
''' </summary>
Public Class ConnectionData
    Public Property RoomID As Integer?
    Public Property ParentId As Integer?
End Class

Public Enum HashMethods
    MD5
    SHA1
    SHA256
End Enum

Public Enum EncryptionLevel
    None
    Server
    Client
End Enum
