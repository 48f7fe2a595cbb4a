Imports Newtonsoft.Json

Namespace PARAMETERS
    ''' <summary>
    ''' The body List.vb's listing calls send, with the member names List.vb gives them.
    ''' </summary>
    Public Class ListFolderArg
        Public Property Z As String
        Public Property H As Boolean
        Public Property Y As Boolean
        Public Property B As Boolean
        Public Property R As Boolean
        Public Property U As Boolean
        Public Property F As Integer
    End Class

    ''' <summary>
    ''' The body of List.vb's continue call, with the member name List.vb gives it.
    ''' </summary>
    Public Class ListFolderContinueArg
        Public Property G As String
    End Class
End Namespace

''' <summary>
''' The body of files/list_folder and files/list_folder/get_latest_cursor. A limit of 0 or none is
''' not sent, so the service takes its own.
''' </summary>
Public Class API_List_v2_Request
    Public Property path As String
    Public Property recursive As Boolean
    Public Property include_media_info As Boolean
    Public Property include_deleted As Boolean
    Public Property include_has_explicit_shared_members As Boolean
    Public Property include_mounted_folders As Boolean
    Public Property limit As Integer?

    Public Function ShouldSerializelimit() As Boolean
        Return limit.GetValueOrDefault > 0
    End Function
End Class

''' <summary>
''' The body of files/list_folder/continue.
''' </summary>
Public Class API_List_v2_Request_Continue
    Public Property cursor As String
End Class

''' <summary>
''' A JSON body holding one argument.
''' </summary>
Public Class ArgumentBody
    Public Property Value As String
End Class
