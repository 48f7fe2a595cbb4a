Namespace Global.PrireLorFolderBrowserAddressBar.Core

    ''' <summary>
    ''' The open-file dialog DLG_Tools.ShowOpenFileDialog shows. After ShowDialog, Text holds the
    ''' chosen file (the first one when several are chosen) and FileNames all of them.
    ''' </summary>
    Public Class FolderBrowserEx
        Inherits System.ComponentModel.Component

        Public Property Text As String = String.Empty
        Public Property FileNames As String() = New String() {}
        Public Property InitialDirectory As String = String.Empty
        Public Property Filter As String = String.Empty
        Public Property Title As String = String.Empty
        Public Property Multiselect As Boolean
        Public Property ShowReadOnly As Boolean
        Public Property ReadOnlyChecked As Boolean
        Public Property RestoreDirectory As Boolean

        Public Function ShowDialog(Optional Owner As IWin32Window = Nothing) As DialogResult
            Using dlg As New OpenFileDialog With {
                .InitialDirectory = InitialDirectory,
                .Filter = Filter,
                .Title = Title,
                .Multiselect = Multiselect,
                .ShowReadOnly = ShowReadOnly,
                .ReadOnlyChecked = ReadOnlyChecked,
                .RestoreDirectory = RestoreDirectory,
                .FileName = Text}
                Dim result As DialogResult = If(Owner Is Nothing, dlg.ShowDialog(), dlg.ShowDialog(Owner))
                If result = DialogResult.OK Then
                    Text = dlg.FileName
                    FileNames = dlg.FileNames
                End If
                Return result
            End Using
        End Function
    End Class

End Namespace
