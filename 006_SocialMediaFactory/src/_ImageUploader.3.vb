' Links the uploader's grid to cloud storage through ExportToCloud_Cls, with one popup to import
' images from a cloud and one to send the current row's image to a cloud. CloudListPanel fills
' both popups and stores each cloud's enum value in the panel's Tag. The click handlers read that
' Tag back to learn which cloud was picked. Imported images become byte-backed rows in
' DataGridView1, and a send reports its progress and outcome in StatusLabel. The file also saves
' the checkbox settings and, on cancel, stops every row's work before closing the form.
Imports RenneLin.Components

Partial Public Class _ImageUploader

    Private Async Sub ShowImageSizeToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CB_GetImageSize.Click
        Await FuncCore.SaveSetting(Enums.SettingsEnum.ShowImageSize, CB_GetImageSize.Checked)
        Await FuncCore.SaveSetting(Enums.SettingsEnum.ShortenEnabled, CB_Shorten.Checked)
    End Sub

    Private Async Sub B_Cancel_Click(sender As Object, e As EventArgs) Handles Button_close.Click
        For Each dg As DataGridViewImgUpRow In DataGridView1.Rows
            dg.cts.Cancel(True)
        Next
        FormFadeTransition.fadeOut(Me, FormFadeTransition.FadeSpeedEnum.Normal)
        ' Setting DialogResult closes a form shown as a dialog, so it comes after a one-second
        ' wait that follows the start of the fade; without the wait the form would close at once.
        Await Task.Delay(TimeSpan.FromSeconds(1))
        Me.DialogResult = DialogResult.Cancel
    End Sub

    ''' <summary>
    ''' Lists the clouds under the button; a click on one imports images from it (CL_Browse_Click).
    ''' </summary>
    Private Sub TSB_AddImageFromCloud_Click(sender As Object, e As EventArgs) Handles TSB_AddImageFromCloud.Click, AddImagesFromYourCloudToolStripMenuItem.Click
        Dim CloudMenu As New _CloudsList
        Dim Sh As New FreestyleContextMenuVB.PoperContainer(CloudMenu)
        With Sh
            .DropShadowEnabled = False
            .BackColor = Color.White
            .AutoClose = True
        End With
        ' A new popup, with one panel for each CloudNameEnum value, is built on every click, so a
        ' value added to the enum shows here with no other change.
        For Each CloudName As ExportToCloud_Cls.CloudNameEnum In [Enum].GetValues(GetType(ExportToCloud_Cls.CloudNameEnum))
            Dim CloudPanel As ExpandCollapsePanel = CloudListPanel(CloudName)
            ' The clicked panel is passed on as sender, and CL_Browse_Click reads the cloud from
            ' its Tag; the popup is closed first so it does not stay over the form during the
            ' import.
            AddHandler CloudPanel.Click, Sub(m, n)
                                             Sh.Close()
                                             Me.CL_Browse_Click(m, n)
                                         End Sub
            CloudMenu.FlowLayoutPanel1.Controls.Add(CloudPanel)
        Next
        Sh.Show(Me.TSB_AddImageFromCloud)
    End Sub

    ''' <summary>
    ''' Lists the clouds under the button; a click on one sends the current row's image there
    ''' (ExportToCloud_Cls.Export) and tells the outcome in the status line.
    ''' </summary>
    Private Sub B_SendToCloud_Click(sender As Object, e As EventArgs) Handles B_SendToCloud.Click
        ' The row is captured when the button is pressed, so the image sent is that row's even if
        ' the current cell moves before a cloud is chosen; CurrentCell must be set at this point.
        Dim SelectedRow As DataGridViewImgUpRow = DataGridView1.Rows(DataGridView1.CurrentCell.RowIndex)
        Dim AddCloudContextMenu As New _CloudsList
        Dim Sh As New FreestyleContextMenuVB.PoperContainer(AddCloudContextMenu)
        With Sh
            .DropShadowEnabled = False
            .BackColor = Color.White
            .AutoClose = True
        End With
        For Each CloudName As ExportToCloud_Cls.CloudNameEnum In [Enum].GetValues(GetType(ExportToCloud_Cls.CloudNameEnum))
            Dim CloudPanel As ExpandCollapsePanel = CloudListPanel(CloudName)
            ' The cloud comes from the clicked panel's Tag, which CloudListPanel set to the enum
            ' value.
            AddHandler CloudPanel.Click, Async Sub(m, n)
                                             Sh.Close()
                                             Await Me.SendRowToCloud(SelectedRow, CType(CType(m, Control).Tag, ExportToCloud_Cls.CloudNameEnum))
                                         End Sub
            AddCloudContextMenu.FlowLayoutPanel1.Controls.Add(CloudPanel)
        Next
        Sh.Show(Me.B_SendToCloud)
    End Sub

    ''' <summary>
    ''' Sends the row's image to the cloud under the row's file name; the status line tells whether
    ''' the cloud took it.
    ''' </summary>
    Friend Async Function SendRowToCloud(ImgRow As DataGridViewImgUpRow, Cloud As ExportToCloud_Cls.CloudNameEnum) As Task(Of Boolean)
        Me.ProgressIndicator1.Start()
        Dim Done As Boolean
        ' Reports are posted to the window's thread and may come after the end: those are dropped.
        Dim Ended As Boolean
        Try
            Dim ImageBytes As Byte() = Await StartIMGUploadCls.GetRowImageBytes(ImgRow)
            ' The Progress is created here, on the window's thread, so its callback runs there and
            ' may write StatusLabel; a report of 40 shows as "Sending [a.png] to [cloud]: 40%".
            Dim Progress As New Progress(Of ReportStatus)(Sub(r)
                                                              If Ended Then Exit Sub
                                                              FuncCore.Status(Me.StatusLabel)
                                                              Me.StatusLabel.Text = String.Format("Sending [{0}] to [{1}]: {2}%", ImgRow._ImageName, Cloud, r.ProgressPercentage)
                                                          End Sub)
            ' Only the bare file name goes to the cloud, so a row named "sub/a.png" is sent as
            ' "a.png".
            Done = Await ExportToCloud_Cls.Export(New IO.MemoryStream(ImageBytes), IO.Path.GetFileName(ImgRow._ImageName), Cloud, Progress, ImgRow._Token)
        Catch ex As Exception
            Done = False
        End Try
        ' Ended is set before the final text is written, so progress reports still queued on the
        ' window's thread cannot overwrite the result.
        Ended = True
        Me.ProgressIndicator1.Stop()
        FuncCore.Status(Me.StatusLabel)
        Me.StatusLabel.Text = String.Format(If(Done, "Image [{0}] sent to [{1}]", "Image [{0}] not sent to [{1}]"), ImgRow._ImageName, Cloud)
        Return Done
    End Function

    ''' <summary>
    ''' One entry of a cloud list: the cloud's icon and name, its enum value in Tag.
    ''' </summary>
    Private Function CloudListPanel(CloudName As ExportToCloud_Cls.CloudNameEnum) As ExpandCollapsePanel
        Dim CloudPanel As New ExpandCollapsePanel
        With CloudPanel
            .BackColor = Color.White
            .BackgroundGradientColor1 = Color.White
            .BackgroundGradientColor2 = Color.White
            .BorderColor = Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(252, Byte), Integer))
            .BorderWidth = 1
            .Expanded = False
            .Expander = False
            .HeaderBackColor = Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(254, Byte), Integer))
            .HeaderHasBackColor = True
            .HeaderFont = New Font("Microsoft Sans Serif", 8.25!)
            .HeaderHotIcon = My.Resources.Resources.forwardbutton_16
            .HeaderIcon = ExportToCloud_Cls.GetIcon(CloudName, ExportToCloud_Cls.IconSizeEnum.S16)
            .HeaderText = CloudName.ToString
            .HeaderTextColor = Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(213, Byte), Integer))
            .RoundCornerRadius = 9
            .RoundCornerType = RenneLin.Panel.ExpandCollapsePanel.RoundRectTypes.Top
            .Cursor = Cursors.Hand
            .Size = New System.Drawing.Size(140, 25)
            ' Both click handlers cast this Tag back to CloudNameEnum, so it must stay the enum
            ' value.
            .Tag = CloudName
        End With
        Return CloudPanel
    End Function

    ''' <summary>
    ''' Runs as the Click handler of a cloud panel built in TSB_AddImageFromCloud_Click; sender must
    ''' be that panel, because its Tag names the cloud to import from.
    ''' </summary>
    Private Async Sub CL_Browse_Click(ByVal sender As Object, e As EventArgs)
        ' When Import returns Nothing, no row is added, but DialogResult below is still set to OK.
        Dim CloudImages As List(Of _CloudExplorer.TheCloudImage) = Await ExportToCloud_Cls.Import(CType(CType(sender, Control).Tag, ExportToCloud_Cls.CloudNameEnum), _CloudExplorer.GetOnlyTypes.Images)
        If CloudImages IsNot Nothing Then
            For Each Fimg As _CloudExplorer.TheCloudImage In CloudImages
                Dim imgBytes As Byte() = Functions.FuncCore.StreamToBytes(Fimg.ImageStream)
                ' Each image becomes a Bytes-type row, and its extension comes from the cloud
                ' name: "photo.jpg" gives ".jpg", and a name without a dot gives an empty
                ' extension.
                Me.DataGridView1.Rows.Add(New DataGridViewImgUpRow(imgBytes, Enums.ImagePathTypeEnum.Bytes, ReadOnlySettings.RO_Seting.ImageServers, Fimg.ImageName, System.IO.Path.GetExtension(Fimg.ImageName), False, Me.CB_GetImageSize.Checked))
                ' Selection is cleared after every add, so none of the new rows is left selected.
                Me.DataGridView1.ClearSelection()
            Next
        End If
        ' This closes the form when it is shown as a dialog, which ends the picker once the rows
        ' are in.
        Me.DialogResult = DialogResult.OK
    End Sub

End Class
