''' <summary>
''' The flat close button of the borderless windows: a click closes the form it sits on (a modal
''' form through its DialogResult, as any button does).
''' </summary>
Public Class CloseBtn
    Inherits Button

    Public Sub New()
        FlatStyle = FlatStyle.Flat
        FlatAppearance.BorderSize = 0
        TabStop = False
    End Sub

    Protected Overrides Sub OnClick(e As EventArgs)
        MyBase.OnClick(e)
        Dim f As Form = FindForm()
        If f IsNot Nothing AndAlso (DialogResult = DialogResult.None OrElse Not f.Modal) Then f.Close()
    End Sub
End Class
