''' <summary>
''' Exports the text the caller hands over (TheStrObj) as a file named TheFileName to the cloud
''' CloudName, through ExportToCloud_Cls.Export.
''' </summary>
Public Class _CloudExportFilter

    Public Property TheStrObj As String
    Public Property TheFileName As String
    Public Property CloudName As ExportToCloud_Cls.CloudNameEnum

    Private Sub _CloudExportFilter_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        L_Cloud.Text = CloudName.ToString
        T_FileName.Text = TheFileName
    End Sub

    Private Async Sub B_Export_Click(sender As Object, e As EventArgs) Handles B_Export.Click
        If Await ExportText() Then Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub

    ''' <summary>
    ''' True when the cloud took the file; otherwise StatusLabel tells why.
    ''' </summary>
    Friend Async Function ExportText() As Task(Of Boolean)
        If String.IsNullOrWhiteSpace(T_FileName.Text) Then
            StatusLabel.Text = "Type a file name."
            Return False
        End If
        TheFileName = T_FileName.Text.Trim
        StatusLabel.Text = "Exporting..."
        B_Export.Enabled = False
        Dim report As New Progress(Of ReportStatus)(Sub(r)
                                                         ProgressBar1.Value = Math.Max(0, Math.Min(100, CInt(Val(r.ProgressPercentage))))
                                                         If Not String.IsNullOrEmpty(r.TextStatus) Then StatusLabel.Text = r.TextStatus
                                                     End Sub)
        Dim done As Boolean
        Try
            Using page As New IO.MemoryStream(System.Text.Encoding.UTF8.GetBytes(If(TheStrObj, String.Empty)))
                done = Await ExportToCloud_Cls.Export(page, TheFileName, CloudName, report, Threading.CancellationToken.None)
            End Using
        Catch ex As Exception
            StatusLabel.Text = ex.Message
            B_Export.Enabled = True
            Return False
        End Try
        B_Export.Enabled = True
        StatusLabel.Text = If(done, "Exported.", "Export failed.")
        Return done
    End Function

End Class
