Imports RenneLin.Components

Public Class _ImageUploader

    Private Async Sub ShowImageSizeToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ShowImageSizeToolStripMenuItem.Click
        Await FuncCore.SaveSetting(Enums.SettingsEnum.ShowImageSize, CB_GetImageSize.Checked)
        Await FuncCore.SaveSetting(Enums.SettingsEnum.ShortenEnabled, CB_Shorten.Checked)
    End Sub

    ''' <summary>
    ''' Cancels every row's pending upload before the dialog starts to close.
    ''' </summary>
    Private Async Sub B_Cancel_Click(sender As Object, e As EventArgs) Handles B_Cancel.Click
        For Each dg As DataGridViewImgUpRow In DataGridView1.Rows
            dg.cts.Cancel(True)
        Next
        FormFadeTransition.fadeOut(Me, FormFadeTransition.FadeSpeedEnum.Normal)
        ' Setting DialogResult closes the dialog, so this one-second wait lets the fade-out play
        ' first.
        Await Task.Delay(TimeSpan.FromSeconds(1))
        Me.DialogResult = DialogResult.Cancel
    End Sub

    Private Sub DataGridView1_DragDrop(sender As Object, e As DragEventArgs) Handles DataGridView1.DragDrop
        Me.CL_Browse_Click(Me.CL_Browse, e)
    End Sub

    Private Async Sub CL_Browse_Click(ByVal sender As Object, e As EventArgs) Handles CL_Browse.Click
        ' The sender's Tag must hold a CloudNameEnum, since it picks which cloud to import from.
        Dim CloudImages As List(Of _CloudExplorer.TheCloudImage) = Await ExportToCloud_Cls.Import(CType(CType(sender, Control).Tag, ExportToCloud_Cls.CloudNameEnum), _CloudExplorer.GetOnlyTypes.Images)
        If CloudImages IsNot Nothing Then
            For Each Fimg As _CloudExplorer.TheCloudImage In CloudImages
                ' Each cloud image is read fully into bytes and added as a Bytes row, with the
                ' extension taken from its name.
                Dim imgBytes As Byte() = Functions.FuncCore.StreamToBytes(Fimg.ImageStream)
                Me.DataGridView1.Rows.Add(New DataGridViewImgUpRow(imgBytes, Enums.ImagePathTypeEnum.Bytes, ReadOnlySettings.RO_Seting.ImageServers, Fimg.ImageName, System.IO.Path.GetExtension(Fimg.ImageName), False, Me.CB_GetImageSize.Checked))
                Me.DataGridView1.ClearSelection()
            Next
        End If
        Me.DialogResult = DialogResult.OK
    End Sub

End Class
