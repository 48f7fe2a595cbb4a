Namespace Global.PrireLor.FileFolderDialogs

    ''' <summary>
    ''' Open-file dialog with the Vista dialog's members the screens use; it shows the platform's
    ''' own open-file dialog (the plain Windows Forms one under Mono).
    ''' </summary>
    Public Class VistaOpenFileDialog
        Inherits System.ComponentModel.Component

        Public Property Filter As String = String.Empty
        Public Property Title As String = String.Empty
        Public Property Multiselect As Boolean
        Public Property FileName As String = String.Empty
        Public Property FileNames As String() = New String() {}

        Public Function ShowDialog(Optional Owner As IWin32Window = Nothing) As DialogResult
            Using dlg As New OpenFileDialog With {.Filter = Filter, .Title = Title, .Multiselect = Multiselect, .FileName = FileName}
                Dim result As DialogResult = If(Owner Is Nothing, dlg.ShowDialog(), dlg.ShowDialog(Owner))
                If result = DialogResult.OK Then
                    FileName = dlg.FileName
                    FileNames = dlg.FileNames
                End If
                Return result
            End Using
        End Function
    End Class

    ''' <summary>
    ''' Save-file dialog with the Vista dialog's members the screens use.
    ''' </summary>
    Public Class VistaSaveFileDialog
        Inherits System.ComponentModel.Component

        Public Property Filter As String = String.Empty
        Public Property Title As String = String.Empty
        Public Property FileName As String = String.Empty
        Public Property AddExtension As Boolean = True
        Public Property DefaultExt As String = String.Empty
        Public Property SupportMultiDottedExtensions As Boolean
        Public Property ValidateNames As Boolean = True

        Public Function ShowDialog(Optional Owner As IWin32Window = Nothing) As DialogResult
            Using dlg As New SaveFileDialog With {.Filter = Filter, .Title = Title, .FileName = FileName, .AddExtension = AddExtension,
                .DefaultExt = If(DefaultExt, String.Empty).TrimStart("."c), .SupportMultiDottedExtensions = SupportMultiDottedExtensions, .ValidateNames = ValidateNames}
                Dim result As DialogResult = If(Owner Is Nothing, dlg.ShowDialog(), dlg.ShowDialog(Owner))
                If result = DialogResult.OK Then FileName = dlg.FileName
                Return result
            End Using
        End Function
    End Class

    ''' <summary>
    ''' Folder dialog with the Vista dialog's members the screens use. The plain dialog shows the
    ''' description above its folder tree whatever UseDescriptionForTitle says.
    ''' </summary>
    Public Class VistaFolderBrowserDialog
        Inherits System.ComponentModel.Component

        Public Property Description As String = String.Empty
        Public Property UseDescriptionForTitle As Boolean
        Public Property ShowNewFolderButton As Boolean = True
        Public Property SelectedPath As String = String.Empty

        Public Function ShowDialog(Optional Owner As IWin32Window = Nothing) As DialogResult
            Using dlg As New FolderBrowserDialog With {.Description = Description, .ShowNewFolderButton = ShowNewFolderButton, .SelectedPath = SelectedPath}
                Dim result As DialogResult = If(Owner Is Nothing, dlg.ShowDialog(), dlg.ShowDialog(Owner))
                If result = DialogResult.OK Then SelectedPath = dlg.SelectedPath
                Return result
            End Using
        End Function
    End Class

End Namespace
