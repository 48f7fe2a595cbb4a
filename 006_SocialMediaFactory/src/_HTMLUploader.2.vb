' Loads a page into the HTML editor of the uploader form, either from a local .html/.htm file
' picked in a dialog or from text files imported from a cloud service. Both handlers are Async
' Sub, so callers cannot await them.
Imports System.IO
Imports PrireLor.FileFolderDialogs

Partial Public Class _HTMLUploader
    Inherits Form

#Region "Open"
    ''' <summary>
    ''' The status label and progress indicator bracket the awaited load, showing "Opening..." first
    ''' and then the success text.
    ''' </summary>
    Private Async Sub OpenHtmlFile()
        Dim dg = New VistaOpenFileDialog
        dg.Filter = "HTML Files|*.html;*.htm;"
        dg.Title = "Open html file"
        With dg
            If .ShowDialog <> DialogResult.OK OrElse dg Is String.Empty Then Exit Sub
            Status(StatusLabel)
            StatusLabel.Text = "Opening..."
            ProgressIndicator1.Start()
            Await dodo(.FileName)
            Status(StatusLabel)
            StatusLabel.Text = "Page loaded successfully"
            ProgressIndicator1.Stop()
        End With
    End Sub

#End Region

    ''' <summary>
    ''' cloudButton.Tag must hold an integer that maps to a CloudNameEnum member, and only text-type
    ''' files are requested.
    ''' </summary>
    Private Async Sub ImportFromCloud(importDialog As Form, cloudButton As Control)

        Dim cloudFiles = Await ExportToCloud_Cls.Import(CType(CInt(cloudButton.Tag), ExportToCloud_Cls.CloudNameEnum), _CloudExplorer.GetOnlyTypes.Txts)

        If cloudFiles IsNot Nothing Then
            ' Each file replaces the editor contents in turn, so with several files the last one
            ' stays shown, along with its URL and title.
            For Each file As _CloudExplorer.TheCloudImage In cloudFiles
                PrireLorHtmlEditor1.OpenStream(DirectCast(file.ImageStream, MemoryStream), Nothing)
                TSL_PagePath.Text = PrireLorHtmlEditor1.DocumentUrl
                TST_PageTitel.Text = PrireLorHtmlEditor1.DocumentTitle
            Next
        End If

        ' Setting DialogResult closes a modal dialog, and this runs whether or not any files came
        ' back.
        importDialog.DialogResult = DialogResult.OK

    End Sub

End Class
