Namespace Global.DraviRio.ADGV

    ''' <summary>
    ''' The grid the program's AdvancedDataGridView builds on: a DataGridView that draws double
    ''' buffered.
    ''' </summary>
    Public Class AdvancedDataGridView
        Inherits DataGridView

        Public Sub New()
            DoubleBuffered = True
        End Sub
    End Class

End Namespace

Namespace Global.DraviRioFunctions

    Public Class OpeningFolderAndSelectingFile
        ''' <summary>
        ''' Opens the folder holding TheFilePath in the file manager (with the file selected where
        ''' the platform's explorer can do that).
        ''' </summary>
        Public Shared Sub FilePath(TheFilePath As String)
            If String.IsNullOrEmpty(TheFilePath) Then Exit Sub
            If Environment.OSVersion.Platform = PlatformID.Win32NT Then
                Process.Start("explorer.exe", String.Format("/select,""{0}""", TheFilePath))
            Else
                Dim folder As String = IO.Path.GetDirectoryName(IO.Path.GetFullPath(TheFilePath))
                If Not IO.Directory.Exists(folder) Then Throw New IO.DirectoryNotFoundException(folder)
                Process.Start("xdg-open", """" & folder & """")
            End If
        End Sub
    End Class

End Namespace
