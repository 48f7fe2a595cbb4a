' Provides a paragraph-properties dialog for the editor's ClickElement, covering alignment,
' left/right/top/bottom margins, first-line indent, word spacing and line spacing. The Load
' handler fills the controls from the element's inline style and keeps a normalized snapshot of
' each value. The OK handler rebuilds a copy of the style string through successive
' setCssPropertyValue calls, assigns it back to the element once, and raises the editor's
' IsChanged flag only when some value differs from its snapshot. SetEditor must run before the
' form loads, because both handlers dereference m_htmlEditor.
Imports App.Core
Imports WYSIWYG.HtmlEditorControl
Namespace ns5
Friend Class frmParagraphProperties
    Dim m_htmlEditor As MstHtmlEditor

    Public Sub New()
        InitializeComponent()
        ' Load is wired here instead of with a Handles clause, so the initial read happens each
        ' time the form is shown after construction.
        AddHandler Me.Load, AddressOf frmParagraphProperties_Load
    End Sub

    ''' <summary>
    ''' Must be called before showing the form, since Load reads m_htmlEditor.ClickElement without a
    ''' null check.
    ''' </summary>
    Public Sub SetEditor(ByVal editor As MstHtmlEditor)
        Me.m_htmlEditor = editor
    End Sub
    ''' <summary>
    ''' Snapshots of each control's loaded value, normalized the same way btnOK_Click normalizes its
    ''' own values, so the two can be compared to detect a real edit.
    ''' </summary>
    Private m_cboAlignmentPrevItemIndex As Integer
    Private m_numMarginLeftPrevText As String
    Private m_numMarginRightPrevText As String
    Private m_numTextIndentPrevText As String
    Private m_numMarginTopPrevText As String
    Private m_numMarginBottomPrevText As String
    Private m_numWordSpacingPrevText As String
    Private m_cboLineSpacingPrevText As String
