' Keeps the program's settings in SQLite files inside a Settings folder beside the executable.
' Each property getter goes through Row1, which opens a connection, makes sure the table exists
' and reads the row with key 1. When that row is missing, Row1 inserts a default one, so a caller
' gets a row even on the first run. The async database calls are blocked on with Wait and Result,
' so every access runs synchronously on the calling thread.
Imports SocialMedia_Factory.Enums
Imports SQLiteEasy

Class SettingModule

    ''' <summary>
    ''' The path of a file in the Settings folder beside the executable (made when missing). Built
    ''' with Path.Combine: native SQLite takes the path as it is.
    ''' </summary>
    Public Shared Function SettingsFile(FileName As String) As String
        ' CreateDirectory does nothing when the folder already exists and returns its
        ' DirectoryInfo either way, so one expression both ensures the folder and resolves its
        ' full path. For example, "Wtoolkit.db3" becomes StartupPath\Settings\Wtoolkit.db3.
        Return IO.Path.Combine(IO.Directory.CreateDirectory(IO.Path.Combine(Application.StartupPath, "Settings")).FullName, FileName)
    End Function

    ''' <summary>
    ''' Row 1 of T in Settings\FileName; the file, T's table and row 1 (NewRow) are made when missing.
    ''' </summary>
    Private Shared Function Row1(Of T As New)(FileName As String, NewRow As T) As T
        Dim db = New SQLiteAsyncConnection(SettingsFile(FileName), True)
        ' Waiting here makes sure the table exists before FindAsync queries it.
        db.CreateTableAsync(Of T)().Wait()
        ' The lookup is by primary key, so only the row with ID 1 is ever used. The code treats
        ' Nothing as the sign that the row is absent.
        Dim row As T = db.FindAsync(Of T)(1).Result
        ' The caller receives the very object that was inserted, still holding the defaults set on
        ' NewRow. NewRow must carry ID 1, or later reads would look for key 1 and insert it again.
        If row Is Nothing Then db.InsertAsync(NewRow).Wait() : row = NewRow
        Return row
    End Function

    ''' <summary>
    ''' The logins store, Settings\CLogins.db3, made with its table when missing.
    ''' </summary>
    Public Shared Function TheCLogins_DB() As CloudsLoginAPI.CL
        Dim api As New CloudsLoginAPI.CL(SettingsFile("CLogins.db3"))
        ' Runs CreateDB on the thread pool and blocks until it finishes, so the returned object
        ' already has its database and table in place.
        Task.Run(Function() api.CreateDB()).Wait()
        Return api
    End Function

    ''' <summary>
    ''' This field is overwritten on every read of the property and is never read back by this
    ''' class.
    ''' </summary>
    Private _TheSettings_DB As OptionsTable

    ''' <summary>
    ''' Each read opens a new connection and blocks until row 1 is loaded, so every access re-reads
    ''' the file and the backing field is only the latest copy.
    ''' </summary>
    Public ReadOnly Property TheSettings_DB As OptionsTable
        Get
            _TheSettings_DB = Row1("Wtoolkit.db3", New OptionsTable With {.ID = 1})
            Return _TheSettings_DB
        End Get
    End Property


    Private _TheCloudsLogins_DB As CloudsLogins

    ''' <summary>
    ''' Shares Wtoolkit.db3 with TheSettings_DB. Each class gets its own table in that file, each
    ''' with its own row 1, and every read re-reads that row.
    ''' </summary>
    Public ReadOnly Property TheCloudsLogins_DB As CloudsLogins
        Get
            _TheCloudsLogins_DB = Row1("Wtoolkit.db3", New CloudsLogins With {.ID = 1})
            Return _TheCloudsLogins_DB
        End Get
    End Property

    Private _TheManipulationSettings_DB As ImageManipulationCls

    Public ReadOnly Property TheManipulationSettings_DB As ImageManipulationCls
        Get
            ' Uses its own file, ImageManipulation.db3, with the same pattern of reading row 1 and
            ' creating it when missing.
            _TheManipulationSettings_DB = Row1("ImageManipulation.db3", New ImageManipulationCls With {.ID = 1})
            Return _TheManipulationSettings_DB
        End Get
    End Property
End Class

