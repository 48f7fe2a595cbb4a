Namespace WYSIWYG.HtmlEditorControl
''' <summary>
''' Alignment of the selected paragraph.
''' </summary>
Public Enum Alignment
    None
    Left
    Center
    Right
    Justify
End Enum

''' <summary>
''' The editor's surfaces: the design view, the HTML source and a read-only preview.
''' </summary>
Public Enum EditorMode
    Design
    Source
    Preview
End Enum

Public Enum SearchDirection
    Down
    Up
End Enum

''' <summary>
''' Flags of a search; the values are the browser's findText flags.
''' </summary>
<Flags()> Public Enum SearchFlag
    None = 0
    FindWholeWordOnly = 2
    MatchCase = 4
End Enum

''' <summary>
''' The editor's toolbar commands, passed in a <see cref="ToolbarButtonEventArgs"/>.
''' </summary>
Public Enum ToolbarButton
    [New]
    Open
    Save
    SaveAs
    Print
    PrintPreview
    Cut
    Copy
    Paste
    RemoveFormat
    Undo
    Redo
    Table
    Picture
    HorizontalLine
    Symbol
    Hyperlink
    Unlink
    Search
    FindAndReplace
    SelectAll
    FontName
    FontSize
    Bold
    Italic
    Underline
    StrikeThrough
    AlignLeft
    AlignCenter
    AlignRight
    Justify
    Superscript
    Subscript
    Numbering
    Bullets
    DecreaseIndent
    IncreaseIndent
    Highlight
    FontColor
    DesignMode
    SourceMode
    PreviewMode
    CheckSpelling
    About
End Enum
End Namespace
