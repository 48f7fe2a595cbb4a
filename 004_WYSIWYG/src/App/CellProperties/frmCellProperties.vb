' Edits the table cell that encloses the editor's clicked element. SetEditor must be called before
' the form loads, because Load, Browse and OK all read the editor's ClickElement or language
' settings. Load walks up from the clicked element to the nearest TD, fills the alignment, wrap,
' size, colour and background controls from its style and attributes, and keeps each starting
' value in an Old field. OK checks the sizes, writes each control back to the cell, assigns the
' rebuilt style string once at the end, and flags the editor as changed only when some value
' differs from its Old counterpart.
Imports App.Core
Imports HtmlEditor.Dialogs

Namespace App.CellProperties
Friend Class frmCellProperties
    ''' <summary>
    ''' Supplied by SetEditor; it is the source of ClickElement, the style helpers and the language
    ''' settings used for translated captions.
    ''' </summary>
    Private editor As WYSIWYG.HtmlEditorControl.MstHtmlEditor
    ''' <summary>
    ''' Holds the combo index rather than the alignment text, so OK detects a change by comparing
    ''' indices.
    ''' </summary>
    Private OldHorizontalAlignment As Integer
    Private OldVerticalAlignment As Integer
    Private OldCellNoWrap As Boolean
    ''' <summary>
    ''' Holds the raw width string including any unit, such as "50%", so that OK can compare it with
    ''' the string it rebuilds.
    ''' </summary>
    Private OldWidth As String
    Private OldHeight As String
    ''' <summary>
    ''' Transparent here means the attribute was absent, because ReadColor maps an empty attribute
    ''' to Transparent.
    ''' </summary>
    Private OldBorderColor As Color
    Private OldBorderColorLight As Color
    Private OldBorderColorDark As Color
    Private OldBackColor As Color
    ''' <summary>
    ''' Empty when the cell has no background attribute.
    ''' </summary>
    Private OldBackgroundPicture As String

    Public Sub New()
        InitializeComponent()
        ' The Load handler is attached here rather than with Handles, so it runs each time the
        ' form loads.
        AddHandler Load, AddressOf frmCellProperties_Load
    End Sub

    ''' <summary>
    ''' Must run before the form is shown; Load dereferences editor without checking for Nothing.
    ''' </summary>
    Public Sub SetEditor(ByVal newEditor As WYSIWYG.HtmlEditorControl.MstHtmlEditor)
        editor = newEditor
    End Sub

    ''' <summary>
    ''' An empty or missing attribute becomes Transparent, which is the DefaultColor given to every
    ''' picker in Load. The picker therefore shows Automatic, and OK removes the attribute again.
    ''' Any other text goes to ColorTranslator.FromHtml, which throws on text it cannot parse.
    ''' </summary>
    Private Shared Function ReadColor(ByVal value As String) As Color
        If String.IsNullOrEmpty(value) Then Return Color.Transparent
        Return System.Drawing.ColorTranslator.FromHtml(value)
    End Function

    ''' <summary>
    ''' Reads the cell around the editor's ClickElement into the controls and keeps each value in
    ''' its Old field for OK's change check.
    ''' </summary>
    Private Sub frmCellProperties_Load(ByVal sender As Object, ByVal e As System.EventArgs)
        cboHorizontalAlignment.Items.Clear()
        ' Item order is significant because indices are what get stored and compared. OK treats
        ' the last item, Distributed, as justify plus inter-ideograph.
        cboHorizontalAlignment.Items.AddRange(New Object() {"(Default)", "Left", "Right", "Center", "Justify", "Distributed"})
        cboVerticalAlignment.Items.Clear()
        cboVerticalAlignment.Items.AddRange(New Object() {"(Default)", "Top", "Middle", "Baseline", "Bottom"})
        ' Transparent becomes the shared sentinel that OK compares against to decide whether a
        ' colour attribute is removed.
        For Each picker As ColorPickers.ColorPicker In New ColorPickers.ColorPicker() {clrBorderColor, clrLightBorder, clrDarkBorder, clrBackground}
            picker.DefaultColor = Color.Transparent
            picker.DefaultCaption = NativeIni.Translate("ToolTipText", "btnAutomatic", "Automatic", editor.LanguageConfig)
            picker.MoreColorsCaption = NativeIni.Translate("ToolTipText", "btnMoreColors", "More Colors...", editor.LanguageConfig)
        Next

        Dim TD As HtmlElement
        TD = editor.ClickElement
        ' Climbs from the clicked element, for example text inside a span in a cell, up to the
        ' enclosing TD. If no ancestor is a cell, TD ends as Nothing, Load returns early, and the
        ' controls and Old fields keep their initial values.
        While TD IsNot Nothing AndAlso TD.TagName.ToUpper <> "TD"
            TD = TD.Parent
        End While
        If TD Is Nothing Then Return

        Dim CellStyle As String = TD.Style
        ' The style declaration takes precedence. The align attribute is read only when the
        ' text-align lookup on the style yields an empty string.
        Dim HAlign As String = editor.method_31(CellStyle, "text-align", EditorStyleMode.Normal).ToLower
        If HAlign = "" Then HAlign = TD.GetAttribute("align").ToLower
        Select Case HAlign
            Case "left" : cboHorizontalAlignment.SelectedIndex = 1
            Case "right" : cboHorizontalAlignment.SelectedIndex = 2
            Case "center" : cboHorizontalAlignment.SelectedIndex = 3
            Case "justify"
                ' Justify is split in two: text-justify set to inter-ideograph selects Distributed
                ' (5), and anything else selects Justify (4).
                cboHorizontalAlignment.SelectedIndex = If(editor.method_31(CellStyle, "text-justify", EditorStyleMode.Normal).ToLower = "inter-ideograph", 5, 4)
            Case Else : cboHorizontalAlignment.SelectedIndex = 0
        End Select
        OldHorizontalAlignment = cboHorizontalAlignment.SelectedIndex

        ' Vertical alignment is read only from the vAlign attribute, never from the style.
        Select Case TD.GetAttribute("vAlign").ToLower
            Case "top" : cboVerticalAlignment.SelectedIndex = 1
            Case "middle" : cboVerticalAlignment.SelectedIndex = 2
            Case "baseline" : cboVerticalAlignment.SelectedIndex = 3
            Case "bottom" : cboVerticalAlignment.SelectedIndex = 4
            Case Else : cboVerticalAlignment.SelectedIndex = 0
        End Select
        OldVerticalAlignment = cboVerticalAlignment.SelectedIndex

        ' Only the text "true", in any letter case, checks the box.
        chkNoWrap.Checked = TD.GetAttribute("noWrap").ToLower = "true"
        OldCellNoWrap = chkNoWrap.Checked

        ' Example: a style width of "50%" gives txtWidth "50" with Percent selected. A value such
        ' as "120px" has only "%" stripped, so it shows as "120px" with Pixels selected.
        OldWidth = editor.method_31(CellStyle, "width", EditorStyleMode.Normal)
        If OldWidth = "" Then OldWidth = TD.GetAttribute("width")
        chkSpecifyWidth.Checked = OldWidth <> ""
        txtWidth.Text = OldWidth.Replace("%", "")
        optWidthInPercent.Checked = OldWidth.EndsWith("%")
        optWidthInPixels.Checked = Not OldWidth.EndsWith("%")
        ' Called directly because setting Checked to the value it already has raises no
        ' CheckedChanged event, which would leave the enabled state unsynchronised.
        chkSpecifyWidth_CheckedChanged(chkSpecifyWidth, EventArgs.Empty)

        OldHeight = editor.method_31(CellStyle, "height", EditorStyleMode.Normal)
        If OldHeight = "" Then OldHeight = TD.GetAttribute("height")
        chkSpecifyHeight.Checked = OldHeight <> ""
        txtHeight.Text = OldHeight.Replace("%", "")
        optHeightInPercent.Checked = OldHeight.EndsWith("%")
        optHeightInPixels.Checked = Not OldHeight.EndsWith("%")
        chkSpecifyHeight_CheckedChanged(chkSpecifyHeight, EventArgs.Empty)

        ' The four colours are read only from attributes, never from the style.
        OldBorderColor = ReadColor(TD.GetAttribute("borderColor"))
        clrBorderColor.Color = OldBorderColor
        OldBorderColorLight = ReadColor(TD.GetAttribute("borderColorLight"))
        clrLightBorder.Color = OldBorderColorLight
        OldBorderColorDark = ReadColor(TD.GetAttribute("borderColorDark"))
        clrDarkBorder.Color = OldBorderColorDark
        OldBackColor = ReadColor(TD.GetAttribute("bgColor"))
        clrBackground.Color = OldBackColor

        OldBackgroundPicture = TD.GetAttribute("background")
        chkUseBackgroundPicture.Checked = OldBackgroundPicture <> ""
        txtFileName.Text = OldBackgroundPicture
        ' Synchronises the enabled state of the file box and Browse, as the width and height calls
        ' above do.
        chkUseBackgroundPicture_CheckedChanged(chkUseBackgroundPicture, EventArgs.Empty)
    End Sub

    ''' <summary>
    ''' The text box and both unit options are enabled or disabled together with the checkbox.
    ''' </summary>
    Private Sub chkSpecifyWidth_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkSpecifyWidth.CheckedChanged
        If chkSpecifyWidth.Checked = True Then
            txtWidth.Enabled = True
            optWidthInPixels.Enabled = True
            optWidthInPercent.Enabled = True
        Else
            txtWidth.Enabled = False
            optWidthInPixels.Enabled = False
            optWidthInPercent.Enabled = False
        End If
    End Sub

    Private Sub chkSpecifyHeight_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkSpecifyHeight.CheckedChanged
        If chkSpecifyHeight.Checked = True Then
            txtHeight.Enabled = True
            optHeightInPixels.Enabled = True
            optHeightInPercent.Enabled = True
        Else
            txtHeight.Enabled = False
            optHeightInPixels.Enabled = False
            optHeightInPercent.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' File name and Browse are usable only while a background picture is requested.
    ''' </summary>
    Private Sub chkUseBackgroundPicture_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkUseBackgroundPicture.CheckedChanged
        If chkUseBackgroundPicture.Checked Then
            txtFileName.Enabled = True
            btnBrowse.Enabled = True
        Else
            txtFileName.Enabled = False
            btnBrowse.Enabled = False
        End If
    End Sub

    Private Sub btnBrowse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBrowse.Click
        Dim BrowsePictureDlg As New OpenFileDialog

        ' Show an OpenFileDialog and get results from user.
        BrowsePictureDlg.FileName = ""
        ' Pairs of description and pattern separated by "|"; the dialog selects the first pair,
        ' All Pictures, by default.
        BrowsePictureDlg.Filter = "All Pictures(*.gif;*.jpg;*.png;*.bmp;*.wmf;*.dib)|*.gif;*.jpg;*.png;*.bmp;*.wmf;*.dib" _
        & "|Web Image Formats(*.gif;*.jpg;*.jpeg;*.png)|*.gif;*.jpg;*.jpeg;*.png" _
        & "|GIF(*.gif)|*.gif|JPEG(*.jpg;*.jpeg)|*.jpg;*.jpeg|PNG(*.png)|*.png" _
        & "|Bitmap Files(*.bmp)|*.bmp|Windows Metafiles(*.wmf)|*.wmf"
        Dim strDefault As String = "Select Background Picture"
        BrowsePictureDlg.Title = NativeIni.Translate("CellPropertiesDlg", "SelectBackgroundPicture", strDefault, editor.LanguageConfig)
        If BrowsePictureDlg.ShowDialog() = Windows.Forms.DialogResult.OK Then
            txtFileName.Text = "file:///" & Replace(BrowsePictureDlg.FileName, "\", "/")
        End If
    End Sub

    ''' <summary>
    ''' Validation comes first and leaves the form open on failure. After that, attribute edits go
    ''' to the cell at once, style edits gather in NewStyle, and the form closes.
    ''' </summary>
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Dim Changed As Boolean = False
        Dim strDefault As String = "Please enter an integer between 0 and 99999."
        ' Val reads the leading number, so "120px" counts as 120 and "abc" as 0, and both pass.
        ' The bounds 0 and 99999 are inclusive, and the check runs only while the box is checked.
        If chkSpecifyWidth.Checked AndAlso (Val(txtWidth.Text) < 0 Or Val(txtWidth.Text) > 99999) Then
            MsgBox(NativeIni.Translate("CellPropertiesDlg", "Msg01", strDefault, editor.LanguageConfig), MsgBoxStyle.Exclamation, "Cell Properties")
            txtWidth.Focus()
            Exit Sub
        End If
        If chkSpecifyHeight.Checked AndAlso (Val(txtHeight.Text) < 0 Or Val(txtHeight.Text) > 99999) Then
            MsgBox(NativeIni.Translate("CellPropertiesDlg", "Msg01", strDefault, editor.LanguageConfig), MsgBoxStyle.Exclamation, "Cell Properties")
            txtHeight.Focus()
            Exit Sub
        End If

        Dim TD As HtmlElement
        TD = editor.ClickElement
        ' Same upward walk as Load, used to find the cell to write to.
        While TD.TagName.ToUpper <> "TD"
            TD = TD.Parent
            If TD Is Nothing Then Exit While
        End While

        Dim NewStyle As String
        ' Style edits are collected in this string and assigned to TD.Style only after every
        ' property has been processed.
        NewStyle = TD.Style

        ' Default removes alignment from both places: the text-align and text-justify style
        ' properties and the align attribute.
        If cboHorizontalAlignment.SelectedIndex = 0 Then
            If editor.HasStyleProperty(NewStyle, "text-align", EditorStyleMode.Normal) Then NewStyle = editor.SetStyleProperty(NewStyle, "text-align", Nothing, EditorStyleMode.Normal)
            If editor.HasStyleProperty(NewStyle, "text-justify", EditorStyleMode.Normal) Then NewStyle = editor.SetStyleProperty(NewStyle, "text-justify", Nothing, EditorStyleMode.Normal)
            editor.RemoveElementAttribute(TD, "align")
        End If

        ' Covers Left through Justify (indices 1 to 4 of 6). Dropping text-justify stops an
        ' earlier Distributed setting from lingering. The value goes into the style if the cell
        ' already has text-align there, and into the align attribute otherwise, so the cell keeps
        ' its existing form.
        If cboHorizontalAlignment.SelectedIndex > 0 And cboHorizontalAlignment.SelectedIndex < cboHorizontalAlignment.Items.Count - 1 Then
            If editor.HasStyleProperty(NewStyle, "text-justify", EditorStyleMode.Normal) Then NewStyle = editor.SetStyleProperty(NewStyle, "text-justify", Nothing, EditorStyleMode.Normal)
            Dim HAlign As String = ""
            Select Case cboHorizontalAlignment.SelectedIndex
                Case 1
                    HAlign = "left"
                Case 2
                    HAlign = "right"
                Case 3
                    HAlign = "center"
                Case 4
                    HAlign = "justify"
            End Select
            If editor.HasStyleProperty(NewStyle, "text-align", EditorStyleMode.Normal) Then
                NewStyle = editor.SetStyleProperty(NewStyle, "text-align", HAlign, EditorStyleMode.Normal)
            Else
                TD.SetAttribute("align", HAlign)
            End If
        End If

        ' Distributed is always written as style, and the align attribute is removed so it cannot
        ' conflict.
        If cboHorizontalAlignment.SelectedIndex = cboHorizontalAlignment.Items.Count - 1 Then
            editor.RemoveElementAttribute(TD, "align")
            NewStyle = editor.SetStyleProperty(NewStyle, "text-align", "justify", EditorStyleMode.Normal)
            NewStyle = editor.SetStyleProperty(NewStyle, "text-justify", "inter-ideograph", EditorStyleMode.Normal)
        End If

        If cboHorizontalAlignment.SelectedIndex <> OldHorizontalAlignment Then Changed = True

        ' Each index listed here maps to a valign attribute value; any index not listed removes
        ' the attribute.
        Select Case cboVerticalAlignment.SelectedIndex
            Case 1
                TD.SetAttribute("valign", "top")
            Case 3
                TD.SetAttribute("valign", "baseline")
            Case 4
                TD.SetAttribute("valign", "bottom")
            Case Else
                editor.RemoveElementAttribute(TD, "vAlign")
        End Select
        If cboVerticalAlignment.SelectedIndex <> OldVerticalAlignment Then Changed = True

        ' The nowrap attribute is always written, either empty or "nowrap", depending on the
        ' checkbox.
        If chkNoWrap.Checked = False Then
            TD.SetAttribute("nowrap", "")
        Else
            TD.SetAttribute("nowrap", "nowrap")
        End If
        If chkNoWrap.Checked <> OldCellNoWrap Then Changed = True

        Dim NewWidth As String
        ' Blank text is treated like an unchecked box: width is removed from both the style and
        ' the attribute. Example: "50" with Percent selected gives "50%". The text is not trimmed
        ' when the value is built.
        If chkSpecifyWidth.Checked AndAlso txtWidth.Text.Trim <> "" Then
            NewWidth = txtWidth.Text & If(optWidthInPercent.Checked = True, "%", "")
            If editor.HasStyleProperty(NewStyle, "width", EditorStyleMode.Normal) Then
                NewStyle = editor.SetStyleProperty(NewStyle, "width", NewWidth, EditorStyleMode.Normal)
            Else
                TD.SetAttribute("width", NewWidth)
            End If
        Else
            NewWidth = ""
            NewStyle = editor.SetStyleProperty(NewStyle, "width", Nothing, EditorStyleMode.Normal)
            editor.RemoveElementAttribute(TD, "width")
        End If

        ' Example: OldWidth "120px" reloaded as text "120px" with Pixels selected rebuilds to
        ' "120px", so it does not count as a change.
        If NewWidth <> OldWidth Then Changed = True

        Dim NewHeight As String
        ' Height follows the same rules as width: style if already present, attribute otherwise,
        ' and removal from both when blank or unchecked.
        If chkSpecifyHeight.Checked AndAlso txtHeight.Text.Trim <> "" Then
            NewHeight = txtHeight.Text & If(optHeightInPercent.Checked = True, "%", "")
            If editor.HasStyleProperty(NewStyle, "height", EditorStyleMode.Normal) Then
                NewStyle = editor.SetStyleProperty(NewStyle, "height", NewHeight, EditorStyleMode.Normal)
            Else
                TD.SetAttribute("height", NewHeight)
            End If
        Else
            NewHeight = ""
            NewStyle = editor.SetStyleProperty(NewStyle, "height", Nothing, EditorStyleMode.Normal)
            editor.RemoveElementAttribute(TD, "height")
        End If

        If NewHeight <> OldHeight Then Changed = True

        ' A colour equal to the Transparent default removes the attribute. Any other colour is
        ' written through ColorTranslator.ToHtml, which gives either a colour name or a #RRGGBB
        ' value.
        If clrBorderColor.Color = clrBorderColor.DefaultColor Then
            editor.RemoveElementAttribute(TD, "borderColor")
        Else
            TD.SetAttribute("borderColor", System.Drawing.ColorTranslator.ToHtml(clrBorderColor.Color))
        End If
        If clrBorderColor.Color <> OldBorderColor Then Changed = True

        If clrLightBorder.Color = clrLightBorder.DefaultColor Then
            editor.RemoveElementAttribute(TD, "borderColorLight")
        Else
            TD.SetAttribute("borderColorLight", System.Drawing.ColorTranslator.ToHtml(clrLightBorder.Color))
        End If
        If clrLightBorder.Color <> OldBorderColorLight Then Changed = True

        If clrDarkBorder.Color = clrDarkBorder.DefaultColor Then
            editor.RemoveElementAttribute(TD, "borderColorDark")
        Else
            TD.SetAttribute("borderColorDark", System.Drawing.ColorTranslator.ToHtml(clrDarkBorder.Color))
        End If
        If clrDarkBorder.Color <> OldBorderColorDark Then Changed = True

        If clrBackground.Color = clrBackground.DefaultColor Then
            editor.RemoveElementAttribute(TD, "bgColor")
        Else
            TD.SetAttribute("bgColor", System.Drawing.ColorTranslator.ToHtml(clrBackground.Color))
        End If
        If clrBackground.Color <> OldBackColor Then Changed = True

        Dim NewBackgroundImage As String
        ' The background text is stored exactly as typed, or as a file URL produced by Browse.
        If chkUseBackgroundPicture.Checked = False Then
            NewBackgroundImage = ""
            editor.RemoveElementAttribute(TD, "background")
        Else
            NewBackgroundImage = txtFileName.Text
            TD.SetAttribute("background", txtFileName.Text)
        End If

        If NewBackgroundImage <> OldBackgroundPicture Then Changed = True
        ' The accumulated style is assigned in a single step, after every style property has been
        ' edited.
        TD.Style = NewStyle

        ' IsChanged is only ever set here, never cleared, so edits already flagged in the editor
        ' stay flagged.
        If Changed Then editor.IsChanged = True
        Me.Close()
    End Sub

    ''' <summary>
    ''' Nothing is written before OK, so closing here leaves the cell untouched.
    ''' </summary>
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub
End Class
End Namespace
