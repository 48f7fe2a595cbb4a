' Defines an interface and a matching class that hold a list of Json.NET tokens named items.
Imports Newtonsoft.Json
Imports Newtonsoft.Json.Linq

Namespace JSONyandex

Interface IJSONArray
    Property items As List(Of JToken)
End Interface
Class JSON_Array
    Implements IJSONArray
    Public Property items As List(Of JToken) Implements IJSONArray.items
End Class

End Namespace
