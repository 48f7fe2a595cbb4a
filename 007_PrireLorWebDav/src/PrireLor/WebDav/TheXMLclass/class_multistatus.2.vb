Imports System.Xml.Serialization

Namespace PrireLor.WebDav.TheXMLclass

    ''' <summary>
    ''' The resourcetype property: collection is set (to the empty element) for a folder and stays
    ''' Nothing for a file.
    ''' </summary>
    <System.SerializableAttribute(),
    System.ComponentModel.DesignerCategoryAttribute("code"),
    XmlTypeAttribute(AnonymousType:=True, [Namespace]:="DAV:")>
    Partial Public Class multistatusResponsePropstatPropResourcetype

        <XmlElementAttribute("collection")>
        Public Property collection As Object

    End Class

End Namespace
