' Declares the asynchronous operations a client offers against a remote service: album creation,
' editing and deletion, image metadata and tagging, local uploads, and user registration, info,
' usage and deletion. Every method returns a Task of a dedicated JSON result class, so callers
' await each call and read the typed response. Uploading is configured by the UploadImageConfig
' and SentType types nested in HClient, and can also take a progress reporter, a proxy and a
' cancellation token.
Imports System.Threading
Imports ImageshackSDK.JSON

Public Interface IClient
    Function MoveImagesToAlbum(AlbumID As String, ImagesIDsToMove As List(Of String)) As Task(Of JSON_MoveImagesToAlbum)
    ''' <summary>
    ''' The album is public unless told otherwise, and the optional image list lets images be placed
    ''' in the new album in the same call.
    ''' </summary>
    Function CreateAlbum(AlbumName As String, Optional AlbumDescription As String = Nothing, Optional PublicAlbum As Boolean = True, Optional ImagesToMoveToAlbum As List(Of String) = Nothing) As Task(Of JSON_CreateAlbum)
    Function DeleteAlbum(AlbumID As String) As Task(Of JSON_DeleteAlbum)
    Function DeleteImages(AlbumID As String, ImagesIDsToDelete As List(Of String)) As Task(Of JSON_DeleteImagesFromAlbum)
    Function DeleteMultipleAlbums(AlbumIDs As List(Of String)) As Task(Of JSON_DeleteMultipleAlbums)
    Function ListAlbum(AlbumID As String) As Task(Of JSON_GetAlbum)
    Function ListRootAlbums() As Task(Of JSON_GetMultipleAlbums)
    Function ReplaceAlbumImages(AlbumID As String, ImagesIDsToInsert As List(Of String)) As Task(Of JSON_ReplaceAlbumImages)
    ''' <summary>
    ''' PublicAlbum is nullable so a caller can pass Nothing explicitly, but leaving the argument
    ''' out passes True, not Nothing.
    ''' </summary>
    Function EditAlbum(AlbumID As String, Optional AlbumName As String = Nothing, Optional AlbumDescription As String = Nothing, Optional PublicAlbum As Boolean? = True) As Task(Of JSON_UpdateAlbum)
    ''' <summary>
    ''' PublicAlbum follows the same rule as in EditAlbum: when omitted it is True, not Nothing.
    ''' </summary>
    Function ChangeMultipleAlbumsPrivacy(AlbumIDs As List(Of String), Optional PublicAlbum As Boolean? = True) As Task(Of JSON_UpdateMultipleAlbums)
    Function ImageMetadata(ImageID As String) As Task(Of JSON_GetImageMetadata)
    ''' <summary>
    ''' Leaving token out gives the default CancellationToken, which is never cancelled, so the
    ''' upload can then only end by completing or failing.
    ''' </summary>
    Function UploadLocal(TheUploadImageConfig As HClient.UploadImageConfig, TheImgType As HClient.SentType, Optional ReportCls As IProgress(Of ReportStatus) = Nothing, Optional _proxi As ProxyConfig = Nothing, Optional token As CancellationToken = Nothing) As Task(Of JSON_UploadImage)
    Function Register(Email As String, Username As String, Password As String) As Task(Of JSON_CreateUser)
    Function MultipleImagesMetadata(ImageIDs As List(Of String)) As Task(Of JSON_GetMultipleImages)
    Function UserInfo(Username As String, Optional NumberOfLatestImagesToDisplay As Integer = 5) As Task(Of JSON_GetUser)
    ''' <summary>
    ''' Limit and OffSet page the results; the defaults request the first 20 albums.
    ''' </summary>
    Function ListAllAlbums(Username As String, Optional ImagesReturnForEachAlbum As Integer = 20,
                           Optional IncludePrivateImages As Boolean = False, Optional HideEmptyAlbums As Boolean = False,
                           Optional OnlyShowPrivateAlbums As Boolean = False,
                           Optional Limit As Integer = 20, Optional OffSet As Integer = 0) As Task(Of JSON_ListAllAlbums)
    Function ListAllImages(Username As String, Optional HideImagesFromAlbums As Boolean = True, Optional IncludePrivateImages As Boolean = False,
                           Optional IncludeDeletedImages As Boolean = False,
                           Optional OnlyShowPrivateImages As Boolean = False, Optional Limit As Integer = 20, Optional OffSet As Integer = 0) As Task(Of JSON_ListAllImages)
    ''' <summary>
    ''' Unlike the other counts, NumberOfImagesToReturnForeachTag is a String, and Sort defaults to
    ''' ascending order.
    ''' </summary>
    Function UserTags(Username As String, Optional Limit As Integer = 20, Optional OffSet As Integer = 0,
                      Optional Sort As IMSutilities.Sort = IMSutilities.Sort.asc, Optional NumberOfImagesToReturnForeachTag As String = Nothing,
                      Optional ReturnAllTagsStartingWith As String = Nothing) As Task(Of JSON_GetUserTags)
    Function UserUsage(Username As String, Optional HideEmptyAlbumsFromCounter As Boolean = True,
                       Optional ShowPrivateImagesInCounter As Boolean = False, Optional ShowDeletedImagesInCounter As Boolean = False) As Task(Of JSON_GetUserUsage)

    ''' <summary>
    ''' Applies one or more tags to a single image; TagImages takes a list of images instead.
    ''' </summary>
    Function TagImage(ImageID As String, TagToAdd As List(Of String)) As Task(Of JSON_TagImage)
    Function TagImages(ImageIDs As List(Of String), TagToAdd As List(Of String)) As Task(Of JSON_TagImages)

    Function DeleteAccount(Username As String) As Task(Of JSON_DeleteUser)


End Interface
