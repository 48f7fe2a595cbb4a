' Adds and removes tags on a file through the Zoho Docs metadata tag endpoints, using the shared
' AuthCls.ZohoApiClient. Successful replies are deserialized into typed results that also keep the
' raw parsed JSON. Error replies are read as JSON_Detail_Errors, and their error_description
' becomes a WebException.
Imports System.Net
Imports System.Net.Http
Imports Newtonsoft.Json
Imports Newtonsoft.Json.Linq
Imports PrireLor.ZohoDocsSDK.JSON

Namespace PrireLor.ZohoDocsSDK
Partial Public Class Tags
    Implements ITags

    ''' <summary>
    ''' Adds several tags in one POST. The file ID is placed directly in the URL path rather than
    ''' through an ApiEndPoints template.
    ''' </summary>
    Public Async Function AddFileMultipleTags(FileID As String, TagsNames As List(Of String)) As Task(Of JSON_AddFileTag) Implements ITags.AddFileMultipleTags
        '====================================================================================================
        Dim URL_API As String = ZohoDocsSDK.ApiEndPoints.ResourceType.Files & "/org/" & AuthCls.org_id & "/" & FileID & "/metadata/tags/multiple"

        Dim i As Integer = 0
        Dim array As String = ""
        ' The counter puts a comma only between entries, so ["a","b"] gives {"tags": [{"tag_name":
        ' "a"},{"tag_name": "b"}]}. An empty list gives an empty tags array.
        For Each tag As String In TagsNames
            If i = 0 Then
                array += "{""tag_name"": " & JsonConvert.ToString(tag) & "}"
            Else
                array += ",{""tag_name"": " & JsonConvert.ToString(tag) & "}"
            End If
            i += 1
        Next

        Dim tags As String = "{""tags"": [" & array & "]}"
        Dim content = New StringContent(tags, System.Text.Encoding.UTF8, "application/json")

        '====================================================================================================
        Dim response = Await AuthCls.ZohoApiClient.PostAsync(URL_API, content)

        Dim ZhO_Reply As JSON_AddFileTag
        If response.IsSuccessStatusCode Then
            '==================================================================
            Dim ResRes As String = Await response.Content.ReadAsStringAsync()
            ZhO_Reply = JsonConvert.DeserializeObject(Of JSON_AddFileTag)(ResRes)
            ZhO_Reply.JSON = JToken.Parse(ResRes)
            '==================================================================
            Return ZhO_Reply
        Else
            Dim [ErroR] As JSON_Detail_Errors = JsonConvert.DeserializeObject(Of JSON_Detail_Errors)(Await response.Content.ReadAsStringAsync())
            Dim e As New WebException([ErroR].error_description)
            Throw e
        End If
    End Function

    ''' <summary>
    ''' Removes tags with a DELETE whose URL ends with the names joined by commas, so ["a","b"]
    ''' gives …/metadata/tags/a,b. Names are inserted as they stand, and an empty list leaves the
    ''' path ending in tags/.
    ''' </summary>
    Public Async Function RemoveFileTag(FileID As String, TagsNames As List(Of String)) As Task(Of JSON_RemoveFileTag) Implements ITags.RemoveFileTag
        '====================================================================================================
        Dim array As String = ""
        Dim i As Integer = 0
        For Each item In TagsNames
            If i = 0 Then
                array &= item
            Else
                array &= "," & item
            End If
            i += 1
        Next
        Dim URL_API As String = ZohoDocsSDK.ApiEndPoints.ResourceType.Files & "/org/" & AuthCls.org_id & "/" & FileID & "/metadata/tags/" & array

        Dim response = Await AuthCls.ZohoApiClient.DeleteAsync(URL_API)

        Dim ZhO_Reply As JSON_RemoveFileTag
        If response.IsSuccessStatusCode Then
            '==================================================================
            Dim ResRes As String = Await response.Content.ReadAsStringAsync()
            ZhO_Reply = JsonConvert.DeserializeObject(Of JSON_RemoveFileTag)(ResRes)
            ZhO_Reply.JSON = JToken.Parse(ResRes)
            '==================================================================
            Return ZhO_Reply
        Else
            Dim [ErroR] As JSON_Detail_Errors = JsonConvert.DeserializeObject(Of JSON_Detail_Errors)(Await response.Content.ReadAsStringAsync())
            Dim e As New WebException([ErroR].error_description)
            Throw e
        End If
    End Function

End Class
End Namespace
