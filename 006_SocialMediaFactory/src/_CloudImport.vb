''' <summary>
''' Lets the user pick one file from a cloud account whose login is stored in ReadOnlySettings.LLGN,
''' and hands that file and its client back to the caller. On load, FlowLayoutPanel1 gets one
''' clickable panel per cloud, and a click runs ListFiles. ListFiles first clears every client
''' property, then builds the chosen cloud's client, fills TV_Files with one node per file and
''' stores that client in its property. The file object sits in each node's Tag. Selecting a node
''' copies its Tag and text into TheSelectedFileFromTreeview, FileNamePath and FileName, and
''' B_Import then sets DialogResult to OK. The caller should read these properties only after that
''' result, since a new listing resets them.
''' </summary>
Public Class _CloudImport

    ''' <summary>
    ''' The client of the cloud the picked file comes from; the other stays Nothing. The caller
    ''' downloads TheSelectedFileFromTreeview through it.
    ''' </summary>
    Public Property CloudinaryInstance As CloudinarySDK.CClient
    Public Property UpthereInstance As UpthereSDK.UClient
    Public Property DropboxInstance As dropboxSDK.DClient
    Public Property GettInstance As GettSDK.GClient
    Public Property ZohoDocsInstance As PrireLor.ZohoDocsSDK.ZClient
    Public Property MediafireInstance As MediafireSDK.FClient
    Public Property SolnenexInstance As PrilaTec.DClient
    Public Property AllwaySyncInstance As AllwayCloudSDK.ACClient
    ''' <summary>
    ''' The client of the WebDAV login the picked file comes from.
    ''' </summary>
    Public Property PrireLorDAVt As PrireLor.WebDav.WClient
    ''' <summary>
    ''' The picked file as its client's DownloadFileToFolder takes it.
    ''' </summary>
    Public Property TheSelectedFileFromTreeview As Object
    ''' <summary>
    ''' The picked file's name; for Dropbox its path in the Dropbox.
    ''' </summary>
    Public Property FileNamePath As String
    ''' <summary>
    ''' The picked file's name.
    ''' </summary>
    Public Property FileName As String

    Private Sub _CloudImport_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Icon = StartupForm.Icon
        Dim tb As New DragControl
        tb.TargetControl = Me.P_TITLE
        tb.MaximiseOnDoubleClick = False
        Dim tb1 As New DragControl
        tb1.TargetControl = Me.L_apptitle
        tb1.MaximiseOnDoubleClick = False
        ' A caller that fills the list with its own clouds keeps them; otherwise the list holds the
        ' clouds whose files this dialog can browse and download.
        If FlowLayoutPanel1.Controls.Count = 0 Then
            ' Each name must match a Case label in ListFiles exactly, because the panel's Tag is
            ' passed to it unchanged as CloudName.
            Dim CloudNames As New List(Of String) From {"Cloudinary", "UpThere", "Dropbox", "Gett", "ZohoDocs", "Mediafire", "Solnenex"}
            ' The WebDAV clouds with a stored login each get their own entry.
            For Each Provider As String In [Enum].GetNames(GetType(PrireLor.WebDav.CloudDav.ProvidersNameEnum))
                ' WebDavLogin returns a default pair whose Key is Nothing when no login or
                ' matching setting exists, so that provider gets no panel.
                If Not String.IsNullOrEmpty(WebDavLogin(Provider).Key) Then CloudNames.Add("WebDav:" & Provider)
            Next
            For Each CloudName As String In CloudNames
                Dim CloudPanel As New RenneLin.Panel.ExpandCollapsePanel
                With CloudPanel
                    .BackColor = Color.White
                    .BackgroundGradientColor1 = Color.White
                    .BackgroundGradientColor2 = Color.White
                    .BorderColor = Color.FromArgb(191, 216, 252)
                    .BorderWidth = 1
                    .Expanded = False
                    .Expander = False
                    .HeaderBackColor = Color.FromArgb(248, 250, 254)
                    .HeaderHasBackColor = True
                    .HeaderFont = New Font("Microsoft Sans Serif", 8.25!)
                    ' The header drops the seven-character "WebDav:" prefix, so "WebDav:Koofr"
                    ' shows "Koofr". The Tag keeps the full name so that ListFiles routes it to
                    ' its WebDAV branch.
                    .HeaderText = If(CloudName.StartsWith("WebDav:"), CloudName.Substring(7), CloudName)
                    .HeaderTextColor = Color.FromArgb(0, 97, 213)
                    .Cursor = Cursors.Hand
                    .Size = New Size(140, 25)
                    .Tag = CloudName
                End With
                ' The cloud name is read from the clicked panel's Tag when the click happens.
                AddHandler CloudPanel.Click, Async Sub(m, n) Await ListFiles(CStr(DirectCast(m, Control).Tag))
                FlowLayoutPanel1.Controls.Add(CloudPanel)
            Next
        End If
    End Sub

    ''' <summary>
    ''' Lists the files of the cloud with the stored login (ReadOnlySettings.LLGN) in TV_Files, each
    ''' node's Tag holding the file as its client's DownloadFileToFolder takes it.
    ''' </summary>
    Friend Async Function ListFiles(CloudName As String) As Task
        ' Every client is cleared and both folder boxes are hidden before listing. A refused or
        ' failed listing therefore leaves no client from an earlier cloud, and Import stays off
        ' until a node is picked.
        TV_Files.Nodes.Clear()
        B_Import.Enabled = False
        CloudinaryInstance = Nothing
        UpthereInstance = Nothing
        DropboxInstance = Nothing
        GettInstance = Nothing
        ZohoDocsInstance = Nothing
        MediafireInstance = Nothing
        SolnenexInstance = Nothing
        AllwaySyncInstance = Nothing
        PrireLorDAVt = Nothing
        flb.Visible = False
        flbWebDav.Visible = False
        Dim Login = ReadOnlySettings.LLGN
        ' Without a stored login, nothing is listed and the tree stays empty.
        If Login Is Nothing Then
            StatusLabel.Text = "Log in to the cloud first."
            Exit Function
        End If
        StatusLabel.Text = "Listing " & CloudName & "..."
        ' Any exception from a client call ends up in Catch, which shows its message. That cloud's
        ' client property stays Nothing, because it is assigned only after its listing completes.
        Try
            Select Case CloudName
                Case "Cloudinary"
                    Dim Client As New CloudinarySDK.CClient(Login.Cloudinary_CloudName, Login.Cloudinary_APIKey, Login.Cloudinary_APISecret)
                    If Not Client.IsAuthenticated Then
                        StatusLabel.Text = "Log in to Cloudinary first."
                        Exit Function
                    End If
                    ' Raw resources are listed before images, so raw files come first in the tree.
                    For Each ResType In {CloudinarySDK.CdYutilities.ResourceTypeEnum.raw, CloudinarySDK.CdYutilities.ResourceTypeEnum.image}
                        Dim Listed = Await Client.ListAllFiles(ResType)
                        For Each Resource In Listed.resources
                            Dim TheFile As New CloudinarySDK.CloudinarySDK.bll.models.File With {.PublicID = Resource.public_id, .Url = Resource.secure_url}
                            ' The name is the unescaped last segment of the secure URL. For
                            ' example, a URL ending in "/v1/my%20photo.jpg" gives "my photo.jpg".
                            TheFile.Name = Uri.UnescapeDataString(New Uri(Resource.secure_url).Segments.Last())
                            TV_Files.Nodes.Add(New TreeNode(TheFile.Name) With {.Tag = TheFile})
                        Next
                    Next
                    CloudinaryInstance = Client
                Case "UpThere"
                    Dim Client As New UpthereSDK.UClient(UpthereSDK.UClient.ServicesEnum.vemio, Login.UpThere_Token, Login.UpThere_RootPath)
                    If Not Client.IsAuthenticated Then
                        StatusLabel.Text = "Log in to UpThere first."
                        Exit Function
                    End If
                    ' Asks for up to 500 entries and keeps only those whose type is "file".
                    For Each Item In Await Client.List(500, UpthereSDK.UClient.FileTypeFilterEnum.all, UpthereSDK.UClient.SortByEnum.Filename, True)
                        If Item.type <> "file" Then Continue For
                        Dim TheFile As New UpthereSDK.UpthereSDK.bll.models.File With {.FileID = Item.doc_id, .BranchID = Item.branch_id, .ViewID = Item.view_id, .Name = Item.name}
                        TV_Files.Nodes.Add(New TreeNode(TheFile.Name) With {.Tag = TheFile})
                    Next
                    UpthereInstance = Client
                Case "Dropbox"
                    Dim Client As New dropboxSDK.DClient(Login.Dropbox_Token, dropboxSDK.DClient.DestinationType.Dropbox)
                    If Not Client.IsAuthenticated Then
                        StatusLabel.Text = "Log in to Dropbox first."
                        Exit Function
                    End If
                    ' The listing starts at the Dropbox root ("").
                    Dim Listed = Await Client.List.ListFolderContentsProgress("", True)
                    For Each Entry In Listed.entries
                        If Entry.tag <> "file" Then Continue For
                        ' The Tag is the listed metadata itself, which TV_Files_AfterSelect
                        ' recognises in order to use its path_display as FileNamePath.
                        TV_Files.Nodes.Add(New TreeNode(Entry.name) With {.Tag = Entry})
                    Next
                    ' The Dropbox file is saved into the folder this box holds.
                    If String.IsNullOrEmpty(flb.PathContents) Then flb.PathContents = Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments)
                    flb.Visible = True
                    DropboxInstance = Client
                Case "Gett"
                    Dim Client As New GettSDK.GClient(Login.Gett_Username, Login.Gett_Password)
                    If Not Client.IsAuthenticated Then
                        StatusLabel.Text = "Log in to Gett first."
                        Exit Function
                    End If
                    For Each Item In Await Client.ListFiles()
                        Dim TheFile As New GettSDK.bll.models.File With {.FileID = Item.fileid, .Url = Item.getUrl, .Name = Item.filename}
                        TV_Files.Nodes.Add(New TreeNode(TheFile.Name) With {.Tag = TheFile})
                    Next
                    GettInstance = Client
                Case "ZohoDocs"
                    Dim Client As New PrireLor.ZohoDocsSDK.ZClient(Login.Zoho_Token)
                    If Not Client.IsAuthenticated Then
                        StatusLabel.Text = "Log in to Zoho Docs first."
                        Exit Function
                    End If
                    Dim Listed = Await Client.Listing.List(PrireLor.ZohoDocsSDK.ZhOutilities.Category._ALL_, Nothing, Nothing)
                    ' When FILES is Nothing, nothing is added and the status ends as "0 file(s).".
                    If Listed.FILES IsNot Nothing Then
                        For Each Item In Listed.FILES
                            Dim TheFile As New PrireLor.ZohoDocsSDK.bll.models.File With {.FileID = Item.DOCID, .Name = Item.DOCNAME}
                            TV_Files.Nodes.Add(New TreeNode(TheFile.Name) With {.Tag = TheFile})
                        Next
                    End If
                    ZohoDocsInstance = Client
                Case "Mediafire"
                    Dim Client As New MediafireSDK.FClient(Login.MediaFire_SessionToken)
                    If Not Client.IsAuthenticated Then
                        StatusLabel.Text = "Log in to MediaFire first."
                        Exit Function
                    End If
                    Dim Listed = Await Client.ListFolder(MediafireSDK.FMutilities.FilesFoldersEnum.files)
                    ' If any level of the response chain is Nothing, the loop is skipped.
                    If Listed?.response?.folder_content?.files IsNot Nothing Then
                        For Each Item In Listed.response.folder_content.files
                            Dim TheFile As New MediafireSDK.bll.models.File With {.FileID = Item.FileID, .Name = Item.name}
                            TV_Files.Nodes.Add(New TreeNode(TheFile.Name) With {.Tag = TheFile})
                        Next
                    End If
                    MediafireInstance = Client
                Case "Solnenex"
                    ' Solnenex is checked only for a non-empty token, not through IsAuthenticated.
                    If String.IsNullOrEmpty(Login.Solnenex_Token) Then
                        StatusLabel.Text = "Log in to Solnenex first."
                        Exit Function
                    End If
                    Dim Client As PrilaTec.DClient = Await PrilaTec.DClient.GetClientAsByUsernamePassword(Login.Solnenex_Token, Login.Solnenex_BaseUri)
                    ' The walk starts at room 0 with depth 0.
                    Await ListSolnenexNodes(Client, 0, 0)
                    SolnenexInstance = Client
                Case Else
                    If CloudName.StartsWith("WebDav:") Then
                        ' The text after "WebDav:" came from the enum's own names in the Load
                        ' handler, so it parses back. An unknown name would throw into Catch.
                        Dim Provider = CType([Enum].Parse(GetType(PrireLor.WebDav.CloudDav.ProvidersNameEnum), CloudName.Substring(7)), PrireLor.WebDav.CloudDav.ProvidersNameEnum)
                        Dim UserPass = WebDavLogin(Provider.ToString())
                        ' If the provider is not a WClient, DirectCast throws, and Catch shows the
                        ' message.
                        Dim Client = DirectCast(PrireLor.WebDav.CloudDav.GetProvider(Provider, UserPass.Key, UserPass.Value), PrireLor.WebDav.WClient)
                        For Each Item In Await Client.List(PrireLor.WebDav.WClient.DAVbase)
                            ' Only single items are kept, so collections are skipped.
                            If Item.SingleOrCollection <> PrireLor.WebDav.JSON.Item.FileOrDir.Single Then Continue For
                            TV_Files.Nodes.Add(New TreeNode(Item.Name) With {.Tag = Item})
                        Next
                        PrireLorDAVt = Client
                    End If
            End Select
            ' Every node is added at the top level of the tree, so Count equals the number of
            ' files listed. A name that matches no branch also ends here, with "0 file(s).".
            StatusLabel.Text = String.Format("{0} file(s).", TV_Files.Nodes.Count)
        Catch ex As Exception
            StatusLabel.Text = ex.Message
        End Try
    End Function

    Private Sub TV_Files_AfterSelect(sender As Object, e As TreeViewEventArgs) Handles TV_Files.AfterSelect
        TheSelectedFileFromTreeview = e.Node.Tag
        ' FileNamePath starts as the node text and is replaced only for Dropbox metadata.
        FileNamePath = e.Node.Text
        FileName = e.Node.Text
        If TypeOf e.Node.Tag Is dropboxSDK.JSON.JSON_Metadata Then
            FileNamePath = DirectCast(e.Node.Tag, dropboxSDK.JSON.JSON_Metadata).path_display
        ElseIf TypeOf e.Node.Tag Is PrireLor.WebDav.JSON.Item Then
            ' The WebDAV folder of the file; the caller joins it with the file's name.
            Dim PathFull = DirectCast(e.Node.Tag, PrireLor.WebDav.JSON.Item).PathFull
            ' Everything up to and including the last slash is kept, after a trailing slash is
            ' ignored. For example, "/dav/photos/a.jpg" gives "/dav/photos/", and "/dav/photos/"
            ' gives "/dav/". A path with no slash gives "".
            flbWebDav.PathContents = PathFull.Substring(0, PathFull.TrimEnd("/"c).LastIndexOf("/"c) + 1)
            flbWebDav.Visible = True
        End If
        ' Every node added by ListFiles carries a Tag, so in practice any selection enables
        ' Import.
        B_Import.Enabled = e.Node.Tag IsNot Nothing
    End Sub

    Private Sub B_Import_Click(sender As Object, e As EventArgs) Handles B_Import.Click
        ' Setting DialogResult closes a modally shown form and returns OK to the caller.
        If TheSelectedFileFromTreeview IsNot Nothing Then Me.DialogResult = DialogResult.OK
    End Sub

    ''' <summary>
    ''' The stored user and password of the WebDAV cloud (LatestLogin's Name_User and Name_Pass);
    ''' an empty user when none is stored.
    ''' </summary>
    Private Shared Function WebDavLogin(Provider As String) As KeyValuePair(Of String, String)
        Dim Login = ReadOnlySettings.LLGN
        ' Returning Nothing yields a default pair with a Key of Nothing, which the Load handler
        ' treats as no stored login.
        If Login Is Nothing Then Return Nothing
        ' LatestLogin spells Koofr's fields Koofer_.
        Dim Prefix = If(Provider = "Koofr", "Koofer", Provider)
        ' The user and password are read by reflection from the properties named Prefix_User and
        ' Prefix_Pass, for example Koofer_User for Koofr. If either property is absent, the
        ' default pair is returned.
        Dim UserProp = Login.GetType().GetProperty(Prefix & "_User")
        Dim PassProp = Login.GetType().GetProperty(Prefix & "_Pass")
        If UserProp Is Nothing OrElse PassProp Is Nothing Then Return Nothing
        Return New KeyValuePair(Of String, String)(CStr(UserProp.GetValue(Login)), CStr(PassProp.GetValue(Login)))
    End Function

    ''' <summary>
    ''' Adds the files of the Solnenex room or folder ParentID to TV_Files, and those of the rooms
    ''' and folders in it, down to three levels.
    ''' </summary>
    Private Async Function ListSolnenexNodes(Client As PrilaTec.DClient, ParentID As Long, Depth As Integer) As Task
        Dim Listed = Await Client.ListRooms(parentId:=ParentID)
        If Listed?.items Is Nothing Then Exit Function
        For Each Item In Listed.items
            ' Items whose File_Folder text is not "file" are treated as rooms or folders to
            ' descend into.
            If Item.File_Folder.ToString() = "file" Then
                Dim TheFile As New PrilaTec.bll.models.File With {.NodeID = Item.id, .Name = Item.name}
                TV_Files.Nodes.Add(New TreeNode(TheFile.Name) With {.Tag = TheFile})
            ElseIf Depth < 3 Then
                Await ListSolnenexNodes(Client, Item.id, Depth + 1)
            End If
        Next
    End Function

End Class

''' <summary>
''' A folder address box of the import dialog: PathContents is the folder it holds.
''' </summary>
Public Class FolderAddressBar
    Inherits TextBox

    ''' <summary>
    ''' Hidden from designer serialization, so the designer does not write PathContents into its
    ''' generated code; the value lives only in Text.
    ''' </summary>
    <System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)>
    Public Property PathContents As String
        Get
            ' PathContents is simply the box's Text, so whatever the user types becomes the
            ' folder.
            Return Text
        End Get
        Set(value As String)
            Text = value
        End Set
    End Property
End Class
