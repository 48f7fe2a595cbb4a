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
    ''' Uploads the row to its host and, when the shorten toggle is on, shortens the link it got.
    ''' </summary>
    Public Shared Function StartUP(MyRow As DataGridViewRow) As Task
        Return StartUP(MyRow, ReadOnlySettings.RO_Seting.ShortenEnabled)
    End Function

    ''' <summary>
    ''' Uploads the row to its host; with Shorten the link goes through the chosen shortener and
    ''' into the history. A failing upload leaves its message in the row's status cell.
    ''' </summary>
    Public Shared Async Function StartUP(MyRow As DataGridViewRow, Shorten As Boolean) As Task
        Try
            Await Upload_Via(MyRow)
        Catch ex As Exception
            Failed(MyRow, ex.Message)
            Exit Function
        End Try
        If Shorten Then Await ShortenLink(MyRow)
    End Function

    ''' <summary>
    ''' Awaited by StartUP, so the upload has finished (or thrown) when it returns.
    ''' </summary>
    Public Shared Async Function Upload_Via(MyRow As DataGridViewRow) As Task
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
            Case Enums.ImagesUploadServersEnum.PicImage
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
    End Function

    ''' <summary>
    ''' Shortens the row's output link with the shortener chosen in the settings, puts the short
    ''' link in the output cell and the pair into the history (TheHistory, ShortUrl).
    ''' </summary>
    Public Shared Async Function ShortenLink(MyRow As DataGridViewRow) As Task
        Dim LongUrl As String = CStr(MyRow.Cells("Col_output").Value)
        If String.IsNullOrEmpty(LongUrl) OrElse Not LongUrl.StartsWith("http") Then Exit Function
        Dim ShortUrl As String
        Try
            ShortUrl = Await ReadOnlySettings.SHSDK.Shorten(LongUrl, CType(CInt(ReadOnlySettings.RO_Seting.ShortenServers), ShortenSDK.SClient.ShortenEnum))
        Catch ex As Exception
            MyRow.Cells("Col_status").Value = "Shorten failed: " & ex.Message
            Exit Function
        End Try
        If String.IsNullOrEmpty(ShortUrl) OrElse Not ShortUrl.StartsWith("http") Then
            MyRow.Cells("Col_status").Value = "Shorten failed"
            Exit Function
        End If
        MyRow.Cells("Col_output").Value = ShortUrl
        Await InsertToHistory.InsertToHistoryDB(TheHistory.Output_Type.ShortUrl, LongUrl, ShortUrl, CStr(MyRow.Cells("Col_size").Value))
    End Function

#Region "Shared by the host classes"

    ''' <summary>
    ''' The row's image as bytes: a file is read, a web image downloaded (through the proxy when
    ''' set), a stream copied.
    ''' </summary>
    Friend Shared Async Function GetRowImageBytes(MyRow As DataGridViewRow) As Task(Of Byte())
        Dim ImgRow As DataGridViewImgUpRow = CType(MyRow, DataGridViewImgUpRow)
        Select Case ImgRow._ImagePathType
            Case Enums.ImagePathTypeEnum.Local
                Return IO.File.ReadAllBytes(CStr(ImgRow._ImagePath))
            Case Enums.ImagePathTypeEnum.Bytes
                Return CType(ImgRow._ImagePath, Byte())
            Case Enums.ImagePathTypeEnum.Stream
                Return FuncCore.StreamToBytes(CType(ImgRow._ImagePath, IO.Stream))
            Case Else
                Dim Proxy As New ProxyConfig With {
                    .SetProxi = ReadOnlySettings.RO_Seting.ProxyUse,
                    .ProxiIP = ReadOnlySettings.RO_Seting.ProxyIP,
                    .ProxiPort = ReadOnlySettings.RO_Seting.ProxyPort}
                Dim DownStream As IO.Stream = Await FuncCore.GET_DownloadFileAsStream(CStr(ImgRow._ImagePath), Nothing, Proxy, 5, ImgRow._Token)
                Return FuncCore.StreamToBytes(DownStream)
        End Select
    End Function

    ''' <summary>
    ''' Posts the row's image as the multipart field FieldName (with the other Fields) to Address
    ''' and answers the reply's text. The status cell shows the upload while it runs.
    ''' </summary>
    Friend Shared Async Function PostRowImage(MyRow As DataGridViewRow, Address As String, FieldName As String,
                                              Optional Fields As Dictionary(Of String, String) = Nothing) As Task(Of String)
        Dim ImgRow As DataGridViewImgUpRow = CType(MyRow, DataGridViewImgUpRow)
        MyRow.Cells("Col_status").Value = "Uploading"
        Dim ImageBytes As Byte() = Await GetRowImageBytes(MyRow)
        Using httpClient As New HttpClient()
            Dim g As MultipartFormDataContent = New MultipartFormDataContent()
            g.Add(New ByteArrayContent(ImageBytes), FieldName, IO.Path.GetFileName(ImgRow._ImageName))
            If Fields IsNot Nothing Then
                For Each f In Fields
                    g.Add(New StringContent(f.Value), f.Key)
                Next
            End If
            Dim response = Await httpClient.PostAsync(Address, g, ImgRow._Token)
            Return Await response.Content.ReadAsStringAsync()
        End Using
    End Function

    ''' <summary>
    ''' Writes the link into the output cell and marks the row finished; an empty link marks it
    ''' failed with the reply's text.
    ''' </summary>
    Friend Shared Sub Finished(MyRow As DataGridViewRow, Link As String, Reply As String)
        If String.IsNullOrEmpty(Link) Then
            Failed(MyRow, Reply)
            Exit Sub
        End If
        MyRow.Cells("Col_percentage").Value = 100
        MyRow.Cells("Col_progress").Value = "100%"
        MyRow.Cells("Col_output").Value = Link.Replace("\/", "/")
        MyRow.Cells("Col_status").Value = "Finished"
    End Sub

    Friend Shared Sub Failed(MyRow As DataGridViewRow, Message As String)
        MyRow.Cells("Col_status").Value = "Failed: " & Message
    End Sub

#End Region

End Class

''' <summary>
''' Start all: uploads a row to the given host, shortening its link when asked or when the
''' uploader's shorten toggle is on.
''' </summary>
Public Class UploadImages
    Public Async Function Start_Upload(MyRow As DataGridViewRow, Server As Enums.ImagesUploadServersEnum, Shorten As Boolean) As Task
        MyRow.Cells("Col_servers").Value = Server.ToString
        Await StartIMGUploadCls.StartUP(MyRow, Shorten OrElse ReadOnlySettings.RO_Seting.ShortenEnabled)
    End Function
End Class
