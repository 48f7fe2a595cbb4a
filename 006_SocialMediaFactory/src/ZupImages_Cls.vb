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

Partial Public Class ZupImages_Cls

    ''' <summary>
    ''' Posts the row's image as field "files[]" to the host's upload page and reads the direct link from the page it answers; the link goes to the row's output cell.
    ''' </summary>
    Public Shared Async Function Upload_ZupImages(ByVal MyRow As DataGridViewRow) As Task
        Dim Result As String = Await StartIMGUploadCls.PostRowImage(MyRow, "https://www.zupimages.net/up.php", "files[]")
        Dim url As String = System.Text.RegularExpressions.Regex.Match(Result, "https?://[^\s""'<>\\]+\.(?:jpe?g|png|gif|bmp|webp)").ToString
        StartIMGUploadCls.Finished(MyRow, url, Result)
    End Function

End Class
