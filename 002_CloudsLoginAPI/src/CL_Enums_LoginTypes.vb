' Defines the field sets a login can hold. LoginInfo is what InsertNewLogin serializes into
' LoginDetails and what CheckIfTheresLogins reads back. Each per-cloud class has only plain public
' string fields and no constructor, so a new instance starts with all of them Nothing. These
' classes differ only in which of Username, Password, DefaultDir and Token they declare;
' InsertNewLogin's Case for a cloud decides what is actually stored.
Partial Public Class Enums
    ''' <summary>
    ''' One shape shared by every cloud. InsertNewLogin fills only the fields a cloud uses and
    ''' leaves the rest Nothing, which Newtonsoft.Json writes out as null by default.
    ''' </summary>
    Partial Class LoginInfo
        ''' <summary>
        ''' Sets no field itself. InsertNewLogin starts from it, so a cloud with no Case is saved as
        ''' this empty value, and CheckIfTheresLogins uses it for the Default entry.
        ''' </summary>
        Sub New()
        End Sub
        ''' <summary>
        ''' Fills only the three values most Case branches of InsertNewLogin store; Token and
        ''' RefreshToken are not touched.
        ''' </summary>
        Sub New(user As String, pass As String, dir As String)
            Username = user
            Password = pass
            DefaultDir = dir
        End Sub
    End Class
    ''' <summary>
    ''' Declares Token beside Username, Password and DefaultDir, while InsertNewLogin's Dropbox
    ''' branch keeps only Token and DefaultDir.
    ''' </summary>
    Class DropboxLogin
        Public Username As String
        Public Password As String
        Public DefaultDir As String
        Public Token As String
    End Class
    ''' <summary>
    ''' Like most classes below it has exactly Username, Password and DefaultDir, the same three
    ''' slots InsertNewLogin fills for SwissDisk.
    ''' </summary>
    Class SwissDiskLogin
        Public Username As String
        Public Password As String
        Public DefaultDir As String
    End Class
    Class ZaclysLogin
        Public Username As String
        Public Password As String
        Public DefaultDir As String
    End Class
    Class zAllwaysLogin
        Public Username As String
        Public Password As String
        Public DefaultDir As String
    End Class
    Class HiDriveLogin
        Public Username As String
        Public Password As String
        Public DefaultDir As String
    End Class
    Class TeraCloudLogin
        Public Username As String
        Public Password As String
        Public DefaultDir As String
    End Class
    Class oCloudLogin
        Public Username As String
        Public Password As String
        Public DefaultDir As String
    End Class
    Class CloudMeLogin
        Public Username As String
        Public Password As String
        Public DefaultDir As String
    End Class
    Class KooferLogin
        Public Username As String
        Public Password As String
        Public DefaultDir As String
    End Class
    Class BoxLogin
        Public Username As String
        Public Password As String
        Public DefaultDir As String
    End Class
    Class FilesFMLogin
        Public Username As String
        Public Password As String
        Public DefaultDir As String
    End Class
    Class FilesFMUpLogin
        Public Username As String
        Public Password As String
        Public DefaultDir As String
    End Class
    Class FourSharedLogin
        Public Username As String
        Public Password As String
        Public DefaultDir As String
    End Class
    Class FembedLogin
        Public Username As String
        Public Password As String
        Public DefaultDir As String
    End Class
    ''' <summary>
    ''' CheckForLastLogins reads Cloudinary's stored Username, Password and Token back as cloud
    ''' name, API key and API secret.
    ''' </summary>
    Class CloudinaryLogin
        Public Username As String
        Public Password As String
        Public Token As String
        Public DefaultDir As String
    End Class
    ''' <summary>
    ''' Gett's API key lives in Token and comes back as Gett_APIKey.
    ''' </summary>
    Class GettLogin
        Public Username As String
        Public Password As String
        Public Token As String
        Public DefaultDir As String
    End Class
    ''' <summary>
    ''' Declares Token but no DefaultDir, whereas InsertNewLogin stores DefaultDir and no Token for
    ''' UpThere.
    ''' </summary>
    Class UpThereLogin
        Public Username As String
        Public Password As String
        Public Token As String
    End Class
    ''' <summary>
    ''' Only Token and DefaultDir, the two slots InsertNewLogin fills for RGHost.
    ''' </summary>
    Class RGHostLogin
        Public Token As String
        Public DefaultDir As String
    End Class
    ''' <summary>
    ''' VeryStream's API login and API key are stored as Username and Password.
    ''' </summary>
    Class VeryStreamLogin
        Public Username As String
        Public Password As String
    End Class
    Class WeTransferLogin
        Public Username As String
        Public Password As String
        Public Token As String
        Public DefaultDir As String
    End Class
    Class HostrLogin
        Public Username As String
        Public Password As String
        Public Token As String
        Public DefaultDir As String
    End Class
    ''' <summary>
    ''' No Password field; the API key is the Token.
    ''' </summary>
    Class UploadMagnetLogin
        Public Token As String
        Public Username As String
        Public DefaultDir As String
    End Class
    Class AllSyncLogin
        Public Username As String
        Public Password As String
        Public DefaultDir As String
    End Class
    Class StorageMadeEasyLogin
        Public Username As String
        Public Password As String
        Public DefaultDir As String
    End Class
    Class MyDriveLogin
        Public Username As String
        Public Password As String
        Public DefaultDir As String
    End Class
    Class TeraBoxLogin
        Public Username As String
        Public Password As String
        Public DefaultDir As String
    End Class
    Class DriveScLogin
        Public Username As String
        Public Password As String
        Public DefaultDir As String
    End Class
    Class PicturePushLogin
        Public Username As String
        Public Password As String
        Public DefaultDir As String
    End Class
    Class NitroFlareLogin
        Public Username As String
        Public Password As String
        Public DefaultDir As String
    End Class
End Class
