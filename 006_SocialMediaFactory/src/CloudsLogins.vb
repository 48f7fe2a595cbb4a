' Collects credentials for several cloud storage services and opens a cloud browser on the one the
' user picks, handing back the image streams that browser produced. Each working handler follows
' the same sequence. First it rejects empty credential fields by expanding that provider's panel.
' Then it builds a _CloudExplorer with a provider client, a root CloudItemNode and the caller's
' _GetOnlyTypes filter, and shows it modally. On OK the explorer's imgesStreamLst becomes
' ImagesStreamList and this form's DialogResult becomes OK; otherwise it becomes Cancel.
' CloudItemNode is the tree-list node type the explorer's root is built from, carrying per-item
' metadata mostly as strings.
Imports System.Math
Imports System.IO
Imports System.Security.Cryptography
Imports CalneLinSharingSDK
Imports CalneLinTheme
Imports Newtonsoft.Json.Linq
Imports System.Data.SqlClient
Imports PrireLor.WebDav
Imports Newtonsoft.Json
Imports System.Net.Http
Imports CloudDeleteRenameMag
Partial Public Class _CloudsLogins
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Panels and credential boxes are declared WithEvents so that Handles clauses, such as
    ''' P_TeraCloud.HeaderClick below, can bind to their events.
    ''' </summary>
    Friend WithEvents P_Filesfm As ExpandCollapsePanel
    Friend WithEvents P_TeraCloud As ExpandCollapsePanel
    Friend WithEvents T_TeraCloud_Pass As TextboxButton
    Friend WithEvents T_TeraCloud_User As TextboxButton
    Friend WithEvents T_AllSync_Pass As TextboxButton
    Friend WithEvents T_AllSync_User As TextboxButton


    ''' <summary>
    ''' Bound to both the button and the panel header, so clicking the header of a panel with blank
    ''' fields only expands it for input instead of opening the explorer.
    ''' </summary>
    Private Sub B_TeraCloud_Click(sender As Object, e As EventArgs) Handles B_TeraCloud.Click, P_TeraCloud.HeaderClick
        If String.IsNullOrEmpty(T_TeraCloud_User.Text) OrElse String.IsNullOrEmpty(T_TeraCloud_Pass.Text) Then
            MsgBox("Insert username and passord")
            P_TeraCloud.Expanded = True
            Exit Sub
        End If
        Dim form As New _CloudExplorer
        ' GetProvider picks the TeraCloud WebDAV endpoint from the enum and takes the typed
        ' credentials; WebDAV providers store their client in dav rather than in an SDK-specific
        ' field.
        form.dav = PrireLor.WebDav.CloudDav.GetProvider(PrireLor.WebDav.CloudDav.ProvidersNameEnum.TeraCloud, T_TeraCloud_User.Text, T_TeraCloud_Pass.Text)
        ' The root's path comes from WClient's shared DAVbase and BasePath values rather than from
        ' the provider object, and is read after GetProvider has been called.
        form.GrandRoot = New CloudItemNode() With {.Text = "Home", ._Path = PrireLor.WebDav.WClient.DAVbase, ._PathPart = PrireLor.WebDav.WClient.BasePath, ._FileOrFolder = CloudItemNode.TyPe.Root}
        form.Cloudused = ExportToCloud_Cls.CloudNameEnum.TeraCloud
        form._GetOnlyTypes = _GetOnlyTypes
        ' ShowDialog blocks until the explorer closes; if this form was itself shown modally,
        ' assigning its DialogResult afterwards closes it and passes OK or Cancel to its caller.
        If form.ShowDialog() = Windows.Forms.DialogResult.OK Then
            ' ImagesStreamList is replaced only on OK; on Cancel it keeps whatever value it
            ' already had.
            ImagesStreamList = form.imgesStreamLst
            DialogResult = Windows.Forms.DialogResult.OK
        Else
            DialogResult = Windows.Forms.DialogResult.Cancel
        End If
    End Sub
    ''' <summary>
    ''' Same sequence as the TeraCloud handler, differing only in the provider enum and the
    ''' Cloudused value.
    ''' </summary>
    Private Sub B_AllSync_Click(sender As Object, e As EventArgs) Handles B_AllSync.Click, P_AllSync.HeaderClick
        If String.IsNullOrEmpty(T_AllSync_User.Text) OrElse String.IsNullOrEmpty(T_AllSync_Pass.Text) Then
            MsgBox("Insert username and passord")
            P_AllSync.Expanded = True
            Exit Sub
        End If
        Dim form As New _CloudExplorer
        form.dav = PrireLor.WebDav.CloudDav.GetProvider(PrireLor.WebDav.CloudDav.ProvidersNameEnum.AllSync, T_AllSync_User.Text, T_AllSync_Pass.Text)
        form.GrandRoot = New CloudItemNode() With {.Text = "Home", ._Path = PrireLor.WebDav.WClient.DAVbase, ._PathPart = PrireLor.WebDav.WClient.BasePath, ._FileOrFolder = CloudItemNode.TyPe.Root}
        form.Cloudused = ExportToCloud_Cls.CloudNameEnum.AllSync
        form._GetOnlyTypes = _GetOnlyTypes
        If form.ShowDialog() = Windows.Forms.DialogResult.OK Then
            ImagesStreamList = form.imgesStreamLst
            DialogResult = Windows.Forms.DialogResult.OK
        Else
            DialogResult = Windows.Forms.DialogResult.Cancel
        End If
    End Sub

    Private Sub B_UpThere_Click(sender As Object, e As EventArgs) Handles B_UpThere.Click, P_UpThere.HeaderClick

    End Sub
    Private Sub B_AllwayCloud_Click(sender As Object, e As EventArgs) Handles B_AllwayCloud.Click, P_AllwayCloud.HeaderClick
    End Sub
    Private Sub B_Cloudinary_Click(sender As Object, e As EventArgs) Handles B_Cloudinary.Click, P_Cloudinary.HeaderClick
        ' All three Cloudinary fields are required, and any one being empty blocks the explorer;
        ' the message text is the same for every provider whatever fields it asks for.
        If String.IsNullOrEmpty(T_Cloudinary_CloudName.Text) OrElse String.IsNullOrEmpty(T_Cloudinary_APIKey.Text) OrElse String.IsNullOrEmpty(T_Cloudinary_APISecret.Text) Then
            MsgBox("Insert username and passord")
            P_Cloudinary.Expanded = True
            Exit Sub
        End If
        ' The Cloudinary client goes in cld, and this root carries a _Name as well as Text.
        Dim form As New _CloudExplorer With {.GrandRoot = New CloudItemNode With {.Text = "Home", ._Name = "Home", ._Path = String.Empty, ._FileOrFolder = CloudItemNode.TyPe.Root},
                                             .cld = New CloudinarySDK.CClient(T_Cloudinary_CloudName.Text, T_Cloudinary_APIKey.Text, T_Cloudinary_APISecret.Text),
                                             .Cloudused = ExportToCloud_Cls.CloudNameEnum.Cloudinary,
                                             ._GetOnlyTypes = _GetOnlyTypes}
        If form.ShowDialog() = Windows.Forms.DialogResult.OK Then
            ImagesStreamList = form.imgesStreamLst
            DialogResult = Windows.Forms.DialogResult.OK
        Else
            DialogResult = Windows.Forms.DialogResult.Cancel
        End If
    End Sub

    Private Sub B_Solnenex_Click(sender As Object, e As EventArgs) Handles B_Solnenex.Click, P_Solnenex.HeaderClick

    End Sub

    Private Sub B_Zoho_Click(sender As Object, e As EventArgs) Handles B_Zoho.Click, P_Zoho.HeaderClick
        If String.IsNullOrEmpty(T_Zoho_Token.Text) Then
            MsgBox("Insert username and passord")
            P_Zoho.Expanded = True
            Exit Sub
        End If
        ' The Zoho root sets _ID and leaves _Path at its empty default, unlike the path-based
        ' roots built by the other handlers.
        Dim form As New _CloudExplorer With {.GrandRoot = New CloudItemNode With {.Text = "Home", ._Name = "Home", ._ID = String.Empty, ._FileOrFolder = CloudItemNode.TyPe.Root},
                                             .zho = New PrireLor.ZohoDocsSDK.ZClient(T_Zoho_Token.Text),
                                             .Cloudused = ExportToCloud_Cls.CloudNameEnum.Zoho,
                                             ._GetOnlyTypes = _GetOnlyTypes}
        If form.ShowDialog() = Windows.Forms.DialogResult.OK Then
            ImagesStreamList = form.imgesStreamLst
            DialogResult = Windows.Forms.DialogResult.OK
        Else
            DialogResult = Windows.Forms.DialogResult.Cancel
        End If
    End Sub

    Private Sub B_Yandex_Click(sender As Object, e As EventArgs) Handles B_Yandex.Click, P_Yandex.HeaderClick
        If String.IsNullOrEmpty(T_Yandex_Token.Text) Then
            MsgBox("Insert username and passord")
            P_Yandex.Expanded = True
            Exit Sub
        End If
        ' The Yandex root sets both a path of "/" and an ID of "0" from CStr(0), and the client
        ' receives the Yandex destination type.
        Dim form As New _CloudExplorer With {.GrandRoot = New CloudItemNode With {.Text = "Home", ._Name = "Home", ._Path = "/", ._ID = CStr(0), ._FileOrFolder = CloudItemNode.TyPe.Root},
                                             .ydx = New CynoRel.YClient(T_Yandex_Token.Text, CynoRel.YClient.DestinationType.Yandex),
                                             .Cloudused = ExportToCloud_Cls.CloudNameEnum.Yandex,
                                             ._GetOnlyTypes = _GetOnlyTypes}
        If form.ShowDialog() = Windows.Forms.DialogResult.OK Then
            ImagesStreamList = form.imgesStreamLst
            DialogResult = Windows.Forms.DialogResult.OK
        Else
            DialogResult = Windows.Forms.DialogResult.Cancel
        End If
    End Sub


    Private Sub B_Mediafire_Click(sender As Object, e As EventArgs) Handles B_Mediafire.Click, P_Mediafire.HeaderClick

    End Sub


    Private Sub B_Dropbox_Click(sender As Object, e As EventArgs) Handles B_Dropbox.Click, P_Dropbox.HeaderClick
        If String.IsNullOrEmpty(T_Dropbox_Token.Text) Then
            MsgBox("Insert username and passord")
            P_Dropbox.Expanded = True
            Exit Sub
        End If
        ' Token-only like Zoho and Yandex; the DClient gets the Dropbox destination type and is
        ' stored in dbx.
        Dim form As New _CloudExplorer With {.GrandRoot = New CloudItemNode With {.Text = "Home", ._Name = "Home", ._Path = String.Empty, ._FileOrFolder = CloudItemNode.TyPe.Root},
                                             .dbx = New dropboxSDK.DClient(T_Dropbox_Token.Text, dropboxSDK.DClient.DestinationType.Dropbox),
                                             .Cloudused = ExportToCloud_Cls.CloudNameEnum.Dropbox,
                                             ._GetOnlyTypes = _GetOnlyTypes}
        If form.ShowDialog() = Windows.Forms.DialogResult.OK Then
            ImagesStreamList = form.imgesStreamLst
            DialogResult = Windows.Forms.DialogResult.OK
        Else
            DialogResult = Windows.Forms.DialogResult.Cancel
        End If
    End Sub

