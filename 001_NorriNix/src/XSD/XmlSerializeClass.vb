' Defines five classes that XmlSerializer maps onto elements in the UBL CommonBasicComponents-2
' namespace. Each class becomes one element: its Text property supplies the element's character
' content, and every other property becomes an XML attribute of that element. The properties store
' and return values unchanged, with no checks or conversions, so callers must supply text that is
' already in its final form. The classes do not reference each other. The XmlRoot name and
' namespace are used only when an instance is serialized as the document root; when one is a
' member of another type, that member's own attributes decide the element name.
Option Strict Off
Option Explicit On

Imports System
Imports System.Xml.Serialization

Namespace XSD

    ''' <summary>
    ''' The binary payload travels as a plain string in Text, and nothing here encodes or decodes
    ''' it. Callers must put content that is already encoded into Text and decode it themselves
    ''' after reading.
    ''' </summary>
    <XmlRootAttribute("EmbeddedDocumentBinaryObject", [Namespace]:="urn:oasis:names:specification:ubl:schema:xsd:CommonBasicComponents-2")>
    Public Class EmbeddedDocumentBinaryObject

        Private _MimeCode As String

        Private _Text As String

        ''' <summary>
        ''' When MimeCode is Nothing, XmlSerializer writes no mimeCode attribute. On reading, a
        ''' missing attribute leaves the property as Nothing.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute("mimeCode")>
        Public Property MimeCode() As String
            Get
                Return Me._MimeCode
            End Get
            Set(ByVal value As String)
                Me._MimeCode = value
            End Set
        End Property

        ''' <summary>
        ''' XmlText makes this string the element's inner text rather than a child element. Nothing
        ''' is written as an element with no content.
        ''' </summary>
        <System.Xml.Serialization.XmlTextAttribute()>
        Public Property Text() As String
            Get
                Return Me._Text
            End Get
            Set(ByVal value As String)
                Me._Text = value
            End Set
        End Property
    End Class


    ''' <summary>
    ''' This has the same shape as CompanyID: schemeID, schemeAgencyID and inner text. The separate
    ''' class exists only so that the root element is named EndpointID.
    ''' </summary>
    <XmlRootAttribute("EndpointID", [Namespace]:="urn:oasis:names:specification:ubl:schema:xsd:CommonBasicComponents-2")>
    Public Class EndpointID

        Private _SchemeID As String

        Private _SchemeAgencyID As String

        Private _Text As String

        ''' <summary>
        ''' As with the other attribute properties, a Nothing value leaves the attribute out of the
        ''' output.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute("schemeID")>
        Public Property SchemeID() As String
            Get
                Return Me._SchemeID
            End Get
            Set(ByVal value As String)
                Me._SchemeID = value
            End Set
        End Property

        <System.Xml.Serialization.XmlAttributeAttribute("schemeAgencyID")>
        Public Property SchemeAgencyID() As String
            Get
                Return Me._SchemeAgencyID
            End Get
            Set(ByVal value As String)
                Me._SchemeAgencyID = value
            End Set
        End Property

        <System.Xml.Serialization.XmlTextAttribute()>
        Public Property Text() As String
            Get
                Return Me._Text
            End Get
            Set(ByVal value As String)
                Me._Text = value
            End Set
        End Property
    End Class


    ''' <summary>
    ''' The backing fields are declared in a different order from the properties, but that has no
    ''' effect on the output, because the serializer reads the public properties.
    ''' </summary>
    <XmlRootAttribute("ID", [Namespace]:="urn:oasis:names:specification:ubl:schema:xsd:CommonBasicComponents-2")>
    Public Class ID

        Private _SchemeID As String

        Private _Text As String
        Private _SchemeAgencyID As String

        <System.Xml.Serialization.XmlAttributeAttribute("schemeID")>
        Public Property SchemeID() As String
            Get
                Return Me._SchemeID
            End Get
            Set(ByVal value As String)
                Me._SchemeID = value
            End Set
        End Property

        <System.Xml.Serialization.XmlTextAttribute()>
        Public Property Text() As String
            Get
                Return Me._Text
            End Get
            Set(ByVal value As String)
                Me._Text = value
            End Set
        End Property

        ''' <summary>
        ''' Each attribute here is optional in the output. Only properties set to a non-Nothing
        ''' value produce an attribute.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute("schemeAgencyID")>
        Public Property SchemeAgencyID() As String
            Get
                Return Me._SchemeAgencyID
            End Get
            Set(ByVal value As String)
                Me._SchemeAgencyID = value
            End Set
        End Property
    End Class


    ''' <summary>
    ''' This identifies a code list through listID and listAgencyID, rather than the scheme
    ''' attributes used by the identifier classes above.
    ''' </summary>
    <XmlRootAttribute("IdentificationCode", [Namespace]:="urn:oasis:names:specification:ubl:schema:xsd:CommonBasicComponents-2")>
    Public Class IdentificationCode

        Private _ListID As String

        Private _ListAgencyID As String
        Private _Text As String

        <System.Xml.Serialization.XmlAttributeAttribute("listID")>
        Public Property ListID() As String
            Get
                Return Me._ListID
            End Get
            Set(ByVal value As String)
                Me._ListID = value
            End Set
        End Property

        <System.Xml.Serialization.XmlAttributeAttribute("listAgencyID")>
        Public Property ListAgencyID() As String
            Get
                Return Me._ListAgencyID
            End Get
            Set(ByVal value As String)
                Me._ListAgencyID = value
            End Set
        End Property

        <System.Xml.Serialization.XmlTextAttribute()>
        Public Property Text() As String
            Get
                Return Me._Text
            End Get
            Set(ByVal value As String)
                Me._Text = value
            End Set
        End Property
    End Class


    ''' <summary>
    ''' The attribute names must match the schema exactly, including case, because XmlSerializer
    ''' matches attributes by name and namespace when reading. A mismatch silently leaves the
    ''' property Nothing.
    ''' </summary>
    <XmlRootAttribute("CompanyID", [Namespace]:="urn:oasis:names:specification:ubl:schema:xsd:CommonBasicComponents-2")>
    Public Class CompanyID

        Private _SchemeID As String

        Private _SchemeAgencyID As String

        Private _Text As String

        <System.Xml.Serialization.XmlAttributeAttribute("schemeID")>
        Public Property SchemeID() As String
            Get
                Return Me._SchemeID
            End Get
            Set(ByVal value As String)
                Me._SchemeID = value
            End Set
        End Property

        <System.Xml.Serialization.XmlAttributeAttribute("schemeAgencyID")>
        Public Property SchemeAgencyID() As String
            Get
                Return Me._SchemeAgencyID
            End Get
            Set(ByVal value As String)
                Me._SchemeAgencyID = value
            End Set
        End Property

        ''' <summary>
        ''' The element's text content, for example a registration number, is read into and written
        ''' from this property unchanged.
        ''' </summary>
        <System.Xml.Serialization.XmlTextAttribute()>
        Public Property Text() As String
            Get
                Return Me._Text
            End Get
            Set(ByVal value As String)
                Me._Text = value
            End Set
        End Property
    End Class

End Namespace
