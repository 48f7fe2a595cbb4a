Imports System.Net.Http
Imports System.IO
Imports System.Threading

Public Class AnonymousFiles_Cls

    ''' <summary>
    ''' Uploads the file in the row's Col_file cell with britetroClient on a worker task, then writes
    ''' the returned link and the status back into the same row.
    ''' </summary>
    Public Shared Async Function Upload_AnonymousFiles(ByVal UploaderData As DataGridViewRow) As Task
        Dim FileFullPath As String = CStr(UploaderData.Cells("Col_imglocation").Value)
        Dim FileFullName As String = Path.GetFileNameWithoutExtension(FileFullPath)
        Dim Client As New fendaZa.britetroClient

        Dim UploadStarted As Boolean
        Dim UploadTask =
        Task.Factory.StartNew(Function()
                                  UploadStarted = True
                                  Dim Result = Client.Upload_anonymousfiles(FileFullPath, FileFullName)
                                  Return Result
                              End Function)

        UploaderData.Cells("Col_status").Value = My.Resources.ProgressUploader_uploading
        ' Waits two seconds before polling so the worker has time to set UploadStarted.
        Await Tasks.Task.Delay(2000)
AA1:
        Dim TimerValue As Integer
        Dim CanContinue As Boolean
        ' Polls once a second; after more than 120 ticks, about two minutes, it stops waiting even
        ' if the worker never started.
        While CanContinue = False

            If UploadStarted = False Then
                TimerValue = TimerValue + 1
                Await Task.Delay(1000)
                If TimerValue > 60 * 2 Then CanContinue = True
            Else
                CanContinue = True
            End If

        End While
        TimerValue = 0

        ' A completed task returns its Result without blocking.
        If UploadTask.IsCompleted = True Then
            UploaderData.Cells("Col_output").Value = UploadTask.Result
            UploaderData.Cells("Col_status").Value = My.Resources.ProgressUploader_Finished
        Else
            Dim infiny As Boolean = True
            While infiny = True

                If Client.IsBusy = False Then
                    UploaderData.Cells("Col_output").Value = UploadTask.Result
                    UploaderData.Cells("Col_status").Value = My.Resources.ProgressUploader_Finished
                    Exit While
                Else
                    ' A set StartFILEUploadCls.ForcEcancel leaves the loop (the client is disposed
                    ' below), marks the row failed and leaves Col_output unchanged.
                    If StartFILEUploadCls.ForcEcancel = True Then
                        UploaderData.Cells("Col_status").Value = My.Resources.ProgressUploader_Failed
                        Exit While
                    Else
                        ' Waits half a second, so the form stays responsive, then goes back to AA1
                        ' to check completion again.
                        Await Task.Delay(500)
                        GoTo AA1
                    End If
                End If

            End While
        End If

        Client.Dispose()

    End Function

End Class
