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

    ''' <summary>
    ''' Posts the row's image as field "file" (with the user key of the settings, when one is set) to
    ''' the host's upload API. The reply names the image's page ("url") and the image itself
    ''' ("image"); the image's link goes to the row's output cell, an error reply's messages to its
    ''' status.
    ''' </summary>
    Public Shared Async Function Upload_Vgy(ByVal MyRow As DataGridViewRow) As Task
        Dim Fields As New Dictionary(Of String, String)
        If Not String.IsNullOrEmpty(ReadOnlySettings.RO_Seting.VgyUserKey) Then Fields.Add("userkey", ReadOnlySettings.RO_Seting.VgyUserKey)
        Dim Result As String = Await StartIMGUploadCls.PostRowImage(MyRow, "https://vgy.me/upload", "file", Fields)
        Dim url As String = System.Text.RegularExpressions.Regex.Match(Result, "(?<=""image"":"").*?(?="")").ToString
        StartIMGUploadCls.Finished(MyRow, url, Result)
    End Function

End Class
