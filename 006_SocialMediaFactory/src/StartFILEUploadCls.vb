Imports System.Net.Http
Imports Newtonsoft.Json

''' <summary>
''' Routes one grid row to the uploader for its chosen server.
''' </summary>
Public Class StartFILEUploadCls

    ''' <summary>
    ''' Col_servers must hold an enum member name exactly as written, since Parse here is
    ''' case-sensitive. An unknown name throws ArgumentException, and a member without a Case leaves
    ''' the row untouched.
    ''' </summary>
    Public Shared Async Function Upload_MultiFiles(ByVal UploaderData As DataGridViewRow) As Task

        Dim ServerName As Enums.FilesUploadServersEnum = [Enum].Parse(GetType(Enums.FilesUploadServersEnum), CStr(UploaderData.Cells("Col_servers").Value))
        Select Case ServerName
            Case Enums.FilesUploadServersEnum.GoFile_Com
                Await GoFile_Cls.Upload_GoFile(UploaderData)

            Case Enums.FilesUploadServersEnum.TwoGiga_Com
                Await TwoGiga_Cls.Upload_TwoGiga(UploaderData)

            Case Enums.FilesUploadServersEnum.ZippyShare_Com
                Await ZippyShare_Cls.Upload_ZippyShare(UploaderData)

            Case Enums.FilesUploadServersEnum.SendFile_Com
                Await SendFile_Cls.Upload_SendFile(UploaderData)

            Case Enums.FilesUploadServersEnum.FileBin_Net
                Await FileBin_Cls.Upload_FileBin(UploaderData)

            Case Enums.FilesUploadServersEnum.FileDropper_Com
                Await FileDropper_Cls.Upload_FileDropper(UploaderData)

            ' The AnonChua_Net entry is served by AnonFiles_Cls.
            Case Enums.FilesUploadServersEnum.AnonChua_Net
                Await AnonFiles_Cls.Upload_AnonFiles(UploaderData)

            Case Enums.FilesUploadServersEnum.File_Io

                Await FileIO_Cls.Upload_FileIO(UploaderData)

            ' This is the only uploader that watches ForcEcancel.
            Case Enums.FilesUploadServersEnum.AnonymousFiles
                Await AnonymousFiles_Cls.Upload_AnonymousFiles(UploaderData)

            Case Enums.FilesUploadServersEnum.u_ee
                Await UploadEE_Cls.Upload_UploadEE(UploaderData)

            Case Enums.FilesUploadServersEnum.FileConvoy
                Await FileConvoy_Cls.Upload_FileConvoy(UploaderData)

            Case Enums.FilesUploadServersEnum.FileMail
                Await FileMail_Cls.Upload_FileMail(UploaderData)

            Case Enums.FilesUploadServersEnum.WeTransfer_Com
                Await WeTransfer_Cls.Upload_WeTransfer(UploaderData)

        End Select

    End Function

End Class
