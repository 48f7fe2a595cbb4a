' Edits the HTML table the editor last clicked in. The caller passes the editor to SetHtmlEditor.
' Load then copies the table's alignment, size, spacing, border, colour, collapse and background
' settings into the controls, and keeps the loaded values in the m_ fields. OK writes every
' control back onto the same element and removes attributes left unset. It compares against those
' fields to decide whether to flag the editor as changed.
Imports WYSIWYG.HtmlEditorControl
Imports System.Resources
Imports system.windows.Forms
Imports HtmlEditor.Dialogs
Imports ns7
Imports ColorPickers

Namespace App.Dialogs2
Partial Friend Class frmTableProperties

    ''' <summary>
    ''' Set by SetHtmlEditor. Load and OK both read its ClickElement and LanguageConfig, so it must
    ''' be assigned before the form is shown.
    ''' </summary>
    Private m_HtmlEditor As TelnerexHtmlEditor
    ''' <summary>
    ''' This and the following fields hold the values as Load read them, for OK's change check.
    ''' </summary>
    Private m_BorderSize As Integer
    Private m_Align As String
    Private m_Width As String
    Private m_WidthUnit As String
    Private m_Height As String
    Private m_HeightUnit As String
    Private m_BorderColor As System.Drawing.Color
    Private m_BorderLightColor As System.Drawing.Color
    Private m_BorderDarkColor As System.Drawing.Color
    Private m_CollapseBorder As Boolean
    Private m_BackgroundColor As System.Drawing.Color
    Private m_Background As String

    Public Sub New()
        InitializeComponent()
        ' Load and OK are wired here rather than by Handles clauses; without these lines the form
        ' would stay empty and OK would do nothing.
        AddHandler Load, AddressOf frmTableProperties_Load
        AddHandler btnOK.Click, AddressOf btnOK_Click
    End Sub

    Public Sub SetHtmlEditor(ByVal HtmlEditor As TelnerexHtmlEditor)
        m_HtmlEditor = HtmlEditor
    End Sub

    ''' <summary>
    ''' Enables the width box and unit options only while a width is to be specified; the height and
    ''' picture handlers below follow the same pattern.
    ''' </summary>
    Private Sub chkSpecifyWidth_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkSpecifyWidth.CheckedChanged
        If chkSpecifyWidth.Checked Then
            txtWidth.Enabled = True
            optWidthInPixels.Enabled = True
            optWidthInPercent.Enabled = True
        Else
            txtWidth.Enabled = False
            optWidthInPixels.Enabled = False
            optWidthInPercent.Enabled = False
        End If
    End Sub

    Private Sub chkSpecifyHeight_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkSpecifyHeight.CheckedChanged
        If chkSpecifyHeight.Checked Then
            txtHeight.Enabled = True
            optHeightInPixels.Enabled = True
            optHeightInPercent.Enabled = True
        Else
            txtHeight.Enabled = False
            optHeightInPixels.Enabled = False
            optHeightInPercent.Enabled = False
        End If
    End Sub

    Private Sub chkUseBackgroundPicture_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkUseBackgroundPicture.CheckedChanged
        If chkUseBackgroundPicture.Checked Then
            txtFileName.Enabled = True
            btnBrowse.Enabled = True
        Else
            txtFileName.Enabled = False
            btnBrowse.Enabled = False
        End If
    End Sub

    Private Sub btnBrowse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBrowse.Click
        Dim strDir As String
        Dim openfile As OpenFileDialog = New OpenFileDialog
        openfile.FileName = ""
        openfile.Filter = "All Pictures(*.gif;*.jpg;*.png;*.bmp;*.wmf;*.dib)|*.gif;*.jpg;*.png;*.bmp;*.wmf;*.dib|Web Image Formats(*.gif;*.jpg;*.jpeg;*.png)" & _
                           "|*.gif;*.jpg;*.jpeg;*.png|GIF(*.gif)|*.gif|JPEG(*.jpg;*.jpeg)|*.jpg;*.jpeg|PNG(*.png)|*.png|Bitmap Files(*.bmp)|*.bmp|Windows Metafi" & _
                           "les(*.wmf)|*.wmf"
        strDir = "Select Background Picture"
        openfile.Title = NativeIni.GetString("TablePropertiesDlg", "SelectBackgroundPicture", strDir, m_HtmlEditor.LanguageConfig)
        If openfile.ShowDialog = DialogResult.OK Then
            txtFileName.Text = "file:///" & Replace(openfile.FileName, "\", "/")
        End If
    End Sub

    ''' <summary>
    ''' Parallel to the cboAlignment items added in Load: index 0 (Default) maps to an empty value,
    ''' which OK treats as removing align.
    ''' </summary>
    Private Shared ReadOnly alignValues As String() = {"", "left", "center", "right"}

    Private Shared Function ReadColor(value As String) As System.Drawing.Color
        ' An empty attribute becomes Transparent, which Load makes every picker's DefaultColor, so
        ' an unset colour comes back out of OK as a removed attribute.
        If String.IsNullOrEmpty(value) Then Return System.Drawing.Color.Transparent
        Return System.Drawing.ColorTranslator.FromHtml(value)
    End Function

    ''' <summary>
    ''' Reads the table the editor points at (its ClickElement) into the controls and keeps each
    ''' value in its m_ field, so OK can tell what changed.
    ''' </summary>
    Private Sub frmTableProperties_Load(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim table As Object = m_HtmlEditor.ClickElement

        cboAlignment.Items.Clear()
        cboAlignment.Items.AddRange(New Object() {"Default", "Left", "Center", "Right"})
        For Each picker As ColorPicker In New ColorPicker() {clrBorderColor, clrLightBorder, clrDarkBorder, clrBackground}
            picker.DefaultColor = System.Drawing.Color.Transparent
            picker.DefaultCaption = NativeIni.GetString("ToolTipText", "btnAutomatic", "Automatic", m_HtmlEditor.LanguageConfig)
            picker.MoreColorsCaption = NativeIni.GetString("ToolTipText", "btnMoreColors", "More Colors...", m_HtmlEditor.LanguageConfig)
        Next

        ' Lowercased so CENTER still finds index 2; a value not in alignValues gives IndexOf -1,
        ' clamped to 0 so Default shows.
        m_Align = CStr(table.GetAttribute("align")).ToLower
        cboAlignment.SelectedIndex = Math.Max(0, Array.IndexOf(alignValues, m_Align))

        m_Width = table.GetAttribute("width")
        ' A trailing % marks a percentage: 50% gives unit % and box text 50, while 300 gives no
        ' unit and selects pixels.
        m_WidthUnit = If(m_Width.EndsWith("%"), "%", "")
        chkSpecifyWidth.Checked = m_Width <> ""
        txtWidth.Text = m_Width.Replace("%", "")
        optWidthInPercent.Checked = m_WidthUnit = "%"
        optWidthInPixels.Checked = m_WidthUnit = ""
        ' Called directly because setting Checked to the value it already has raises no
        ' CheckedChanged, which would leave the enabled state out of step.
        chkSpecifyWidth_CheckedChanged(chkSpecifyWidth, EventArgs.Empty)

        m_Height = table.GetAttribute("height")
        m_HeightUnit = If(m_Height.EndsWith("%"), "%", "")
        chkSpecifyHeight.Checked = m_Height <> ""
        txtHeight.Text = m_Height.Replace("%", "")
        optHeightInPercent.Checked = m_HeightUnit = "%"
        optHeightInPixels.Checked = m_HeightUnit = ""
        chkSpecifyHeight_CheckedChanged(chkSpecifyHeight, EventArgs.Empty)

        ' Val reads the leading number and gives 0 for an empty attribute.
        numCellSpacing.Value = CDec(Val(table.GetAttribute("cellSpacing")))
        numCellPadding.Value = CDec(Val(table.GetAttribute("cellPadding")))

        m_BorderSize = CInt(Val(table.GetAttribute("border")))
        numBorderSize.Value = m_BorderSize
        m_BorderColor = ReadColor(table.GetAttribute("borderColor"))
        clrBorderColor.Color = m_BorderColor
        m_BorderLightColor = ReadColor(table.GetAttribute("borderColorLight"))
        clrLightBorder.Color = m_BorderLightColor
        m_BorderDarkColor = ReadColor(table.GetAttribute("borderColorDark"))
        clrDarkBorder.Color = m_BorderDarkColor
        ' Collapse counts only when method_31 returns collapse, in any letter case.
        m_CollapseBorder = m_HtmlEditor.method_31(table.Style, "border-collapse", App.Core.EditorStyleMode.Normal).ToLower = "collapse"
        chkCollapseTableBorder.Checked = m_CollapseBorder

        m_BackgroundColor = ReadColor(table.GetAttribute("bgColor"))
        clrBackground.Color = m_BackgroundColor
        m_Background = table.GetAttribute("background")
        chkUseBackgroundPicture.Checked = m_Background <> ""
        txtFileName.Text = m_Background
        chkUseBackgroundPicture_CheckedChanged(chkUseBackgroundPicture, EventArgs.Empty)
    End Sub

    ''' <summary>
    ''' Writes the controls onto the table: an attribute is removed where its control is left at
    ''' "not set". The editor is marked changed only if a value differs from Load's.
    ''' </summary>
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim table As Object = m_HtmlEditor.ClickElement
        Dim changed As Boolean = False

        ' Clamping SelectedIndex to 0 makes no selection behave like Default.
        Dim newAlign As String = alignValues(Math.Max(0, cboAlignment.SelectedIndex))
        If newAlign = "" Then m_HtmlEditor.RemoveAttribute(table, "align") Else table.SetAttribute("align", newAlign)
        If newAlign <> m_Align Then changed = True

        ' Kept only when checked and non-blank: text 50 with percent chosen gives 50%, equal to a
        ' loaded 50%, so no change is counted.
        Dim newWidth As String = If(chkSpecifyWidth.Checked AndAlso txtWidth.Text.Trim <> "", txtWidth.Text.Trim & If(optWidthInPercent.Checked, "%", ""), "")
        If newWidth = "" Then m_HtmlEditor.RemoveAttribute(table, "width") Else table.SetAttribute("width", newWidth)
        If newWidth <> m_Width Then changed = True

        Dim newHeight As String = If(chkSpecifyHeight.Checked AndAlso txtHeight.Text.Trim <> "", txtHeight.Text.Trim & If(optHeightInPercent.Checked, "%", ""), "")
        If newHeight = "" Then m_HtmlEditor.RemoveAttribute(table, "height") Else table.SetAttribute("height", newHeight)
        If newHeight <> m_Height Then changed = True

        ' Spacing and padding are compared with the table's current attribute text rather than a
        ' stored field; an attribute of 4 against a value of 4 writes nothing.
        If CStr(table.GetAttribute("cellSpacing")) <> numCellSpacing.Value.ToString Then
            table.SetAttribute("cellSpacing", numCellSpacing.Value.ToString)
            changed = True
        End If
        If CStr(table.GetAttribute("cellPadding")) <> numCellPadding.Value.ToString Then
            table.SetAttribute("cellPadding", numCellPadding.Value.ToString)
            changed = True
        End If

        ' Border is always written, so a table with no border attribute gains border=0; the change
        ' check uses the number against m_BorderSize.
        table.SetAttribute("border", CInt(numBorderSize.Value).ToString)
        If CInt(numBorderSize.Value) <> m_BorderSize Then changed = True

        ' Entry i of these arrays pairs a picker with its attribute name and loaded colour. A
        ' picker at its default removes the attribute; any other colour is written in HTML form.
        Dim pickers As ColorPicker() = {clrBorderColor, clrLightBorder, clrDarkBorder, clrBackground}
        Dim names As String() = {"borderColor", "borderColorLight", "borderColorDark", "bgColor"}
        Dim previous As System.Drawing.Color() = {m_BorderColor, m_BorderLightColor, m_BorderDarkColor, m_BackgroundColor}
        For i As Integer = 0 To pickers.Length - 1
            If pickers(i).Color = pickers(i).DefaultColor Then
                m_HtmlEditor.RemoveAttribute(table, names(i))
            Else
                table.SetAttribute(names(i), System.Drawing.ColorTranslator.ToHtml(pickers(i).Color))
            End If
            If pickers(i).Color <> previous(i) Then changed = True
        Next

        ' Unchecked passes Nothing as the border-collapse value; checked passes collapse.
        table.Style = m_HtmlEditor.SetStyleProperty(table.Style, "border-collapse", If(chkCollapseTableBorder.Checked, "collapse", Nothing), App.Core.EditorStyleMode.Normal)
        If chkCollapseTableBorder.Checked <> m_CollapseBorder Then changed = True

        ' An unchecked box drops the background even if a file name is still in the text box.
        Dim newBackground As String = If(chkUseBackgroundPicture.Checked, txtFileName.Text.Trim, "")
        If newBackground = "" Then m_HtmlEditor.RemoveAttribute(table, "background") Else table.SetAttribute("background", newBackground)
        If newBackground <> m_Background Then changed = True

        ' IsChanged is only ever set to True here, so a dialog with no edits leaves the editor's
        ' flag as it was.
        If changed Then m_HtmlEditor.IsChanged = True
        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub

    ''' <summary>
    ''' Closes without writing anything to the table.
    ''' </summary>
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

End Class
End Namespace
