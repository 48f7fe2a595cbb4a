' Turns each non-empty line of the URL text box into a row in the flow panel, and GetLines reads
' those rows back as a display-name-to-URL map. Every text edit rebuilds all rows.
Imports ISisFunctions

Class _AddUrls
    Public ReadOnly Property GetLines As Dictionary(Of String, String)
        Get
            Dim rs As New Dictionary(Of String, String)
            ' Each panel control is cast to UrlComponent, so any other control type there would
            ' throw.
            For Each u As UrlComponent In FlowLayoutPanel1.Controls
                ' Add throws on duplicate keys, so two lines with the same display name fail here.
                rs.Add(u.TheFileName, u.TheFileUrl)
            Next

            Return rs
        End Get
    End Property

    Private Sub _AddUrls_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Icon = StartupForm.Icon

        Dim titleDrag As New DragControl With {.TargetControl = P_TITLE, .MaximiseOnDoubleClick = False}
        Dim labelDrag As New DragControl With {.TargetControl = L_apptitle, .MaximiseOnDoubleClick = False}

        AnimatorSplitter1.ToggleState()

    End Sub

    Private Sub T_UrlsLines_TextChanged(sender As Object, e As EventArgs) Handles T_UrlsLines.TextChanged
        ' Clearing first keeps rows from piling up on each keystroke.
        Controlz.ClearAllControls(FlowLayoutPanel1)


        T_UrlsLines.Lines.ToList.ForEach(Sub(x)
                                             If Not String.IsNullOrEmpty(x) Then
                                                 ' File names over 30 characters become the last 30
                                                 ' characters of the whole line.
                                                 Dim t As String = If(System.IO.Path.GetFileName(x).Length > 30, x.Substring(x.Length - 30, 30), System.IO.Path.GetFileName(x))
                                                 FlowLayoutPanel1.Controls.Add(New UrlComponent With {.TheFileName = t, .TheFileUrl = x})
                                             End If
                                         End Sub)

    End Sub

End Class
