Imports System.Reflection
Imports TorriTra.Media
Imports TorriTra.Media.ThumbSheetCreator

''' <summary>The ThumbSheet Creator's jobs: sheets from the command line, from files dropped on its
''' window, settings kept for the next start, and its help.</summary>
<TestFixture>
Public Class ThumbSheetTests
    Const Exe = "ThumbSheetCreator.exe"
    ' A background no testsrc picture holds, so every other pixel on a sheet belongs to a thumbnail.
    Shared ReadOnly Ground As Color = ColorTranslator.FromHtml("#3C7A1E")
    Private folder As String

    ''' <summary>The options file the program keeps next to itself (the copy beside the tests).</summary>
    Private Shared ReadOnly Property IniFile As String
        Get
            Return Path.Combine(BinFolder, "ThumbSheetCreator.ini")
        End Get
    End Property

    <SetUp>
    Public Sub MakeFolder()
        folder = NewFolder()
        File.Delete(IniFile)
    End Sub

    <TearDown>
    Public Sub RemoveFolder()
        Directory.Delete(folder, True)
        File.Delete(IniFile)
    End Sub

    ''' <summary>Counts the thumbnails along the bottom row and down the first column (160x120 videos).</summary>
    Private Shared Sub AssertSheet(file As String, columns As Integer, rows As Integer, margin As Integer, thumbWidth As Integer)
        Assert.IsTrue(IO.File.Exists(file), file)
        Using sheet As New Bitmap(file)
            Dim thumbHeight = thumbWidth * 120 \ 160
            Assert.AreEqual(columns, CountRuns(sheet, Ground, True, sheet.Height - margin - thumbHeight \ 2, thumbWidth * 8 \ 10), "columns")
            Assert.AreEqual(rows, CountRuns(sheet, Ground, False, margin + thumbWidth \ 2, thumbHeight * 8 \ 10), "rows")
        End Using
    End Sub

    <Test>
    Public Sub CommandLineWritesOneSheetPerVideoWithTheAskedColumnsAndRows()
        Dim a = MakeVideo(folder, "a.mp4", 4), b = MakeVideo(folder, "b.mp4", 3)
        Dim look = Path.Combine(folder, "look.ini")
        File.WriteAllText(look, "BackgroundColor=#3C7A1E" & vbLf)

        Dim r = RunProgram(Exe, "/V=" & look, "/A=1", "/X=1", "/C=3", "/R=2", "/W=80", "/M=4", "/I=3", a, b)

        Assert.AreEqual(0, r.ExitCode, r.Errors)
        AssertSheet(Path.Combine(folder, "a.png"), 3, 2, 4, 80)
        AssertSheet(Path.Combine(folder, "b.png"), 3, 2, 4, 80)
    End Sub

    <Test>
    Public Sub FilesDroppedOnTheWindowAreMadeIntoSheets()
        Dim a = MakeVideo(folder, "a.mp4", 3), b = MakeVideo(folder, "b.mp4", 4)
        Dim options As New SheetOptions() With {.AutoOutputFilename = True, .ThumbColumns = 2, .ThumbRows = 3,
            .ThumbWidth = 80, .Margin = 4, .BackgroundColor = Ground}
        options.SetImageFortmat("3")
        Dim drop As New DataObject(DataFormats.FileDrop, New String() {a, b})

        Using form As New MainForm(options)
            form.Show()
            Dim enter As New DragEventArgs(drop, 0, 0, 0, DragDropEffects.All, DragDropEffects.None)
            CallPrivate(form, "Form1_DragEnter", form, enter)
            Assert.AreEqual(DragDropEffects.Move, enter.Effect)
            CallPrivate(form, "Form1_DragDrop", form, New DragEventArgs(drop, 0, 0, 0, DragDropEffects.All, DragDropEffects.Move))

            ' While it works, a further drop is refused.
            Dim during As New DragEventArgs(drop, 0, 0, 0, DragDropEffects.All, DragDropEffects.None)
            CallPrivate(form, "Form1_DragEnter", form, during)
            Assert.AreEqual(DragDropEffects.None, during.Effect)

            WaitFor(Function() Not CBool(GetPrivate(form, "_working")))
        End Using
        AssertSheet(Path.Combine(folder, "a.png"), 2, 3, 4, 80)
        AssertSheet(Path.Combine(folder, "b.png"), 2, 3, 4, 80)
    End Sub

    <Test>
    Public Sub SettingsSavedInTheDialogAreReadAtTheNextStart()
        Dim a = MakeVideo(folder, "a.mp4", 3)
        Using form As New MainForm(New SheetOptions()), timer As New Timer() With {.Interval = 100}
            AddHandler timer.Tick,
                Sub()
                    Dim dialog = Application.OpenForms.OfType(Of SheetOptionsForm)().FirstOrDefault()
                    If dialog Is Nothing Then Return
                    timer.Stop()
                    CType(GetPrivate(dialog, "optCols"), NumericUpDown).Value = 2
                    CType(GetPrivate(dialog, "optRows"), NumericUpDown).Value = 3
                    CType(GetPrivate(dialog, "optWidth"), NumericUpDown).Value = 80
                    CType(GetPrivate(dialog, "optMargin"), NumericUpDown).Value = 4
                    CType(GetPrivate(dialog, "optOutputFormat"), ComboBox).SelectedIndex = 3
                    CType(GetPrivate(dialog, "optAutoOutputFilename"), CheckBox).Checked = True
                    CType(GetPrivate(dialog, "optAutoClose"), CheckBox).Checked = True
                    CType(GetPrivate(dialog, "colBackground"), Panel).BackColor = Ground
                    CType(GetPrivate(dialog, "btnOK"), Button).PerformClick()
                End Sub
            form.Show()
            timer.Start()
            CallPrivate(form, "btnSettings_Click", form, EventArgs.Empty)
        End Using
        Assert.IsTrue(File.Exists(IniFile), "the settings were not saved")

        ' The next start takes columns, rows, format, naming and closing from the saved file.
        Dim r = RunProgram(Exe, a)

        Assert.AreEqual(0, r.ExitCode, r.Errors)
        AssertSheet(Path.Combine(folder, "a.png"), 2, 3, 4, 80)
    End Sub

    <Test>
    Public Sub HelpSwitchShowsTheHelpInsteadOfTheWindow()
        StringAssert.Contains("/C=N    Sets the number of thumbnail columns", ShowsHelp("/?"))
    End Sub

    <Test>
    Public Sub AnUnknownSwitchShowsTheHelpAndMakesNoSheet()
        Dim a = MakeVideo(folder, "a.mp4", 3)
        StringAssert.Contains("Usage:", ShowsHelp("/A=1", "/X=1", "/Z=1", a))
        Assert.IsFalse(File.Exists(Path.ChangeExtension(a, ".jpg")))
    End Sub

    ''' <summary>Runs the program's Main with the switches; reads and closes the help box it shows.</summary>
    Private Shared Function ShowsHelp(ParamArray args As String()) As String
        Dim text As String = Nothing, windows As String = Nothing
        Using timer As New Timer() With {.Interval = 100}
            AddHandler timer.Tick,
                Sub()
                    Dim box = Application.OpenForms.Cast(Of Form)().FirstOrDefault(Function(f) f.Text = "ThumbSheet Creator")
                    If box Is Nothing Then Return
                    timer.Stop()
                    windows = String.Join(",", Application.OpenForms.Cast(Of Form)().Select(Function(f) f.GetType().Name))
                    text = box.Controls.OfType(Of Label)().Single().Text
                    box.Controls.OfType(Of Panel)().Single().Controls.OfType(Of Button)().Single().PerformClick()
                End Sub
            timer.Start()
            Dim program = GetType(MainForm).Assembly.GetType("TorriTra.Media.ThumbSheetCreator.Program")
            program.GetMethod("Main", BindingFlags.NonPublic Or BindingFlags.Static).Invoke(Nothing, New Object() {args})
        End Using
        Assert.AreEqual("Form", windows, "only the help box is open")
        Return text
    End Function

End Class
