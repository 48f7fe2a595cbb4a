Imports App.Dialogs2
Imports App.Dialogs
Imports HtmlEditor.Dialogs
Imports AboutDialogs
Imports ns5
Imports ns8

Namespace WYSIWYG.HtmlEditorControl
''' <summary>
''' The editor with its standard toolbar. Every toolbar item, and a host's own toolbar, goes through
''' InvokeToolbarButtonClick.
''' </summary>
Public Class TelnerexHtmlEditor
    Inherits MstHtmlEditor

    Friend tsStandard As ToolStrip
    Friend btnNewFile, btnOpenFile, btnSaveFile, btnSaveAs, btnPrint, btnPrintPreview As ToolStripButton
    Friend btnCut, btnCopy, btnPaste, btnRemoveFormat, btnUndo, btnRedo As ToolStripButton
    Friend btnInsertTable, btnInsertPicture, btnInsertHorizontalLine, btnInsertSymbol, btnInsertHyperlink, btnUnlink As ToolStripButton
    Friend btnFind, btnReplace, btnSelectAll As ToolStripButton
    Friend btnBold, btnItalic, btnUnderline, btnStrikeThrough As ToolStripButton
    Friend btnAlignLeft, btnAlignCenter, btnAlignRight, btnJustify, btnSuperscript, btnSubscript As ToolStripButton
    Friend btnNumbering, btnBullets, btnDecreaseIndent, btnIncreaseIndent As ToolStripButton
    Friend btnDesignMode, btnSourceMode, btnPreviewMode, btnSpelling, btnAbout As ToolStripButton
    Friend btnSaveAsSeparator, btnPrintPreviewSeparator, btnRemoveFormatSeparator, btnRedoSeparator, btnUnlinkSeparator As ToolStripSeparator
    Friend btnStrikeThroughSeparator, btnJustifySeparator, btnSubscriptSeparator, btnIncreaseIndentSeparator As ToolStripSeparator
    Friend btnHighlight, btnFontColor As ToolStripSplitButton
    Friend cboFontName, cboFontSize As ToolStripComboBox

    Private highlightColor As Color = Color.Yellow
    Private fontColor As Color = Color.Red
    Private findReplaceDialog As frmFindReplace

    Public Sub New()
        MyBase.New()
        tsStandard = New ToolStrip With {.Name = "tsStandard", .Dock = DockStyle.Top}
        btnNewFile = NewButton("New", ToolbarButton.[New])
        btnOpenFile = NewButton("Open", ToolbarButton.Open)
        btnSaveFile = NewButton("Save", ToolbarButton.Save)
        btnSaveAs = NewButton("Save As", ToolbarButton.SaveAs)
        btnSaveAsSeparator = NewSeparator()
        btnPrint = NewButton("Print", ToolbarButton.Print)
        btnPrintPreview = NewButton("Print Preview", ToolbarButton.PrintPreview)
        btnPrintPreviewSeparator = NewSeparator()
        btnCut = NewButton("Cut", ToolbarButton.Cut)
        btnCopy = NewButton("Copy", ToolbarButton.Copy)
        btnPaste = NewButton("Paste", ToolbarButton.Paste)
        btnRemoveFormat = NewButton("Remove Format", ToolbarButton.RemoveFormat)
        btnRemoveFormatSeparator = NewSeparator()
        btnUndo = NewButton("Undo", ToolbarButton.Undo)
        btnRedo = NewButton("Redo", ToolbarButton.Redo)
        btnRedoSeparator = NewSeparator()
        btnInsertTable = NewButton("Table", ToolbarButton.Table)
        btnInsertPicture = NewButton("Picture", ToolbarButton.Picture)
        btnInsertHorizontalLine = NewButton("Horizontal Line", ToolbarButton.HorizontalLine)
        btnInsertSymbol = NewButton("Symbol", ToolbarButton.Symbol)
        btnInsertHyperlink = NewButton("Hyperlink", ToolbarButton.Hyperlink)
        btnUnlink = NewButton("Unlink", ToolbarButton.Unlink)
        btnUnlinkSeparator = NewSeparator()
        btnFind = NewButton("Find", ToolbarButton.Search)
        btnReplace = NewButton("Replace", ToolbarButton.FindAndReplace)
        btnSelectAll = NewButton("Select All", ToolbarButton.SelectAll)

        cboFontName = New ToolStripComboBox With {.Name = "cboFontName", .DropDownStyle = ComboBoxStyle.DropDownList, .ToolTipText = "Font"}
        For Each family As FontFamily In FontFamily.Families
            cboFontName.Items.Add(family.Name)
        Next
        AddHandler cboFontName.SelectedIndexChanged, Sub() InvokeToolbarButtonClick(New ToolbarButtonEventArgs(ToolbarButton.FontName, CStr(cboFontName.SelectedItem)))
        cboFontSize = New ToolStripComboBox With {.Name = "cboFontSize", .DropDownStyle = ComboBoxStyle.DropDownList, .ToolTipText = "Font Size", .Width = 50}
        cboFontSize.Items.AddRange(New Object() {"8", "9", "10", "11", "12", "14", "16", "18", "20", "24", "28", "36", "48", "72"})
        AddHandler cboFontSize.SelectedIndexChanged, Sub() InvokeToolbarButtonClick(New ToolbarButtonEventArgs(ToolbarButton.FontSize, CInt(cboFontSize.SelectedItem)))
        tsStandard.Items.Add(cboFontName)
        tsStandard.Items.Add(cboFontSize)

        btnBold = NewButton("Bold", ToolbarButton.Bold)
        btnItalic = NewButton("Italic", ToolbarButton.Italic)
        btnUnderline = NewButton("Underline", ToolbarButton.Underline)
        btnStrikeThrough = NewButton("Strikethrough", ToolbarButton.StrikeThrough)
        btnStrikeThroughSeparator = NewSeparator()
        btnAlignLeft = NewButton("Align Left", ToolbarButton.AlignLeft)
        btnAlignCenter = NewButton("Center", ToolbarButton.AlignCenter)
        btnAlignRight = NewButton("Align Right", ToolbarButton.AlignRight)
        btnJustify = NewButton("Justify", ToolbarButton.Justify)
        btnJustifySeparator = NewSeparator()
        btnSuperscript = NewButton("Superscript", ToolbarButton.Superscript)
        btnSubscript = NewButton("Subscript", ToolbarButton.Subscript)
        btnSubscriptSeparator = NewSeparator()
        btnNumbering = NewButton("Numbering", ToolbarButton.Numbering)
        btnBullets = NewButton("Bullets", ToolbarButton.Bullets)
        btnDecreaseIndent = NewButton("Decrease Indent", ToolbarButton.DecreaseIndent)
        btnIncreaseIndent = NewButton("Increase Indent", ToolbarButton.IncreaseIndent)
        btnIncreaseIndentSeparator = NewSeparator()
        btnHighlight = NewColorButton("Highlight", ToolbarButton.Highlight)
        btnFontColor = NewColorButton("Font Color", ToolbarButton.FontColor)
        btnDesignMode = NewButton("Design", ToolbarButton.DesignMode)
        btnSourceMode = NewButton("Source", ToolbarButton.SourceMode)
        btnPreviewMode = NewButton("Preview", ToolbarButton.PreviewMode)
        btnSpelling = NewButton("Spelling", ToolbarButton.CheckSpelling)
        btnAbout = NewButton("About", ToolbarButton.About)

        Controls.Add(tsStandard)
        OnEditorModeChanged()
    End Sub

    Private Function NewButton(text As String, button As ToolbarButton) As ToolStripButton
        Dim item As New ToolStripButton(text) With {.Name = "btn" & button.ToString, .DisplayStyle = ToolStripItemDisplayStyle.Text, .ToolTipText = text}
        AddHandler item.Click, Sub() InvokeToolbarButtonClick(New ToolbarButtonEventArgs(button))
        tsStandard.Items.Add(item)
        Return item
    End Function

    Private Function NewSeparator() As ToolStripSeparator
        Dim item As New ToolStripSeparator
        tsStandard.Items.Add(item)
        Return item
    End Function

    ''' <summary>
    ''' The button part applies the last colour; the drop-down part picks a new one and applies it.
    ''' </summary>
    Private Function NewColorButton(text As String, button As ToolbarButton) As ToolStripSplitButton
        Dim item As New ToolStripSplitButton(text) With {.Name = "btn" & button.ToString, .DisplayStyle = ToolStripItemDisplayStyle.Text, .ToolTipText = text}
        AddHandler item.ButtonClick, Sub() InvokeToolbarButtonClick(New ToolbarButtonEventArgs(button, If(button = ToolbarButton.Highlight, highlightColor, fontColor)))
        Dim more As New ToolStripMenuItem("More Colors...")
        AddHandler more.Click, Sub()
                                   Using dialog As New ColorDialog With {.Color = If(button = ToolbarButton.Highlight, highlightColor, fontColor), .FullOpen = True}
                                       If dialog.ShowDialog(Me) = DialogResult.OK Then
                                           InvokeToolbarButtonClick(New ToolbarButtonEventArgs(button, dialog.Color))
                                       End If
                                   End Using
                               End Sub
        item.DropDownItems.Add(more)
        tsStandard.Items.Add(item)
        Return item
    End Function

    Protected Overrides Sub OnEditorModeChanged()
        If btnDesignMode Is Nothing Then Return
        btnDesignMode.Checked = EditorMode = EditorMode.Design
        btnSourceMode.Checked = EditorMode = EditorMode.Source
        btnPreviewMode.Checked = EditorMode = EditorMode.Preview
    End Sub

    Public Property ShowStandardToolbar() As Boolean
        Get
            Return tsStandard.Visible
        End Get
        Set(value As Boolean)
            tsStandard.Visible = value
        End Set
    End Property

    ''' <summary>
    ''' Runs a toolbar command as if its button had been clicked.
    ''' </summary>
    Public Sub InvokeToolbarButtonClick(e As ToolbarButtonEventArgs)
        Select Case e.Button
            Case ToolbarButton.[New]
                NewDocument()
            Case ToolbarButton.Open
                Using dialog As New OpenFileDialog With {.Filter = "HTML Files|*.html;*.htm|All Files|*.*"}
                    If dialog.ShowDialog(Me) = DialogResult.OK Then
                        Dim opened As Task(Of Boolean) = OpenFile(dialog.FileName, Nothing)
                    End If
                End Using
            Case ToolbarButton.Save
                Dim saved As Task(Of String) = Save()
            Case ToolbarButton.SaveAs
                Using dialog As New SaveFileDialog With {.Filter = "HTML Files|*.html;*.htm", .DefaultExt = ".html", .AddExtension = True}
                    If dialog.ShowDialog(Me) = DialogResult.OK Then
                        If Not SaveAs(dialog.FileName) Then
                            MsgBox("The file could not be saved: " & dialog.FileName, MsgBoxStyle.Exclamation, "Save As")
                        End If
                    End If
                End Using
            Case ToolbarButton.Print
                If wbDesign.Document IsNot Nothing Then wbDesign.ShowPrintDialog()
            Case ToolbarButton.PrintPreview
                If wbDesign.Document IsNot Nothing Then wbDesign.ShowPrintPreviewDialog()
            Case ToolbarButton.Cut
                Selection.Cut()
            Case ToolbarButton.Copy
                Selection.Copy()
            Case ToolbarButton.Paste
                Selection.Paste()
            Case ToolbarButton.RemoveFormat
                method_54()
            Case ToolbarButton.Undo
                Undo()
            Case ToolbarButton.Redo
                Redo()
            Case ToolbarButton.Table
                ' A table of the given size (2 by 2 when none is given) goes in, and its
                ' properties dialog opens on it.
                Dim rows As Integer = If(e.Rows > 0, e.Rows, 2)
                Dim columns As Integer = If(e.Columns > 0, e.Columns, 2)
                Dim table As New Text.StringBuilder("<table border=""1"">")
                For row As Integer = 1 To rows
                    table.Append("<tr>")
                    For column As Integer = 1 To columns
                        table.Append("<td>&nbsp;</td>")
                    Next
                    table.Append("</tr>")
                Next
                table.Append("</table>")
                InsertElement(table.ToString)
                Using dialog As New frmTableProperties
                    dialog.SetHtmlEditor(Me)
                    dialog.ShowDialog(Me)
                End Using
                ' The dialog's Load clears IsChanged; the inserted element is a change.
                IsChanged = True
            Case ToolbarButton.Picture
                Using dialog As New OpenFileDialog With {.Filter = "Web Image Formats(*.gif;*.jpg;*.jpeg;*.png)|*.gif;*.jpg;*.jpeg;*.png|All Files|*.*"}
                    If dialog.ShowDialog(Me) = DialogResult.OK Then
                        InsertHtml("<img src=""file:///" & dialog.FileName.Replace("\", "/") & """>")
                    End If
                End Using
            Case ToolbarButton.HorizontalLine
                ' The line goes in at the caret and its properties dialog opens on it.
                InsertElement("<hr>")
                Using dialog As New frmHoriLineProperties
                    dialog.SetHtmlEditor(Me)
                    dialog.ShowDialog(Me)
                End Using
                ' The dialog's Load clears IsChanged; the inserted element is a change.
                IsChanged = True
            Case ToolbarButton.Symbol
                Using dialog As New frmSymbol
                    dialog.SetEditor(Me)
                    dialog.ShowDialog(Me)
                End Using
            Case ToolbarButton.Hyperlink
                Using dialog As New frmInsertHyperlink
                    dialog.SetHtmlEditor(Me)
                    dialog.ShowDialog(Me)
                End Using
            Case ToolbarButton.Unlink
                Unlink()
            Case ToolbarButton.Search, ToolbarButton.FindAndReplace
                If findReplaceDialog Is Nothing OrElse findReplaceDialog.IsDisposed Then
                    findReplaceDialog = New frmFindReplace
                End If
                findReplaceDialog.ShowTab(Me, If(e.Button = ToolbarButton.Search, 0, 1))
                If Not findReplaceDialog.Visible Then findReplaceDialog.Show(FindForm())
                findReplaceDialog.Activate()
            Case ToolbarButton.SelectAll
                SelectAll()
            Case ToolbarButton.FontName
                If Not String.IsNullOrEmpty(e.FontName) Then Selection.FontName = e.FontName
            Case ToolbarButton.FontSize
                If e.FontSize > 0 Then Selection.FontSize = e.FontSize
            Case ToolbarButton.Bold
                Selection.Bold = Not Selection.Bold
            Case ToolbarButton.Italic
                Selection.Italic = Not Selection.Italic
            Case ToolbarButton.Underline
                Selection.Underline = Not Selection.Underline
            Case ToolbarButton.StrikeThrough
                Selection.Strikethrough = Not Selection.Strikethrough
            Case ToolbarButton.AlignLeft
                Selection.Alignment = Alignment.Left
            Case ToolbarButton.AlignCenter
                Selection.Alignment = Alignment.Center
            Case ToolbarButton.AlignRight
                Selection.Alignment = Alignment.Right
            Case ToolbarButton.Justify
                Selection.Alignment = Alignment.Justify
            Case ToolbarButton.Superscript
                Selection.Superscript = Not Selection.Superscript
            Case ToolbarButton.Subscript
                Selection.Subscript = Not Selection.Subscript
            Case ToolbarButton.Numbering
                Selection.Numbering = Not Selection.Numbering
            Case ToolbarButton.Bullets
                Selection.Bullets = Not Selection.Bullets
            Case ToolbarButton.DecreaseIndent
                Selection.DecreaseIndent()
            Case ToolbarButton.IncreaseIndent
                Selection.IncreaseIndent()
            Case ToolbarButton.Highlight
                If Not e.Color.IsEmpty Then highlightColor = e.Color
                Selection.BackColor = highlightColor
            Case ToolbarButton.FontColor
                If Not e.Color.IsEmpty Then fontColor = e.Color
                Selection.ForeColor = fontColor
            Case ToolbarButton.DesignMode
                EditorMode = EditorMode.Design
            Case ToolbarButton.SourceMode
                EditorMode = EditorMode.Source
            Case ToolbarButton.PreviewMode
                EditorMode = EditorMode.Preview
            Case ToolbarButton.CheckSpelling
                If DictionaryFile.DictionaryPath = "" Then
                    MsgBox("No dictionary file is set for the spelling check.", MsgBoxStyle.Exclamation, "Spelling")
                Else
                    Dim word As String = CheckSpelling()
                    MsgBox(If(word Is Nothing, "The spelling check is complete.", "Not in the dictionary: " & word), MsgBoxStyle.Information, "Spelling")
                End If
            Case ToolbarButton.About
                Using dialog As New frmAbout
                    dialog.SetEditor(Me)
                    dialog.ShowDialog(Me)
                End Using
        End Select
        e.Handled = True
    End Sub

    ''' <summary>
    ''' Version of the runtime the editor runs on.
    ''' </summary>
    Public Function Version() As String
        Return Environment.Version.ToString
    End Function

    ''' <summary>
    ''' The editor's registration check. No registration key exists for this build, so it reports
    ''' the editor as not registered.
    ''' </summary>
    Public Function CheckRegister() As Boolean
        Return False
    End Function
End Class
End Namespace
