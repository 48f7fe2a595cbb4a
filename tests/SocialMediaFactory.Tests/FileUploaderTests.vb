Imports System.IO
Imports System.Net.Http
Imports System.Reflection
Imports System.Threading

<TestFixture, Apartment(Threading.ApartmentState.STA)>
Public Class FileUploaderTests

    Private Work As String

    <SetUp>
    Public Sub MakeFiles()
        If StartUp.StartupForm Is Nothing Then StartUp.StartupForm = New MainWindow()
        Work = Path.Combine(Path.GetTempPath(), "fileuploader-" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(Work)
    End Sub

    <TearDown>
    Public Sub RemoveFiles()
        Directory.Delete(Work, True)
    End Sub

    Private Function MakeFile(name As String, text As String) As String
        Dim p = Path.Combine(Work, name)
        File.WriteAllText(p, text)
        Return p
    End Function

    ''' <summary>Drops data on the grid as a user's drag and drop does.</summary>
    Private Shared Sub Drop(form As _FileUploader, data As DataObject)
        Dim args As New DragEventArgs(data, 0, 10, 10, DragDropEffects.All, DragDropEffects.Move)
        GetType(Control).GetMethod("OnDragDrop", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(form.DataGridView1, {args})
    End Sub

    Private Shared Sub ClickCell(form As _FileUploader, row As Integer, column As String)
        Dim args As New DataGridViewCellEventArgs(form.DataGridView1.Columns(column).Index, row)
        GetType(DataGridView).GetMethod("OnCellClick", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(form.DataGridView1, {args})
    End Sub

    ''' <summary>Clicks the row's server cell, whose list drops open, picks the host and leaves the cell.</summary>
    Private Shared Sub PickServer(form As _FileUploader, row As Integer, host As String)
        Dim grid = form.DataGridView1
        Dim cell = grid.GetCellDisplayRectangle(grid.Columns("Col_servers").Index, row, False)
        Dim press As New MouseEventArgs(MouseButtons.Left, 1, cell.X + 20, cell.Y + cell.Height \ 2, 0)
        GetType(Control).GetMethod("OnMouseDown", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(grid, {press})
        GetType(Control).GetMethod("OnMouseUp", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(grid, {press})
        Dim list = CType(grid.EditingControl, ComboBox)
        Assert.IsTrue(list.DroppedDown)
        list.SelectedItem = host
        list.DroppedDown = False
        grid.CurrentCell = grid.Rows(row).Cells("Col_imglocation")
    End Sub

    Private Shared Sub WaitFor(done As Func(Of Boolean), Optional seconds As Integer = 30)
        Dim until = Date.Now.AddSeconds(seconds)
        While Not done() AndAlso Date.Now < until
            Application.DoEvents()
            Threading.Thread.Sleep(20)
        End While
        Assert.IsTrue(done(), "timed out")
    End Sub

    Private Shared Function Output(form As _FileUploader, row As Integer) As String
        Return CStr(form.DataGridView1.Rows(row).Cells("Col_output").Value)
    End Function

    Private Shared Function Fetch(link As String) As String
        Using client As New HttpClient()
            Return client.GetStringAsync(link).Result
        End Using
    End Function

    <Test>
    Public Sub DroppedFilesBecomeRows_AndOtherDataAddsNone()
        Dim files = {MakeFile("a.txt", "one"), MakeFile("b.txt", "two"), MakeFile("c.log", "three")}
        Using form As New _FileUploader()
            form.Show()
            Drop(form, New DataObject(DataFormats.Text, "not a file"))
            Assert.AreEqual(0, form.DataGridView1.Rows.Count)
            Dim data As New DataObject()
            data.SetData(DataFormats.FileDrop, files)
            Drop(form, data)
            Assert.AreEqual(3, form.DataGridView1.Rows.Count)
            CollectionAssert.AreEqual(files, form.DataGridView1.Rows.Cast(Of DataGridViewRow).Select(Function(r) CStr(r.Cells("Col_imglocation").Value)).ToArray())
            CollectionAssert.AreEqual({"a.txt", "b.txt", "c.log"}, form.DataGridView1.Rows.Cast(Of DataGridViewFileUpRow).Select(Function(r) r._FileName).ToArray())
            Assert.IsTrue(form.GB_SaveAllCheckedInputFiles.Enabled)
        End Using
    End Sub

    <Test>
    Public Sub StartAllUploadsEachRowToItsHost_AndAMissingFileFails()
        Dim files = {MakeFile("a.txt", "first file"), MakeFile("b.txt", "second file"), MakeFile("gone.txt", "x")}
        Using form As New _FileUploader()
            form.Show()
            Dim data As New DataObject()
            data.SetData(DataFormats.FileDrop, files)
            Drop(form, data)
            PickServer(form, 0, "GoFile")
            PickServer(form, 1, "FileIO")
            PickServer(form, 2, "FileIO")
            Assert.AreEqual("FileIO", form.DataGridView1.Rows(1).Cells("Col_servers").Value)
            File.Delete(files(2))
            form.TSB_StartAll.PerformClick()
            WaitFor(Function() form.StatusLabel.Text.Contains("gone.txt"))
            StringAssert.StartsWith("https://gofile.io/", Output(form, 0))
            StringAssert.StartsWith("https://file.io/", Output(form, 1))
            Assert.AreEqual("first file", Fetch(Output(form, 0)))
            Assert.AreEqual("second file", Fetch(Output(form, 1)))
            Assert.AreEqual(String.Empty, Output(form, 2))
            StringAssert.Contains("upload failed", form.StatusLabel.Text)
        End Using
    End Sub

    ''' <summary>One upload per host class: each reads its host's reply for the link.</summary>
    <TestCase("FileBin"), TestCase("WeTransfer"), TestCase("ZippyShare"), TestCase("UploadEE"), TestCase("TwoGiga"), TestCase("FileConvoy"),
     TestCase("FileDropper"), TestCase("FileMail"), TestCase("SendFile"), TestCase("AnonFiles"), TestCase("AnonymousFiles")>
    Public Sub EachHostsReplyGivesALinkToTheFile(host As String)
        ' The name is new for each run: britetro refuses a page name it holds already.
        Dim file1 = MakeFile("report" & Guid.NewGuid().ToString("N").Substring(0, 6) & ".txt", "content for " & host)
        Using form As New _FileUploader()
            form.Show()
            Dim data As New DataObject()
            data.SetData(DataFormats.FileDrop, {file1})
            Drop(form, data)
            form.DataGridView1.Rows(0).Cells("Col_servers").Value = host
            ClickCell(form, 0, "Col_start")
            WaitFor(Function() Output(form, 0) <> String.Empty)
            Assert.AreEqual("content for " & host, Fetch(Output(form, 0)))
        End Using
    End Sub

    ''' <summary>The tool strips Mono keeps track of that are on screen now (menus, pop-ups).</summary>
    Private Shared Function ShownStrips() As List(Of ToolStrip)
        Dim tracked = CType(GetType(ToolStripManager).GetField("toolstrips", BindingFlags.NonPublic Or BindingFlags.Static).GetValue(Nothing), IList)
        Dim shown As New List(Of ToolStrip)
        For Each item In tracked.Cast(Of Object).ToList()
            Dim strip = TryCast(If(TypeOf item Is WeakReference, DirectCast(item, WeakReference).Target, item), ToolStrip)
            If strip IsNot Nothing AndAlso strip.Visible Then shown.Add(strip)
        Next
        Return shown
    End Function

    ''' <summary>The control a pop-up (PoperContainer) on screen shows.</summary>
    Private Shared Function PoppedUp(Of T As Control)() As T
        Return ShownStrips().OfType(Of FreestyleContextMenuVB.PoperContainer)().
            SelectMany(Function(p) p.Items.OfType(Of ToolStripControlHost)()).Select(Function(h) h.Control).OfType(Of T)().Last()
    End Function

    ''' <summary>Answers the next file or folder dialog as a user would, once it is open.</summary>
    Private Shared Sub WhenDialogOpens(answer As Action(Of Form))
        Dim t As New Windows.Forms.Timer With {.Interval = 100}
        AddHandler t.Tick, Sub()
                               Dim dialog = Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(f) f.GetType().Name = "DialogForm" AndAlso f.Visible)
                               If dialog Is Nothing Then Exit Sub
                               t.Stop()
                               answer(dialog)
                           End Sub
        t.Start()
    End Sub

    ''' <summary>Types the full path in the save dialog's file name box (showing proposed) and presses Save.</summary>
    Private Shared Sub SaveAs(proposed As String, target As String)
        WhenDialogOpens(Sub(dialog)
                            Dim nameBox = dialog.Controls.OfType(Of ComboBox).First(Function(c) c.Text = proposed)
                            nameBox.Text = target
                            dialog.Controls.OfType(Of Button).First(Function(b) b.Text = "Save").PerformClick()
                        End Sub)
    End Sub

    ''' <summary>Picks the folder in the folder dialog's tree and presses OK.</summary>
    Private Shared Sub PickFolder(folder As String)
        WhenDialogOpens(Sub(dialog)
                            Dim tree = dialog.Controls.OfType(Of TreeView).First()
                            tree.GetType().GetProperty("SelectedPath").SetValue(tree, folder)
                            dialog.Controls.OfType(Of Button).First(Function(b) b.Text = "OK").PerformClick()
                        End Sub)
    End Sub

    <Test>
    Public Sub TheRowsLinkIsCopiedAndShared()
        Dim file1 = MakeFile("share.txt", "shared")
        Using form As New _FileUploader()
            form.Show()
            Dim data As New DataObject()
            data.SetData(DataFormats.FileDrop, {file1})
            Drop(form, data)
            form.DataGridView1.Rows(0).Cells("Col_servers").Value = "GoFile"
            form.TSB_StartAll.PerformClick()
            WaitFor(Function() Output(form, 0) <> String.Empty)
            Dim link = Output(form, 0)
            Assert.IsFalse(form.B_CopyOutputUrl.Enabled)
            form.DataGridView1.CurrentCell = form.DataGridView1.Rows(0).Cells("Col_output")
            ClickCell(form, 0, "Col_output")
            form.B_CopyOutputUrl.PerformClick()
            Assert.AreEqual(link, Clipboard.GetText())
            StringAssert.Contains("share.txt", form.StatusLabel.Text)

            form.GB_ShareOutput.PerformClick()
            Dim share = PoppedUp(Of _ShareOutput)()
            Assert.AreEqual(link, share.IMGurl)
            share.B_Reddit.PerformClick()
            Dim menu = ShownStrips().OfType(Of ContextMenuStrip).Last()
            Assert.AreEqual("Share on Reddit", menu.Items(0).Text)
            menu.Items(1).PerformClick()
            Assert.AreEqual("http://www.reddit.com/submit?url=" & link, Clipboard.GetText())
        End Using
    End Sub

    <Test>
    Public Sub SaveInputFileWritesTheRowsFile_AndSaveAllWritesOnlyCheckedRows()
        Dim files = {MakeFile("one.txt", "1"), MakeFile("two.txt", "2"), MakeFile("three.txt", "3")}
        ' The folder dialog shows the folders under the user's home.
        Dim outDir = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.Personal), "fileuploader-" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(outDir)
        Try
            Using form As New _FileUploader()
                form.Show()
                Dim data As New DataObject()
                data.SetData(DataFormats.FileDrop, files)
                Drop(form, data)

                form.DataGridView1.CurrentCell = form.DataGridView1.Rows(1).Cells("Col_imglocation")
                ClickCell(form, 1, "Col_imglocation")
                Dim savedOne = Path.Combine(Work, "copy-of-two.txt")
                SaveAs("two.txt", savedOne)
                form.GB_SaveInputFile.PerformClick()
                WaitFor(Function() File.Exists(savedOne))
                Assert.AreEqual("2", File.ReadAllText(savedOne))

                form.DataGridView1.Rows(1).Cells("Col_CB").Value = False
                PickFolder(outDir)
                form.GB_SaveAllCheckedInputFiles.PerformClick()
                WaitFor(Function() Directory.GetFiles(outDir).Length = 2)
                CollectionAssert.AreEquivalent({"one.txt", "three.txt"}, Directory.GetFiles(outDir).Select(Function(f) Path.GetFileName(f)))
                Assert.AreEqual("3", File.ReadAllText(Path.Combine(outDir, "three.txt")))
            End Using
        Finally
            Directory.Delete(outDir, True)
        End Try
    End Sub

    <Test>
    Public Sub CancelStopsTheRowsUpload()
        Dim big = Path.Combine(Work, "big.bin")
        File.WriteAllBytes(big, New Byte(8 * 1024 * 1024 - 1) {})
        Using form As New _FileUploader()
            form.Show()
            Dim data As New DataObject()
            data.SetData(DataFormats.FileDrop, {big})
            Drop(form, data)
            form.DataGridView1.Rows(0).Cells("Col_servers").Value = "FileIO"
            ClickCell(form, 0, "Col_start")
            ClickCell(form, 0, "Col_cancel")
            WaitFor(Function() form.StatusLabel.Text.Contains("cancelled"))
            Assert.AreEqual(String.Empty, Output(form, 0))
        End Using
    End Sub

    ''' <summary>A Dropbox account of the stand-in: the token its authorize page and token endpoint give.</summary>
    Private Shared Function DropboxToken() As String
        Return Task.Run(Async Function()
                            Using c As New HttpClient(New HttpClientHandler With {.AllowAutoRedirect = False})
                                Dim r = Await c.GetAsync("https://www.dropbox.com/oauth2/authorize?response_type=code&client_id=smfKey&redirect_uri=" & Uri.EscapeDataString("https://localhost/AuthDone"))
                                Dim code = Web.HttpUtility.ParseQueryString(r.Headers.Location.Query)("code")
                                Return (Await dropboxSDK.GeToken.from_code(code, "smfKey", "smfSecret", "https://localhost/AuthDone")).access_token
                            End Using
                        End Function).GetAwaiter().GetResult()
    End Function

    Private Shared Sub ClickPanel(list As FlowLayoutPanel, cloud As ExportToCloud_Cls.CloudNameEnum)
        Dim panel = list.Controls.Cast(Of Control).First(Function(c) cloud.Equals(c.Tag))
        GetType(Control).GetMethod("OnClick", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(panel, {EventArgs.Empty})
    End Sub

    <Test>
    Public Sub SendToCloudPutsTheRowsFileInDropbox_AndARefusedLoginTellsSo()
        Dim logins = ReadOnlySettings.LLGN
        Dim token = DropboxToken()
        Dim name = "sent" & Guid.NewGuid().ToString("N").Substring(0, 6) & ".txt"
        Dim file1 = MakeFile(name, "to the cloud")
        Try
            Using form As New _FileUploader()
                form.Show()
                Dim data As New DataObject()
                data.SetData(DataFormats.FileDrop, {file1, MakeFile("other.txt", "not sent")})
                Drop(form, data)
                form.DataGridView1.CurrentCell = form.DataGridView1.Rows(0).Cells("Col_imglocation")
                ClickCell(form, 0, "Col_imglocation")

                ReadOnlySettings.LLGN = New CloudsLoginAPI.Enums.LatestLogin With {.Dropbox_Token = "not-issued"}
                form.B_SendToCloud.PerformClick()
                ClickPanel(PoppedUp(Of _CloudsList)().FlowLayoutPanel1, ExportToCloud_Cls.CloudNameEnum.Dropbox)
                WaitFor(Function() form.StatusLabel.Text.Contains("not sent to Dropbox"))

                ReadOnlySettings.LLGN = New CloudsLoginAPI.Enums.LatestLogin With {.Dropbox_Token = token}
                form.B_SendToCloud.PerformClick()
                ClickPanel(PoppedUp(Of _CloudsList)().FlowLayoutPanel1, ExportToCloud_Cls.CloudNameEnum.Dropbox)
                WaitFor(Function() form.StatusLabel.Text = $"File [{name}] sent to Dropbox")
            End Using
            Dim listed = Task.Run(Function() New dropboxSDK.DClient(token, dropboxSDK.DClient.DestinationType.Dropbox).List.ListFolderContents("", False)).GetAwaiter().GetResult()
            CollectionAssert.AreEqual({name}, listed.entries.Select(Function(i) i.name).ToArray())
        Finally
            ReadOnlySettings.LLGN = logins
        End Try
    End Sub

    <Test>
    Public Sub AddFromCloudImportsThePickedDropboxFileAsARow()
        Dim logins = ReadOnlySettings.LLGN
        Dim token = DropboxToken()
        For Each f In {"notes.txt", "left.txt"}
            Task.Run(Function() New dropboxSDK.DClient(token, dropboxSDK.DClient.DestinationType.Dropbox).Upload2Me(New MemoryStream(Text.Encoding.UTF8.GetBytes("content of " & f)), f, Nothing, CancellationToken.None)).GetAwaiter().GetResult()
        Next
        ReadOnlySettings.LLGN = New CloudsLoginAPI.Enums.LatestLogin With {.Dropbox_Token = token}
        Try
            Using form As New _FileUploader()
                form.Show()
                ' The import dialog lists the clouds; Dropbox's explorer then lists its files.
                Dim t As New Windows.Forms.Timer With {.Interval = 100}
                AddHandler t.Tick, Sub()
                                       Dim explorer = Application.OpenForms.OfType(Of _CloudExplorer)().FirstOrDefault()
                                       If explorer IsNot Nothing Then
                                           If Not explorer.B_OK.Enabled OrElse explorer.ListView1.Items.Count < 2 Then Exit Sub
                                           t.Stop()
                                           For Each item As ListViewItem In explorer.ListView1.Items
                                               item.Checked = item.Text = "notes.txt"
                                           Next
                                           explorer.B_OK.PerformClick()
                                           Exit Sub
                                       End If
                                       Dim import = Application.OpenForms.OfType(Of _CloudImport)().FirstOrDefault()
                                       If import Is Nothing OrElse import.Tag IsNot Nothing Then Exit Sub
                                       import.Tag = "clicked"
                                       ' Clicked after this tick: the explorer's own modal loop needs the timer's next ticks.
                                       import.BeginInvoke(New Action(Sub() ClickPanel(import.FlowLayoutPanel1, ExportToCloud_Cls.CloudNameEnum.Dropbox)))
                                   End Sub
                t.Start()
                form.TSB_AddFileFromCloud.PerformClick()
                t.Stop()
                Assert.AreEqual(1, form.DataGridView1.Rows.Count)
                Dim row = CType(form.DataGridView1.Rows(0), DataGridViewFileUpRow)
                Assert.AreEqual("notes.txt", row._FileName)
                Assert.AreEqual("content of notes.txt", Text.Encoding.UTF8.GetString(CType(row._FilePath, Byte())))
                ' An imported row has no file on disk: its upload sends a copy written for it.
                row.Cells("Col_servers").Value = "GoFile"
                ClickCell(form, 0, "Col_start")
                WaitFor(Function() Output(form, 0) <> String.Empty)
                Assert.AreEqual("content of notes.txt", Fetch(Output(form, 0)))
            End Using
        Finally
            ReadOnlySettings.LLGN = logins
        End Try
    End Sub

End Class
