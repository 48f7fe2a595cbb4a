' Maps a WebDAV multistatus reply in the DAV: namespace onto classes for XmlSerializer. The root
' holds an array of response elements, and each response carries an href and one propstat. The
' propstat's prop holds the resource properties and its status holds the status line text. Numeric
' properties are ULong with DefaultValue 0. The quota pair follows the serializer's
' Specified-suffix convention, so a missing element can be told apart from a real zero. Every
' property here is a plain getter and setter over a private field.
Imports System.Xml.Serialization

Namespace PrireLor.WebDav.TheXMLclass

    <System.SerializableAttribute(), _
    System.ComponentModel.DesignerCategoryAttribute("code"), _
    XmlTypeAttribute(AnonymousType:=True, [Namespace]:="DAV:"), _
    XmlRootAttribute([Namespace]:="DAV:", IsNullable:=False)> _
    Partial Public Class multistatus

        Private responseField() As multistatusResponse

        ''' <summary>
        ''' XmlElement with no array wrapper makes each response element that sits directly under
        ''' multistatus become one array entry, with no enclosing list element expected.
        ''' </summary>
        <XmlElementAttribute("response")> _
        Public Property response() As multistatusResponse()
            Get
                Return Me.responseField
            End Get
            Set(value As multistatusResponse())
                Me.responseField = value
            End Set
        End Property
    End Class

    <System.SerializableAttribute(), _
    System.ComponentModel.DesignerCategoryAttribute("code"), _
    XmlTypeAttribute(AnonymousType:=True, [Namespace]:="DAV:")> _
    Partial Public Class multistatusResponse

        Private hrefField As String

        ''' <summary>
        ''' A single object rather than an array, so each response maps to exactly one prop and
        ''' status pair.
        ''' </summary>
        Private propstatField As multistatusResponsePropstat

        Public Property href() As String
            Get
                Return Me.hrefField
            End Get
            Set(value As String)
                Me.hrefField = value
            End Set
        End Property

        Public Property propstat() As multistatusResponsePropstat
            Get
                Return Me.propstatField
            End Get
            Set(value As multistatusResponsePropstat)
                Me.propstatField = value
            End Set
        End Property
    End Class

    <System.SerializableAttribute(), _
    System.ComponentModel.DesignerCategoryAttribute("code"), _
    XmlTypeAttribute(AnonymousType:=True, [Namespace]:="DAV:")> _
    Partial Public Class multistatusResponsePropstat

        Private propField As multistatusResponsePropstatProp

        ''' <summary>
        ''' Kept as raw text such as "HTTP/1.1 200 OK"; callers must parse the code themselves.
        ''' </summary>
        Private statusField As String

        Public Property prop() As multistatusResponsePropstatProp
            Get
                Return Me.propField
            End Get
            Set(value As multistatusResponsePropstatProp)
                Me.propField = value
            End Set
        End Property

        Public Property status() As String
            Get
                Return Me.statusField
            End Get
            Set(value As String)
                Me.statusField = value
            End Set
        End Property
    End Class

    <System.SerializableAttribute(), _
    System.ComponentModel.DesignerCategoryAttribute("code"), _
    XmlTypeAttribute(AnonymousType:=True, [Namespace]:="DAV:")> _
    Partial Public Class multistatusResponsePropstatProp

        ''' <summary>
        ''' Stored as unparsed text, so any date format the server sends is accepted without error.
        ''' </summary>
        Private getlastmodifiedField As String

        Private getcontentlengthField As ULong

        Private resourcetypeField As multistatusResponsePropstatPropResourcetype

        Private getetagField As String

        Private getcontenttypeField As String

        Private quotausedbytesField As ULong

        Private quotausedbytesFieldSpecified As Boolean

        Private quotaavailablebytesField As ULong

        Private quotaavailablebytesFieldSpecified As Boolean

        Private creationdateField As String

        Public Property getlastmodified() As String
            Get
                Return Me.getlastmodifiedField
            End Get
            Set(value As String)
                Me.getlastmodifiedField = value
            End Set
        End Property

        ''' <summary>
        ''' On read, a missing element leaves 0. On write, XmlSerializer omits the element when the
        ''' value equals this default.
        ''' </summary>
        <System.ComponentModel.DefaultValueAttribute(0)> _
        Public Property getcontentlength() As ULong
            Get
                Return Me.getcontentlengthField
            End Get
            Set(value As ULong)
                Me.getcontentlengthField = value
            End Set
        End Property

        Public Property resourcetype() As multistatusResponsePropstatPropResourcetype
            Get
                Return Me.resourcetypeField
            End Get
            Set(value As multistatusResponsePropstatPropResourcetype)
                Me.resourcetypeField = value
            End Set
        End Property

        Public Property getetag() As String
            Get
                Return Me.getetagField
            End Get
            Set(value As String)
                Me.getetagField = value
            End Set
        End Property

        Public Property getcontenttype() As String
            Get
                Return Me.getcontenttypeField
            End Get
            Set(value As String)
                Me.getcontenttypeField = value
            End Set
        End Property

        ''' <summary>
        ''' Maps the hyphenated DAV element name onto a property name that has no hyphens.
        ''' </summary>
        <XmlElementAttribute("quota-used-bytes"), _
        System.ComponentModel.DefaultValueAttribute(0)> _
        Public Property quotausedbytes() As ULong
            Get
                Return Me.quotausedbytesField
            End Get
            Set(value As ULong)
                Me.quotausedbytesField = value
            End Set
        End Property

        ''' <summary>
        ''' XmlIgnore keeps the flag out of the XML. XmlSerializer sets it to True when
        ''' quota-used-bytes is read and writes the element only when it is True. For example, a
        ''' reply without the element leaves quotausedbytes at 0 and this flag False.
        ''' </summary>
        <XmlIgnoreAttribute()> _
        Public Property quotausedbytesSpecified() As Boolean
            Get
                Return Me.quotausedbytesFieldSpecified
            End Get
            Set(value As Boolean)
                Me.quotausedbytesFieldSpecified = value
            End Set
        End Property

        <XmlElementAttribute("quota-available-bytes"), _
        System.ComponentModel.DefaultValueAttribute(0)> _
        Public Property quotaavailablebytes() As ULong
            Get
                Return Me.quotaavailablebytesField
            End Get
            Set(value As ULong)
                Me.quotaavailablebytesField = value
            End Set
        End Property

        ''' <summary>
        ''' Same convention as quotausedbytesSpecified, applied to quota-available-bytes.
        ''' </summary>
        <XmlIgnoreAttribute()> _
        Public Property quotaavailablebytesSpecified() As Boolean
            Get
                Return Me.quotaavailablebytesFieldSpecified
            End Get
            Set(value As Boolean)
                Me.quotaavailablebytesFieldSpecified = value
            End Set
        End Property

        ''' <summary>
        ''' A plain string, unlike the Date-typed Value in the creation-date class below.
        ''' </summary>
        Public Property creationdate() As String
            Get
                Return Me.creationdateField
            End Get
            Set(value As String)
                Me.creationdateField = value
            End Set
        End Property
    End Class

    <System.SerializableAttribute(), _
    System.ComponentModel.DesignerCategoryAttribute("code"), _
    XmlTypeAttribute(AnonymousType:=True, [Namespace]:="DAV:")> _
    Partial Public Class multistatusResponsePropstatPropCreationdate

        Private dtField As String

        Private valueField As Date

        ''' <summary>
        ''' Bound to a dt attribute qualified with its own urn namespace, separate from DAV:.
        ''' </summary>
        <XmlAttributeAttribute([Form]:=System.Xml.Schema.XmlSchemaForm.Qualified, [Namespace]:="urn:uuid:c2f41010-65b3-11d1-a29f-00aa00c14882/")> _
        Public Property dt() As String
            Get
                Return Me.dtField
            End Get
            Set(value As String)
                Me.dtField = value
            End Set
        End Property

        ''' <summary>
        ''' XmlText binds the element's text content, parsed as an XML dateTime. Text in any other
        ''' form makes deserialization throw.
        ''' </summary>
        <XmlTextAttribute()> _
        Public Property Value() As Date
            Get
                Return Me.valueField
            End Get
            Set(value As Date)
                Me.valueField = value
            End Set
        End Property
    End Class

End Namespace
