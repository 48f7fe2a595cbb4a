Imports System.Threading

''' <summary>
''' Uploads a file as a page of the service (CreateNewPage) and answers its link; busy while it runs.
''' </summary>
Public Class britetroClient
    Implements IDisposable

    Private ReadOnly _cancel As New CancellationTokenSource()
    Private _isBusy As Boolean

    Public ReadOnly Property IsBusy As Boolean
        Get
            Return _isBusy
        End Get
    End Property

    ''' <summary>
    ''' Sends the file at FilePath under the page name FileName and answers the page's link, or Nothing
    ''' when the service refused it or the upload failed.
    ''' </summary>
    Public Function Upload_anonymousfiles(FilePath As String, FileName As String) As String
        _isBusy = True
        Try
            Dim reply = CreateNewPage.PUT_CreateNewPage(FilePath, CreateNewPage.SentType.file, FileName, Nothing, Nothing, _cancel.Token).Result
            Return reply.pageurl
        Finally
            _isBusy = False
        End Try
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        _cancel.Cancel()
        _cancel.Dispose()
    End Sub
End Class
