Imports System.Net
Imports System.Net.Http

Namespace PrireLor.ZohoDocsSDK
    Public Class ZhOutilities

        ''' <summary>
        ''' Which files List returns; _ALL_ sends no category.
        ''' </summary>
        Public Enum Category
            _ALL_
            documents
            spreadsheets
            presentations
            pictures
            music
            videos
        End Enum

        ''' <summary>
        ''' What the users a folder or file is shared with may do.
        ''' </summary>
        Public Enum SPermission
            viewer
            commenter
            editor
            organizer
        End Enum

        ''' <summary>
        ''' What the holders of a public link may do.
        ''' </summary>
        Public Enum PPermission
            view
            comment
            edit
        End Enum

        ''' <summary>
        ''' Which revisions of a file FileRevisionDetails reads.
        ''' </summary>
        Public Enum RevisionType
            all
            latest
        End Enum

        ''' <summary>
        ''' creates a query String (without the leading "?") out of a given Dictionary of parameters
        ''' mapped to their values; pairs without a value are left out.
        ''' </summary>
        Public Shared Function QueryStr(parameters As Dictionary(Of String, String)) As String
            Return String.Join("&", parameters.Where(Function(p) Not String.IsNullOrEmpty(p.Value)).Select(Function(p) WebUtility.UrlEncode(p.Key) & "=" & WebUtility.UrlEncode(p.Value)))
        End Function

        ''' <summary>
        ''' The multipart body of an upload: the file (a path or a System.IO.Stream) under the form
        ''' name "content", sent as FileName.
        ''' </summary>
        Public Shared Function UploadImg(FileToUpload As Object, FileName As String) As MultipartFormDataContent
            Dim body As New MultipartFormDataContent()
            Dim data As IO.Stream = If(TypeOf FileToUpload Is IO.Stream, DirectCast(FileToUpload, IO.Stream), IO.File.OpenRead(CStr(FileToUpload)))
            body.Add(New StreamContent(data), "content", FileName)
            body.Add(New StringContent(FileName), "filename")
            Return body
        End Function

    End Class
End Namespace
