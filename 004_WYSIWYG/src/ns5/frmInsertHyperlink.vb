Imports WYSIWYG.HtmlEditorControl

Namespace ns5
Friend Class frmInsertHyperlink

    Private editor As MstHtmlEditor

    ''' <summary>
    ''' Call this before the form loads, because Load reads editor.LanguageConfig and throws
    ''' NullReferenceException when no editor is set.
    ''' </summary>
    Public Sub SetHtmlEditor(htmlEditor As MstHtmlEditor)
        editor = htmlEditor
    End Sub


    Private Sub btnBrowse_Click(sender As Object, e As EventArgs) Handles btnBrowse.Click


    End Sub


    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click

    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

    Private Sub frmInsertHyperlink_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Clearing first keeps the list to exactly these five labels if Load runs again on the
        ' same instance.
        cboTargetFrame.Items.Clear()
        cboTargetFrame.Items.Add(HtmlEditor.Dialogs.NativeIni.sFormatString("InsertHyperlinkDlg", "None", "None", editor.LanguageConfig))
        cboTargetFrame.Items.Add(HtmlEditor.Dialogs.NativeIni.sFormatString("InsertHyperlinkDlg", "SameFrame", "Same Frame", editor.LanguageConfig))
        cboTargetFrame.Items.Add(HtmlEditor.Dialogs.NativeIni.sFormatString("InsertHyperlinkDlg", "WholePage", "Whole Page", editor.LanguageConfig))
        cboTargetFrame.Items.Add(HtmlEditor.Dialogs.NativeIni.sFormatString("InsertHyperlinkDlg", "NewWindow", "New Window", editor.LanguageConfig))
        cboTargetFrame.Items.Add(HtmlEditor.Dialogs.NativeIni.sFormatString("InsertHyperlinkDlg", "Parent Frame", "Parent Frame", editor.LanguageConfig))
    End Sub
End Class
End Namespace
