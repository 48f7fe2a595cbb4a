''' <summary>
''' A check-on-click toolbar button that shows only an unscaled image. It starts with the off toggle
''' image and switches between the off and on images whenever its checked state changes.
''' </summary>
Public Class UploadBasketButton
    Inherits ToolStripButton

    Public Sub New()
        CheckOnClick = True
        Me.DisplayStyle = ToolStripItemDisplayStyle.Image
        Me.Image = My.Resources.toggle_off_20
        Me.ImageScaling = ToolStripItemImageScaling.None
    End Sub

    Protected Overrides Sub OnCheckStateChanged(e As EventArgs)
        MyBase.OnCheckStateChanged(e)
        Select Case Checked
            Case False
                MyBase.Image = My.Resources.toggle_off_20
            Case True
                MyBase.Image = My.Resources.toggle_on_20
        End Select
    End Sub
End Class
