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

Partial Public Class VGY_Cls

End Class