#Region "Events"
    ''' <summary>
    ''' Reads the alignment, margins, indent, word spacing and line height of the editor's
    ''' ClickElement into the controls, normalized as OK compares them ("0" or blank kept as "").
    ''' </summary>
    Private Sub frmParagraphProperties_Load(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim ppStyle As String = m_htmlEditor.ClickElement.Style
        cboAlignment.Items.Clear()
        cboAlignment.Items.AddRange(New Object() {"(Default)", "Left", "Right", "Center", "Justify", "Distributed"})
        cboLineSpacing.Items.Clear()
        cboLineSpacing.Items.AddRange(New Object() {"Single", "1.5 lines", "Double"})

        ' The style's text-align wins; the legacy align attribute is only consulted when the style
        ' yields an empty string.
        Dim align As String = m_htmlEditor.method_31(ppStyle, "text-align", EditorStyleMode.All).ToLower
        If align = "" Then align = CStr(m_htmlEditor.ClickElement.GetAttribute("align")).ToLower
        Select Case align
            Case "left" : cboAlignment.SelectedIndex = 1
            Case "right" : cboAlignment.SelectedIndex = 2
            Case "center" : cboAlignment.SelectedIndex = 3
            Case "justify"
                ' Justify with text-justify set to inter-ideograph maps to "Distributed" (index
                ' 5); plain justify maps to index 4.
                cboAlignment.SelectedIndex = If(m_htmlEditor.method_31(ppStyle, "text-justify", EditorStyleMode.All).ToLower = "inter-ideograph", 5, 4)
            Case Else : cboAlignment.SelectedIndex = 0
        End Select
        m_cboAlignmentPrevItemIndex = cboAlignment.SelectedIndex

        numMarginLeft.Text = m_htmlEditor.method_31(ppStyle, "margin-left", EditorStyleMode.Block)
        m_numMarginLeftPrevText = If(numMarginLeft.Text.Trim = "0", "", numMarginLeft.Text)
        numMarginRight.Text = m_htmlEditor.method_31(ppStyle, "margin-right", EditorStyleMode.Block)
        m_numMarginRightPrevText = If(numMarginRight.Text.Trim = "0", "", numMarginRight.Text)
        numTextIndent.Text = m_htmlEditor.method_31(ppStyle, "text-indent", EditorStyleMode.All)
        m_numTextIndentPrevText = If(numTextIndent.Text.Trim = "0", "", numTextIndent.Text)
        numMarginTop.Text = m_htmlEditor.method_31(ppStyle, "margin-top", EditorStyleMode.Block)
        ' Top and bottom margins are not normalized, so a loaded "0" stays "0" and is compared
        ' literally on OK.
        m_numMarginTopPrevText = numMarginTop.Text
        numMarginBottom.Text = m_htmlEditor.method_31(ppStyle, "margin-bottom", EditorStyleMode.Block)
        m_numMarginBottomPrevText = numMarginBottom.Text
        numWordSpacing.Text = m_htmlEditor.method_31(ppStyle, "word-spacing", EditorStyleMode.All)
        m_numWordSpacingPrevText = If(numWordSpacing.Text.Trim = "0", "", numWordSpacing.Text)

        Dim lineHeight As String = m_htmlEditor.method_31(ppStyle, "line-height", EditorStyleMode.All)
        Select Case lineHeight
            Case "", "100%" : cboLineSpacing.SelectedIndex = 0
            Case "150%" : cboLineSpacing.SelectedIndex = 1
            Case "200%" : cboLineSpacing.SelectedIndex = 2
            ' Any other value, e.g. "120%", is shown as free text instead of selecting an item.
            Case Else : cboLineSpacing.Text = lineHeight
        End Select
        ' Index 0 covers both "" and "100%", so either one snapshots as "", matching what OK
        ' produces when it removes line-height.
        m_cboLineSpacingPrevText = If(cboLineSpacing.SelectedIndex = 0, "", lineHeight)
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click

        Dim CkIsChanged As Boolean = False
        ' A working copy of the inline style; each setCssPropertyValue call returns the updated
        ' string, and it is written back to the element only once, at the end.
        Dim ppStyle As String = m_htmlEditor.ClickElement.Style
        ' "(Default)" strips alignment from both the style and the align attribute.
        If cboAlignment.SelectedIndex = 0 Then
            '-- Unspecified
            If m_htmlEditor.hasAttribute(ppStyle, "text-align", EditorStyleMode.All) Then
                ppStyle = m_htmlEditor.setCssPropertyValue(ppStyle, "text-align", Nothing, EditorStyleMode.All)
            End If
            If m_htmlEditor.hasAttribute(ppStyle, "text-justify", EditorStyleMode.All) Then
                ppStyle = m_htmlEditor.setCssPropertyValue(ppStyle, "text-justify", Nothing, EditorStyleMode.All)

            End If
            m_htmlEditor.RemoveAttribute(m_htmlEditor.ClickElement, "align")
        End If

        Dim strTextAlign As String
        ' Matches indexes 1 to 4, since Load adds six items and the last one, Distributed, has its
        ' own branch below.
        If (cboAlignment.SelectedIndex > 0 And cboAlignment.SelectedIndex < cboAlignment.Items.Count - 1) Then
            If m_htmlEditor.hasAttribute(ppStyle, "text-justify", EditorStyleMode.All) Then
                ppStyle = m_htmlEditor.setCssPropertyValue(ppStyle, "text-justify", Nothing, EditorStyleMode.All)
            End If
            strTextAlign = ""
            Select Case cboAlignment.SelectedIndex
                Case 1
                    strTextAlign = "left"
                Case 2
                    strTextAlign = "right"
                Case 3
                    strTextAlign = "center"
                Case 4
                    strTextAlign = "justify"
            End Select

            ' The existing form of the alignment is kept. For example, choosing Center (3) on an
            ' element with align="left" and no text-align in its style sets the align attribute to
            ' "center" rather than adding CSS.
            If m_htmlEditor.hasAttribute(ppStyle, "text-align", EditorStyleMode.All) Then
                ppStyle = m_htmlEditor.setCssPropertyValue(ppStyle, "text-align", strTextAlign, EditorStyleMode.All)
            Else
                m_htmlEditor.ClickElement.SetAttribute("align", strTextAlign)
            End If
        End If

        ' Distributed needs two CSS properties, so any align attribute is removed and both are
        ' written into the style.
        If cboAlignment.SelectedIndex = (cboAlignment.Items.Count() - 1) Then
            m_htmlEditor.RemoveAttribute(m_htmlEditor.ClickElement, "align")
            ppStyle = m_htmlEditor.setCssPropertyValue(ppStyle, "text-align", "justify", EditorStyleMode.All)
            ppStyle = m_htmlEditor.setCssPropertyValue(ppStyle, "text-justify", "inter-ideograph", EditorStyleMode.All)
        End If


        If cboAlignment.SelectedIndex <> m_cboAlignmentPrevItemIndex Then
            CkIsChanged = True
        End If
        Dim tmpMarginLeft As String
        ' Both "0" and blank remove margin-left and produce "". For example, a loaded "0"
        ' snapshots as "", so leaving it unchanged does not flag an edit.
        If numMarginLeft.Text.Trim = "0" Or numMarginLeft.Text.Trim = "" Then
            tmpMarginLeft = ""
            ppStyle = m_htmlEditor.setCssPropertyValue(ppStyle, "margin-left", Nothing, EditorStyleMode.Block)
        Else
            tmpMarginLeft = numMarginLeft.Text
            ppStyle = m_htmlEditor.setCssPropertyValue(ppStyle, "margin-left", numMarginLeft.Text, EditorStyleMode.Block)
        End If

        If tmpMarginLeft <> m_numMarginLeftPrevText Then
            CkIsChanged = True
        End If

        Dim tmpMarginRight As String
        If numMarginRight.Text.Trim = "0" Or numMarginRight.Text.Trim = "" Then
            tmpMarginRight = ""
            ppStyle = m_htmlEditor.setCssPropertyValue(ppStyle, "margin-right", Nothing, EditorStyleMode.Block)
        Else
            tmpMarginRight = numMarginRight.Text
            ppStyle = m_htmlEditor.setCssPropertyValue(ppStyle, "margin-right", numMarginRight.Text, EditorStyleMode.Block)
        End If

        If tmpMarginRight <> m_numMarginRightPrevText Then
            CkIsChanged = True
        End If

        Dim tmpTextIndent As String
        If numTextIndent.Text.Trim = "0" Or numTextIndent.Text.Trim = "" Then
            tmpTextIndent = ""
            ppStyle = m_htmlEditor.setCssPropertyValue(ppStyle, "text-indent", Nothing, EditorStyleMode.All)
        Else
            tmpTextIndent = numTextIndent.Text
            ppStyle = m_htmlEditor.setCssPropertyValue(ppStyle, "text-indent", numTextIndent.Text, EditorStyleMode.All)
        End If


        If tmpTextIndent <> m_numTextIndentPrevText Then
            CkIsChanged = True
        End If


        ' Unlike left and right margins, only a blank box removes margin-top; "0" is written as a
        ' real value.
        If numMarginTop.Text.Trim = "" Then
            ppStyle = m_htmlEditor.setCssPropertyValue(ppStyle, "margin-top", Nothing, EditorStyleMode.Block)
        Else
            ppStyle = m_htmlEditor.setCssPropertyValue(ppStyle, "margin-top", numMarginTop.Text, EditorStyleMode.Block)
        End If


        ' Compared as raw text, matching the unnormalized snapshot taken in Load.
        If numMarginTop.Text <> m_numMarginTopPrevText Then
            CkIsChanged = True
        End If

        If numMarginBottom.Text.Trim = "" Then
            ppStyle = m_htmlEditor.setCssPropertyValue(ppStyle, "margin-bottom", Nothing, EditorStyleMode.Block)
        Else
            ppStyle = m_htmlEditor.setCssPropertyValue(ppStyle, "margin-bottom", numMarginBottom.Text, EditorStyleMode.Block)

        End If

        If numMarginBottom.Text <> m_numMarginBottomPrevText Then
            CkIsChanged = True
        End If

        Dim tmpWordSpacing As String
        If numWordSpacing.Text.Trim = "0" Or numWordSpacing.Text.Trim = "" Then
            tmpWordSpacing = ""
            ppStyle = m_htmlEditor.setCssPropertyValue(ppStyle, "word-spacing", Nothing, EditorStyleMode.All)
        Else
            tmpWordSpacing = numWordSpacing.Text
            ppStyle = m_htmlEditor.setCssPropertyValue(ppStyle, "word-spacing", numWordSpacing.Text, EditorStyleMode.All)
        End If

        If tmpWordSpacing <> m_numWordSpacingPrevText Then
            CkIsChanged = True
        End If

        Dim tmpLineHeight As String
        ' Removal happens for blank, "100%" or the Single item. Otherwise index 1 or 2 writes its
        ' fixed percentage, and any other typed text is written as-is.
        If cboLineSpacing.Text.Trim = "" Or cboLineSpacing.Text.Trim = "100%" Or cboLineSpacing.SelectedIndex = 0 Then
            ppStyle = m_htmlEditor.setCssPropertyValue(ppStyle, "line-height", Nothing, EditorStyleMode.All)
            tmpLineHeight = ""
        Else
            Select Case cboLineSpacing.SelectedIndex
                Case 1
                    ppStyle = m_htmlEditor.setCssPropertyValue(ppStyle, "line-height", "150%", EditorStyleMode.All)
                    tmpLineHeight = "150%"
                Case 2
                    ppStyle = m_htmlEditor.setCssPropertyValue(ppStyle, "line-height", "200%", EditorStyleMode.All)
                    tmpLineHeight = "200%"
                Case Else
                    ' For example, a loaded "120%" left untouched is written back as "120%" and
                    ' equals its snapshot, so no change is flagged.
                    ppStyle = m_htmlEditor.setCssPropertyValue(ppStyle, "line-height", cboLineSpacing.Text, EditorStyleMode.All)
                    tmpLineHeight = cboLineSpacing.Text
            End Select
        End If

        If tmpLineHeight <> m_cboLineSpacingPrevText Then
            CkIsChanged = True
        End If
        ' All style edits above take effect on the element only here; the align attribute changes
        ' were applied directly earlier.
        m_htmlEditor.ClickElement.Style = ppStyle

        ' IsChanged is only ever set to True here, never cleared, so an earlier dirty state
        ' survives an unchanged OK.
        If CkIsChanged Then
            m_htmlEditor.IsChanged = True
        End If
        Me.Close()
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        ' Closes without touching the element, so the values read in Load are discarded.
        Me.Close()
    End Sub
#End Region
End Class
End Namespace
