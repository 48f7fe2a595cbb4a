Imports System.Net
Imports System.Security.Cryptography
Imports System.Text

Public Class FMutilities

    ''' <summary>The "result" of every reply.</summary>
    Public Enum StatusJSONEnum
        Success
        [Error]
    End Enum

    Public Enum PrivacyEnum
        [public]
        [private]
    End Enum

    Public Enum FilesFoldersEnum
        files
        folders
    End Enum

    Public Enum FoldersOrFilesEnum
        folders
        files
    End Enum

    Public Enum FileOrFolderEnum
        file
        folder
    End Enum

    ''' <summary>Kinds of files as the service names them, and the privacy filters of a listing.</summary>
    Public Enum FilesFilterEnum
        [Public]
        [Private]
        image
        video
        audio
        document
        spreadsheet
        presentation
        archive
        data
        development
        application
    End Enum

    Public Enum OrderByEnum
        name
        created
        size
        downloads
    End Enum

    Public Enum OrderDirectionEnum
        asc
        desc
    End Enum

    ''' <summary>Index of the image server's address in MediafireServers.</summary>
    Public Enum ConstantsEnum
        E
    End Enum

    ''' <summary>
    ''' The servers' address table that JSON_FileMetadata.ImgUrl reads; its text is not part of this
    ''' source, so nothing is decoded here.
    ''' </summary>
    Public NotInheritable Class MediafireServers
        Public Shared Function S(index As ConstantsEnum) As String
            Throw New NotSupportedException("The server address table MediafireServers is not available.")
        End Function
    End Class

    ''' <summary>
    ''' "?" and the pairs whose value is not empty, URL-encoded; no pairs give an empty string.
    ''' </summary>
    Public Shared Function AsQueryString(parameters As Dictionary(Of String, String)) As String
        Dim pairs = parameters.Where(Function(p) Not String.IsNullOrEmpty(p.Key) AndAlso Not String.IsNullOrEmpty(p.Value)).
                               Select(Function(p) WebUtility.UrlEncode(p.Key) & "=" & WebUtility.UrlEncode(p.Value)).ToList()
        If pairs.Count = 0 Then Return String.Empty
        Return "?" & String.Join("&", pairs)
    End Function

    ''' <summary>The SHA-1 of the values joined, as lower-case hex.</summary>
    Public Shared Function Signature(first As String, second As String) As String
        Using sha = SHA1.Create()
            Dim hash = sha.ComputeHash(Encoding.UTF8.GetBytes(first & second))
            Return String.Concat(hash.Select(Function(b) b.ToString("x2")))
        End Using
    End Function
End Class

''' <summary>AsQueryString of FMutilities, called on the dictionary.</summary>
Public Module DictionaryExtensions
    <System.Runtime.CompilerServices.Extension>
    Public Function AsQueryString(parameters As Dictionary(Of String, String)) As String
        Return FMutilities.AsQueryString(parameters)
    End Function
End Module
