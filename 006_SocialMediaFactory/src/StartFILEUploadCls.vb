' Uploads one grid row to the server named in its Col_servers cell. Rows whose file is held
' elsewhere than on disk are first copied to a new temporary folder, and the row is repointed
' there as a local file. The row then goes to the uploader class for that server, and each
' uploader reads Col_imglocation and writes Col_status and Col_output.
Imports System.Net.Http
Imports Newtonsoft.Json

Public Class StartFILEUploadCls

    ''' <summary>
    ''' Set by the grid's cancel cell; AnonymousFiles_Cls stops waiting for its client when it is
    ''' set. Starting an upload clears it.
    ''' </summary>
    Public Shared Property ForcEcancel As Boolean

    ''' <summary>
    ''' Enum.Parse throws ArgumentException when the cell text is neither a member name nor a
    ''' number; names are matched case-sensitively.
    ''' </summary>
    Public Shared Async Function Upload_MultiFiles(ByVal UploaderData As DataGridViewRow) As Task

        Dim ServerName As Enums.FilesUploadServersEnum = [Enum].Parse(GetType(Enums.FilesUploadServersEnum), CStr(UploaderData.Cells("Col_servers").Value))

        ' The uploaders send the file at the row's location. A row from an archive or a cloud holds
        ' its file in memory: it is written to a temporary folder first and the row points there.
        Dim FileRow As DataGridViewFileUpRow = TryCast(UploaderData, DataGridViewFileUpRow)
        ' Rows that are not DataGridViewFileUpRow skip the copy, though the uploaders still cast
        ' the row to that type for its token.
        If FileRow IsNot Nothing AndAlso FileRow._FilePathType <> Enums.ImagePathTypeEnum.Local Then
            ' A random folder keeps two rows with the same file name from overwriting each other;
            ' GetFileName drops any folder part of _FileName.
            Dim TempFile As String = IO.Path.Combine(IO.Path.GetTempPath(), IO.Path.GetRandomFileName(), IO.Path.GetFileName(FileRow._FileName))
            IO.Directory.CreateDirectory(IO.Path.GetDirectoryName(TempFile))
            ' Both streams are closed before the row is repointed, so this writer no longer holds
            ' the file when an uploader opens it.
            Using FileToWrite As New IO.FileStream(TempFile, IO.FileMode.Create)
                Using StreamToSend As IO.Stream = Await FileRow.GetFileStream(FileRow._Token)
                    Await StreamToSend.CopyToAsync(FileToWrite)
                End Using
            End Using
            ' The path, its type and the cell are all updated: the uploaders read the cell, and
            ' with the type set to Local a second call skips the copy.
            FileRow._FilePath = TempFile
            FileRow._FilePathType = Enums.ImagePathTypeEnum.Local
            FileRow.Cells("Col_imglocation").Value = TempFile
        End If

        ' A parsed member with no Case below sends nothing and leaves the row's cells as they are.
        Select Case ServerName
            Case Enums.FilesUploadServersEnum.GoFile
                Await GoFile_Cls.Upload_GoFile(UploaderData)

            Case Enums.FilesUploadServersEnum.TwoGiga
                Await TwoGiga_Cls.Upload_TwoGiga(UploaderData)

            Case Enums.FilesUploadServersEnum.ZippyShare
                Await ZippyShare_Cls.Upload_ZippyShare(UploaderData)

            Case Enums.FilesUploadServersEnum.SendFile
                Await SendFile_Cls.Upload_SendFile(UploaderData)

            Case Enums.FilesUploadServersEnum.FileBin
                Await FileBin_Cls.Upload_FileBin(UploaderData)

            Case Enums.FilesUploadServersEnum.FileDropper
                Await FileDropper_Cls.Upload_FileDropper(UploaderData)

            Case Enums.FilesUploadServersEnum.AnonFiles
                Await AnonFiles_Cls.Upload_AnonFiles(UploaderData)

            Case Enums.FilesUploadServersEnum.FileIO

                Await FileIO_Cls.Upload_FileIO(UploaderData)

            Case Enums.FilesUploadServersEnum.AnonymousFiles
                Await AnonymousFiles_Cls.Upload_AnonymousFiles(UploaderData)

            Case Enums.FilesUploadServersEnum.UploadEE
                Await UploadEE_Cls.Upload_UploadEE(UploaderData)

            Case Enums.FilesUploadServersEnum.FileConvoy
                Await FileConvoy_Cls.Upload_FileConvoy(UploaderData)

            Case Enums.FilesUploadServersEnum.FileMail
                Await FileMail_Cls.Upload_FileMail(UploaderData)

            Case Enums.FilesUploadServersEnum.WeTransfer
                Await WeTransfer_Cls.Upload_WeTransfer(UploaderData)

        End Select

    End Function

End Class
