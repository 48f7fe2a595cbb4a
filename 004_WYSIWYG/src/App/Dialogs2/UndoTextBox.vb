' Extends the WinForms TextBox with its own bounded undo history, a redo stack, Ctrl shortcuts
' that raise document events, and checks for whether clipboard edits are possible. Each ordinary
' text change pushes the previous text-and-caret snapshot onto the front of undoList. Undo and
' Redo move snapshots between undoList and redoStack, and they set isRestoring so that their own
' Text assignments are not recorded as edits. Shortcuts handled in OnPreviewKeyDown may set
' _suppressKey, which OnKeyDown consumes so that the key press never reaches the text. A read-only
' box hides its caret on focus and on mouse down.
Imports HtmlEditor.Dialogs

Namespace App.Dialogs2
Partial Class UndoTextBox
    Inherits TextBox

    ''' <summary>
    ''' Unchanging record of the text and caret index at one moment, so that Undo and Redo restore
    ''' both together.
    ''' </summary>
    Private Class Snapshot
        Public ReadOnly _text As String
        Public ReadOnly _cursorPosition As Integer

        Public Sub New(ByVal _text As String, ByVal cursorLoc As Integer)
            Me._text = _text
            Me._cursorPosition = cursorLoc
        End Sub
    End Class

    ''' <summary>
    ''' Undo history with the newest entry at index 0. CleanUpUndoList trims from the end, so the
    ''' oldest entries are dropped first.
    ''' </summary>
    Private undoList As New List(Of Snapshot)()
    ''' <summary>
    ''' Filled only by Undo and emptied by any ordinary edit, so redo works only straight after
    ''' undoing.
    ''' </summary>
    Private redoStack As New Stack(Of Snapshot)()
    ''' <summary>
    ''' True while Undo or Redo assign Text, so that OnTextChanged does not treat the restore as a
    ''' new edit.
    ''' </summary>
    Private isRestoring As Boolean = False

    Public Event ContextMenuShowing As System.EventHandler
    Public Event UpdateUI As System.EventHandler
    Public Event NewDoc As System.EventHandler
    Public Event OpenDoc As System.EventHandler
    Public Event SaveDoc As System.EventHandler
    Public Event PrintDoc As System.EventHandler

    ''' <summary>
    ''' What the box showed after the last recorded change. It becomes the undo entry when the next
    ''' edit arrives.
    ''' </summary>
    Private currentState As New Snapshot("", 0)

    Private _maxUndoRedoSteps As Integer = 50

    Private _suppressKey As Boolean = False
    Private _shortcutsEnabled As Boolean = True

    '
    'Events
    '
    Protected Overrides Sub OnTextChanged(ByVal e As System.EventArgs)

        ' Example: with currentState ("ab",2) and the user typing "c", ("ab",2) goes to
        ' undoList(0) and currentState becomes ("abc",3), with the caret read after the change.
        If isRestoring = False Then
            redoStack.Clear()
            Me.undoList.Insert(0, currentState)
            CleanUpUndoList()

            Me.currentState = New Snapshot(Text, Me.SelectionStart)
        End If

        MyBase.OnTextChanged(e)

    End Sub

    Protected Overrides Sub WndProc(ByRef m As System.Windows.Forms.Message)

        Select Case m.Msg
            ' For message &H7B the event is raised and MyBase.WndProc is skipped, so the base
            ' control's own handling of that message does not run.
            Case &H7B
                RaiseEvent ContextMenuShowing(Me, System.EventArgs.Empty)
            Case Else
                MyBase.WndProc(m)
        End Select

    End Sub

    ''' <summary>
    ''' Read only when CleanUpUndoList next runs, so lowering it leaves existing history untouched
    ''' until the next edit or Redo. A value of 0 empties the list on each edit.
    ''' </summary>
    Public Property MaxUndoRedoSteps() As Integer
        Get
            Return _maxUndoRedoSteps
        End Get
        Set(ByVal value As Integer)
            _maxUndoRedoSteps = value
        End Set
    End Property

    ''' <summary>
    ''' currentState is kept, so the next edit records the text shown before the clear as its undo
    ''' point.
    ''' </summary>
    Public Sub ClearHistory()
        undoList.Clear()
        redoStack.Clear()
    End Sub

    Public ReadOnly Property CanUndo() As Boolean
        Get
            Return undoList.Count > 0
        End Get
    End Property

    Public ReadOnly Property CanRedo() As Boolean
        Get
            Return redoStack.Count > 0
        End Get
    End Property

    Public Sub Undo()

        If CanUndo = False Then Exit Sub

        isRestoring = True
        ' The current text is saved for redo before the older snapshot is taken off undoList, so
        ' Redo can return to exactly this point.
        Dim redoState As New Snapshot(Text, Me.SelectionStart)
        redoStack.Push(redoState)

        Dim previousState As Snapshot = Me.undoList(0)
        Me.undoList.RemoveAt(0)

        ' The caret is hidden around the restore only when NativeIni.HasUser32 is true.
        If NativeIni.HasUser32 Then NativeIni.HideCaret(Me.Handle)
        Text = previousState._text
        Me.SelectionStart = previousState._cursorPosition
        ScrollToCaret()
        If NativeIni.HasUser32 Then NativeIni.ShowCaret(Me.Handle)

        ' currentState must be the restored snapshot so that the next real edit pushes it, not the
        ' text just undone.
        currentState = previousState
        isRestoring = False
    End Sub

    Public Sub Redo()

        If Not CanRedo Then Exit Sub

        isRestoring = True

        Dim undoState As New Snapshot(Text, Me.SelectionStart)
        undoList.Insert(0, undoState)

        ' Redo adds to the undo history, so the limit is applied here as in OnTextChanged.
        CleanUpUndoList()

        Dim redoState As Snapshot = redoStack.Pop()
        If NativeIni.HasUser32 Then NativeIni.HideCaret(Me.Handle)
        Text = redoState._text
        Me.SelectionStart = redoState._cursorPosition
        ScrollToCaret()
        If NativeIni.HasUser32 Then NativeIni.ShowCaret(Me.Handle)

        currentState = redoState

        isRestoring = False
    End Sub

    ''' <summary>
    ''' Example: with a limit of 50 and 51 entries, index 50 (the oldest) is removed once.
    ''' </summary>
    Private Sub CleanUpUndoList()
        While undoList.Count > Me._maxUndoRedoSteps
            undoList.RemoveAt(Me._maxUndoRedoSteps)
        End While
    End Sub

    Public Sub DeleteSelection()
        'Forget about clipboard, remove selected text without copying to clipboard
        SelectedText = ""
    End Sub

    ''' <summary>
    ''' Same rule as CanDelete. CanCopy, by contrast, ignores ReadOnly.
    ''' </summary>
    Public ReadOnly Property CanCut() As Boolean
        Get
            Return SelectedText <> "" AndAlso Not Me.ReadOnly
        End Get
    End Property

    Private Const VK_LMENU As Integer = 165

    Protected Overrides Sub OnPreviewKeyDown(ByVal e As System.Windows.Forms.PreviewKeyDownEventArgs)

        ' Cleared on every key so that a flag left by an earlier shortcut cannot swallow this key.
        Me._suppressKey = False

        ' True while Alt is down. Ctrl+Alt combinations are then left to the base control.
        Dim bool As Boolean = (Control.ModifierKeys And Keys.Alt) = Keys.Alt

        MyBase.OnPreviewKeyDown(e)

        ' Ctrl+O, P and S raise their events and flag the key so that OnKeyDown suppresses its key
        ' press. Ctrl+A, Y and Z act directly and let the key through.
        If Me._shortcutsEnabled AndAlso e.Control AndAlso Not bool Then
            Select Case e.KeyCode
                Case Keys.A
                    Me.SelectAll()
                    RaiseEvent UpdateUI(Me, System.EventArgs.Empty)
                Case Keys.O
                    RaiseEvent OpenDoc(Me, System.EventArgs.Empty)
                    Me._suppressKey = True
                Case Keys.P
                    RaiseEvent PrintDoc(Me, System.EventArgs.Empty)
                    Me._suppressKey = True
                Case Keys.S
                    RaiseEvent SaveDoc(Me, System.EventArgs.Empty)
                    Me._suppressKey = True
                Case Keys.Y
                    Redo()
                Case Keys.Z
                    Undo()
            End Select
        End If
    End Sub

    Public Property SuppressKey() As Boolean
        Get
            Return Me._suppressKey
        End Get
        Set(ByVal value As Boolean)
            Me._suppressKey = value
        End Set
    End Property

    Protected Overrides Sub OnKeyDown(ByVal e As System.Windows.Forms.KeyEventArgs)
        MyBase.OnKeyDown(e)
        ' The flag is used once: it is reset here and turned into SuppressKeyPress, so no
        ' character from this keystroke reaches the text.
        If Me._suppressKey Then
            Me._suppressKey = False
            e.SuppressKeyPress = True
        End If
    End Sub

    Protected Overrides Sub OnMouseDown(ByVal e As System.Windows.Forms.MouseEventArgs)
        MyBase.OnMouseDown(e)

        ' A read-only box hides its caret after a click, but only when NativeIni.HasUser32 is
        ' true.
        If Me.ReadOnly Then
            If NativeIni.HasUser32 Then NativeIni.HideCaret(Me.Handle.ToInt32)
        End If

    End Sub

    Protected Overrides Sub OnGotFocus(ByVal e As System.EventArgs)
        MyBase.OnGotFocus(e)

        If Me.ReadOnly Then
            If NativeIni.HasUser32 Then NativeIni.HideCaret(Me.Handle.ToInt32)
        End If

    End Sub

    Public ReadOnly Property CanCopy() As Boolean
        Get
            'True if some text selected
            Return SelectedText <> ""
        End Get
    End Property

    Public ReadOnly Property CanPaste() As Boolean
        Get

            Dim iData As IDataObject

            ' Reading the clipboard can throw. Any exception makes CanPaste report True, even when
            ' the box is read-only.
            Try
                iData = Clipboard.GetDataObject()
                If iData IsNot Nothing Then
                    If iData.GetDataPresent(DataFormats.Text) AndAlso Not Me.ReadOnly Then
                        Return True
                    End If
                End If
            Catch
                'Get paste to work on Win7 х64
                Return True
            End Try

            ' Reached when the clipboard gives nothing, holds no text, or the box is read-only.
            Return False

        End Get
    End Property


    Public ReadOnly Property CanDelete() As Boolean
        Get
            Return SelectedText <> "" AndAlso Not Me.ReadOnly
        End Get
    End Property

    Public Property ShortcutsEnabled() As Boolean
        Get
            Return Me._shortcutsEnabled
        End Get
        Set(ByVal value As Boolean)
            Me._shortcutsEnabled = value
        End Set
    End Property

End Class
End Namespace
