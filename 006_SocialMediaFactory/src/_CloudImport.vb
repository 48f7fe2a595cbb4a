Public Class _CloudImport

    Private Sub _CloudImport_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Icon = StartupForm.Icon
        Dim tb As New DragControl
        tb.TargetControl = Me.P_TITLE
        tb.MaximiseOnDoubleClick = False
        Dim tb1 As New DragControl
        ' The title label sits on top of the title panel, so it needs its own drag target.
        tb1.TargetControl = Me.L_apptitle
        tb1.MaximiseOnDoubleClick = False
    End Sub

End Class
