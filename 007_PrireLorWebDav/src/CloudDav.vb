''' <summary>
''' The WebDAV services the program logs in to, each by its published WebDAV address.
''' </summary>
Public Class CloudDav

    Public Enum ProvidersNameEnum
        AllSync
        Box
        CloudMe
        DriveOnWeb
        Filesfm
        FourShared
        HiDrive
        Koofr
        MagentaCLOUD
        MyDrive
        OpenDrive
        OwnDrive
        PicturePush
        PowerFolder
        SmartFile
        StorageMadeEasy
        SwissDisk
        TeraCloud
        Woelkli
        Zaclys
        oCloud
        pCloud
    End Enum

    ''' <summary>
    ''' A client for the provider's WebDAV server (server address and base path) with the user's
    ''' name and password. Like every WClient, it sets WClient's shared Server, BasePath and
    ''' credentials.
    ''' </summary>
    Public Shared Function GetProvider(Provider As ProvidersNameEnum, UserName As String, PassWord As String) As IClient
        Select Case Provider
            Case ProvidersNameEnum.AllSync : Return New WClient("https://webdav.allsync.com", "/", UserName, PassWord)
            Case ProvidersNameEnum.Box : Return New WClient("https://dav.box.com", "/dav/", UserName, PassWord)
            Case ProvidersNameEnum.CloudMe : Return New WClient("https://webdav.cloudme.com", "/" & UserName & "/", UserName, PassWord)
            Case ProvidersNameEnum.DriveOnWeb : Return New WClient("https://storage.driveonweb.de", "/probdav/", UserName, PassWord)
            Case ProvidersNameEnum.Filesfm : Return New WClient("https://webdav.files.fm", "/", UserName, PassWord)
            Case ProvidersNameEnum.FourShared : Return New WClient("https://webdav.4shared.com", "/", UserName, PassWord)
            Case ProvidersNameEnum.HiDrive : Return New WClient("https://webdav.hidrive.strato.com", "/", UserName, PassWord)
            Case ProvidersNameEnum.Koofr : Return New WClient("https://app.koofr.net", "/dav/Koofr/", UserName, PassWord)
            Case ProvidersNameEnum.MagentaCLOUD : Return New WClient("https://webdav.magentacloud.de", "/", UserName, PassWord)
            Case ProvidersNameEnum.MyDrive : Return New WClient("https://webdav.mydrive.ch", "/", UserName, PassWord)
            Case ProvidersNameEnum.OpenDrive : Return New WClient("https://webdav.opendrive.com", "/", UserName, PassWord)
            Case ProvidersNameEnum.OwnDrive : Return New WClient("https://owndrive.com", "/remote.php/webdav/", UserName, PassWord)
            Case ProvidersNameEnum.PicturePush : Return New WClient("https://www.picturepush.com", "/dav/", UserName, PassWord)
            Case ProvidersNameEnum.PowerFolder : Return New WClient("https://my.powerfolder.com", "/webdav/", UserName, PassWord)
            Case ProvidersNameEnum.SmartFile : Return New WClient("https://app.smartfile.com", "/dav/", UserName, PassWord)
            Case ProvidersNameEnum.StorageMadeEasy : Return New WClient("https://webdav.storagemadeeasy.com", "/", UserName, PassWord)
            Case ProvidersNameEnum.SwissDisk : Return New WClient("https://webdav.swissdisk.com", "/", UserName, PassWord)
            Case ProvidersNameEnum.TeraCloud : Return New WClient("https://seto.teracloud.jp", "/dav/", UserName, PassWord)
            Case ProvidersNameEnum.Woelkli : Return New WClient("https://cloud.woelkli.com", "/remote.php/webdav/", UserName, PassWord)
            Case ProvidersNameEnum.Zaclys : Return New WClient("https://nuage.zaclys.com", "/remote.php/webdav/", UserName, PassWord)
            Case ProvidersNameEnum.oCloud : Return New WClient("https://ocloud.de", "/remote.php/webdav/", UserName, PassWord)
            Case ProvidersNameEnum.pCloud : Return New WClient("https://webdav.pcloud.com", "/", UserName, PassWord)
        End Select
        Throw New ArgumentOutOfRangeException(NameOf(Provider))
    End Function

End Class
