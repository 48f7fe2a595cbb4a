''' <summary>
''' Hooks the Paint event of P_r to a handler that adds no drawing of its own.
''' </summary>
Public Class SmallFunk

    Private Sub P_r_Paint(sender As Object, e As PaintEventArgs) Handles P_r.Paint

    End Sub
End Class
