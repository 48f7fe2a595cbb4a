Imports SQLiteEasy

''' <summary>
''' All types here are nested in this class, so outside code names them through it, e.g.
''' Enums.CloudsEnum.Dropbox.
''' </summary>
Partial Public Class Enums

    ''' <summary>
    ''' This class contains everything related to the CloudsLoginAPI.
    ''' </summary>
    Partial Public Class CloudsLoginTB
        ''' <summary>
        ''' SQLiteEasy assigns this value on insert, so a new row should leave ID at its default.
        ''' </summary>
        <PrimaryKey>
        <AutoIncrement>
        Public Property ID As Integer
        ''' <summary>
        ''' The Cloud Id. (Mirrored = 3)
        ''' </summary>
        Public Property CloudID As CloudsEnum

        ''' <summary>
        ''' A String with whatever details is wanted.
        ''' </summary>
        Public Property LoginDetails As String
        ''' <summary>
        ''' The "LoginDate" property is a DateTime object that is used to store the date and time when
        ''' the user logged in.
        ''' </summary>
        Public Property LoginDate As Date
        ''' <summary>
        ''' A String with a note.
        ''' </summary>
        Public Property Note As String
    End Class

    ''' <summary>
    ''' This class is to create a LoginDetails Template.
    ''' </summary>
    Partial Public Class LoginInfo
        ''' <summary>
        ''' The "Username" property is a String property in the "LoginInfo" class that represents the username of the user. It is
        ''' used to store and retrieve the username of a person who is logging in or being used for
        ''' some other purpose within the class.
        ''' </summary>
        Public Property Username As String
        ''' <summary>
        ''' The "Password" property is a String variable that is used to store the password for a user.
        ''' It is a property of the "LoginInfo" class in the "CloudsLoginAPI" namespace.
        ''' </summary>
        Public Property Password As String
        ''' <summary>
        ''' The "Token" property is a String variable that is used to store a token.
        ''' </summary>
        Public Property Token As String
        ''' <summary>
        ''' The "RefreshToken" property is a String variable that is used to store a refresh token.
        ''' </summary>
        Public Property RefreshToken As String
        ''' <summary>
        ''' The "DefaultDir" property is used to store the default directory.
        ''' </summary>
        Public Property DefaultDir As Object
    End Class

    ''' <summary>
    ''' This class is used to custom-deserialize the LoginDetails property from <see cref="CloudsLoginTB"/>
    ''' </summary>
    Public Class DeserializeLogin
        ''' <summary>
        ''' The property names match CloudsLoginTB one for one so a table row maps onto this type by
        ''' name. Only LoginDetails changes type, from the stored String to a LoginInfo, so both
        ''' classes must be changed together.
        ''' </summary>
        <AutoIncrement()>
        <PrimaryKey>
        Public Property ID As Integer
        ''' <summary>
        ''' The Cloud Id. (Mirrored = 3)
        ''' </summary>
        Public Property CloudID As CloudsEnum

        ''' <summary>
        ''' A LoginInfo template.
        ''' </summary>
        Public Property LoginDetails As LoginInfo
        ''' <summary>
        ''' The "LoginDate" property is a DateTime object that is used to store the date and time when
        ''' the user logged in.
        ''' </summary>
        Public Property LoginDate As Date
        ''' <summary>
        ''' A String with a note.
        ''' </summary>
        Public Property Note As String
    End Class

    ''' <summary>
    ''' A json class to check if a given <see cref="CloudsEnum"/> has a login registered.
    ''' </summary>
    Public Class CheckIfTheresLoginsJSON
        ''' <summary>
        ''' When deserialized with not-null-populating, will return True if at least a login has been found.
        ''' </summary>
        Public Property NotNull As Boolean
        ''' <summary>
        ''' When deserialized, will be a <see cref="DeserializeLogin"/> that contains the latest login registered.
        ''' </summary>
        Public Property MaxDate As DeserializeLogin
        ''' <summary>
        ''' When deserialized, will be a <see cref="List(Of DeserializeLogin)"/> that contains all the logins registered.
        ''' </summary>
        Public Property List As List(Of DeserializeLogin)
        ''' <summary>
        ''' When deserialized, will be a <see cref="DeserializeLogin"/> that contains an empty, new login, with current date.
        ''' </summary>
        Public Property [Default] As DeserializeLogin
    End Class

    ''' <summary>
    ''' A json class that returns the last Login for every login ever registered.
    ''' </summary>
    Public Class LatestLogin
        ''' <summary>
        ''' Property names are the JSON keys, written as the CloudsEnum member name, an underscore,
        ''' then the field. Newtonsoft.Json matches keys by name, so renaming a property leaves it
        ''' empty when existing JSON is read.
        ''' </summary>
        Public Property Dropbox_Token As String
        Public Property Mega_User As String
        Public Property Mega_Pass As String
        Public Property pCloud_User As String
        Public Property pCloud_Pass As String
        ''' <summary>
        ''' Mirrored keeps only a token, with no user or password.
        ''' </summary>
        Public Property Mirrored_Token As String
        Public Property Dailymotion_User As String
        Public Property Dailymotion_Pass As String
        ''' <summary>
        ''' Dailymotion keeps a user, a password and a token.
        ''' </summary>
        Public Property Dailymotion_Token As String
        Public Property Koofer_User As String
        Public Property Koofer_Pass As String
        Public Property HiDrive_User As String
        Public Property HiDrive_Pass As String
        Public Property Box_User As String
        Public Property Box_Pass As String
        Public Property DriveOnWeb_User As String
        Public Property DriveOnWeb_Pass As String
        Public Property PowerFolder_User As String
        Public Property PowerFolder_Pass As String
        Public Property CloudMe_User As String
        Public Property CloudMe_Pass As String
        Public Property OpenDrive_User As String
        Public Property OpenDrive_Pass As String
        Public Property OwnDrive_User As String
        Public Property OwnDrive_Pass As String
        Public Property SmartFile_User As String
        Public Property SmartFile_Pass As String
        Public Property FourShared_User As String
        Public Property FourShared_Pass As String
        Public Property MagentaCLOUD_User As String
        Public Property MagentaCLOUD_Pass As String
        Public Property StorageMadeEasy_User As String
        Public Property StorageMadeEasy_Pass As String
        Public Property MyDrive_User As String
        Public Property MyDrive_Pass As String
        Public Property SwissDisk_User As String
        Public Property SwissDisk_Pass As String
        Public Property Woelkli_User As String
        Public Property Woelkli_Pass As String
        Public Property Zaclys_User As String
        Public Property Zaclys_Pass As String
        Public Property oCloud_User As String
        Public Property oCloud_Pass As String
        Public Property FilesFM_User As String
        Public Property FilesFM_Pass As String
        Public Property BlauCloud_User As String
        Public Property BlauCloud_Pass As String
        Public Property PicturePush_User As String
        Public Property PicturePush_Pass As String
        Public Property TeraCloud_User As String
        Public Property TeraCloud_Pass As String
        Public Property AllSync_User As String
        Public Property AllSync_Pass As String
        Public Property Zoho_Token As String
        ''' <summary>
        ''' Fembed is identified by a client ID and secret rather than a user and password.
        ''' </summary>
        Public Property Fembed_ClientID As String
        Public Property Fembed_ClientSecret As String
        Public Property MediaFire_User As String
        Public Property MediaFire_Pass As String
        Public Property Yandex_Token As String
        ''' <summary>
        ''' UploadMagnet keeps only an API key.
        ''' </summary>
        Public Property UploadMagnet_APIKey As String
        Public Property Solnenex_User As String
        Public Property Solnenex_Pass As String
        ''' <summary>
        ''' Solnenex has the most fields of any service here: user, password, token, user ID and room
        ''' ID.
        ''' </summary>
        Public Property Solnenex_Token As String
        Public Property Solnenex_UserID As String
        Public Property Solnenex_RoomID As String
        Public Property AllwayCloud_User As String
        Public Property AllwayCloud_Pass As String
        Public Property UpThere_User As String
        Public Property UpThere_Pass As String
        ''' <summary>
        ''' Cloudinary needs three values: cloud name, API key and API secret.
        ''' </summary>
        Public Property Cloudinary_CloudName As String
        Public Property Cloudinary_APIKey As String
        Public Property Cloudinary_APISecret As String
        Public Property Hostr_User As String
        Public Property Hostr_Pass As String
        Public Property RGHost_APIKey As String
        Public Property Gett_User As String
        Public Property Gett_Pass As String
        ''' <summary>
        ''' Gett keeps an API key as well as a user and password.
        ''' </summary>
        Public Property Gett_APIKey As String
        ''' <summary>
        ''' VeryStream keeps an API login and an API key rather than a user and password.
        ''' </summary>
        Public Property VeryStream_APILogin As String
        Public Property VeryStream_APIKey As String
        Public Property WeTransfer_Token As String
        Public Property AllwayCloud_Token As String
        Public Property Gett_Username As String
        Public Property Gett_Password As String
        Public Property Hostr_Username As String
        Public Property Hostr_Password As String
        Public Property MediaFire_SessionToken As String
        Public Property Solnenex_BaseUri As String
        Public Property UpThere_Token As String
        Public Property UpThere_RootPath As String
    End Class

    ''' <summary>
    ''' An enum containing all supported clouds for this existing class. Cloud IDs 0 to 40 are reserved.
    ''' When a new, bigger cloud ID is found, consider one of the other IDs in case it's not found.
    ''' </summary>
    Public Enum CloudsEnum
        ''' <summary>
        ''' Values of this enum are stored in the CloudID column of CloudsLoginTB and in
        ''' DeserializeLogin, so saved rows point to services by these numbers. Never renumber or
        ''' reuse a value, or existing logins would be read as the wrong service.
        ''' </summary>
        Dropbox = 0
        Mega = 1
        pCloud = 2
        Mirrored = 3
        Dailymotion = 4
        Koofr = 5
        HiDrive = 6
        Box = 7
        DriveOnWeb = 8
        PowerFolder = 9
        CloudMe = 10
        OpenDrive = 11
        OwnDrive = 12
        SmartFile = 13
        _4Shared = 14
        MagentaCLOUD = 15
        StorageMadeEasy = 16
        MyDrive = 17
        SwissDisk = 18
        Woelkli = 19
        Zaclys = 20
        oCloud = 21
        FilesFM = 22
        BlauCloud = 23
        PicturePush = 24
        TeraCloud = 25
        AllSync = 26
        ZohoDocs = 27
        Yandex = 28
        Fembed = 29
        MediaFire = 30
        UploadMagnet = 31
        Solnenex = 32
        AllwayCloud = 33
        UpThere = 34
        Cloudinary = 35
        Hostr = 36
        RGHost = 37
        Gett = 38
        VeryStream = 39
        ''' <summary>
        ''' WeTransfer = 40 is the highest reserved value; TeraBox and DriveSc follow it, so a newly
        ''' added service should take 43 or above.
        ''' </summary>
        WeTransfer = 40
        TeraBox = 41
        DriveSc = 42
        ''' <summary>
        ''' No cloud: the value a new CloudsLoginTB starts with.
        ''' </summary>
        NULL = -1
    End Enum

End Class
