Imports System.IO
Imports System.Text.RegularExpressions

<Assembly: Apartment(Threading.ApartmentState.STA)>

''' <summary>
''' The HTML editor control as 006 uses it: on a form, driven through its public members and its
''' toolbar commands; each dialog is answered the way a user would, through its own controls.
''' </summary>
<TestFixture>
Public Class EditorTests
    Private host As Form
    Private editor As PrireLorHtmlEditor
    Private folder As String

    <SetUp>
    Public Sub SetUp()
        folder = Path.Combine(Path.GetTempPath(), "wysiwyg-tests-" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(folder)
        host = New Form With {.Width = 900, .Height = 600}
        editor = New PrireLorHtmlEditor With {.Dock = DockStyle.Fill}
        host.Controls.Add(editor)
        host.Show()
        Application.DoEvents()
    End Sub

    <TearDown>
    Public Sub TearDown()
        For Each open As Form In Application.OpenForms.Cast(Of Form)().ToList()
            If open IsNot host Then open.Close()
        Next
        host.Close()
        host.Dispose()
        Directory.Delete(folder, True)
    End Sub

    Private Function WriteFile(name As String, html As String) As String
        Dim file As String = Path.Combine(folder, name)
        IO.File.WriteAllText(file, html)
        Return file
    End Function

    Private Function Source() As TextBox
        Return DirectCast(editor.Controls.Find("txtSource", True)(0), TextBox)
    End Function

    Private Sub SelectText(text As String)
        Dim index As Integer = editor.DocumentHTML.IndexOf(text)
        Source().Select(index, text.Length)
    End Sub

    Private Shared Function Find(Of T As Control)(dialog As Form, name As String) As T
        Return DirectCast(dialog.Controls.Find(name, True)(0), T)
    End Function

    ''' <summary>
    ''' Runs answer on the form named formName as soon as it is shown (a modal dialog's loop runs
    ''' the timer).
    ''' </summary>
    Private Shared Sub WhenShown(formName As String, answer As Action(Of Form))
        Dim timer As New Timer With {.Interval = 50}
        AddHandler timer.Tick, Sub()
                                   For Each open As Form In Application.OpenForms
                                       If (open.Name = formName OrElse open.GetType().Name = formName) AndAlso open.Visible Then
                                           timer.Stop()
                                           timer.Dispose()
                                           answer(open)
                                           Return
                                       End If
                                   Next
                               End Sub
        timer.Start()
    End Sub

    ''' <summary>
    ''' Waits for an editor task while the form's messages run, as they do in the program.
    ''' </summary>
    Private Shared Function Await_(Of T)(running As Task(Of T)) As T
        While Not running.IsCompleted
            Application.DoEvents()
        End While
        Return running.Result
    End Function

    Private Sub Click(button As ToolbarButton)
        editor.InvokeToolbarButtonClick(New ToolbarButtonEventArgs(button))
    End Sub

    Private Const Page As String = "<html><head><title>Old title</title></head><body><p class=""cat"">a cat and a Cat</p><p>hello world</p></body></html>"

    <Test>
    Public Sub OpenFile_ReadsTheFileAndItsTitle_AndAnswersFalseForAMissingFile()
        Dim file As String = WriteFile("page.html", Page)
        Assert.IsTrue(editor.OpenFile(file, Text.Encoding.UTF8).Result)
        Assert.AreEqual(file, editor.DocumentUrl)
        Assert.AreEqual("Old title", editor.DocumentTitle)
        StringAssert.Contains("hello world", editor.DocumentHTML)
        Assert.IsFalse(editor.IsChanged)

        Assert.IsFalse(editor.OpenFile(Path.Combine(folder, "missing.html"), Text.Encoding.UTF8).Result)
        Assert.AreEqual(file, editor.DocumentUrl)
    End Sub

    <Test>
    Public Sub OpenFile_Url_ReadsThePageFromTheWeb_AndAnswersFalseForAnUnknownPage()
        Dim url As String = "http://wysiwyg.pages.test/site/" & Guid.NewGuid().ToString("N") & ".html"
        Using client As New Net.Http.HttpClient()
            Dim stored = client.PutAsync(url, New Net.Http.StringContent("<html><head><title>From the web</title></head><body><p>remote text</p></body></html>")).Result
            Assert.IsTrue(stored.IsSuccessStatusCode, "the stand-in web service must run (see the README)")
        End Using
        Assert.IsTrue(Await_(editor.OpenFile(url, Text.Encoding.UTF8)))
        Assert.AreEqual(url, editor.DocumentUrl)
        Assert.AreEqual("From the web", editor.DocumentTitle)
        StringAssert.Contains("remote text", editor.DocumentHTML)

        Assert.IsFalse(Await_(editor.OpenFile("http://wysiwyg.pages.test/site/never-stored.html", Text.Encoding.UTF8)))
        Assert.AreEqual(url, editor.DocumentUrl)
    End Sub

    <Test>
    Public Sub Edit_BoldAndUndo_WorkOnTheSelectedText()
        editor.OpenFile(WriteFile("page.html", Page), Nothing).Wait()
        SelectText("world")
        Click(ToolbarButton.Bold)
        StringAssert.Contains("hello <b>world</b>", editor.DocumentHTML)
        Assert.IsTrue(editor.IsChanged)
        Click(ToolbarButton.Bold)
        StringAssert.Contains("hello world<", editor.DocumentHTML)
        Click(ToolbarButton.Undo)
        StringAssert.Contains("hello <b>world</b>", editor.DocumentHTML)
    End Sub

    <Test>
    Public Sub Table_InsertsTheTableInTheBody_WithTheDialogsProperties()
        editor.OpenFile(WriteFile("page.html", Page), Nothing).Wait()
        WhenShown("frmTableProperties", Sub(dialog)
                                             Find(Of ComboBox)(dialog, "cboAlignment").SelectedIndex = 2
                                             Find(Of CheckBox)(dialog, "chkSpecifyWidth").Checked = True
                                             Find(Of TextBox)(dialog, "txtWidth").Text = "80"
                                             Find(Of RadioButton)(dialog, "optWidthInPercent").Checked = True
                                             Find(Of Button)(dialog, "btnOK").PerformClick()
                                         End Sub)
        editor.InvokeToolbarButtonClick(New ToolbarButtonEventArgs(ToolbarButton.Table, 3, 2))

        Dim html As String = editor.DocumentHTML
        Dim table As Match = Regex.Match(html, "<table[^>]*>.*</table>", RegexOptions.Singleline)
        Assert.IsTrue(table.Success, html)
        Assert.Less(html.IndexOf("<body"), table.Index)
        Assert.Greater(html.IndexOf("</body>"), table.Index)
        StringAssert.Contains("align=""center""", table.Value)
        StringAssert.Contains("width=""80%""", table.Value)
        Assert.AreEqual(3, Regex.Matches(table.Value, "<tr").Count)
        Assert.AreEqual(6, Regex.Matches(table.Value, "<td").Count)
        Assert.IsTrue(editor.IsChanged)
    End Sub

    <Test>
    Public Sub HorizontalLine_InsertsALine_WithTheDialogsProperties()
        editor.OpenFile(WriteFile("page.html", Page), Nothing).Wait()
        WhenShown("frmHoriLineProperties", Sub(dialog)
                                                Dim width As Control = dialog.Controls.Find("numWidth", True)(0).Controls.Find("txtValue", True)(0)
                                                Assert.AreEqual("100", width.Text)
                                                width.Text = "50"
                                                Find(Of RadioButton)(dialog, "optRight").Checked = True
                                                Find(Of CheckBox)(dialog, "chkSolidLine").Checked = True
                                                Find(Of Button)(dialog, "btnOK").PerformClick()
                                            End Sub)
        Click(ToolbarButton.HorizontalLine)

        Dim line As Match = Regex.Match(editor.DocumentHTML, "<hr[^>]*>")
        Assert.IsTrue(line.Success, editor.DocumentHTML)
        StringAssert.Contains("width=""50%""", line.Value)
        StringAssert.Contains("align=""right""", line.Value)
        StringAssert.Contains("noshade", line.Value)
        StringAssert.Contains("size=""2""", line.Value)
    End Sub

    <Test>
    Public Sub Symbol_InsertsTheChosenSymbols()
        editor.OpenFile(WriteFile("page.html", Page), Nothing).Wait()
        WhenShown("frmSymbol", Sub(dialog)
                                   Dim grid As DataGridView = Find(Of DataGridView)(dialog, "gridSymbols")
                                   Dim copyright As DataGridViewCell = grid.Rows.Cast(Of DataGridViewRow).SelectMany(Function(r) r.Cells.Cast(Of DataGridViewCell)).First(Function(c) "©".Equals(c.Value))
                                   grid.CurrentCell = copyright
                                   Find(Of Button)(dialog, "btnInsert").PerformClick()
                                   grid.CurrentCell = grid.Rows(0).Cells(1)
                                   Find(Of Button)(dialog, "btnInsert").PerformClick()
                                   Assert.AreEqual("Close", Find(Of Button)(dialog, "btnCancel").Text)
                                   Find(Of Button)(dialog, "btnCancel").PerformClick()
                               End Sub)
        Click(ToolbarButton.Symbol)
        StringAssert.Contains("&#169;&#161;</body>", editor.DocumentHTML.Replace(vbCrLf, "").Replace(" ", ""))
    End Sub

    <Test>
    Public Sub Hyperlink_LinksTheSelection_AndStaysOpenWithoutAUrl()
        editor.OpenFile(WriteFile("page.html", Page), Nothing).Wait()
        SelectText("world")
        WhenShown("frmInsertHyperlink", Sub(dialog)
                                            Find(Of Button)(dialog, "btnOK").PerformClick()
                                            Assert.IsTrue(dialog.Visible, "no URL: the dialog stays open")
                                            Find(Of TextBox)(dialog, "txtURL").Text = "www.example.org/a"
                                            Find(Of TextBox)(dialog, "txtScreenTip").Text = "A tip"
                                            Find(Of ComboBox)(dialog, "cboTargetFrame").SelectedIndex = 3
                                            Find(Of Button)(dialog, "btnOK").PerformClick()
                                        End Sub)
        Click(ToolbarButton.Hyperlink)
        StringAssert.Contains("hello <a href=""http://www.example.org/a"" title=""A tip"" target=""_blank"">world</a>", editor.DocumentHTML)
    End Sub

    <Test>
    Public Sub FindAndReplace_ReplacesTheTextButNotTheMarkup()
        editor.OpenFile(WriteFile("page.html", Page), Nothing).Wait()
        Click(ToolbarButton.FindAndReplace)
        Dim dialog As Form = Application.OpenForms.Cast(Of Form).First(Function(f) f.Name = "frmFindReplace")
        Find(Of TextBox)(dialog, "txtFindWhat").Text = "cat"
        Find(Of TextBox)(dialog, "txtReplaceWith").Text = "dog"
        Find(Of CheckBox)(dialog, "chkReplaceMatchCase").Checked = True

        Find(Of Button)(dialog, "btnFindNext").PerformClick()
        Assert.AreEqual("cat", Source().SelectedText)
        Assert.Greater(Source().SelectionStart, editor.DocumentHTML.IndexOf("class=""cat"""))

        WhenShown("MessageBoxForm", Sub(box) box.Close())
        Find(Of Button)(dialog, "btnReplaceAll").PerformClick()
        StringAssert.Contains("<p class=""cat"">a dog and a Cat</p>", editor.DocumentHTML)
    End Sub

    <Test>
    Public Sub TitleAndBody_AreWrittenIntoTheDocument()
        editor.OpenFile(WriteFile("page.html", "<html><body><p>text</p></body></html>"), Nothing).Wait()
        editor.DocumentTitle = "New & title"
        StringAssert.Contains("<head><title>New &amp; title</title></head>", editor.DocumentHTML)
        Assert.AreEqual("New & title", editor.DocumentTitle)

        editor.Body.BackColor = Color.FromArgb(255, 0, 0)
        editor.Body.LeftMargin = 12
        editor.Body.BackgroundWatermark = True
        Dim body As String = Regex.Match(editor.DocumentHTML, "<body[^>]*>").Value
        StringAssert.Contains("bgcolor=""#FF0000""", body)
        StringAssert.Contains("leftmargin=""12""", body)
        Assert.AreEqual(12, editor.Body.LeftMargin)
        Assert.AreEqual(Color.FromArgb(255, 0, 0).ToArgb, editor.Body.BackColor.ToArgb)
        editor.Body.BackgroundWatermark = False
        Assert.IsFalse(editor.Body.BackgroundWatermark)
        StringAssert.DoesNotContain("bgproperties", editor.DocumentHTML)
    End Sub

    <Test>
    Public Sub FormatHtml_IndentsByTheOptions_AndLeavesTheSourceAsReadWhenOff()
        Dim messy As String = "<HTML><BODY><DIV class=box><P>one<BR>two</P><IMG src=a.png></DIV><script>if(a){b();}</script></BODY></HTML>"
        editor.FormatHtmlOptions = New FormatHtmlOptions With {.IndentSpaces = 2}
        editor.OpenFile(WriteFile("messy.html", messy), Nothing).Wait()
        Dim lines As String() = editor.DocumentHTML.Split({vbCrLf}, StringSplitOptions.None)
        CollectionAssert.Contains(lines, "    <div class=""box"">")
        CollectionAssert.Contains(lines, "      <p>one")
        CollectionAssert.Contains(lines, "        <br />")
        CollectionAssert.Contains(lines, "        two</p>")
        CollectionAssert.Contains(lines, "      <img src=""a.png"" />")
        CollectionAssert.Contains(lines, "      if (a) {")
        CollectionAssert.Contains(lines, "        b();")

        editor.FormatHtmlCode = False
        editor.OpenFile(WriteFile("messy.html", messy), Nothing).Wait()
        Assert.AreEqual(messy, editor.DocumentHTML)
    End Sub

    <Test>
    Public Sub SaveAndSaveAs_WriteTheEditedDocument_AndSaveAsAnswersFalseForABadPath()
        Dim file As String = WriteFile("page.html", Page)
        editor.FormatHtmlCode = False
        editor.OpenFile(file, Nothing).Wait()
        editor.DocumentTitle = "Saved"
        Assert.AreEqual(file, Await_(editor.Save()))
        StringAssert.Contains("<title>Saved</title>", IO.File.ReadAllText(file))
        Assert.IsFalse(editor.IsChanged)

        Dim copy As String = Path.Combine(folder, "copy.html")
        Assert.IsTrue(editor.SaveAs(copy))
        Assert.AreEqual(copy, editor.DocumentUrl)
        Assert.AreEqual(IO.File.ReadAllText(file), IO.File.ReadAllText(copy))

        Assert.IsFalse(editor.SaveAs(Path.Combine(folder, "no-such-folder", "x.html")))
        Assert.AreEqual(copy, editor.DocumentUrl)
    End Sub

    <Test>
    Public Sub About_OpensFromItsButton_AndReportsTheEditorAsNotRegistered()
        Dim licenseText As String = Nothing
        Dim buyNowShown As Boolean
        WhenShown("frmAbout", Sub(dialog)
                                  licenseText = dialog.Controls.Find("lblLicense", True)(0).Text
                                  buyNowShown = dialog.Controls.Find("lblBuyNow", True)(0).Visible
                                  Find(Of Button)(dialog, "cmdOK").PerformClick()
                              End Sub)
        Click(ToolbarButton.About)
        Assert.IsFalse(editor.CheckRegister())
        Assert.IsNotNull(licenseText)
        Assert.AreNotEqual("This product is licensed.", licenseText)
        Assert.IsTrue(buyNowShown)
    End Sub

    <Test>
    Public Sub Dialogs_TakeTheirCaptionsFromTheLanguageFile()
        editor.LanguageConfig = WriteFile("lang.ini", "; captions" & vbCrLf & "[Other]" & vbCrLf & "Caption=Wrong" & vbCrLf & "[FindAndReplaceDlg]" & vbCrLf & "Caption = ""Suchen und Ersetzen""" & vbCrLf & "btnClose=Schliessen" & vbCrLf)
        Click(ToolbarButton.Search)
        Dim dialog As Form = Application.OpenForms.Cast(Of Form).First(Function(f) f.Name = "frmFindReplace")
        Assert.AreEqual("Suchen und Ersetzen", dialog.Text)
        Assert.AreEqual("Schliessen", Find(Of Button)(dialog, "btnClose").Text)
        Assert.AreEqual("Find Next", Find(Of Button)(dialog, "btnFindNext").Text)
    End Sub
End Class
