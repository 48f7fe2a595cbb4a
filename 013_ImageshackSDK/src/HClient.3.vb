Imports System.IO
Imports System.Net.Http
Imports System.Threading
Imports ImageshackSDK.JSON

' The members of IClient that HClient.vb and HClient.2.vb leave out.
Partial Public Class HClient

#Region "Albums"

    Public Async Function ListRootAlbums() As Task(Of JSON_GetMultipleAlbums) Implements IClient.ListRootAlbums
        Return Await SendRequest(Of JSON_GetMultipleAlbums)(HttpMethod.Get, "albums", New Dictionary(Of String, String))
    End Function

    Public Async Function ListAlbum(AlbumID As String) As Task(Of JSON_GetAlbum) Implements IClient.ListAlbum
        Return Await SendRequest(Of JSON_GetAlbum)(HttpMethod.Get, "albums/" & AlbumID, New Dictionary(Of String, String))
    End Function

    Public Async Function CreateAlbum(AlbumName As String, Optional AlbumDescription As String = Nothing, Optional PublicAlbum As Boolean = True, Optional ImagesToMoveToAlbum As List(Of String) = Nothing) As Task(Of JSON_CreateAlbum) Implements IClient.CreateAlbum
        Dim dic = New Dictionary(Of String, String) From {{"title", AlbumName}, {"description", AlbumDescription}, {"public", CStr(PublicAlbum)},
                                                          {"image_ids", If(ImagesToMoveToAlbum Is Nothing, Nothing, String.Join(",", ImagesToMoveToAlbum))}}
        Return Await SendRequest(Of JSON_CreateAlbum)(HttpMethod.Post, "albums", dic)
    End Function

    Public Async Function EditAlbum(AlbumID As String, Optional AlbumName As String = Nothing, Optional AlbumDescription As String = Nothing, Optional PublicAlbum As Boolean? = True) As Task(Of JSON_UpdateAlbum) Implements IClient.EditAlbum
        Dim dic = New Dictionary(Of String, String) From {{"title", AlbumName}, {"description", AlbumDescription}, {"public", PublicAlbum?.ToString()}}
        Return Await SendRequest(Of JSON_UpdateAlbum)(HttpMethod.Post, "albums/" & AlbumID, dic)
    End Function

    Public Async Function ChangeMultipleAlbumsPrivacy(AlbumIDs As List(Of String), Optional PublicAlbum As Boolean? = True) As Task(Of JSON_UpdateMultipleAlbums) Implements IClient.ChangeMultipleAlbumsPrivacy
        Dim dic = New Dictionary(Of String, String) From {{"album_ids", String.Join(",", AlbumIDs)}, {"public", PublicAlbum?.ToString()}}
        Return Await SendRequest(Of JSON_UpdateMultipleAlbums)(HttpMethod.Put, "albums", dic)
    End Function

    Public Async Function DeleteMultipleAlbums(AlbumIDs As List(Of String)) As Task(Of JSON_DeleteMultipleAlbums) Implements IClient.DeleteMultipleAlbums
        Dim dic = New Dictionary(Of String, String) From {{"album_ids", String.Join(",", AlbumIDs)}}
        Return Await SendRequest(Of JSON_DeleteMultipleAlbums)(HttpMethod.Delete, "albums", dic)
    End Function

    ''' <summary>Adds the images to the album, taking them out of the albums they were in.</summary>
    Public Async Function MoveImagesToAlbum(AlbumID As String, ImagesIDsToMove As List(Of String)) As Task(Of JSON_MoveImagesToAlbum) Implements IClient.MoveImagesToAlbum
        Dim dic = New Dictionary(Of String, String) From {{"image_ids", String.Join(",", ImagesIDsToMove)}}
        Return Await SendRequest(Of JSON_MoveImagesToAlbum)(HttpMethod.Post, "albums/" & AlbumID & "/images", dic)
    End Function

    ''' <summary>Makes the given images the album's whole content.</summary>
    Public Async Function ReplaceAlbumImages(AlbumID As String, ImagesIDsToInsert As List(Of String)) As Task(Of JSON_ReplaceAlbumImages) Implements IClient.ReplaceAlbumImages
        Dim dic = New Dictionary(Of String, String) From {{"image_ids", String.Join(",", ImagesIDsToInsert)}}
        Return Await SendRequest(Of JSON_ReplaceAlbumImages)(HttpMethod.Put, "albums/" & AlbumID & "/images", dic)
    End Function

    ''' <summary>Takes the images out of the album.</summary>
    Public Async Function DeleteImages(AlbumID As String, ImagesIDsToDelete As List(Of String)) As Task(Of JSON_DeleteImagesFromAlbum) Implements IClient.DeleteImages
        Dim dic = New Dictionary(Of String, String) From {{"image_ids", String.Join(",", ImagesIDsToDelete)}}
        Return Await SendRequest(Of JSON_DeleteImagesFromAlbum)(HttpMethod.Delete, "albums/" & AlbumID & "/images", dic)
    End Function

#End Region

#Region "Images"

    Public Async Function UploadLocal(TheUploadImageConfig As UploadImageConfig, TheImgType As SentType, Optional ReportCls As IProgress(Of ReportStatus) = Nothing, Optional _proxi As ProxyConfig = Nothing, Optional token As CancellationToken = Nothing) As Task(Of JSON_UploadImage) Implements IClient.UploadLocal
        Dim name = TheUploadImageConfig.ImageName
        Dim data As Stream
        If TheImgType = SentType.File Then
            data = File.OpenRead(TheUploadImageConfig.ImagePath)
            If String.IsNullOrEmpty(name) Then name = Path.GetFileName(TheUploadImageConfig.ImagePath)
        Else
            data = TheUploadImageConfig.ImageStream
        End If
        Dim dic = New Dictionary(Of String, String) From {{"album", TheUploadImageConfig.Album}, {"public", CStr(TheUploadImageConfig.PublicImage)},
                                                          {"tags", If(TheUploadImageConfig.Tags Is Nothing, Nothing, String.Join(",", TheUploadImageConfig.Tags))}}
        Try
            Using form As New MultipartFormDataContent
                form.Add(New StreamContent(data), "file", name)
                Dim result = Await SendRequest(Of JSON_UploadImage)(HttpMethod.Post, "images", dic, form, ReportCls, _proxi, token)
                ReportCls?.Report(New ReportStatus With {.ProgressPercentage = "100", .TextStatus = "Uploaded", .Finished = True})
                Return result
            End Using
        Finally
            If TheImgType = SentType.File Then data.Dispose()
        End Try
    End Function

    Public Async Function ImageMetadata(ImageID As String) As Task(Of JSON_GetImageMetadata) Implements IClient.ImageMetadata
        Return Await SendRequest(Of JSON_GetImageMetadata)(HttpMethod.Get, "images/" & ImageID, New Dictionary(Of String, String))
    End Function

    Public Async Function MultipleImagesMetadata(ImageIDs As List(Of String)) As Task(Of JSON_GetMultipleImages) Implements IClient.MultipleImagesMetadata
        Dim dic = New Dictionary(Of String, String) From {{"ids", String.Join(",", ImageIDs)}}
        Return Await SendRequest(Of JSON_GetMultipleImages)(HttpMethod.Get, "images", dic)
    End Function

    Public Async Function TagImage(ImageID As String, TagToAdd As List(Of String)) As Task(Of JSON_TagImage) Implements IClient.TagImage
        Dim dic = New Dictionary(Of String, String) From {{"tags", String.Join(",", TagToAdd)}}
        Return Await SendRequest(Of JSON_TagImage)(HttpMethod.Post, "images/" & ImageID & "/tags", dic)
    End Function

    Public Async Function TagImages(ImageIDs As List(Of String), TagToAdd As List(Of String)) As Task(Of JSON_TagImages) Implements IClient.TagImages
        Dim dic = New Dictionary(Of String, String) From {{"ids", String.Join(",", ImageIDs)}, {"tags", String.Join(",", TagToAdd)}}
        Return Await SendRequest(Of JSON_TagImages)(HttpMethod.Post, "images/tags", dic)
    End Function

#End Region

#Region "User"

    Public Async Function Register(Email As String, Username As String, Password As String) As Task(Of JSON_CreateUser) Implements IClient.Register
        Dim dic = New Dictionary(Of String, String) From {{"email", Email}, {"username", Username}, {"password", Password}}
        Return Await SendRequest(Of JSON_CreateUser)(HttpMethod.Post, "user", dic)
    End Function

    Public Async Function UserInfo(Username As String, Optional NumberOfLatestImagesToDisplay As Integer = 5) As Task(Of JSON_GetUser) Implements IClient.UserInfo
        Dim dic = New Dictionary(Of String, String) From {{"image_limit", CStr(NumberOfLatestImagesToDisplay)}}
        Return Await SendRequest(Of JSON_GetUser)(HttpMethod.Get, "user/" & Username, dic)
    End Function

    Public Async Function DeleteAccount(Username As String) As Task(Of JSON_DeleteUser) Implements IClient.DeleteAccount
        Return Await SendRequest(Of JSON_DeleteUser)(HttpMethod.Delete, "user/" & Username, New Dictionary(Of String, String))
    End Function

#End Region

End Class
