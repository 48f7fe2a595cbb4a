Namespace Global.RenneLin.FormFactory

    ''' <summary>
    ''' The screens' shared close routine.
    ''' </summary>
    Public Module ProgramForm

        ''' <summary>
        ''' Closes TheForm: a close button's click (plain EventArgs) fades the form out and closes it;
        ''' a FormClosing call (FormClosingEventArgs) lets the close that is under way go on.
        ''' SaveHistory is for the screens that keep a history; no caller here asks for it.
        ''' </summary>
        Public Async Function CloseProgramAsync(TheForm As Form, CloseArgs As EventArgs, SaveHistory As Boolean) As Task
            If TypeOf CloseArgs Is FormClosingEventArgs Then Exit Function
            RenneLin.Components.FormFadeTransition.fadeOut(TheForm, RenneLin.Components.FormFadeTransition.FadeSpeedEnum.Normal)
            Await Task.Delay(500)
            If Not TheForm.IsDisposed Then TheForm.Close()
        End Function

    End Module

End Namespace
