Namespace App.Core
''' <summary>
''' The scope a dialog names when it reads or writes a CSS property through the editor's style
''' helpers; the helpers treat a style string the same way in each mode.
''' </summary>
Public Enum EditorStyleMode
    Normal
    Block
    All
End Enum
End Namespace
