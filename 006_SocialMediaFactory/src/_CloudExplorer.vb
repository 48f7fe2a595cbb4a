''' <summary>
''' Browses one cloud through the client its caller sets (dav, dbx, cld or zho; ydx is taken but not
''' browsed), starting at GrandRoot. A double click opens a folder, Up goes back; the checked files of
''' the wanted types are downloaded on OK and handed back in imgesStreamLst.
''' </summary>
Public Class _CloudExplorer

    Public Enum GetOnlyTypes
        OnlyMedia
        Images
        Txts
    End Enum

    ''' <summary>
    ''' One picked file, read into memory.
    ''' </summary>
    Public Class TheCloudImage
        Public Property ImageName As String
        Public Property ImageStream As IO.MemoryStream
    End Class

    Public Property dav As PrireLor.WebDav.IClient
    Public Property cld As CloudinarySDK.CClient
    Public Property dbx As dropboxSDK.DClient
    Public Property zho As PrireLor.ZohoDocsSDK.ZClient
    Public Property ydx As CynoRel.YClient
    Public Property GrandRoot As CloudItemNode
    Public Property Cloudused As ExportToCloud_Cls.CloudNameEnum
    Public Property _GetOnlyTypes As GetOnlyTypes
    Public Property imgesStreamLst As List(Of TheCloudImage)

    ''' <summary>
    ''' The folders opened so far; the last one is shown.
    ''' </summary>
    Private ReadOnly OpenedFolders As New List(Of CloudItemNode)

    Private Shared ReadOnly ImageExtensions As String() = {".jpg", ".jpeg", ".png", ".gif", ".bmp", ".tif", ".tiff", ".ico", ".webp"}
    Private Shared ReadOnly MediaExtensions As String() = {".mp4", ".avi", ".mkv", ".mov", ".wmv", ".flv", ".webm", ".mpg", ".mpeg", ".3gp", ".mp3", ".wav", ".ogg"}
    Private Shared ReadOnly TextExtensions As String() = {".txt", ".htm", ".html", ".xml", ".css", ".js", ".md", ".csv", ".json"}

    ''' <summary>
    ''' True when a file of this name is one the caller asked for.
    ''' </summary>
    Friend Shared Function IsWanted(FileName As String, Types As GetOnlyTypes) As Boolean
        Dim ext As String = IO.Path.GetExtension(If(FileName, String.Empty)).ToLowerInvariant()
        Select Case Types
            Case GetOnlyTypes.Images
                Return ImageExtensions.Contains(ext)
            Case GetOnlyTypes.Txts
                Return TextExtensions.Contains(ext)
            Case Else
                Return ImageExtensions.Contains(ext) OrElse MediaExtensions.Contains(ext)
        End Select
    End Function

    Private Async Sub _CloudExplorer_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        Text = Cloudused.ToString()
        Icon = If(StartupForm IsNot Nothing, StartupForm.Icon, Icon)
        If GrandRoot Is Nothing Then Exit Sub
        Await OpenFolder(GrandRoot)
    End Sub

    ''' <summary>
    ''' Lists the folder's items into ListView1, folders first; a failing listing shows its message.
    ''' </summary>
    Friend Async Function OpenFolder(Folder As CloudItemNode) As Task
        SetControlToEnable(False, B_Up, B_OK)
        L_Path.Text = "Loading..."
        Try
            Dim items As List(Of CloudItemNode) = Await ListChildren(Folder)
            If Not OpenedFolders.Contains(Folder) Then OpenedFolders.Add(Folder)
            ListView1.Items.Clear()
            For Each item As CloudItemNode In items.OrderBy(Function(v) If(v._FileOrFolder = CloudItemNode.TyPe.File, 1, 0)).ThenBy(Function(v) v._Name)
                If item._FileOrFolder = CloudItemNode.TyPe.File AndAlso Not IsWanted(item._Name, _GetOnlyTypes) Then Continue For
                Dim row As New ListViewItem(item._Name, If(item._FileOrFolder = CloudItemNode.TyPe.File, 1, 0)) With {.Tag = item}
                row.SubItems.Add(item._Size_Str)
                ListView1.Items.Add(row)
            Next
            L_Path.Text = String.Join(" / ", OpenedFolders.Select(Function(v) v.Text))
        Catch ex As Exception
            L_Path.Text = ex.Message
        End Try
        SetControlToEnable(True, B_Up, B_OK)
    End Function

    ''' <summary>
    ''' The items of one folder, read through the client this explorer was given.
    ''' </summary>
    Friend Async Function ListChildren(Folder As CloudItemNode) As Task(Of List(Of CloudItemNode))
        Dim result As New List(Of CloudItemNode)
        If dav IsNot Nothing Then
            For Each v As PrireLor.WebDav.JSON.Item In Await dav.List(Folder._PathPart)
                Dim isDir As Boolean = v.SingleOrCollection = PrireLor.WebDav.JSON.Item.FileOrDir.Collection
                result.Add(New CloudItemNode With {.Text = v.Name, ._Name = v.Name, ._Path = v.PathFull, ._PathPart = v.PathPart, ._PathWithAuth = v.PathFullWithAuth,
                                                   ._Size_Str = v.SizeLength, ._ModifiedDate = v.ModifiedDate, ._MediaType = v.ContentType,
                                                   ._FileOrFolder = If(isDir, CloudItemNode.TyPe.Directory, CloudItemNode.TyPe.File)})
            Next
        ElseIf dbx IsNot Nothing Then
            Dim list As dropboxSDK.JSON.JSON_ListAllFiles = Await dbx.List.ListFolderContents(Folder._Path, False)
            For Each v As dropboxSDK.JSON.JSON_Metadata In list.entries
                result.Add(New CloudItemNode With {.Text = v.name, ._Name = v.name, ._ID = v.id, ._Path = v.path_display, ._Size_Str = CStr(v.size), ._ModifiedDate = v.server_modified,
                                                   ._FileOrFolder = If(v.tag = "folder", CloudItemNode.TyPe.Directory, CloudItemNode.TyPe.File)})
            Next
        ElseIf cld IsNot Nothing Then
            Dim cldFolder As String = If(Folder._Path, String.Empty)
            Dim folders As CloudinarySDK.JSON.JSON_ListRootFolders = If(cldFolder = String.Empty, Await cld.ListRootFolders(), Await cld.ListSupFolders(cldFolder))
            For Each v As CloudinarySDK.JSON.JSON_Folder In folders.folders
                result.Add(New CloudItemNode With {.Text = v.name, ._Name = v.name, ._Path = v.path, ._FileOrFolder = CloudItemNode.TyPe.Directory})
            Next
            Dim resTypes As CloudinarySDK.CdYutilities.ResourceTypeEnum() = If(_GetOnlyTypes = GetOnlyTypes.Images, {CloudinarySDK.CdYutilities.ResourceTypeEnum.image},
                If(_GetOnlyTypes = GetOnlyTypes.Txts, {CloudinarySDK.CdYutilities.ResourceTypeEnum.raw}, {CloudinarySDK.CdYutilities.ResourceTypeEnum.image, CloudinarySDK.CdYutilities.ResourceTypeEnum.video}))
            For Each resType As CloudinarySDK.CdYutilities.ResourceTypeEnum In resTypes
                For Each v As CloudinarySDK.JSON.JSON_FileMetadata In (Await cld.ListAllFiles(resType)).resources
                    Dim cut As Integer = v.public_id.LastIndexOf("/"c)
                    If If(cut < 0, String.Empty, v.public_id.Substring(0, cut)) <> cldFolder Then Continue For
                    Dim name As String = v.public_id.Substring(cut + 1) & If(String.IsNullOrEmpty(v.format), String.Empty, "." & v.format)
                    result.Add(New CloudItemNode With {.Text = name, ._Name = name, ._ID = v.public_id, ._Path = v.secure_url, ._Size_Str = CStr(v.bytes), ._CreatedDate = v.created_at,
                                                       ._MediaType = v.resource_type, ._FileOrFolder = CloudItemNode.TyPe.File})
                Next
            Next
        ElseIf zho IsNot Nothing Then
            Dim files As List(Of PrireLor.ZohoDocsSDK.JSON2.JSON_ListAllFiles_FILE)
            Dim folders As List(Of PrireLor.ZohoDocsSDK.JSON_FolderEntry)
            If String.IsNullOrEmpty(Folder._ID) Then
                Dim root As PrireLor.ZohoDocsSDK.JSON_FilesMetadata = Await zho.Listing.List(PrireLor.ZohoDocsSDK.ZhOutilities.Category._ALL_, Nothing, Nothing)
                files = root.FILES : folders = root.FOLDERS
            Else
                Dim inside As PrireLor.ZohoDocsSDK.JSON_FilesFoldersMetadata = Await zho.Listing.List(New PrireLor.ZohoDocsSDK.ID With {.Value = Folder._ID})
                files = inside.FILES : folders = inside.FOLDERS
            End If
            For Each v As PrireLor.ZohoDocsSDK.JSON_FolderEntry In If(folders, New List(Of PrireLor.ZohoDocsSDK.JSON_FolderEntry))
                result.Add(New CloudItemNode With {.Text = v.FOLDER_NAME, ._Name = v.FOLDER_NAME, ._ID = v.FOLDER_ID, ._Parent = v.PARENT_FOLDER_ID, ._FileOrFolder = CloudItemNode.TyPe.Directory})
            Next
            For Each v As PrireLor.ZohoDocsSDK.JSON2.JSON_ListAllFiles_FILE In If(files, New List(Of PrireLor.ZohoDocsSDK.JSON2.JSON_ListAllFiles_FILE))
                Dim name As String = v.DOCNAME & If(String.IsNullOrEmpty(v.FILE_EXTN), String.Empty, "." & v.FILE_EXTN)
                result.Add(New CloudItemNode With {.Text = name, ._Name = name, ._ID = v.DOCID, ._Parent = v.FOLDER_ID, ._FileOrFolder = CloudItemNode.TyPe.File})
            Next
        Else
            Throw New NotSupportedException("Browsing " & Text & " is not available.")
        End If
        Return result
    End Function

    ''' <summary>
    ''' One file's content, read through the client this explorer was given.
    ''' </summary>
    Friend Async Function DownloadItem(Item As CloudItemNode) As Task(Of IO.MemoryStream)
        Dim source As IO.Stream
        If dav IsNot Nothing Then
            source = Await dav.DownloadFileAsStream(Item._Path)
        ElseIf dbx IsNot Nothing Then
            source = Await dbx.File.Download(Item._Path)
        ElseIf zho IsNot Nothing Then
            source = Await zho.File.DownloadFileAsStream(Item._ID)
        ElseIf cld IsNot Nothing Then
            Using client As New Net.Http.HttpClient()
                source = New IO.MemoryStream(Await client.GetByteArrayAsync(Item._Path))
            End Using
        Else
            Throw New NotSupportedException("Downloading from " & Text & " is not available.")
        End If
        Dim ms As New IO.MemoryStream()
        Using source
            Await source.CopyToAsync(ms)
        End Using
        ms.Position = 0
        Return ms
    End Function

    Private Async Sub ListView1_DoubleClick(sender As Object, e As EventArgs) Handles ListView1.DoubleClick
        If ListView1.SelectedItems.Count = 0 Then Exit Sub
        Dim item As CloudItemNode = DirectCast(ListView1.SelectedItems(0).Tag, CloudItemNode)
        If item._FileOrFolder = CloudItemNode.TyPe.File Then
            ListView1.SelectedItems(0).Checked = Not ListView1.SelectedItems(0).Checked
        Else
            Await OpenFolder(item)
        End If
    End Sub

    Private Async Sub B_Up_Click(sender As Object, e As EventArgs) Handles B_Up.Click
        If OpenedFolders.Count < 2 Then Exit Sub
        OpenedFolders.RemoveAt(OpenedFolders.Count - 1)
        Dim parent As CloudItemNode = OpenedFolders.Last()
        OpenedFolders.RemoveAt(OpenedFolders.Count - 1)
        Await OpenFolder(parent)
    End Sub

    ''' <summary>
    ''' Downloads every checked file and closes with OK; with nothing checked it stays open.
    ''' </summary>
    Private Async Sub B_OK_Click(sender As Object, e As EventArgs) Handles B_OK.Click
        Dim picked As List(Of CloudItemNode) = ListView1.CheckedItems.Cast(Of ListViewItem).Select(Function(v) DirectCast(v.Tag, CloudItemNode)).Where(Function(v) v._FileOrFolder = CloudItemNode.TyPe.File).ToList
        If picked.Count = 0 Then
            L_Path.Text = "Check the files to import."
            Exit Sub
        End If
        SetControlToEnable(False, B_Up, B_OK)
        Try
            Dim lst As New List(Of TheCloudImage)
            For Each item As CloudItemNode In picked
                L_Path.Text = "Downloading " & item._Name & "..."
                lst.Add(New TheCloudImage With {.ImageName = item._Name, .ImageStream = Await DownloadItem(item)})
            Next
            imgesStreamLst = lst
            DialogResult = DialogResult.OK
        Catch ex As Exception
            L_Path.Text = ex.Message
            SetControlToEnable(True, B_Up, B_OK)
        End Try
    End Sub

End Class
