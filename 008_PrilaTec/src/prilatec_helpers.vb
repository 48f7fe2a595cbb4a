Imports System.ComponentModel
Imports System.Net
Imports System.Text

'// DRDatatransferObjects/TimeSpanFormatter.vb
Public Class TimeSpanFormatter
    Public Shared Function ToString(ts As TimeSpan) As String

        ' TimeSpan.MaxValue is treated as an unknown duration and shown as "?" instead of its
        ' full text.
        If ts <> TimeSpan.MaxValue Then

            ' The default format is [-][d.]hh:mm:ss[.fffffff]; cutting at the last "." drops
            ' the fraction, so "00:01:05.1234567" becomes "00:01:05".
            Dim value As String = ts.ToString()
            Dim ind As Integer = value.LastIndexOf("."c)
            If ind > 0 Then
                Return value.Remove(ind)
            End If
            ' A span with no "." in its text, such as "00:01:05", is returned unchanged.
            Return value
        Else
            Return "?"
        End If



    End Function
End Class

'// Utilities/DrAutilities.vb
Public Class DrAutilities



    ''' <summary>
    ''' creates a query String out of a given Dictionary of parameters mapped to their values
    ''' </summary>
    Public Shared Function AsQueryString(parameters As Dictionary(Of String, String)) As String
        Dim query As StringBuilder

        ' Parameters must not be Nothing, since Any throws on a null source. An empty
        ' dictionary yields "" with no "?".
        If Not parameters.Any Then
            Return String.Empty
        Else
            ' Pairs whose value is Nothing or "" are skipped, so if every value is empty the
            ' result is just "?".
            query = New StringBuilder("?")
            ' The separator is empty before the first kept pair, so only later pairs get a
            ' leading "&".
            Dim sep As String = String.Empty
            For Each kvPair As KeyValuePair(Of String, String) In parameters.Where(Function(kv) Not String.IsNullOrEmpty(kv.Value))
                ' Keys and values are both URL-encoded in dictionary enumeration order, e.g.
                ' {limit=10, filter="name:cn:a b"} gives "?limit=10&filter=name%3Acn%3Aa+b".
                query.AppendFormat("{0}{1}={2}", sep, WebUtility.UrlEncode(kvPair.Key), WebUtility.UrlEncode(kvPair.Value.ToString))

                sep = "&"
            Next
            Return query.ToString
        End If

    End Function

    ''' <summary>
    ''' Enables filtering of the dataset
    ''' </summary>
    Public Enum FormulaEnum


        ''' <summary>
        ''' filters the dataset to show only those datasets which contains the filter value 
        ''' </summary>
        <Description("contains")> cn

        ''' <summary>
        ''' filters the dataset to show only those datasets which are equal the filter value
        ''' </summary>
        <Description("equals")> eq
    End Enum


    ''' <summary>
    ''' Provides filtering of the datasets using the comparison symbols
    ''' </summary>
    Public Enum SymbolsEnum

        ''' <summary>
        ''' used to filter the dataset to show those entries that are greater than given value
        ''' </summary>
        <Description("greater")> ge

        ''' <summary>
        ''' used to filter the dataset to show those entries that are less than given value
        ''' </summary>
        <Description("less")> le

    End Enum

    ''' <summary>
    ''' describes the files folders filtering mode
    ''' </summary>
    Public Enum FilesFoldersEnum
        [file]

        folder

        both
    End Enum

    ''' <summary>
    ''' defines classifications
    ''' </summary>
    Public Enum ClassificationEnum
        ''' <summary>
        ''' Explicit values fix each level's number, rising with sensitivity from 0 to 4.
        ''' </summary>
        None = 0
        [Public] = 1
        [Internal] = 2
        Confidential = 3
        StrictlyConfidential = 4
    End Enum

    ''' <summary>
    ''' defines preview sizes
    ''' </summary>
    Public Class PreviewSize
        '''<summary>
        ''' size for S_150
        '''</summary>   
        Public Const S_150 As String = "S"

        '''<summary>
        ''' size for S_300
        '''</summary>   
        Public Const S_300 As String = "M"

        '''<summary>
        ''' size for S_500
        '''</summary>
        Public Const S_500 As String = "L"

        '''<summary>
        ''' size for S_800
        '''</summary>   
        Public Const S_800 As String = "XL"

        '''<summary>
        ''' size for S_1024
        '''</summary>   
        Public Const S_1024 As String = "XXL"

        '''<summary>
        ''' size for S_1280
        '''</summary>   
        Public Const S_1280 As String = "XXXL"

        ''' <summary>
        ''' no defaults
        ''' </summary>
        Public Const [Default] As String = Nothing

        ''' <summary>
        ''' predefined width
        ''' </summary>
        Public Const Width As String = "120"

        ''' <summary>
        ''' predefined height
        ''' </summary>
        Public Const Height As String = "x110"

        ''' <summary>
        ''' defined default resolution
        ''' </summary>
        Public Const widthXheight As String = "120x240"

    End Class

    ''' <summary>
    ''' provides permissions enumeration
    ''' </summary>
    Public Enum PermissionEnum
        manage = 0
        read = 1
        change = 2
        create = 3
        delete = 4
        manageDownloadShare = 5
        manageUploadShare = 6
        ''' <summary>
        ''' These members have no explicit values and continue the sequence after 6, so they are
        ''' 7, 8 and 9.
        ''' </summary>
        canReadRecycleBin
        canRestoreRecycleBin
        canDeleteRecycleBin
    End Enum

    ''' <summary>
    ''' provides order by enumeration
    ''' </summary>
    Public Enum OrderEnum
        ''' <summary>
        ''' desc
        ''' </summary>
        desc

        ''' <summary>
        ''' asc
        ''' </summary>
        asc
    End Enum


    ''' <summary>
    ''' There are no explicit values, so createdAt is 0 and is the value of an unset SortEnum
    ''' field.
    ''' </summary>
    Public Enum SortEnum
        createdAt
        name
        createdBy
        updatedAt
        updatedBy
        fileType
        classification
        size
        nodeCntChildren
        cntDeletedVersions
    End Enum

    ''' <summary>
    ''' provides on conflict enumeration
    ''' </summary>
    Public Enum ResolutionStrategyEnum
        ''' <summary>
        ''' automatically renames the file
        ''' </summary>
        autorename

        ''' <summary>
        ''' enables the file override
        ''' </summary>
        overwrite

        ''' <summary>
        ''' fails if file with same Name exists
        ''' </summary>
        fail

    End Enum

    ''' <summary>
    ''' The first four names match OAuth 2.0 grant_type values.
    ''' </summary>
    Public Enum GrantTypesEnum
        refresh_token
        authorization_code
        password
        client_credentials
        implicit

    End Enum

    Public Enum Media_Type
        audio
        backup
        book
        compressed
        data
        development
        diskimage
        document
        encoded
        executable
        flash
        font
        image
        settings
        spreadsheet
        text
        unknown
        video
        web
    End Enum

End Class
