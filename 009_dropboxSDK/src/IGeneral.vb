Imports System.Threading
Imports Newtonsoft.Json.Linq
Partial Public Interface IGeneral
    ''' <summary>
    ''' Clears the connections during run-time. 
    ''' </summary>
    ''' <returns></returns>
    Function _disconnect(Optional cancellationToken As CancellationToken = Nothing) As Task(Of Boolean)

    ''' <summary>
    ''' Invalidates and unlinks the current user.
    ''' </summary>
    ''' <returns></returns>
    Function tokens_revoke() As Task(Of Boolean)

    ''' <summary>
    ''' Get the space usage about the current user's account.
    ''' </summary>
    ''' <returns></returns>
    Function users_get_space_usage() As Task(Of dropboxSDK.JSON.JSON_SpaceUsage)

    ''' <summary>
    '''  Get information about the current user's account.
    ''' </summary>
    ''' <returns></returns>
    Function users_get_current_account() As Task(Of dropboxSDK.JSON.JSON_UserInfo)
End Interface
