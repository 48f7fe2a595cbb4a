''' <summary>
''' Defines the enumerations shared across the program as keys and choice lists: image formats,
''' where an image or PDF comes from, cloud login keys, settings keys, image manipulation kinds, and
''' the selectable proxy, paste, PDF, image, HTML-to-PDF, webpage, file and URL-shortening services.
''' Nested enums are reached through the class, for example Enums.ImageExt.png. None of the enums
''' sets explicit values, so each is Integer-based and its members are numbered from 0 in
''' declaration order. ToString returns the member name exactly as spelled.
''' </summary>
Public Class Enums

    ''' <summary>
    ''' Members are lowercase, so ToString yields text such as "png" without case conversion; jpg is
    ''' 0 and png is 3.
    ''' </summary>
    Enum ImageExt
        jpg
        bmp
        gif
        png
    End Enum

    ''' <summary>
    ''' Has the same four members in the same order as PdfPathTypeEnum, so Local is 0 and Bytes is 3
    ''' in both. The two are still separate types and need a conversion to mix.
    ''' </summary>
    Enum ImagePathTypeEnum
        Local
        Stream
        Url
        Bytes
    End Enum

    Enum PdfPathTypeEnum
        Local
        Stream
        Url
        Bytes
    End Enum

    ''' <summary>
    ''' Members run in User/Pass pairs except for the single-token logins, SolnenexRoom and the three
    ''' Cloudinary entries. For example, DropboxToken is 0 and MediafireUser is 3, so adding an
    ''' entry in the middle renumbers everything after it.
    ''' </summary>
    Enum CloudLoginsEnum
        DropboxToken
        YandexToken
        ZohoToken
        MediafireUser
        MediafirePass
        PcloudUser
        PcloudPass
        SolnenexUser
        SolnenexPass
        SolnenexRoom
        KoofrUser
        KoofrPass
        BoxUser
        BoxPass
        CloudMeUser
        CloudMePass
        FourSharedUser
        FourSharedPass
        SmartFileUser
        SmartFilePass
        HiDriveUser
        HiDrivePass
        DriveOnWebUser
        DriveOnWebPass
        PowerFolderUser
        PowerFolderPass
        OpenDriveUser
        OpenDrivePass
        OwnDriveUser
        OwnDrivePass
        MagentaCLOUDUser
        MagentaCLOUDPass
        StorageMadeEasyUser
        StorageMadeEasyPass
        MyDriveUser
        MyDrivePass
        SwissDiskUser
        SwissDiskPass
        WoelkliUser
        WoelkliPass
        ZaclysUser
        ZaclysPass
        oCloudUser
        oCloudPass
        FilesfmUser
        FilesfmPass
        PicturePushUser
        PicturePushPass
        TeraCloudUser
        TeraCloudPass
        CloudinaryCloudName
        CloudinaryAPIKey
        CloudinaryAPISecret
        AllwayCloudUser
        AllwayCloudPass
        AllSyncUser
        AllSyncPass
        UpThereUser
        UpTherePass
    End Enum

    ''' <summary>
    ''' Fifty members numbered 0 to 49; ImageServers is 0, ProxyUse is 2 and TinyCCLoginName is 49.
    ''' If a value is ever kept by number, inserting a member shifts every later one.
    ''' </summary>
    Enum SettingsEnum
        ImageServers
        ShowImageSize
        ProxyUse
        ProxyServers
        ProxyIP
        ProxyPort
        BannerColumnsNum
        BannerMarginSpace
        BannerMarginBackground
        BannerImgExt
        BannerOutput
        PDF2IMGDPI
        PDF2IMGImgExt
        PDF2IMGAllPages
        PDF2IMGSpecificPage
        PDF2IMGSpecificPages
        ParseImgUrlsHref
        ParseImgUrlsSrc
        ParseImgUrlsImgExt
        ParseImgUrlsShowSize
        WEB2IMGImgExt
        WEB2IMGQuality
        WEB2IMGWidth
        PdfServers
        WebpageServers
        TextbinServers
        GIFDelay
        GIFQuality
        GIFLoop
        GIFNormalize
        NotificationDuration
        NotificationAnimation
        NotificationDirection
        VgyUserKey
        ImgurClientID
        PasteeeToken
        MultiThumbnailImgExt
        MultiThumbnailColumnsNum
        MultiThumbnailRowsNum
        MultiThumbnailMarginSpace
        MultiThumbnailPaddingSpace
        MultiThumbnailWidth
        SpeedMeterEnabled
        SpeedMeterSelectedAdapter
        ShortenEnabled
        ShortenServers
        FileCompressBeforeUpload
        RebrandlyAPIKey
        TinyCCAPIKEY
        TinyCCLoginName
    End Enum

    ''' <summary>
    ''' The lowercase spelling means ToString gives "local" or "remote"; local is 0 and remote is 1.
    ''' </summary>
    Enum GalaryImageTypeEnum
        local
        remote
    End Enum

    ''' <summary>
    ''' Thirty members, from Hue at 0 to BitDepth at 29.
    ''' </summary>
    Enum ManipulationEnum
        Hue
        Format
        Filter
        Resize
        Watermark
        ReplaceColor
        Contrast
        Brightness
        BackgroundColor
        GaussianBlur
        Constrain
        Crop
        EntropyCrop
        Flip
        Gamma
        GaussianSharpen
        Halftone
        Rotate
        RotateBounded
        RoundedCorners
        Saturation
        Tint
        Vignette
        Quality
        Mask
        Overlay
        Resolution
        Pixelate
        Alpha
        BitDepth
    End Enum

    ''' <summary>
    ''' Four choices, from GimmeProxy at 0 to ProxyListDownload at 3.
    ''' </summary>
    Enum ProxyServersEnum
        GimmeProxy
        GetProxyList
        PubProxy
        ProxyListDownload
    End Enum

    ''' <summary>
    ''' Five choices, from PasteUbuntu at 0 to Pasteee at 4.
    ''' </summary>
    Enum TextBinServersEnum
        PasteUbuntu
        PasteFedoraProject
        Dumpz
        HasteBin
        Pasteee
    End Enum

    Enum PDFUploadServersEnum
        PDFhost
        DocDroid
    End Enum

    ''' <summary>
    ''' Forty-two members, from Imgur at 0 to Tnfox at 41; Imgur and Imgur2 are distinct values 0
    ''' and 1.
    ''' </summary>
    Enum ImagesUploadServersEnum
        Imgur
        Imgur2
        TinyPic
        PostImages
        FunkyImg
        PasteBoard
        ImgBB
        SafeFieryMe
        VGY
        ImgSafe
        PicIjo
        LightPics
        Gifyu
        Cuntuku
        Corgi
        Imgpile
        SitePictures
        TwoI
        LostPic
        GeekPic
        PicABox
        SavePhoto
        Ifotki
        ImageBan
        PicImage
        PicPlus
        Putre
        NoelShack
        Jupload
        CasImages
        ZupImages
        Gyazo
        PictureNew
        ''' <summary>
        ''' The underscore is part of the name, so ToString returns "VIP_Images".
        ''' </summary>
        VIP_Images
        FastPic
        ImageCurl
        TurboImage
        FileSave
        LoadFreeImage
        LinkPic
        StupidChan
        Tnfox
    End Enum

    Enum Html2PdfServersEnum
        Convertio
        Html2PdfRocket
        Convertapi
    End Enum

    Enum WebpageServersEnum
        Britetro
        Hosthtml5
        FileTown
    End Enum

    ''' <summary>
    ''' Thirteen members, from GoFile at 0 to WeTransfer at 12.
    ''' </summary>
    Enum FilesUploadServersEnum
        GoFile
        TwoGiga
        ZippyShare
        SendFile
        FileBin
        FileDropper
        AnonFiles
        FileIO
        AnonymousFiles
        UploadEE
        FileConvoy
        FileMail
        WeTransfer
    End Enum

    ''' <summary>
    ''' Ten members, from ISGD at 0 to SooGD at 9; BitLy is 6, Rebrandly is 7 and TinyCC is 8.
    ''' </summary>
    Enum ShortenServersEnum
        ISGD
        VGD
        TinyUrl
        TurlCa
        TwoGP
        Teknik
        BitLy
        Rebrandly
        TinyCC
        SooGD
    End Enum

End Class
