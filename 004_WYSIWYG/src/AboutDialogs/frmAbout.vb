' An About dialog that shows this assembly's file version next to the version string reported by
' the editor control, and hides the purchase prompts when the editor reports registration.
' SetEditor must be called before the form is shown, because the Load handler reads the stored
' editor without a null check.
Namespace AboutDialogs
Partial Friend Class frmAbout
    ''' <summary>
    ''' Set only by SetEditor and read during Load.
    ''' </summary>
    Dim ContralEditor As WYSIWYG.HtmlEditorControl.TelnerexHtmlEditor
    ''' <summary>
    ''' Catch the HTMLEditor control
    ''' </summary>
    ''' <param name="telnerexHtmlEditor"></param>
    ''' <remarks></remarks>
    Public Sub SetEditor(ByVal telnerexHtmlEditor As WYSIWYG.HtmlEditorControl.TelnerexHtmlEditor)
        ContralEditor = telnerexHtmlEditor
    End Sub

    Private Sub frmAbout_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Read before the Try so the fallback text can still show it; a failure here is not
        ' caught.
        Dim runtime As String = ContralEditor.Version()


        Try
            lblVersion.Text = "Version: " & System.Diagnostics.FileVersionInfo.GetVersionInfo(System.Reflection.Assembly.GetExecutingAssembly.Location).FileVersion & " - " & runtime
        Catch
            ' Used when the file version lookup throws, so only the editor's version is shown.
            lblVersion.Text = "Version: " & " - " & runtime
        End Try

        ' When this returns false, the license and purchase labels keep their designer values.
        If ContralEditor.CheckRegister Then
            lblLicense.Text = "This product is licensed."
            lblRegister.Visible = False
            lblBuyNow.Visible = False
        End If
    End Sub
    Private Sub cmdOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOK.Click
        Me.Close()
    End Sub

    Private Sub lblBuyNow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblBuyNow.Click
        ' Process.Start hands the address to the shell, which opens the default browser.
        System.Diagnostics.Process.Start("http://www.htmleditor.example/purchase.html")
    End Sub

    Private Sub lblEmail_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblEmail.Click
        System.Diagnostics.Process.Start("Mailto:support@htmleditor.example")
    End Sub

    Private Sub lblHomePage_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblHomePage.Click
        System.Diagnostics.Process.Start("http://www.htmleditor.example")
    End Sub
End Class
End Namespace
