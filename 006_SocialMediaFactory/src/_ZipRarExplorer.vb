Public Class _ZipRarExplorer

    Private Sub _ZipRarExplorer_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The form has no border, so dragging the title panel moves it; the label sits on top of
        ' the panel and needs its own drag handler.
        Dim ShowMovetool As New DragControl With {.TargetControl = P_TITLE, .MaximiseOnDoubleClick = False}
        Dim ShowMovetool2 As New DragControl With {.TargetControl = L_apptitle, .MaximiseOnDoubleClick = False}
        ' The 7z.dll path must be set before any SevenZipExtractor is created, so it is set on
        ' load, before the path button can be clicked.
        SevenZip.SevenZipBase.SetLibraryPath(Application.StartupPath + "\7z.dll")
    End Sub


    Private Sub TextboxButtonWaterMarker1_BTNButtonClicked(sender As Object, e As EventArgs) Handles T_CompressFilePath.BTNButtonClicked
        Dim archive As New SevenZip.SevenZipExtractor(T_CompressFilePath.Text())
        TreeListView1.ImageList = _CloudExplorer.ImageList1
        For Each _file As SevenZip.ArchiveFileInfo In archive.ArchiveFileData
            ' Each folder of the entry's path is a node (made once, then reused); a file entry is a
            ' CompressFileNode under the node of its folder, and a folder entry adds only its nodes.
            Dim parts As String() = _file.FileName.Split("\"c)
            Dim folders As WinControls.ListView.TreeListNodeCollection = TreeListView1.Nodes
            For i As Integer = 0 To parts.Length - If(_file.IsDirectory, 1, 2)
                Dim part As String = parts(i)
                Dim folder As WinControls.ListView.TreeListNode = folders.FirstOrDefault(Function(n) Not TypeOf n Is CompressFileNode AndAlso n.Text = part)
                If folder Is Nothing Then folder = folders.Add(New WinControls.ListView.TreeListNode With {.Text = part})
                folders = folder.Nodes
            Next
            If _file.IsDirectory Then
            Else
                Dim CNode As New CompressFileNode(_file)
                ' The second column shows the entry size in a readable unit.
                CNode.SubItems.Add(Bytes_To_KbMbGb.SetBytes(CNode._Size))
                folders.Add(CNode)
                CNode.ImageIndex = 0
            End If
        Next
        archive.Dispose()
    End Sub

    ''' <summary>The files extracted by the last "Add checked images", in the order of the tree.</summary>
    Friend ReadOnly Property ExtractedFiles As New List(Of String)

    ''' <summary>
    ''' Extracts the checked files, and every file under a checked folder, into a folder named after
    ''' the archive beside it, keeping their folders.
    ''' </summary>
    Private Sub B_addAllChecked_Click(sender As Object, e As EventArgs) Handles B_addAllChecked.Click
        ExtractedFiles.Clear()
        Dim target As String = IO.Path.Combine(IO.Path.GetDirectoryName(T_CompressFilePath.Text), IO.Path.GetFileNameWithoutExtension(T_CompressFilePath.Text))
        Using archive As New SevenZip.SevenZipExtractor(T_CompressFilePath.Text())
            AddHandler archive.FileExtractionStarted, AddressOf Zip_FileExtractionStarted
            For Each CNode As CompressFileNode In CheckedFiles(TreeListView1.Nodes, False)
                Dim FilePath As String = IO.Path.Combine(target, IO.Path.Combine(CNode._FileName.Split("\"c)))
                IO.Directory.CreateDirectory(IO.Path.GetDirectoryName(FilePath))
                Using output As New IO.FileStream(FilePath, IO.FileMode.Create)
                    archive.ExtractFile(CNode._Index, output)
                End Using
                ExtractedFiles.Add(FilePath)
            Next
        End Using
    End Sub

    ''' <summary>Shows in the title which entry is coming out of the archive.</summary>
    Private Sub Zip_FileExtractionStarted(sender As Object, e As SevenZip.FileInfoEventArgs)
        L_apptitle.Text = String.Format("Extracting: [{0}]", e.FileInfo.FileName)
        L_apptitle.Refresh()
    End Sub

    ''' <summary>The checked file nodes, and all file nodes under a checked folder node.</summary>
    Private Shared Iterator Function CheckedFiles(Nodes As WinControls.ListView.TreeListNodeCollection, UnderCheckedFolder As Boolean) As IEnumerable(Of CompressFileNode)
        For Each node As WinControls.ListView.TreeListNode In Nodes
            If TypeOf node Is CompressFileNode Then
                If UnderCheckedFolder OrElse node.Checked Then Yield CType(node, CompressFileNode)
            Else
                For Each CNode As CompressFileNode In CheckedFiles(node.Nodes, UnderCheckedFolder OrElse node.Checked)
                    Yield CNode
                Next
            End If
        Next
    End Function

    Sub PopulateTreeView(ByVal treeView As TreeView)
        Dim archive As New SevenZip.SevenZipExtractor(T_CompressFilePath.Text())
        Dim previousNode As TreeNode = Nothing
        ' Node keys are full paths with a trailing backslash, e.g. "a\b.txt" gives "a\" then
        ' "a\b.txt\", so a folder shared by several files is found and reused.
        For Each _file As SevenZip.ArchiveFileInfo In archive.ArchiveFileData
            ' Each file path starts again at the root of the tree.
            previousNode = Nothing
            ' This will be the accumulated path of the node.  It is built up
            ' in parts as the file path is split into nodes.
            Dim accumulativePath As String = String.Empty

            ' Split by \ so we can build up the tree
            For Each part As String In _file.FileName.Split("\"c)

                ' Add \ since this path has another child
                accumulativePath += part & "\"

                ' See if we can find the node of the current path.
                Dim nodes() As TreeNode = treeView.Nodes.Find(accumulativePath, True)

                ' Since our accumulativePath var is full path, it should only
                ' ever find 1 or no path at all.
                If nodes.Length = 0 Then

                    ' No node exists, check to see if this is the first node
                    ' we are creating.
                    If previousNode Is Nothing Then

                        ' Yes, so we add it via the treeview object.
                        ' The key we provide is the FULL path, so that we
                        ' always know where we are and the Text is the part
                        ' of the path at the current level.
                        previousNode = treeView.Nodes.Add(accumulativePath, part)
                    Else

                        ' No, it is a child node, so use the previous node
                        ' to spawn a new child node.
                        previousNode = previousNode.Nodes.Add(accumulativePath, part)
                    End If

                Else

                    ' Since our accumulativePath var is full path, it can only
                    ' be the 1 item in the array.
                    previousNode = nodes(0)
                End If

            Next
        Next
    End Sub
End Class
Friend Module MyTreeViewExtensions

    ''' <summary>
    ''' Adds a node below the passed parentNode.
    ''' </summary>
    ''' <param name="parentNode">TreeNode</param>
    ''' <param name="text">String</param>
    ''' <returns>TreeNode</returns>
    Public Function AddTreeNode(
      ByVal parentNode As TreeNode,
      ByVal text As String) As TreeNode

        Dim ChildNode As New TreeNode(text)
        ' The key is the parent key, the separator and the text, e.g. "a" and "b" give "a\b" with
        ' the default separator. The parent must already be in a TreeView.
        ChildNode.Name = parentNode.Name &
            parentNode.TreeView.PathSeparator & text

        parentNode.Nodes.Add(ChildNode)

        Return ChildNode

    End Function

    ''' <summary>
    ''' Adds a root node to the treeview.
    ''' </summary>
    ''' <param name="treeView">TreeView</param>
    ''' <param name="text">String</param>
    ''' <returns>TreeNode</returns>
    Public Function AddTreeNode(
      ByVal treeView As TreeView,
      ByVal text As String) As TreeNode

        Dim ChildNode As New TreeNode(text)
        ChildNode.Name = text

        treeView.Nodes.Add(ChildNode)

        Return ChildNode

    End Function

    ''' <summary>
    ''' Returns the specified node by its full path.
    ''' </summary>
    ''' <param name="treeView">TreeView</param>
    ''' <param name="fullPath">String</param>
    ''' <returns>TreeNode</returns>
    Public Function GetNodeByFullPath(
      ByVal treeView As TreeView,
      ByVal fullPath As String) As TreeNode

        Dim LocatedNodes() As TreeNode =
            treeView.Nodes.Find(fullPath, True)

        ' With no match Nothing is returned; with several, the first one found wins.
        If LocatedNodes.Count > 0 Then
            Return LocatedNodes(0)
        Else
            Return Nothing
        End If

    End Function

End Module
