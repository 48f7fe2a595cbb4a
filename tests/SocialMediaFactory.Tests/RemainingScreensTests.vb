' The page editor (_EditBritetro) on pages published through 012 and kept in TheHistory, the Word HTML
' cleaner (_InsertWord) and the short screens. The page calls go to the stand-in web services (proxy
' variables exported, see test.sh); they run off the form thread, whose context the awaits would wait for.
Imports System.IO
Imports SQLite

<TestFixture, Apartment(Threading.ApartmentState.STA)>
Public Class RemainingScreensTests

    <SetUp>
    Public Sub EmptyHistory()
        Using db As New SQLiteConnection(TheHistory.DatabasePath(), True)
            db.DeleteAll(Of TheHistory)()
        End Using
    End Sub

    ''' <summary>Publishes a page as the program does and keeps it in the history (link, editing password).</summary>
    Private Shared Function Publish(html As String) As fendaZa.JSON.JSON_CreateNewPage
        Dim name = "page" & Guid.NewGuid().ToString("N").Substring(0, 10)
        Dim page = Task.Run(Function() fendaZa.CreateNewPage.PUT_CreateNewPage(html, fendaZa.CreateNewPage.SentType.TXT, name)).Result
        Assert.AreEqual("true", page.status, page.error_type)
        Assert.IsTrue(Task.Run(Function() InsertToHistory.InsertToHistoryDB(TheHistory.Output_Type.Webpage, page.pass, page.pageurl, CStr(html.Length))).Result)
        Return page
    End Function

    Private Shared Function ReadBack(url As String) As String
        Dim target = Path.GetTempFileName()
        Task.Run(Function() fendaZa.GetPageAs.GET_PageContent(url, target)).Wait()
        Return File.ReadAllText(target)
    End Function

    ''' <summary>Runs the filter button as a click does and waits until the list has filled.</summary>
    Private Shared Function Filter(editor As _EditBritetro) As String()
        editor.B_filter.PerformClick()
        Dim until = Date.Now.AddSeconds(10)
        Dim count = -1
        Do
            Application.DoEvents()
            Threading.Thread.Sleep(50)
            If editor.LB_BritetroPages.Items.Count = count AndAlso count > 0 Then Exit Do
            count = editor.LB_BritetroPages.Items.Count
        Loop While Date.Now < until
        Return editor.LB_BritetroPages.Items.Cast(Of Object).Select(Function(i) i.ToString()).ToArray()
    End Function

    ''' <summary>Filters on the days around today (the All option ends at the month's last midnight).</summary>
    Private Shared Function FilterToday(editor As _EditBritetro) As String()
        editor.RB_Specified.Checked = True
        editor.T_Old.Value = Date.Today.AddDays(-1)
        editor.T_New.Value = Date.Today.AddDays(1)
        Return Filter(editor)
    End Function

    Private Shared Function PickFirst(editor As _EditBritetro) As BritetroPage
        editor.LB_BritetroPages.SelectedIndex = 0
        editor.EditToolStripMenuItem.PerformClick()
        Assert.AreEqual(DialogResult.OK, editor.DialogResult)
        Return editor.ThePage
    End Function

    <Test>
    Public Sub PageEditor_ListsThePublishedPages_NotShortLinksOrOtherHosts()
        Dim first = Publish("<p>first</p>")
        Dim second = Publish("<p>second</p>")
        Using db As New SQLiteConnection(TheHistory.DatabasePath(), True)
            db.Insert(New TheHistory With {.OutputType = TheHistory.Output_Type.ShortUrl, .InsertedDate = Date.Now, .Input = first.pageurl, .Output = "https://is.gd/x"})
            db.Insert(New TheHistory With {.OutputType = TheHistory.Output_Type.Webpage, .InsertedDate = Date.Now, .Input = "pw", .Output = "https://example.com/p"})
        End Using

        Using editor As New _EditBritetro()
            editor.Show()
            CollectionAssert.AreEquivalent({first.pageurl, second.pageurl}, FilterToday(editor))
            ' A second filter replaces the list rather than adding to it.
            CollectionAssert.AreEquivalent({first.pageurl, second.pageurl}, Filter(editor))
        End Using
    End Sub

    <Test>
    Public Sub PageEditor_FilterByDate_KeepsOnlyPagesOfTheRange()
        Publish("<p>today</p>")
        Dim yesterday = Publish("<p>yesterday</p>")
        Dim old = Publish("<p>old</p>")
        Using db As New SQLiteConnection(TheHistory.DatabasePath(), True)
            db.Execute("UPDATE TheHistory SET InsertedDate = ? WHERE Output = ?", Date.Today.AddHours(-12), yesterday.pageurl)
            db.Execute("UPDATE TheHistory SET InsertedDate = ? WHERE Output = ?", Date.Today.AddDays(-40), old.pageurl)
        End Using

        Using editor As New _EditBritetro()
            editor.Show()
            editor.RB_Yesterday.Checked = True
            CollectionAssert.AreEqual({yesterday.pageurl}, Filter(editor))
            editor.RB_Yesterday.Checked = False
            editor.RB_Specified.Checked = True
            editor.T_Old.Value = Date.Today.AddDays(-50)
            editor.T_New.Value = Date.Today.AddDays(-30)
            CollectionAssert.AreEqual({old.pageurl}, Filter(editor))
        End Using
    End Sub

    <Test>
    Public Sub PageEditor_EditPicksAPage_AndItsPasswordPublishesTheChange()
        Dim page = Publish("<p>before</p>")
        Publish("<p>other</p>")
        Using editor As New _EditBritetro()
            editor.Show()
            FilterToday(editor)
            editor.LB_BritetroPages.SelectedItem = editor.LB_BritetroPages.Items.Cast(Of BritetroPage).First(Function(p) p.PageUrl = page.pageurl)
            editor.EditToolStripMenuItem.PerformClick()
            Dim picked = editor.ThePage
            Assert.AreEqual(DialogResult.OK, editor.DialogResult)
            Assert.AreEqual(page.pass, picked.EditingPassword)

            Dim changed = Task.Run(Function() fendaZa.ReplacePage.PUT_ReplacePage(picked.PageUrl, "<p>after</p>", fendaZa.ReplacePage.SentType.TXT, picked.EditingPassword)).Result
            Assert.AreEqual("true", changed.status)
            Assert.AreEqual("<p>after</p>", ReadBack(page.pageurl))
        End Using
    End Sub

    <Test>
    Public Sub PageEditor_DeleteThePickedPage_WithItsPassword()
        Publish("<p>one</p>")
        Publish("<p>two</p>")
        Using editor As New _EditBritetro()
            editor.Show()
            Assert.AreEqual(2, FilterToday(editor).Length)
            Dim picked = PickFirst(editor)
            Dim name = New Uri(picked.PageUrl).AbsolutePath.Trim("/"c)

            Dim removed = Task.Run(Function() fendaZa.DeletePage.POST_DeletePage(name, picked.EditingPassword)).Result
            Assert.AreEqual("true", removed.status)
            Dim again = Task.Run(Function() fendaZa.DeletePage.POST_DeletePage(name, picked.EditingPassword)).Result
            Assert.AreEqual("false", again.status)
        End Using
    End Sub

    <Test>
    Public Sub InsertWord_CleansWordHtml()
        Dim word = "<html xmlns:o=""urn:schemas-microsoft-com:office:office""><head><meta charset=""utf-8""><title>Doc1</title>" &
                   "<!--[if gte mso 9]><xml>x</xml><![endif]--></head>" &
                   "<body><div class=WordSection1><p class=MsoNormal style='margin:0cm'>Hello <span style='color:red'>world</span><o:p></o:p></p>" &
                   "<p class=MsoNormal><o:p>&nbsp;</o:p></p><v:shape id=""s1"" v:ext=""edit""></v:shape></div></body></html>"
        Using form As New _InsertWord()
            form.Show()
            Dim clean = form.CleanWordHtml(word)
            Assert.AreEqual("<p>Hello world</p><v:shape id=""s1""></v:shape>", clean)
        End Using
    End Sub

    ''' <summary>Clicks "Copy share link" in the share menu that is open (Mono keeps every tool strip in ToolStripManager.toolstrips).</summary>
    Private Shared Function CopyShareLink(shareItem As String) As String
        Dim strips = DirectCast(GetType(ToolStripManager).GetField("toolstrips", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Static).GetValue(Nothing), IEnumerable)
        Dim menu = strips.Cast(Of WeakReference).Select(Function(w) TryCast(w.Target, ContextMenuStrip)).Last(Function(m) m IsNot Nothing AndAlso m.Visible)
        Assert.AreEqual(shareItem, menu.Items(0).Text)
        menu.Items(1).PerformClick()
        menu.Close()
        Return Clipboard.GetText()
    End Function

    <Test>
    Public Sub RemainingScreens_OpenAndClose()
        StartupForm = New MainWindow()
        Try
            Using share As New _Share With {.IMGurl = "https://britetro.com/p"}
                share.Show()
                share.B_Pinterest.PerformClick()
                Assert.AreEqual("http://pinterest.com/pin/create/button/?url=https://britetro.com/p&media=https://britetro.com/p", CopyShareLink("Share on Pinterest"))
                share.B_VK.PerformClick()
                Assert.AreEqual("http://vk.com/share.php?url=https://britetro.com/p", CopyShareLink("Share on VK"))
            End Using
            Using publish As New _Publish()
                publish.Show()
                Assert.AreEqual(1, publish.ImageList1.Images.Count)
                Assert.AreEqual(0, publish.TPage_Telegram.ImageIndex)
            End Using
            For Each screen As Form In {New SmallFunk(), New _html2PDF(), New html2pdf(), New _InsertWord(), New _EditBritetro()}
                Using screen
                    screen.Show()
                    Dim close = DirectCast(screen.Controls.Find("Button_close", True).FirstOrDefault(), Button)
                    If close IsNot Nothing Then
                        close.PerformClick()
                        Assert.AreEqual(DialogResult.Cancel, screen.DialogResult, screen.Name)
                    End If
                End Using
            Next
        Finally
            StartupForm.Dispose()
        End Try
    End Sub

End Class
