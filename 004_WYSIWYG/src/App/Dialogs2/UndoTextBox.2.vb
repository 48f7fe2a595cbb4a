Namespace App.Dialogs2
Partial Class UndoTextBox
    ''' <summary>
    ''' Deletes the selected text without copying it to the clipboard.
    ''' </summary>
    Public Sub method_4()
        DeleteSelection()
    End Sub
End Class
End Namespace
