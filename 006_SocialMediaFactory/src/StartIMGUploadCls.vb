#Region "Imports"

Imports System.Net, System.Net.Mail
Imports ImageListViewItems
Imports ISImgMatrix
Imports ISimageList
Imports System.IO.Compression
Imports Newtonsoft.Json
Imports ImageHostingSDK
Imports System.Drawing
Imports PrireLorThemeBase
Imports CalneLinNotifications
Imports ISisFunctions
Imports ImageProcessor.Plugins
Imports HtmlAgilityPack
Imports USBhtmlEditor
Imports ISSearchControlV2
Imports System.Web
Imports System.Runtime.CompilerServices
Imports System.IO.Path
Imports System.Net.Http
Imports System.Net.Http.Headers
Imports GifCreator

#End Region

Public Class StartIMGUploadCls

    ''' <summary>
    ''' As an Async Sub, this returns to the caller at the first Await. Callers cannot wait for the
    ''' upload to finish, and exceptions raised after that point do not reach them.
    ''' </summary>
    Public Shared Async Sub Upload_Via(MyRow As DataGridViewRow)
        ' Enum.Parse is case-sensitive and throws if the cell holds Nothing or a name the enum
        ' lacks. A numeric string parses even when no member has that value, and such a row then
        ' matches no Case.
        Dim Current_Server = CType([Enum].Parse(GetType(Enums.ImagesUploadServersEnum), MyRow.Cells("Col_servers").Value), Enums.ImagesUploadServersEnum)

        ' Enum values with no Case below are skipped silently, with no upload and no error.
        Select Case Current_Server
            Case Enums.ImagesUploadServersEnum.TinyPic
                Await TinyPic_Cls.Upload_TinyPic(MyRow)
            Case Enums.ImagesUploadServersEnum.PostImages
                Await PostImages_Cls.Upload_PostImages(MyRow)
            Case Enums.ImagesUploadServersEnum.FunkyImg
                Await FunkyImg_Cls.Upload_FunkyImg(MyRow)
            Case Enums.ImagesUploadServersEnum.SafeFieryMe
                Await SafeFieryMe_Cls.Upload_SafeFieryMe(MyRow)
            Case Enums.ImagesUploadServersEnum.VGY
                Await VGY_Cls.Upload_Vgy(MyRow)
            Case Enums.ImagesUploadServersEnum.ImgSafe
                Await ImgSafe_Cls.Upload_ImgSafe(MyRow)
            Case Enums.ImagesUploadServersEnum.PicIjo
                Await PicIjo_Cls.Upload_PicIjo(MyRow)
            Case Enums.ImagesUploadServersEnum.ImgBB
                Await ImgBB_Cls.Upload_ImgBB(MyRow)
            Case Enums.ImagesUploadServersEnum.PasteBoard
                Await PasteBoard_Cls.Upload_PasteBoard(MyRow)
            Case Enums.ImagesUploadServersEnum.Imgur
                Await Imgur_Cls.Upload_Imgur(MyRow)
            ' These nine services share one uploader, and only the row is passed on, so it alone
            ' must tell the uploader which service it is serving.
            Case Enums.ImagesUploadServersEnum.PictureNew, Enums.ImagesUploadServersEnum.VIP_Images, Enums.ImagesUploadServersEnum.FastPic, Enums.ImagesUploadServersEnum.ImageCurl, Enums.ImagesUploadServersEnum.TurboImage, Enums.ImagesUploadServersEnum.FileSave, Enums.ImagesUploadServersEnum.LoadFreeImage, Enums.ImagesUploadServersEnum.LinkPic, Enums.ImagesUploadServersEnum.StupidChan
                Await Chevereto_Cls.Upload_Chevereto(MyRow)
            Case Enums.ImagesUploadServersEnum.GeekPic
                Await GeekPic_Cls.Upload_GeekPic(MyRow)
            Case Enums.ImagesUploadServersEnum.PicABox
                Await PicABox_Cls.Upload_PicABox(MyRow)
            Case Enums.ImagesUploadServersEnum.SavePhoto
                Await SavePhoto_Cls.Upload_SavePhoto(MyRow)
            Case Enums.ImagesUploadServersEnum.Tnfox
                Await Ifotki_Cls.Upload_Ifotki(MyRow)
            Case Enums.ImagesUploadServersEnum.ImageBan
                Await ImageBan_Cls.Upload_ImageBan(MyRow)
            Case Enums.ImagesUploadServersEnum.Picimage
                Await PicImage_Cls.Upload_PicImage(MyRow)
            Case Enums.ImagesUploadServersEnum.PicPlus
                Await PicPlus_Cls.Upload_PicPlus(MyRow)
            Case Enums.ImagesUploadServersEnum.Putre
                Await Putre_Cls.Upload_Putre(MyRow)
            Case Enums.ImagesUploadServersEnum.NoelShack
                Await NoelShack_Cls.Upload_NoelShack(MyRow)
            Case Enums.ImagesUploadServersEnum.Jupload
                Await Jupload_Cls.Upload_Jupload(MyRow)
            Case Enums.ImagesUploadServersEnum.CasImages
                Await CasImages_Cls.Upload_CasImages(MyRow)
            Case Enums.ImagesUploadServersEnum.ZupImages
                Await ZupImages_Cls.Upload_ZupImages(MyRow)
        End Select
    End Sub

End Class
