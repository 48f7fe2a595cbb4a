' Builds an HTML anchor from the URL, screen tip and target fields and inserts it into the editor
' given to SetHtmlEditor. SetHtmlEditor must run before the form loads, because Load reads the
' editor's language config and OK reads its selection. Browse turns a chosen local path into a
' file URL. OK checks the URL, adds a scheme where needed, maps the frame choice to a target and
' closes the dialog.
Imports WYSIWYG.HtmlEditorControl

Namespace ns5
Partial Friend Class frmInsertHyperlink

    ''' <summary>
    ''' Load and OK both use this field without a null check, so it must be assigned before the
    ''' dialog is shown.
    ''' </summary>
    Private editor As MstHtmlEditor

    Public Sub SetHtmlEditor(htmlEditor As MstHtmlEditor)
        editor = htmlEditor
    End Sub


    ''' <summary>
    ''' Picks a local file as the link target.
    ''' </summary>
    Private Sub btnBrowse_Click(sender As Object, e As EventArgs) Handles btnBrowse.Click
        Using openFile As New OpenFileDialog With {.Filter = "All Files|*.*"}
            If openFile.ShowDialog(Me) = DialogResult.OK Then
                cboType.SelectedItem = "file:"
                txtURL.Text = "file:///" & Replace(openFile.FileName, "\", "/")
            End If
        End Using
    End Sub

    ''' <summary>
    ''' Inserts a link to the URL around the selection (or around the URL itself when nothing is
    ''' selected). A URL without a scheme gets the one chosen in Type. With no URL the dialog stays
    ''' open.
    ''' </summary>
    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        Dim url As String = txtURL.Text.Trim
        If url = "" Then
            txtURL.Focus()
            Return
        End If
        Dim scheme As String = CStr(cboType.SelectedItem)
        If scheme IsNot Nothing AndAlso scheme <> "other" AndAlso Not url.Contains(":") Then
            url = scheme & If(scheme = "mailto:", "", "//") & url
        End If
        ' The target setting box wins over the target frame list.
        Dim target As String = txtTargetSetting.Text.Trim
        If target = "" Then
            ' These indexes follow the order of the items added in Load. Index 0 (None) or no
            ' selection leaves the target empty.
            Select Case cboTargetFrame.SelectedIndex
                Case 1 : target = "_self"
                Case 2 : target = "_top"
                Case 3 : target = "_blank"
                Case 4 : target = "_parent"
            End Select
        End If
        Dim content As String = editor.SelectionOuterHtml
        ' When nothing is selected, the encoded URL itself becomes the link text.
        If String.IsNullOrEmpty(content) Then content = Net.WebUtility.HtmlEncode(url)
        Dim link As String = "<a href=""" & Net.WebUtility.HtmlEncode(url) & """"
        If txtScreenTip.Text.Trim <> "" Then link &= " title=""" & Net.WebUtility.HtmlEncode(txtScreenTip.Text.Trim) & """"
        If target <> "" Then link &= " target=""" & target & """"
        editor.InsertHtml(link & ">" & content & "</a>")
        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

    Private Sub frmInsertHyperlink_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        cboTargetFrame.Items.Clear()
        ' Each label comes from the language config under InsertHyperlinkDlg, with the English
        ' text as fallback. The order must match the Select Case in btnOK_Click.
        cboTargetFrame.Items.Add(HtmlEditor.Dialogs.NativeIni.sFormatString("InsertHyperlinkDlg", "None", "None", editor.LanguageConfig))
        cboTargetFrame.Items.Add(HtmlEditor.Dialogs.NativeIni.sFormatString("InsertHyperlinkDlg", "SameFrame", "Same Frame", editor.LanguageConfig))
        cboTargetFrame.Items.Add(HtmlEditor.Dialogs.NativeIni.sFormatString("InsertHyperlinkDlg", "WholePage", "Whole Page", editor.LanguageConfig))
        cboTargetFrame.Items.Add(HtmlEditor.Dialogs.NativeIni.sFormatString("InsertHyperlinkDlg", "NewWindow", "New Window", editor.LanguageConfig))
        cboTargetFrame.Items.Add(HtmlEditor.Dialogs.NativeIni.sFormatString("InsertHyperlinkDlg", "Parent Frame", "Parent Frame", editor.LanguageConfig))
        cboTargetFrame.SelectedIndex = 0
        cboType.SelectedItem = "http:"
    End Sub
End Class
End Namespace
