' Declares a public class that has no members, fields or methods.
Imports PrireLor.WebDav.PrireLor.WebDav.TheXMLclass
Imports System.Net.Http
Imports System.Net.Http.Formatting
Imports System.Net.Http.Headers
Imports System.Xml.Serialization

Public Class DAVupload


End Class
