Imports System.Threading

Namespace PrireLor.ZohoDocsSDK
    Partial Public Class ZClient

        ''' <summary>
        ''' True when an access token is set.
        ''' </summary>
        Public ReadOnly Property IsAuthenticated As Boolean
            Get
                Return Not String.IsNullOrEmpty(AccessToken)
            End Get
        End Property

        ''' <summary>
        ''' What the HTML screen's import calls: saves the file picked from the cloud into
        ''' FolderPath under its name, through File.DownloadFile. ReportCls is called on the
        ''' caller's context. True when the file was saved.
        ''' </summary>
        Public Async Function DownloadFileToFolder(TheFile As bll.models.File, FolderPath As String, Optional ReportCls As Action(Of ReportStatus) = Nothing, Optional token As CancellationToken = Nothing) As Task(Of Boolean)
            If TheFile Is Nothing OrElse String.IsNullOrEmpty(TheFile.FileID) Then Throw ExceptionCls.CreateException("No file given", "400")
            Dim Progress As IProgress(Of ReportStatus) = If(ReportCls Is Nothing, Nothing, New Progress(Of ReportStatus)(ReportCls))
            Await File.DownloadFile(TheFile.FileID, FolderPath, TheFile.Name, ReportCls:=Progress, token:=token)
            Return True
        End Function

    End Class

    Partial Public Class ReportStatus
        ''' <summary>
        ''' The name the HTML screen's import reads for BytesTransferred.
        ''' </summary>
        Public ReadOnly Property TransferredBytes As String
            Get
                Return BytesTransferred
            End Get
        End Property
    End Class

    Namespace bll.models
        ''' <summary>
        ''' A file picked from the cloud, as the import dialog hands it to ZClient.DownloadFileToFolder.
        ''' </summary>
        Public Class File
            ''' <summary>
            ''' The document id (DOCID).
            ''' </summary>
            Public Property FileID As String
            Public Property Name As String
        End Class
    End Namespace
End Namespace
