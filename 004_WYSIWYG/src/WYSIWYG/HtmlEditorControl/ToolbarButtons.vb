' Gives outside code typed, read-only access to the toolbar controls of a TelnerexHtmlEditor
' without exposing the editor's own fields. The editor passes itself to the constructor. From then
' on, every property reads the matching control field on that editor when it is called. A caller
' therefore gets the live control object and can change its Visible, Enabled or Text properties,
' or its event handlers, directly. Nothing is cached or created here: the editor owns the
' controls, and this class holds only the one reference to it.
Namespace WYSIWYG.HtmlEditorControl
Public Class ToolbarButtons

    ''' <summary>
    ''' The editor whose toolbar fields are read. It is set once in the constructor and never
    ''' reassigned here, so every property of one instance reads from the same editor. If it is
    ''' Nothing, each getter throws a NullReferenceException on first use, since no property checks
    ''' it.
    ''' </summary>
    Private telnerexHtmlEditor_0 As TelnerexHtmlEditor

    ''' <summary>
    ''' Friend, so only code in the same assembly can create an instance; the owner is stored
    ''' exactly as given, with no null check.
    ''' </summary>
    Friend Sub New(owner As TelnerexHtmlEditor)
        Me.telnerexHtmlEditor_0 = owner
    End Sub


    ''' <summary>
    ''' Reads the editor's btnNewFile field at the moment of the call rather than returning a copy
    ''' taken earlier. If the editor later assigned a different button to that field, a reference
    ''' the caller kept from an earlier read would still be the old button.
    ''' </summary>
    Public ReadOnly Property NewFile() As ToolStripButton
        Get
            Return telnerexHtmlEditor_0.btnNewFile
        End Get
    End Property


    Public ReadOnly Property OpenFile() As ToolStripButton
        Get
            Return telnerexHtmlEditor_0.btnOpenFile
        End Get
    End Property


    Public ReadOnly Property SaveFile() As ToolStripButton
        Get
            Return telnerexHtmlEditor_0.btnSaveFile
        End Get
    End Property


    Public ReadOnly Property SaveAs() As ToolStripButton
        Get
            Return telnerexHtmlEditor_0.btnSaveAs
        End Get
    End Property


    ''' <summary>
    ''' Typed as ToolStripSeparator, so callers reach the separator's own ToolStripItem members,
    ''' such as Visible, without a cast. The other separator properties follow the same read-through
    ''' pattern as the buttons.
    ''' </summary>
    Public ReadOnly Property SaveAsSeparator() As ToolStripSeparator
        Get
            Return telnerexHtmlEditor_0.btnSaveAsSeparator
        End Get
    End Property


    Public ReadOnly Property Print() As ToolStripButton
        Get
            Return telnerexHtmlEditor_0.btnPrint
        End Get
    End Property


    Public ReadOnly Property PrintPreview() As ToolStripButton
        Get
            Return telnerexHtmlEditor_0.btnPrintPreview
        End Get
    End Property


    Public ReadOnly Property PrintPreviewSeparator() As ToolStripSeparator
        Get
            Return telnerexHtmlEditor_0.btnPrintPreviewSeparator
        End Get
    End Property


    ''' <summary>
    ''' Cut, Copy and Paste return the very control objects the editor holds, so disabling or hiding
    ''' one through this property changes the button on the editor's toolbar itself.
    ''' </summary>
    Public ReadOnly Property Cut() As ToolStripButton
        Get
            Return telnerexHtmlEditor_0.btnCut
        End Get
    End Property


    Public ReadOnly Property Copy() As ToolStripButton
        Get
            Return telnerexHtmlEditor_0.btnCopy
        End Get
    End Property


    Public ReadOnly Property Paste() As ToolStripButton
        Get
            Return telnerexHtmlEditor_0.btnPaste
        End Get
    End Property


    Public ReadOnly Property RemoveFormat() As ToolStripButton
        Get
            Return telnerexHtmlEditor_0.btnRemoveFormat
        End Get
    End Property


    Public ReadOnly Property RemoveFormatSeparator() As ToolStripSeparator
        Get
            Return telnerexHtmlEditor_0.btnRemoveFormatSeparator
        End Get
    End Property


    ''' <summary>
    ''' Undo and Redo return the editor's buttons as they stand. Their enabled state is whatever the
    ''' editor last set; this class computes nothing about the undo history.
    ''' </summary>
    Public ReadOnly Property Undo() As ToolStripButton
        Get
            Return telnerexHtmlEditor_0.btnUndo
        End Get
    End Property


    Public ReadOnly Property Redo() As ToolStripButton
        Get
            Return telnerexHtmlEditor_0.btnRedo
        End Get
    End Property


    Public ReadOnly Property RedoSeparator() As ToolStripSeparator
        Get
            Return telnerexHtmlEditor_0.btnRedoSeparator
        End Get
    End Property


    Public ReadOnly Property InsertTable() As ToolStripButton
        Get
            Return telnerexHtmlEditor_0.btnInsertTable
        End Get
    End Property


    Public ReadOnly Property InsertPicture() As ToolStripButton
        Get
            Return telnerexHtmlEditor_0.btnInsertPicture
        End Get
    End Property


    Public ReadOnly Property InsertHorizontalLine() As ToolStripButton
        Get
            Return telnerexHtmlEditor_0.btnInsertHorizontalLine
        End Get
    End Property


    Public ReadOnly Property InsertSymbol() As ToolStripButton
        Get
            Return telnerexHtmlEditor_0.btnInsertSymbol
        End Get
    End Property


    Public ReadOnly Property InsertHyperlink() As ToolStripButton
        Get
            Return telnerexHtmlEditor_0.btnInsertHyperlink
        End Get
    End Property


    Public ReadOnly Property Unlink() As ToolStripButton
        Get
            Return telnerexHtmlEditor_0.btnUnlink
        End Get
    End Property


    Public ReadOnly Property UnlinkSeparator() As ToolStripSeparator
        Get
            Return telnerexHtmlEditor_0.btnUnlinkSeparator
        End Get
    End Property


    Public ReadOnly Property Find() As ToolStripButton
        Get
            Return telnerexHtmlEditor_0.btnFind
        End Get
    End Property


    Public ReadOnly Property Replace() As ToolStripButton
        Get
            Return telnerexHtmlEditor_0.btnReplace
        End Get
    End Property


    Public ReadOnly Property SelectAll() As ToolStripButton
        Get
            Return telnerexHtmlEditor_0.btnSelectAll
        End Get
    End Property


    ''' <summary>
    ''' Typed as ToolStripComboBox rather than a button, so a caller can work with its Items list
    ''' and Text directly on the returned object.
    ''' </summary>
    Public ReadOnly Property FontName() As ToolStripComboBox
        Get
            Return telnerexHtmlEditor_0.cboFontName
        End Get
    End Property


    ''' <summary>
    ''' Like FontName, this hands back the editor's own combo box, so items added or removed by a
    ''' caller change the list shown on the toolbar.
    ''' </summary>
    Public ReadOnly Property FontSize() As ToolStripComboBox
        Get
            Return telnerexHtmlEditor_0.cboFontSize
        End Get
    End Property


    Public ReadOnly Property Bold() As ToolStripButton
        Get
            Return telnerexHtmlEditor_0.btnBold
        End Get
    End Property


    Public ReadOnly Property Italic() As ToolStripButton
        Get
            Return telnerexHtmlEditor_0.btnItalic
        End Get
    End Property


    Public ReadOnly Property Underline() As ToolStripButton
        Get
            Return telnerexHtmlEditor_0.btnUnderline
        End Get
    End Property


    Public ReadOnly Property StrikeThrough() As ToolStripButton
        Get
            Return telnerexHtmlEditor_0.btnStrikeThrough
        End Get
    End Property


    Public ReadOnly Property StrikeThroughSeparator() As ToolStripSeparator
        Get
            Return telnerexHtmlEditor_0.btnStrikeThroughSeparator
        End Get
    End Property


    Public ReadOnly Property AlignLeft() As ToolStripButton
        Get
            Return telnerexHtmlEditor_0.btnAlignLeft
        End Get
    End Property


    Public ReadOnly Property AlignCenter() As ToolStripButton
        Get
            Return telnerexHtmlEditor_0.btnAlignCenter
        End Get
    End Property


    Public ReadOnly Property AlignRight() As ToolStripButton
        Get
            Return telnerexHtmlEditor_0.btnAlignRight
        End Get
    End Property


    Public ReadOnly Property Justify() As ToolStripButton
        Get
            Return telnerexHtmlEditor_0.btnJustify
        End Get
    End Property


    Public ReadOnly Property JustifySeparator() As ToolStripSeparator
        Get
            Return telnerexHtmlEditor_0.btnJustifySeparator
        End Get
    End Property


    Public ReadOnly Property Superscript() As ToolStripButton
        Get
            Return telnerexHtmlEditor_0.btnSuperscript
        End Get
    End Property


    Public ReadOnly Property Subscript() As ToolStripButton
        Get
            Return telnerexHtmlEditor_0.btnSubscript
        End Get
    End Property


    Public ReadOnly Property SubscriptSeparator() As ToolStripSeparator
        Get
            Return telnerexHtmlEditor_0.btnSubscriptSeparator
        End Get
    End Property


    Public ReadOnly Property Numbering() As ToolStripButton
        Get
            Return telnerexHtmlEditor_0.btnNumbering
        End Get
    End Property


    Public ReadOnly Property Bullets() As ToolStripButton
        Get
            Return telnerexHtmlEditor_0.btnBullets
        End Get
    End Property


    Public ReadOnly Property DecreaseIndent() As ToolStripButton
        Get
            Return telnerexHtmlEditor_0.btnDecreaseIndent
        End Get
    End Property


    Public ReadOnly Property IncreaseIndent() As ToolStripButton
        Get
            Return telnerexHtmlEditor_0.btnIncreaseIndent
        End Get
    End Property


    Public ReadOnly Property IncreaseIndentSeparator() As ToolStripSeparator
        Get
            Return telnerexHtmlEditor_0.btnIncreaseIndentSeparator
        End Get
    End Property

    ''' <summary>
    ''' Highlight and FontColor are ToolStripSplitButton, so the returned object also carries
    ''' DropDownItems, which a plain ToolStripButton lacks.
    ''' </summary>
    Public ReadOnly Property Highlight() As ToolStripSplitButton
        Get
            Return telnerexHtmlEditor_0.btnHighlight
        End Get
    End Property


    Public ReadOnly Property FontColor() As ToolStripSplitButton
        Get
            Return telnerexHtmlEditor_0.btnFontColor
        End Get
    End Property


    ''' <summary>
    ''' DesignMode here is this class's own read-only property and returns the editor's
    ''' btnDesignMode button; it is a control, not a Boolean flag.
    ''' </summary>
    Public ReadOnly Property DesignMode() As ToolStripButton
        Get
            Return telnerexHtmlEditor_0.btnDesignMode
        End Get
    End Property


    Public ReadOnly Property SourceMode() As ToolStripButton
        Get
            Return telnerexHtmlEditor_0.btnSourceMode
        End Get
    End Property


    Public ReadOnly Property PreviewMode() As ToolStripButton
        Get
            Return telnerexHtmlEditor_0.btnPreviewMode
        End Get
    End Property


    ''' <summary>
    ''' Like every getter above, this returns the editor's field without checking it, so if the
    ''' field on the editor is Nothing, Nothing comes back here.
    ''' </summary>
    Public ReadOnly Property Spelling() As ToolStripButton
        Get
            Return telnerexHtmlEditor_0.btnSpelling
        End Get
    End Property

End Class
End Namespace