''' <summary>
''' One row of this class holds all program options, one column per property. It is fetched and
''' created through TheSettings_DB, and a new row starts with only ID set, so every other column
''' holds its type's default.
''' </summary>
Public Class OptionsTable
    ''' <summary>
    ''' Marking ID as the key is what lets FindAsync(1) locate the single settings row.
    ''' </summary>
    <PrimaryKeyAttribute()>
    Property ID As Integer


    Property ImageServers As ImagesUploadServersEnum

    Property ShowImageSize As Boolean

    Property ProxyUse As Boolean
    Property ProxyServers As Integer
    Property ProxyIP As String
    Property ProxyPort As String

    Property BannerColumnsNum As Integer
    Property BannerMarginSpace As Integer
    Property BannerMarginBackground As String
    Property BannerImgExt As Integer


    Property BannerOutput As String


    Property PDF2IMGDPI As Integer
    Property PDF2IMGImgExt As Integer
    Property PDF2IMGAllPages As Boolean
    Property PDF2IMGSpecificPage As Boolean
    Property PDF2IMGSpecificPages As Boolean

    Property ParseImgUrlsHref As Boolean
    Property ParseImgUrlsSrc As Boolean
    Property ParseImgUrlsImgExt As Integer
    Property ParseImgUrlsShowSize As Boolean

    Property WEB2IMGImgExt As Integer
    Property WEB2IMGQuality As Integer
    Property WEB2IMGWidth As Integer

    Property GIFDelay As Integer
    Property GIFQuality As Integer
    Property GIFLoop As Boolean
    Property GIFNormalize As Boolean

    Property PdfServers As PDFUploadServersEnum
    Property WebpageServers As WebpageServersEnum
    Property TextbinServers As TextBinServersEnum

    Property NotificationsEnabled As Boolean
    Property NotificationDuration As Integer
    Property NotificationAnimation As Integer
    Property NotificationDirection As Integer

    Property VgyUserKey As String
    Property ImgurClientID As String
    Property PasteeeToken As String

    Property RebrandlyAPIKey As String
    Property TinyCCAPIKEY As String
    Property TinyCCLoginName As String
    Property BitlyAPIKEY As String


    Property MultiThumbnailImgExt As Integer
    Property MultiThumbnailColumnsNum As Integer
    Property MultiThumbnailRowsNum As Integer
    Property MultiThumbnailMarginSpace As Integer
    Property MultiThumbnailPaddingSpace As Integer
    Property MultiThumbnailWidth As Integer


    Property SpeedMeterSelectedAdapter As Integer
    Property SpeedMeterEnabled As Boolean


    Property ShortenEnabled As Boolean
    Property ShortenServers As ShortenServersEnum


    Property FileServers As FilesUploadServersEnum
    Property FileCompressBeforeUpload As Boolean

    Property LastSelectedCloudIteminTslListbox11 As Integer
    Property ShortenLinksOnStartUp_Of_NewImages As Boolean
End Class

''' <summary>
''' The stored cloud logins of Wtoolkit.db3 (row 1), one column for each member of Enums.CloudLoginsEnum.
''' </summary>
Public Class CloudsLogins
    ''' <summary>
    ''' As in OptionsTable, the key lets Row1 find row 1. A newly created row has every login field
    ''' empty until the program fills it in.
    ''' </summary>
    <PrimaryKeyAttribute()>
    Property ID As Integer
    Property DropboxToken As String
    Property YandexToken As String
    Property ZohoToken As String
    Property MediafireUser As String
    Property MediafirePass As String
    Property PcloudUser As String
    Property PcloudPass As String
    Property SolnenexUser As String
    Property SolnenexPass As String
    Property SolnenexRoom As String
    Property KoofrUser As String
    Property KoofrPass As String
    Property BoxUser As String
    Property BoxPass As String
    Property CloudMeUser As String
    Property CloudMePass As String
    Property FourSharedUser As String
    Property FourSharedPass As String
    Property SmartFileUser As String
    Property SmartFilePass As String
    Property HiDriveUser As String
    Property HiDrivePass As String
    Property DriveOnWebUser As String
    Property DriveOnWebPass As String
    Property PowerFolderUser As String
    Property PowerFolderPass As String
    Property OpenDriveUser As String
    Property OpenDrivePass As String
    Property OwnDriveUser As String
    Property OwnDrivePass As String
    Property MagentaCLOUDUser As String
    Property MagentaCLOUDPass As String
    Property StorageMadeEasyUser As String
    Property StorageMadeEasyPass As String
    Property MyDriveUser As String
    Property MyDrivePass As String
    Property SwissDiskUser As String
    Property SwissDiskPass As String
    Property WoelkliUser As String
    Property WoelkliPass As String
    Property ZaclysUser As String
    Property ZaclysPass As String
    Property oCloudUser As String
    Property oCloudPass As String
    Property FilesfmUser As String
    Property FilesfmPass As String
    Property PicturePushUser As String
    Property PicturePushPass As String
    Property TeraCloudUser As String
    Property TeraCloudPass As String
    Property CloudinaryCloudName As String
    Property CloudinaryAPIKey As String
    Property CloudinaryAPISecret As String
    Property AllwayCloudUser As String
    Property AllwayCloudPass As String
    Property AllSyncUser As String
    Property AllSyncPass As String
    Property UpThereUser As String
    Property UpTherePass As String
End Class
