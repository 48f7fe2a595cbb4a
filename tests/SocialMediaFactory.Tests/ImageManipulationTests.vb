Imports System.Drawing
Imports System.Drawing.Imaging
Imports System.IO
Imports System.Reflection
Imports SQLite

<TestFixture, Apartment(Threading.ApartmentState.STA)>
Public Class ImageManipulationTests

    ''' <summary>
    ''' The program's settings reads leave pooled SQLite connections open; they are closed before
    ''' the test process ends, as a closing program's would be.
    ''' </summary>
    <OneTimeTearDown>
    Public Sub CloseSettingsConnections()
        SQLiteAsyncConnection.ResetPool()
    End Sub

    <SetUp>
    Public Sub AllEffectsOff()
        SQLiteAsyncConnection.ResetPool()
        Using db As New SQLiteConnection(SettingModule.SettingsFile("ImageManipulation.db3"), True)
            db.CreateTable(Of ImageManipulationCls)()
            db.InsertOrReplace(New ImageManipulationCls With {.ID = 1})
        End Using
    End Sub

    ''' <summary>
    ''' Clicks the colour button of box; the colour dialog then answers OK with picked, or Cancel
    ''' when picked is Nothing.
    ''' </summary>
    Private Shared Sub PickColor(form As _ImageManipulation, box As TextboxButton, picked As Color?)
        If picked.HasValue Then form.ColorPicker.Color = picked.Value
        Dim timer As New Timer With {.Interval = 50}
        AddHandler timer.Tick, Sub()
                                   Dim dialog = Application.OpenForms.Cast(Of Form)().LastOrDefault(Function(f) f.Visible AndAlso f.GetType().Name = "DialogForm")
                                   If dialog Is Nothing Then Return
                                   timer.Stop()
                                   Dim answer = If(picked.HasValue, "OK", "Cancel")
                                   AllControls(dialog).OfType(Of Button)().First(Function(b) b.Text = answer).PerformClick()
                               End Sub
        timer.Start()
        Dim button As Control = box.Controls.Cast(Of Control)().First(Function(c) c.GetType().Name = "ButtonPart")
        GetType(Control).GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(button, {EventArgs.Empty})
        timer.Dispose()
    End Sub

    Private Shared Iterator Function AllControls(parent As Control) As IEnumerable(Of Control)
        For Each c As Control In parent.Controls
            Yield c
            For Each child In AllControls(c)
                Yield child
            Next
        Next
    End Function

    <Test>
    Public Sub EffectsWithColoursPickedThroughTheButtons_AreKeptWhenTheFormIsClosedAndOpenedAgain()
        If StartupForm Is Nothing Then StartupForm = New MainWindow()
        Using uploader As New _ImageUploader()
            uploader.Show()
            Dim opened As _ImageManipulation = Nothing
            Dim timer As New Timer With {.Interval = 50}
            AddHandler timer.Tick, Sub()
                                       Dim form = Application.OpenForms.OfType(Of _ImageManipulation)().FirstOrDefault(Function(f) f.Visible)
                                       If form Is Nothing Then Return
                                       ' The dialog's own message loop is running from the tick after it shows.
                                       If opened Is Nothing Then opened = form : Return
                                       timer.Stop()
                                       form.K_Tint.Checked = True
                                       PickColor(form, form.T_Tint_ColorRGB, Color.FromArgb(255, 0, 0))
                                       form.K_ReplaceColor.Checked = True
                                       PickColor(form, form.T_ReplaceColor_OldColorRGB, Color.FromArgb(255, 255, 255))
                                       PickColor(form, form.T_ReplaceColor_NewColorRGB, Color.FromArgb(0, 0, 255))
                                       form.K_Vignette.Checked = True
                                       PickColor(form, form.T_Vignette_ColorRGB, Color.FromArgb(0, 0, 0))
                                       form.T_Watermark_FontColor.Text = "9,9,9"
                                       PickColor(form, form.T_Watermark_FontColor, Nothing)
                                       form.Button_close.PerformClick()
                                   End Sub
            timer.Start()
            uploader.TSB_ManipulationSettings.PerformClick()
            timer.Dispose()
            Assert.IsNotNull(opened, "the uploader's settings button opens the form")
        End Using

        Using form As New _ImageManipulation
            form.Show()
            Assert.IsTrue(form.K_Tint.Checked AndAlso form.K_ReplaceColor.Checked AndAlso form.K_Vignette.Checked)
            Assert.IsFalse(form.K_Flip.Checked)
            Assert.AreEqual("255,0,0", form.T_Tint_ColorRGB.Text)
            Assert.AreEqual("255,255,255", form.T_ReplaceColor_OldColorRGB.Text)
            Assert.AreEqual("0,0,255", form.T_ReplaceColor_NewColorRGB.Text)
            Assert.AreEqual("0,0,0", form.T_Vignette_ColorRGB.Text)
            Assert.AreEqual("9,9,9", form.T_Watermark_FontColor.Text, "a cancelled pick leaves the box as it was")
            form.Close()
        End Using
    End Sub

    Private Shared Function Png(width As Integer, height As Integer, fill As Color) As Byte()
        Using bmp As New Bitmap(width, height)
            Using g = Graphics.FromImage(bmp)
                g.Clear(fill)
            End Using
            Using ms As New MemoryStream
                bmp.Save(ms, ImageFormat.Png)
                Return ms.ToArray()
            End Using
        End Using
    End Function

    <Test>
    Public Sub StartManipulation_AppliesEachStoredEffectToTheImagesOfTheRows()
        Using form As New _ImageManipulation
            form.Show()
            form.K_ReplaceColor.Checked = True
            form.T_ReplaceColor_OldColorRGB.Text = "255,255,255"
            form.T_ReplaceColor_NewColorRGB.Text = "0,0,255"
            form.K_Vignette.Checked = True
            form.T_Vignette_ColorRGB.Text = "0,0,0"
            form.K_Flip.Checked = True
            form.K_Format.Checked = True
            form.CBox_Formats.SelectedItem = "Bitmap"
            form.Close()
        End Using

        Dim file1 As String = Path.Combine(Path.GetTempPath(), "manipulate-1.png")
        File.WriteAllBytes(file1, Png(60, 40, Color.White))
        Dim rows As New List(Of DataGridViewImgUpRow) From {
            New DataGridViewImgUpRow(file1, Enums.ImagePathTypeEnum.Local, Enums.ImagesUploadServersEnum.Imgur, "manipulate-1.png", ".png", False, False),
            New DataGridViewImgUpRow(Png(30, 50, Color.FromArgb(0, 200, 0)), Enums.ImagePathTypeEnum.Bytes, Enums.ImagesUploadServersEnum.Imgur, "green.png", ".png", False, False)}
        For Each row In rows
            Dim running = _ImageManipulation.StartManipulation(row)
            While Not running.IsCompleted
                Application.DoEvents()
            End While
            running.Wait()
        Next

        For Each row In rows
            Assert.AreEqual(Enums.ImagePathTypeEnum.Bytes, row._ImagePathType)
            Assert.IsTrue(row._IsManipulationApplied)
            Dim bytes = CType(row._ImagePath, Byte())
            Assert.AreEqual("BM", System.Text.Encoding.ASCII.GetString(bytes, 0, 2), "saved in the picked format")
        Next
        Using white As New Bitmap(New MemoryStream(CType(rows(0)._ImagePath, Byte())))
            Assert.AreEqual(New Size(60, 40), white.Size)
            Dim middle = white.GetPixel(30, 20)
            Assert.That(middle.B, [Is].GreaterThan(200), "white replaced by blue: " & middle.ToString())
            Assert.That(middle.R, [Is].LessThan(60), "white replaced by blue: " & middle.ToString())
            Assert.That(white.GetPixel(0, 0).B, [Is].LessThan(middle.B - 40), "the vignette darkens the corners")
        End Using
        Using green As New Bitmap(New MemoryStream(CType(rows(1)._ImagePath, Byte())))
            Dim middle = green.GetPixel(15, 25)
            Assert.That(middle.G, [Is].GreaterThan(150), "green is not white, so it stays: " & middle.ToString())
            Assert.That(green.GetPixel(0, 49).G, [Is].LessThan(middle.G - 40), "the vignette darkens the corners")
        End Using
    End Sub

    <Test>
    Public Sub ColourBoxes_HoldRedGreenBlue_AndEmptyOrUnknownSettingsFallBack()
        Assert.AreEqual("12,34,56", _ImageManipulation.ColorToText(Color.FromArgb(12, 34, 56)))
        Assert.AreEqual(Color.FromArgb(12, 34, 56).ToArgb(), _ImageManipulation.TextToColor(" 12, 34 ,56", Color.Empty).ToArgb())
        Assert.AreEqual(Color.FromArgb(128, 1, 2, 3), _ImageManipulation.TextToColor("128,1,2,3", Color.Empty))
        Assert.AreEqual(Color.FromArgb(0, 0, 255).ToArgb(), _ImageManipulation.TextToColor("#0000FF", Color.Empty).ToArgb())
        Assert.AreEqual(Color.Olive, _ImageManipulation.TextToColor("", Color.Olive))
        Assert.AreEqual(7, _ImageManipulation.ToInt("", 7))
        Assert.AreEqual(7, _ImageManipulation.ToInt("seven", 7))
        Assert.AreEqual(3, _ImageManipulation.ToInt("2.6", 7))
    End Sub

End Class
