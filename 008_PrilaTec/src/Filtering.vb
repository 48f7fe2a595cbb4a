''' <summary>
''' Turns typed filter options into text clauses of the form "field:operator:value", one nested
''' class per filterable field, each exposing a read-only property that builds its clause on demand
''' from the settable properties. Three container classes group these for different listings. Most
''' clauses come back as Nothing when their input is unset, so a caller can skip unused filters. The
''' variants differ in which fields exist and whether the operator can be chosen or is fixed.
''' </summary>
Public Class Filtering
    Public Class FilterType
        Public Property FilesFolders As DrAutilities.FilesFoldersEnum
        ''' <summary>
        ''' Not read by FilterString below, which always writes "eq".
        ''' </summary>
        Public Property [Operator] As DrAutilities.FormulaEnum
        Public ReadOnly Property FilterString() As String
            Get
                ' Never returns Nothing. The value "both" becomes the two-item value
                ' "files,folders", so FilesFolders = both yields "type:eq:files,folders". Any
                ' other value is written by its enum member name.
                Return "type:" & DrAutilities.FormulaEnum.eq.ToString() & ":" & If(Me.FilesFolders = DrAutilities.FilesFoldersEnum.both, "files,folders", Me.FilesFolders.ToString())
            End Get
        End Property
    End Class
    Public Class FilterPerm
        Public Property Permission As List(Of DrAutilities.PermissionEnum)
        ''' <summary>
        ''' Not read by FilterString below, which always writes "eq".
        ''' </summary>
        Public Property [Operator] As DrAutilities.FormulaEnum
        Public ReadOnly Property FilterString() As String
            Get
                ' Only a null list is treated as unset. An empty list still produces "perm:eq:"
                ' with no value after the last colon.
                If Permission Is Nothing Then Return Nothing
                ' Permission values are written by enum member name and separated by colons, so a
                ' list of values X then Y yields "perm:eq:X:Y" in list order.
                Return "perm:" & DrAutilities.FormulaEnum.eq.ToString() & ":" & String.Join(":", Permission)
            End Get
        End Property
    End Class
    Public Class FilterName
        Public Property NameKeyword As String
        Public Property [Operator] As DrAutilities.FormulaEnum
        Public ReadOnly Property FilterString() As String
            Get
                ' Null and empty keywords are both treated as unset. Otherwise the operator's enum
                ' member name sits between field and keyword.
                If String.IsNullOrEmpty(NameKeyword) Then Return Nothing
                Return "name:" & [Operator].ToString() & ":" & NameKeyword
            End Get
        End Property
    End Class
    Public Class FilterEncrypted
        Public Property Encrypted As Boolean?
        Public ReadOnly Property FilterString() As String
            Get
                ' A null Boolean? means the filter is not applied. False is a real value and still
                ' produces a clause.
                If Encrypted Is Nothing Then Return Nothing
                ' The Boolean is appended through its own ToString, so the value is capitalized,
                ' as in "encrypted:True" or "encrypted:False".
                Return String.Concat("encrypted:", Encrypted)
            End Get
        End Property
    End Class
    Public Class FilterCreatedBy
        Public Property NameKeyword As String
        Public Property [Operator] As DrAutilities.FormulaEnum
        Public ReadOnly Property FilterString() As String
            Get
                If String.IsNullOrEmpty(NameKeyword) Then Return Nothing
                Return "createdBy:" & [Operator].ToString() & ":" & NameKeyword
            End Get
        End Property
    End Class
    Public Class FilterShareAccessKey
        Public Property ValueKeyword As String
        Public Property [Operator] As DrAutilities.FormulaEnum
        ''' <summary>
        ''' Hidden from property grids, and Friend, so only code in the same assembly can read the
        ''' clause. It also uses a different property name from the sibling classes' FilterString.
        ''' </summary>
        <System.ComponentModel.Browsable(False)>
        Friend ReadOnly Property ShareAccessKeyFilter() As String
            Get
                If String.IsNullOrEmpty(ValueKeyword) Then Return Nothing
                Return "key:" & [Operator].ToString() & ":" & ValueKeyword
            End Get
        End Property
    End Class
    Public Class FilterNodeID
        Public Property NodeIDKeyword As String
        Public Property [Operator] As DrAutilities.FormulaEnum
        Public ReadOnly Property FilterString() As String
            Get
                If String.IsNullOrEmpty(NodeIDKeyword) Then Return Nothing
                Return "nodeId:" & [Operator].ToString() & ":" & NodeIDKeyword
            End Get
        End Property
    End Class
    Public Class FilterUserID
        Public Property UserIDKeyword As String
        Public Property [Operator] As DrAutilities.FormulaEnum
        Public ReadOnly Property FilterString() As String
            Get
                If String.IsNullOrEmpty(UserIDKeyword) Then Return Nothing
                Return "userId:" & [Operator].ToString() & ":" & UserIDKeyword
            End Get
        End Property
    End Class
End Class

Public Class ListRootFiltering
    Public Class FilterType
        Public Property FilesFolders As DrAutilities.FilesFoldersEnum

        ''' <summary>
        ''' Browsable(False) keeps the computed clause out of property grids, so only the editable
        ''' inputs are shown. The same attribute is used on every clause property in this class and
        ''' the next one.
        ''' </summary>
        <System.ComponentModel.Browsable(False)>
        Public ReadOnly Property FilterString() As String
            Get
                ' Builds the same clause as Filtering.FilterType. This variant has no Operator
                ' property at all.
                Return "type:" & DrAutilities.FormulaEnum.eq.ToString() & ":" & If(Me.FilesFolders = DrAutilities.FilesFoldersEnum.both, "files,folders", Me.FilesFolders.ToString())
            End Get
        End Property
    End Class
    Public Class FilterPerm
        Public Property Permission As List(Of DrAutilities.PermissionEnum)

        <System.ComponentModel.Browsable(False)>
        Public ReadOnly Property FilterString() As String
            Get
                If Permission Is Nothing Then Return Nothing
                ' Behaves the same as Filtering.FilterPerm: a null list means no clause, and an
                ' empty list leaves nothing after the final colon.
                Return "perm:" & DrAutilities.FormulaEnum.eq.ToString() & ":" & String.Join(":", Permission)
            End Get
        End Property
    End Class
    Public Class FilterChildPerm
        Public Property Permission As List(Of DrAutilities.PermissionEnum)

        <System.ComponentModel.Browsable(False)>
        Public ReadOnly Property FilterString() As String
            Get
                If Permission Is Nothing Then Return Nothing
                ' Joins permissions the same way as FilterPerm, but under the "child" field
                ' instead of "perm".
                Return "child:" & DrAutilities.FormulaEnum.eq.ToString() & ":" & String.Join(":", Permission)
            End Get
        End Property
    End Class
    Public Class FilterName
        Public Property NameKeyword As String
        Public Property [Operator] As DrAutilities.FormulaEnum

        <System.ComponentModel.Browsable(False)>
        Public ReadOnly Property FilterString() As String
            Get
                If String.IsNullOrEmpty(NameKeyword) Then Return Nothing
                Return "name:" & [Operator].ToString() & ":" & NameKeyword
            End Get
        End Property
    End Class
    Public Class FilterEncrypted
        Public Property Encrypted As Boolean?

        <System.ComponentModel.Browsable(False)>
        Public ReadOnly Property FilterString() As String
            Get
                ' A null value means no clause. Otherwise the capitalized Boolean text follows the
                ' colon.
                If Encrypted Is Nothing Then Return Nothing
                Return String.Concat("encrypted:", Encrypted)
            End Get
        End Property
    End Class
    Public Class FilterBranchVersion
        Public Property VersionKeyword As String
        ''' <summary>
        ''' Uses SymbolsEnum rather than FormulaEnum, so the operator text comes from a different
        ''' set of member names.
        ''' </summary>
        Public Property [Operator] As DrAutilities.SymbolsEnum

        <System.ComponentModel.Browsable(False)>
        Public ReadOnly Property FilterString() As String
            Get
                ' Null or empty means no clause. The keyword is passed through as written, so
                ' "branchVersion:<operator name>:<keyword>" is the whole clause.
                If String.IsNullOrEmpty(VersionKeyword) Then Return Nothing
                Return "branchVersion:" & [Operator].ToString() & ":" & VersionKeyword
            End Get
        End Property
    End Class
