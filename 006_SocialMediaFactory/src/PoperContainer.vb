Namespace Global.FreestyleContextMenuVB

    ''' <summary>
    ''' A drop-down that shows any control (here the share and cloud lists) as a pop-up under the
    ''' control it is shown for, and closes when it loses focus if AutoClose is set.
    ''' </summary>
    Public Class PoperContainer
        Inherits ToolStripDropDown

        Private ReadOnly _host As ToolStripControlHost

        Public Sub New(Content As Control)
            If Content Is Nothing Then Throw New ArgumentNullException(NameOf(Content))
            Dim f = TryCast(Content, Form)
            If f IsNot Nothing Then
                f.TopLevel = False
                f.FormBorderStyle = FormBorderStyle.None
            End If
            Margin = Padding.Empty
            Padding = Padding.Empty
            _host = New ToolStripControlHost(Content) With {.Margin = Padding.Empty, .Padding = Padding.Empty, .AutoSize = False, .Size = Content.Size}
            Items.Add(_host)
            AddHandler Content.Disposed, Sub() Close()
        End Sub

        ''' <summary>
        ''' Shows the pop-up below Owner's bottom left corner.
        ''' </summary>
        Public Overloads Sub Show(Owner As Control)
            If Owner Is Nothing Then Throw New ArgumentNullException(NameOf(Owner))
            Show(Owner, New Point(0, Owner.Height))
        End Sub
    End Class

End Namespace
