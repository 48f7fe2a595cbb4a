' Event data for a toolbar button action. It carries the button plus the one value that action
' needs: a checked state, a font name, a font size, table rows and columns, or a colour. Each
' constructor fills its own value and resets the others to False, Nothing, -1 or Color.Empty. The
' values and Handled can be written, so a handler can change them before the raising code reads
' them back.
Namespace WYSIWYG.HtmlEditorControl
Public Class ToolbarButtonEventArgs
    Inherits EventArgs

    Public Sub New(button As ToolbarButton)
        Me.toolbarButtonValue = button
        Me.checkedValue = false
        Me.fontNameValue = Nothing
        Me.fontSizeValue = -1
        Me.rowsValue = -1
        Me.columnsValue = -1
        Me.colorValue = Color.Empty
    End Sub

    Public Sub New(button As ToolbarButton, fontName As String)
        Me.toolbarButtonValue = button
        Me.checkedValue = false
        Me.fontNameValue = fontName
        Me.fontSizeValue = -1
        Me.rowsValue = -1
        Me.columnsValue = -1
        Me.colorValue = Color.Empty
    End Sub

    ''' <summary>
    ''' A single Integer selects this font size overload, while two Integers select the rows and
    ''' columns overload. So passing one count sets FontSize, not Rows.
    ''' </summary>
    Public Sub New(button As ToolbarButton, fontSize As Integer)
        Me.toolbarButtonValue = button
        Me.checkedValue = false
        Me.fontNameValue = Nothing
        Me.fontSizeValue = fontSize
        Me.rowsValue = -1
        Me.columnsValue = -1
        Me.colorValue = Color.Empty
    End Sub

    Public Sub New(button As ToolbarButton, rows As Integer, cols As Integer)
        Me.toolbarButtonValue = button
        Me.checkedValue = false
        Me.fontNameValue = Nothing
        Me.fontSizeValue = -1
        Me.rowsValue = rows
        Me.columnsValue = cols
        Me.colorValue = Color.Empty
    End Sub

    ''' <summary>
    ''' This is the only overload that sets checkedValue from an argument; every other one starts it
    ''' at False.
    ''' </summary>
    Public Sub New(button As ToolbarButton, ByVal checked As Boolean)
        Me.toolbarButtonValue = button
        Me.checkedValue = checked
        Me.fontNameValue = Nothing
        Me.fontSizeValue = -1
        Me.rowsValue = -1
        Me.columnsValue = -1
        Me.colorValue = Color.Empty
    End Sub

    ''' <summary>
    ''' The parameter color hides the Color property inside this constructor, so the last line
    ''' stores the argument rather than reading the property.
    ''' </summary>
    Public Sub New(button As ToolbarButton, color As Color)
        Me.toolbarButtonValue = button
        Me.checkedValue = false
        Me.fontNameValue = Nothing
        Me.fontSizeValue = -1
        Me.rowsValue = -1
        Me.columnsValue = -1
        Me.colorValue = color
    End Sub

    Public ReadOnly Property Button() As ToolbarButton
        Get
            Return Me.toolbarButtonValue
        End Get
    End Property

    Public Property Checked() As Boolean
        Get
            Return Me.checkedValue
        End Get
        Set(value As Boolean)
            Me.checkedValue = value
        End Set
    End Property

    Public Property FontName() As String
        Get
            Return Me.fontNameValue
        End Get
        Set(value As String)
            Me.fontNameValue = value
        End Set
    End Property

    Public Property FontSize() As Integer
        Get
            Return Me.fontSizeValue
        End Get
        Set(value As Integer)
            Me.fontSizeValue = value
        End Set
    End Property

    Public Property Rows() As Integer
        Get
            Return Me.rowsValue
        End Get
        Set(value As Integer)
            Me.rowsValue = value
        End Set
    End Property

    Public Property Columns() As Integer
        Get
            Return Me.columnsValue
        End Get
        Set(value As Integer)
            Me.columnsValue = value
        End Set
    End Property

    Public Property Color() As Color
        Get
            Return Me.colorValue
        End Get
        Set(value As Color)
            Me.colorValue = value
        End Set
    End Property

    ''' <summary>
    ''' No constructor sets handledValue, so it starts at the Boolean default of False until a
    ''' handler sets it.
    ''' </summary>
    Private toolbarButtonValue As ToolbarButton, checkedValue As Boolean, fontNameValue As String, fontSizeValue As Integer
    Private rowsValue As Integer, columnsValue As Integer
    Private colorValue As Color
    Private handledValue As Boolean
    ''' <summary>
    ''' Handlers can set this, but nothing in this class reads it, so what it means is up to the
    ''' code that raises the event and checks it afterwards.
    ''' </summary>
    Public Property Handled() As Boolean
        Get
            Return Me.handledValue
        End Get
        Set(value As Boolean)
            Me.handledValue = value
        End Set
    End Property
End Class
End Namespace