End Class

Public Class ListSharesFiltering
    Public Class FilterName
        Public Property NameKeyword As String
        <System.ComponentModel.Browsable(False)>
        Public ReadOnly Property FilterString() As String
            Get
                ' The operator is fixed to "co" and can't be set, so the keyword "abc" yields
                ' "name:co:abc". Null or empty gives Nothing.
                Return If(Not String.IsNullOrEmpty(NameKeyword), "name:co:" & NameKeyword, Nothing)
            End Get
        End Property

    End Class
    Public Class FilterCreatedBy
        Public Property NameKeyword As String
        <System.ComponentModel.Browsable(False)>
        Public ReadOnly Property FilterString() As String
            Get
                ' Same fixed "co" operator as FilterName, with the same handling of null or empty
                ' input.
                Return If(Not String.IsNullOrEmpty(NameKeyword), "createdBy:co:" & NameKeyword, Nothing)
            End Get
        End Property
    End Class
    Public Class FilterShareAccessKey
        Public Property ValueKeyword As String
        <System.ComponentModel.Browsable(False)>
        Public ReadOnly Property FilterString() As String
            Get
                ' The clause uses the "key" field with the fixed "co" operator. Null or empty
                ' input gives Nothing.
                Return If(Not String.IsNullOrEmpty(ValueKeyword), "key:co:" & ValueKeyword, Nothing)
            End Get
        End Property
    End Class
    Public Class FilterNodeID
        Public Property NodeIDKeyword As String
        <System.ComponentModel.Browsable(False)>
        Public ReadOnly Property FilterString() As String
            Get
                ' The node ID keyword is inserted as text with the fixed "co" operator.
                Return If(Not String.IsNullOrEmpty(NodeIDKeyword), "nodeId:co:" & NodeIDKeyword, Nothing)
            End Get
        End Property
    End Class
    Public Class FilterUserID
        Public Property UserIDKeyword As String
        <System.ComponentModel.Browsable(False)>
        Public ReadOnly Property FilterString() As String
            Get
                ' The user ID keyword is inserted as text with the fixed "co" operator. Null or
                ' empty input gives Nothing.
                Return If(Not String.IsNullOrEmpty(UserIDKeyword), "userId:co:" & UserIDKeyword, Nothing)
            End Get
        End Property
    End Class
End Class
