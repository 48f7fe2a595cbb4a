''' <summary>
''' Asks which pages of a PDF file become images, at what resolution and in which image type; the
''' image uploader renders them.
''' </summary>
Public Class _ExtractImagesFromPDF
    Inherits Form

    Friend WithEvents FileInput_pdfPath As New TextBox With {.Location = New Point(12, 12), .Width = 300}
    Friend WithEvents B_Browse As New Button With {.Text = "...", .Location = New Point(318, 10), .Width = 40}
    Friend WithEvents CBox_ImgExt As New ComboBox With {.DropDownStyle = ComboBoxStyle.DropDownList, .Location = New Point(12, 44), .Width = 100}
    Friend WithEvents CBox_DPI As New ComboBox With {.Location = New Point(120, 44), .Width = 80}
    Friend WithEvents RB_AllPages As New RadioButton With {.Text = "All pages", .Location = New Point(12, 76), .Checked = True}
    Friend WithEvents T_AllPages As New TextBox With {.Location = New Point(120, 76), .Width = 60, .ReadOnly = True}
    Friend WithEvents RB_SpecificPage As New RadioButton With {.Text = "Page", .Location = New Point(12, 104)}
    Friend WithEvents T_SpecificPage As New TextBox With {.Location = New Point(120, 104), .Width = 60}
    Friend WithEvents RB_SpecificPageS As New RadioButton With {.Text = "Pages", .Location = New Point(12, 132)}
    Friend WithEvents T_FromPage As New TextBox With {.Location = New Point(120, 132), .Width = 60}
    Friend WithEvents T_ToPage As New TextBox With {.Location = New Point(190, 132), .Width = 60}
    Friend WithEvents B_OK As New Button With {.Text = "OK", .DialogResult = DialogResult.OK, .Location = New Point(200, 168)}
    Friend WithEvents B_Cancel As New Button With {.Text = "Cancel", .DialogResult = DialogResult.Cancel, .Location = New Point(284, 168)}

    Public Sub New()
        Text = "Extract images from PDF"
        ClientSize = New Size(370, 204)
        FormBorderStyle = FormBorderStyle.FixedDialog
        StartPosition = FormStartPosition.CenterParent
        ' Places as ImageExtToImageFormat reads them.
        CBox_ImgExt.Items.AddRange({"JPG", "PNG", "BMP", "GIF", "TIFF"})
        CBox_ImgExt.SelectedIndex = 1
        CBox_DPI.Items.AddRange({"72", "96", "150", "300"})
        CBox_DPI.Text = "96"
        Controls.AddRange({FileInput_pdfPath, B_Browse, CBox_ImgExt, CBox_DPI, RB_AllPages, T_AllPages, RB_SpecificPage, T_SpecificPage,
                           RB_SpecificPageS, T_FromPage, T_ToPage, B_OK, B_Cancel})
        AcceptButton = B_OK
        CancelButton = B_Cancel
    End Sub

    Private Sub B_Browse_Click(sender As Object, e As EventArgs) Handles B_Browse.Click
        Using open As New PrireLor.FileFolderDialogs.VistaOpenFileDialog With {.Filter = "PDF Files|*.pdf", .Title = "Select PDF"}
            If open.ShowDialog(Me) = DialogResult.OK Then FileInput_pdfPath.Text = open.FileName
        End Using
    End Sub

End Class
