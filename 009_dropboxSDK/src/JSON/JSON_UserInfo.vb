Imports Newtonsoft.Json.Linq

Namespace JSON
''' <summary>
''' Property names match the service's JSON keys, so Newtonsoft binds them by name without
''' attributes, and renaming one stops that field from loading. A Boolean whose key is missing stays
''' False, so an absent email_verified reads the same as an unverified address. A missing object
''' such as name, account_type or root_info stays Nothing, so check it before reading its members.
''' </summary>
Public Class JSON_UserInfo

    ''' <summary>
    ''' Json Value
    ''' </summary>
    ''' <returns></returns>
    Public Property JSON As JToken

#Region "properties"

    ''' <summary>
    ''' (string, optional) The user's account id
    ''' This is ignored by /users/get_current_account
    ''' At least one of PARAM_account_id and PARAM_email must be supplied.
    ''' </summary>
    ''' <returns></returns>
    Public Property account_id As String

    ''' <summary>
    ''' The user's name
    ''' </summary>
    ''' <returns></returns>
    Public Property name As JSON_Name

    ''' <summary>
    ''' The user's e-mail address.
    ''' Do not rely on this without checking the email_verified field.
    ''' Even then, it's possible that the user has since lost access to their e-mail.
    ''' </summary>
    ''' <returns></returns>
    Public Property email As String

    ''' <summary>
    ''' Whether the user has verified their e-mail address.
    ''' On newly registered accounts may be false for a short amount of time;
    ''' new accounts created by the Team Admin via the Team Admin Console will always be marked as verified
    ''' </summary>
    ''' <returns></returns>
    Public Property email_verified As Boolean

    ''' <summary>
    ''' It true, this user's account is linked to a team,
    ''' but this user has not yet setup their account.
    ''' The user has not yet set their password,
    ''' installed a dropbox app or dropbox os updater,
    ''' or completed any other setup steps required by the team host.
    ''' </summary>
    ''' <returns></returns>
    Public Property disabled As Boolean

    ''' <summary>
    ''' The user's two-letter country code, if available.
    ''' Country codes are based on ISO 3166-1
    ''' </summary>
    ''' <returns></returns>
    Public Property country As String

    ''' <summary>
    ''' The language that the user specified.
    ''' Locale tags will be IETF language tags
    ''' </summary>
    ''' <returns></returns>
    Public Property locale As String

    ''' <summary>
    ''' The user's referral link
    ''' </summary>
    ''' <returns></returns>
    Public Property referral_link As String

    ''' <summary>
    ''' If this account has been paired with a team (as the end-user's personal account).
    ''' </summary>
    ''' <returns></returns>
    Public Property is_paired As Boolean

    ''' <summary>
    ''' What type of account this account has
    ''' </summary>
    ''' <returns></returns>
    Public Property account_type As JSON_Account_Type

    ''' <summary>
    ''' The namespace ids for the user's personal and team folders
    ''' </summary>
    ''' <returns></returns>
    Public Property root_info As JSON_Root_Info

#End Region

End Class

''' <summary>
''' Every part is a String that stays Nothing when its key is absent. Callers should not assume
''' display_name or abbreviated_name is set.
''' </summary>
Public Class JSON_Name

    ''' <summary>
    ''' The user's name
    ''' </summary>
    ''' <returns></returns>
    Public Property given_name As String
    ''' <summary>
    ''' The user's surname
    ''' </summary>
    ''' <returns></returns>
    Public Property surname As String
    ''' <summary>
    ''' The user's preferred name
    ''' </summary>
    ''' <returns></returns>
    Public Property familiar_name As String
    ''' <summary>
    ''' The user's display name
    ''' </summary>
    ''' <returns></returns>
    Public Property display_name As String
    ''' <summary>
    ''' The user's name abbreviated to fit badges, social tags, etc.
    ''' E.g. "JD" for John Doe, "我" for 我
    ''' </summary>
    ''' <returns></returns>
    Public Property abbreviated_name As String
End Class

''' <summary>
''' The user's account type
''' </summary>
Public Class JSON_Account_Type
    ''' <summary>
    ''' ".tag" is not a legal VB identifier, so this attribute maps that key onto Plan. Without it,
    ''' Newtonsoft would look for a key named "Plan" and leave this property Nothing.
    ''' </summary>
    <Newtonsoft.Json.JsonProperty(".tag")>
    Public Property Plan As String
End Class

''' <summary>
''' The namespace ids for the user's personal and team folders
''' </summary>
Public Class JSON_Root_Info
    ''' <summary>
    ''' The type of root
    ''' </summary>
    ''' <returns></returns>
    Public Property tag As String
    ''' <summary>
    ''' The namespace id of the user's root folder.
    ''' This will be the same as the home_namespace_id if the user does not have the "Enable
    ''' a team space and shared team folders" feature enabled or if the user is not a member
    ''' of a team
    ''' </summary>
    ''' <returns></returns>
    Public Property root_namespace_id As String
    ''' <summary>
    '''  The namespace id of the user's home folder.
    ''' </summary>
    ''' <returns></returns>
    Public Property home_namespace_id As String
End Class
End Namespace
