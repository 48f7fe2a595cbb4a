Namespace ns7
Partial Friend Class ucUpDown

    ''' <summary>
    ''' One step up by Increment (by 1 while Increment is 0); Value clamps it to Maximum.
    ''' </summary>
    Private Sub OnUp()
        Value = Value + If(_increment = 0, 1D, _increment)
    End Sub

    ''' <summary>
    ''' One step down by Increment (by 1 while Increment is 0); Value clamps it to Minimum.
    ''' </summary>
    Private Sub OnDown()
        Value = Value - If(_increment = 0, 1D, _increment)
    End Sub

    ''' <summary>
    ''' Draws an arrow button without visual styles; the hover state (Checked) is drawn as normal.
    ''' </summary>
    Private Sub DrawScrollButton(ByVal canvas As Graphics, ByVal button As ScrollButton, ByVal state As ButtonState, ByVal bounds As Rectangle)
        ControlPaint.DrawScrollButton(canvas, bounds, button, If(state = ButtonState.Checked, ButtonState.Normal, state))
    End Sub

End Class
End Namespace
