Namespace WYSIWYG.HtmlEditorControl
''' <summary>
''' Holds the affix, dictionary and custom dictionary file paths. Nothing can change them after
''' construction because all three properties are read-only.
''' </summary>
Public Class DictionaryFile
    Private affixFile_Renamed As String = ""

    Private dictionaryFile_Renamed As String = ""

    Private customDictionaryFile_Renamed As String = ""

    ''' <summary>
    ''' The parameterless constructor leaves all three paths as empty strings, not Nothing.
    ''' </summary>
    Public Sub New()

    End Sub

    ''' <summary>
    ''' Creates a new DictionaryFile instance using the specified files.
    ''' </summary>
    ''' <param name="affixFile">The affix file.</param>
    ''' <param name="dictionaryFile">The dictionary file.</param>
    Public Sub New(affixFile As String, dictionaryFile As String)
        ' Empty paths are rejected the same way as null ones, and both throw
        ' ArgumentNullException.
        If String.IsNullOrEmpty(affixFile) Then
            Throw New ArgumentNullException("affixFile")
        End If
        If String.IsNullOrEmpty(dictionaryFile) Then
            Throw New ArgumentNullException("dictionaryFile")
        End If

        Me.affixFile_Renamed = affixFile
        Me.dictionaryFile_Renamed = dictionaryFile
        ' With this overload the custom dictionary path stays empty, as it does with the
        ' parameterless constructor.
        Me.customDictionaryFile_Renamed = ""
    End Sub

    ''' <summary>
    ''' Creates a new DictionaryFile instance using the specified files.
    ''' </summary>
    ''' <param name="affixFile">The affix file.</param>
    ''' <param name="dictionaryFile">The dictionary file.</param>
    ''' <param name="customDictionaryFile">The custom dictionary file.</param>
    Public Sub New(affixFile As String, dictionaryFile As String, customDictionaryFile As String)
        If String.IsNullOrEmpty(affixFile) Then
            Throw New ArgumentNullException("affixFile")
        End If
        If String.IsNullOrEmpty(dictionaryFile) Then
            Throw New ArgumentNullException("dictionaryFile")
        End If
        ' In this overload the custom file is mandatory. Use the two-argument form to leave it
        ' out.
        If String.IsNullOrEmpty(customDictionaryFile) Then
            Throw New ArgumentNullException("customDictionaryFile")
        End If

        Me.affixFile_Renamed = affixFile
        Me.dictionaryFile_Renamed = dictionaryFile
        Me.customDictionaryFile_Renamed = customDictionaryFile
    End Sub

    Public ReadOnly Property AffixFile() As String
        Get
            Return Me.affixFile_Renamed
        End Get
    End Property

    Public ReadOnly Property DictionaryPath() As String
        Get
            Return Me.dictionaryFile_Renamed
        End Get
    End Property

    Public ReadOnly Property CustomDictionaryFile() As String
        Get
            Return Me.customDictionaryFile_Renamed
        End Get
    End Property
End Class
End Namespace
