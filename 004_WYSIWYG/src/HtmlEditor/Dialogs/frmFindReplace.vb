' Drives a two-tab find-and-replace dialog over an MstHtmlEditor. ShowTab must run before the form
' loads: it hands over the editor, resets the first-search flag and picks the Find or Replace tab,
' and the Load handler reads that editor's LanguageConfig to localize every caption through
' NativeIni. Each tab has its own text box, direction options and check boxes, but the change
' handlers keep each pair mirrored, so the button handlers read only the Find tab's direction and
' options. Button clicks turn those controls into a SearchDirection and SearchFlag, then call the
' editor's FindText, Replace or ReplaceAll and report the result in a message box.
Namespace HtmlEditor.Dialogs
Friend Class frmFindReplace

#Region "Find Replace"
    ''' <summary>
    ''' Editor the dialog works on. It is Nothing until ShowTab assigns it, and Load and the button
    ''' handlers dereference it.
    ''' </summary>
    Private mstHtmlEditor As WYSIWYG.HtmlEditorControl.MstHtmlEditor
    ''' <summary>
    ''' Set to True by ShowTab and cleared after the first FindText call, so only the first search
    ''' after ShowTab passes True to FindText.
    ''' </summary>
    Private blnInitFindText As Boolean

    ''' <summary>
    ''' Index 0 selects the Find tab and 1 the Replace tab; any other value leaves the selected tab
    ''' unchanged. Focus is then handed to the editor's wbDesign.
    ''' </summary>
    Public Sub ShowTab(ByVal editor As WYSIWYG.HtmlEditorControl.MstHtmlEditor, ByVal nIndex As Integer)
        mstHtmlEditor = editor
        blnInitFindText = True

        Select Case nIndex
            Case 0
                tabOptions.SelectTab(0)
            Case 1
                tabOptions.SelectTab(1)
        End Select
        mstHtmlEditor.wbDesign.Focus()

    End Sub

    ''' <summary>
    ''' Puts the caret after the existing text of the visible tab's search box and focuses it. For
    ''' example, switching to the Find tab with "abc" typed puts the caret at position 3. Replace
    ''' and Replace All are shown only on tab 1.
    ''' </summary>
    Private Sub tabOptions_SelectedIndexChanged( _
     ByVal sender As Object, ByVal e As _
     System.EventArgs) Handles tabOptions.SelectedIndexChanged
        Select Case tabOptions.SelectedIndex
            Case 0
                txtFindText.SelectionStart = txtFindText.Text.Length
                txtFindText.Focus()
                btnReplaceAll.Visible = False
                btnReplace.Visible = False
            Case 1
                txtFindWhat.SelectionStart = txtFindWhat.Text.Length
                txtFindWhat.Focus()
                btnReplaceAll.Visible = True
                btnReplace.Visible = True
        End Select

    End Sub
    ''' <summary>
    ''' NativeIni.GetString looks up each key in the FindAndReplaceDlg section of the editor's
    ''' LanguageConfig, and its third argument is the English fallback. Controls duplicated on both
    ''' tabs reuse one key, and the field labels get a trailing colon.
    ''' </summary>
    Private Sub frmFindReplace_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Text = NativeIni.GetString("FindAndReplaceDlg", "Caption", "Find and Replace", mstHtmlEditor.LanguageConfig)
        Me.tabFind.Text = NativeIni.GetString("FindAndReplaceDlg", "tabFind", "Find", mstHtmlEditor.LanguageConfig)
        Me.tabReplace.Text = NativeIni.GetString("FindAndReplaceDlg", "tabReplace", "Replace", mstHtmlEditor.LanguageConfig)


        Me.lblFindWhat1.Text = NativeIni.GetString("FindAndReplaceDlg", "lblFindWhat", "Find what", mstHtmlEditor.LanguageConfig) + ":"
        Me.lblFindWhat2.Text = NativeIni.GetString("FindAndReplaceDlg", "lblFindWhat", "Find what", mstHtmlEditor.LanguageConfig) + ":"
        Me.lblReplaceWith.Text = NativeIni.GetString("FindAndReplaceDlg", "lblReplaceWith", "Replace with", mstHtmlEditor.LanguageConfig) + ":"

        Me.lblDirection1.Text = NativeIni.GetString("FindAndReplaceDlg", "lblDirection", "Direction", mstHtmlEditor.LanguageConfig)
        Me.lblDirection2.Text = NativeIni.GetString("FindAndReplaceDlg", "lblDirection", "Direction", mstHtmlEditor.LanguageConfig)

        Me.optFindUp.Text = NativeIni.GetString("FindAndReplaceDlg", "optUp", "Up", mstHtmlEditor.LanguageConfig)
        Me.optReplaceUp.Text = NativeIni.GetString("FindAndReplaceDlg", "optUp", "Up", mstHtmlEditor.LanguageConfig)
        Me.optFindDown.Text = NativeIni.GetString("FindAndReplaceDlg", "optDown", "Down", mstHtmlEditor.LanguageConfig)
        Me.optReplaceDown.Text = NativeIni.GetString("FindAndReplaceDlg", "optDown", "Down", mstHtmlEditor.LanguageConfig)

        Me.lblOptions1.Text = NativeIni.GetString("FindAndReplaceDlg", "lblOptions", "Options", mstHtmlEditor.LanguageConfig)
        Me.lblOptions2.Text = NativeIni.GetString("FindAndReplaceDlg", "lblOptions", "Options", mstHtmlEditor.LanguageConfig)
        Me.chkFindMatchCase.Text = NativeIni.GetString("FindAndReplaceDlg", "chkMatchCase", "Match case", mstHtmlEditor.LanguageConfig)
        Me.chkReplaceMatchCase.Text = NativeIni.GetString("FindAndReplaceDlg", "chkMatchCase", "Match case", mstHtmlEditor.LanguageConfig)
        Me.chkFindWholeWord.Text = NativeIni.GetString("FindAndReplaceDlg", "chkFindWholeWordOnly", "Find whole word only", mstHtmlEditor.LanguageConfig)
        Me.chkReplaceWholeWord.Text = NativeIni.GetString("FindAndReplaceDlg", "chkFindWholeWordOnly", "Find whole word only", mstHtmlEditor.LanguageConfig)


        Me.btnFindNext.Text = NativeIni.GetString("FindAndReplaceDlg", "btnFindNext", "Find Next", mstHtmlEditor.LanguageConfig)
        Me.btnReplace.Text = NativeIni.GetString("FindAndReplaceDlg", "btnReplace", "Replace", mstHtmlEditor.LanguageConfig)
        Me.btnReplaceAll.Text = NativeIni.GetString("FindAndReplaceDlg", "btnReplaceAll", "Replace All", mstHtmlEditor.LanguageConfig)
        Me.btnClose.Text = NativeIni.GetString("FindAndReplaceDlg", "btnClose", "Close", mstHtmlEditor.LanguageConfig)
    End Sub

    ''' <summary>
    ''' Reapplies the tab-dependent focus and button visibility, because reactivating the dialog is
    ''' not a tab change and would not raise SelectedIndexChanged.
    ''' </summary>
    Private Sub frmFindReplace_Activated(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Activated
        tabOptions_SelectedIndexChanged(tabOptions, EventArgs.Empty)
    End Sub

    ''' <summary>
    ''' Swallows Enter (a carriage return) and Ctrl+Enter (which arrives as a line feed) so no line
    ''' break enters the search text. The second check matches only when Ctrl is the sole modifier
    ''' held.
    ''' </summary>
    Private Sub txtFindText_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtFindText.KeyPress
        If e.KeyChar = Convert.ToChar(Keys.Enter) Then
            e.Handled = True
            Return
        End If
        If e.KeyChar = Convert.ToChar(Keys.LineFeed) AndAlso Control.ModifierKeys = Keys.Control Then
            e.Handled = True
            Return
        End If
    End Sub

    ''' <summary>
    ''' Same line-break filter as txtFindText_KeyPress.
    ''' </summary>
    Private Sub txtFindWhat_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtFindWhat.KeyPress
        If e.KeyChar = Convert.ToChar(Keys.Enter) Then
            e.Handled = True
            Return
        End If
        If e.KeyChar = Convert.ToChar(Keys.LineFeed) AndAlso Control.ModifierKeys = Keys.Control Then
            e.Handled = True
            Return
        End If
    End Sub

    ''' <summary>
    ''' Same line-break filter as txtFindText_KeyPress.
    ''' </summary>
    Private Sub txtReplaceWith_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtReplaceWith.KeyPress
        If e.KeyChar = Convert.ToChar(Keys.Enter) Then
            e.Handled = True
            Return
        End If
        If e.KeyChar = Convert.ToChar(Keys.LineFeed) AndAlso Control.ModifierKeys = Keys.Control Then
            e.Handled = True
            Return
        End If
    End Sub

    ''' <summary>
    ''' Reads direction and options from the Find tab controls, which mirror the Replace tab's. It
    ''' then replaces every match through ReplaceAll and reports the count that call returns.
    ''' </summary>
    Private Sub btnReplaceAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnReplaceAll.Click
        Dim replaceCount As Integer
        Dim nSearchDirection As WYSIWYG.HtmlEditorControl.SearchDirection = WYSIWYG.HtmlEditorControl.SearchDirection.Down
        Dim eSearchFlags As WYSIWYG.HtmlEditorControl.SearchFlag = WYSIWYG.HtmlEditorControl.SearchFlag.None

        If optFindUp.Checked Then nSearchDirection = WYSIWYG.HtmlEditorControl.SearchDirection.Up
        ' Flags combine bitwise, so with both boxes ticked eSearchFlags becomes MatchCase Or
        ' FindWholeWordOnly.
        If chkFindMatchCase.Checked Then eSearchFlags = eSearchFlags Or WYSIWYG.HtmlEditorControl.SearchFlag.MatchCase
        If chkFindWholeWord.Checked Then eSearchFlags = eSearchFlags Or WYSIWYG.HtmlEditorControl.SearchFlag.FindWholeWordOnly
        replaceCount = mstHtmlEditor.ReplaceAll(txtFindWhat.Text, txtReplaceWith.Text, nSearchDirection, eSearchFlags)
        ' The pieces carry their own spaces, so a count of 3 produces "Finished searching the
        ' document. 3 occurrence(s) replaced. ". The caption stays a fixed literal while the body
        ' text is localized.
        Dim sFinishedSearchD0cument As String = NativeIni.GetString("FindAndReplaceDlg", "Msg02", "Finished searching the document.", mstHtmlEditor.LanguageConfig) + " "
        Dim sOccurrencesReplaced As String = " " + NativeIni.GetString("FindAndReplaceDlg", "Msg03", "occurrence(s) replaced.", mstHtmlEditor.LanguageConfig) + " "
        MsgBox(sFinishedSearchD0cument + replaceCount.ToString + sOccurrencesReplaced, MsgBoxStyle.Exclamation, "Replace All")
    End Sub

    ''' <summary>
    ''' Replaces through the editor using the Replace tab's text boxes. It then searches for the
    ''' next match with txtFindText, which the TextChanged handlers keep equal to txtFindWhat.
    ''' </summary>
    Private Sub btnReplace_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnReplace.Click
        Dim nSearchDirection As WYSIWYG.HtmlEditorControl.SearchDirection = WYSIWYG.HtmlEditorControl.SearchDirection.Down
        Dim eSearchFlags As WYSIWYG.HtmlEditorControl.SearchFlag = WYSIWYG.HtmlEditorControl.SearchFlag.None
        Dim successfulFind As Boolean

        If optFindUp.Checked Then nSearchDirection = WYSIWYG.HtmlEditorControl.SearchDirection.Up
        If chkFindMatchCase.Checked Then eSearchFlags = eSearchFlags Or WYSIWYG.HtmlEditorControl.SearchFlag.MatchCase
        If chkFindWholeWord.Checked Then eSearchFlags = eSearchFlags Or WYSIWYG.HtmlEditorControl.SearchFlag.FindWholeWordOnly
        mstHtmlEditor.Replace(txtFindWhat.Text, txtReplaceWith.Text, nSearchDirection, eSearchFlags)
        successfulFind = mstHtmlEditor.FindText(txtFindText.Text, nSearchDirection, eSearchFlags, blnInitFindText)
        ' Cleared after the first search, so later clicks pass False to FindText.
        blnInitFindText = False
        ' A failed search shows the localized Msg01 text under a fixed caption.
        If Not successfulFind Then
            Dim sPassedEndOfDoct As String = NativeIni.GetString("FindAndReplaceDlg", "Msg01", "Passed the end of the document.", mstHtmlEditor.LanguageConfig)
            MsgBox(sPassedEndOfDoct, MsgBoxStyle.Exclamation, "Replace")
        End If
    End Sub

    ''' <summary>
    ''' Builds the direction and flags the same way as Replace but only searches. The button is
    ''' disabled while the search text is empty, so clicks reach FindText only with a non-empty
    ''' string.
    ''' </summary>
    Private Sub btnFindNext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFindNext.Click
        Dim nSearchDirection As WYSIWYG.HtmlEditorControl.SearchDirection = WYSIWYG.HtmlEditorControl.SearchDirection.Down
        Dim eSearchFlags As WYSIWYG.HtmlEditorControl.SearchFlag = WYSIWYG.HtmlEditorControl.SearchFlag.None
        Dim successfulFind As Boolean

        If optFindUp.Checked Then nSearchDirection = WYSIWYG.HtmlEditorControl.SearchDirection.Up
        If chkFindMatchCase.Checked Then eSearchFlags = eSearchFlags Or WYSIWYG.HtmlEditorControl.SearchFlag.MatchCase
        If chkFindWholeWord.Checked Then eSearchFlags = eSearchFlags Or WYSIWYG.HtmlEditorControl.SearchFlag.FindWholeWordOnly

        successfulFind = mstHtmlEditor.FindText(txtFindText.Text, nSearchDirection, eSearchFlags, blnInitFindText)
        blnInitFindText = False
        If Not successfulFind Then
            Dim sPassedEndOfDoct As String = NativeIni.GetString("FindAndReplaceDlg", "Msg01", "Passed the end of the document.", mstHtmlEditor.LanguageConfig)
            MsgBox(sPassedEndOfDoct, MsgBoxStyle.Exclamation, "Find Next")
        End If
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Copies the text to the Replace tab's box. Because that value differs from its old one,
    ''' txtFindWhat_TextChanged then runs and sets Enabled on all three action buttons. For example,
    ''' clearing the box to an empty string disables Find Next, Replace and Replace All.
    ''' </summary>
    Private Sub txtFindText_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtFindText.TextChanged
        txtFindWhat.Text = txtFindText.Text
        If txtFindText.Text.Length = 0 Then
            btnFindNext.Enabled = False
        Else
            btnFindNext.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Mirrors the handler above. An empty search string disables every action button; any other
    ''' text enables all three.
    ''' </summary>
    Private Sub txtFindWhat_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtFindWhat.TextChanged
        txtFindText.Text = txtFindWhat.Text
        If txtFindWhat.Text.Length = 0 Then
            btnFindNext.Enabled = False
            btnReplace.Enabled = False
            btnReplaceAll.Enabled = False
        Else
            btnFindNext.Enabled = True
            btnReplace.Enabled = True
            btnReplaceAll.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Direction options are mirrored across the tabs. Only the newly checked button propagates,
    ''' because the If ignores the event raised when a button is unchecked.
    ''' </summary>
    Private Sub optFindUp_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optFindUp.CheckedChanged
        If optFindUp.Checked Then optReplaceUp.Checked = True
    End Sub
    Private Sub optFindDown_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optFindDown.CheckedChanged
        If optFindDown.Checked Then optReplaceDown.Checked = True
    End Sub
    Private Sub optReplaceUp_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optReplaceUp.CheckedChanged
        If optReplaceUp.Checked Then optFindUp.Checked = True
    End Sub
    Private Sub optReplaceDown_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optReplaceDown.CheckedChanged
        If optReplaceDown.Checked Then optFindDown.Checked = True
    End Sub

    ''' <summary>
    ''' Both check-box pairs mirror in both directions, so ticking either tab's box leaves both tabs
    ''' with the same value for the button handlers to read.
    ''' </summary>
    Private Sub chkFindMatchCase_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkFindMatchCase.CheckedChanged
        chkReplaceMatchCase.Checked = chkFindMatchCase.Checked
    End Sub
    Private Sub chkFindWholeWord_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkFindWholeWord.CheckedChanged
        chkReplaceWholeWord.Checked = chkFindWholeWord.Checked
    End Sub
    Private Sub chkReplaceMatchCase_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkReplaceMatchCase.CheckedChanged
        chkFindMatchCase.Checked = chkReplaceMatchCase.Checked
    End Sub
    Private Sub chkReplaceWholeWord_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkReplaceWholeWord.CheckedChanged
        chkFindWholeWord.Checked = chkReplaceWholeWord.Checked
    End Sub
#End Region

End Class
End Namespace
