' Sends a PDF grid row to the upload routine for the server named in its Col_servers cell.
Imports CalneLinNotifications
Imports SQLiteEasy
Partial Public Class StartPDFUploadCls
    Public Shared Async Sub StartUploadingPDF(dgv_PDF As DataGridViewRow)
        ' Enum.Parse throws if the cell text names no enum member.
        Select Case CType([Enum].Parse(GetType(Enums.PDFUploadServersEnum), dgv_PDF.Cells.Item("Col_servers").Value), Enums.PDFUploadServersEnum)
            Case Enums.PDFUploadServersEnum.PDFhost
                Await PDFhost_Cls.Upload_PDFhost(dgv_PDF)
            Case Enums.PDFUploadServersEnum.DocDroid
                Await DocDroid_Cls.Upload_DocDroid(dgv_PDF)
        End Select
    End Sub

End Class
