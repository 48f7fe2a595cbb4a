Imports System.Collections.Generic
Imports System.Web

Public Class YdXutilities

   ''' <summary>
   ''' Конвертирует словарь в формат строки запроса
   ''' </summary>
   ''' <param name="aParamsParam"></param>
   ''' <returns></returns>
    Public Shared Function AsQueryString(aParamsParam As Dictionary(Of String, String)) As String
        ' An empty dictionary yields an empty string. Example: {a: "x y", b: "1"} gives
        ' "?a=x+y&b=1".
        Dim query As String = ""

        For Each kvp In aParamsParam
            If query <> "" Then
                query = query & "&"
            End If
            query = query & HttpUtility.UrlEncode(kvp.Key) & "=" & HttpUtility.UrlEncode(kvp.Value)
        Next

        Return If(query = "", query, "?" & query)
    End Function
End Class

''' <summary>The permanently value of a delete: False moves to the trash, True erases.</summary>
Public Enum DELType
    [False]
    [True]
End Enum

''' <summary>Sort keys of a listing, sent by name.</summary>
Public Enum eFileSort
    name
    path
    created
    modified
    size
End Enum

Public Enum SortType
    name
    path
    created
    modified
    size
End Enum