End Class

''' <summary>
''' Tree-list node used for entries in the cloud explorer; the login handlers above build only its
''' Root instance. Dates, sizes and links are all held as strings.
''' </summary>
Public Class CloudItemNode
    Inherits WinControls.ListView.TreeListNode

    ''' <summary>
    ''' Root is the kind every login handler assigns to the explorer's top node.
    ''' </summary>
    Public Enum TyPe
        File
        Directory
        Root
    End Enum
    Public Property _ID As String
    Public Property _JSN As String = Nothing
    ''' <summary>
    ''' With no As clause, this property is typed Object.
    ''' </summary>
    Public Property _NOD
    Public Property _XML As String = Nothing
    Public Property _Parent As String
    Public Property _CreatedDate As String = String.Empty
    Public Property _MediaType As String = String.Empty
    Public Property _ModifiedDate As String = String.Empty
    Public Property _Name As String = String.Empty
    Public Property _Path As String = String.Empty
    Public Property _PathPart As String = String.Empty
    Public Property _PathWithAuth As String = String.Empty
    Public Property _SharesLink As String
    Public Property _SharesDirectLink As String
    Public Property _Size_Str As String = String.Empty
    ''' <summary>
    ''' Stored as a String like _Size_Str, defaulting to an empty string.
    ''' </summary>
    Public Property _Size_Int As String = String.Empty


    ''' <summary>
    ''' Assigning Nothing to an enum yields its zero value, so a new node is TyPe.File until set to
    ''' Directory or Root.
    ''' </summary>
    Public Property _FileOrFolder As TyPe = Nothing
    ''' <summary>
    ''' Nothing assigned to a Boolean gives False, so child nodes start unchecked.
    ''' </summary>
    Public Property _CheckedChildNodes As Boolean = Nothing


End Class
