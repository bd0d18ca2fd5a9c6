' Holds one order line as a bindable, XML-serializable object, together with the id/value property
' entries attached to that line. Each setter stores the value in its private backing field and
' then calls the inherited NotifyPropertyChanged with the property name as a literal string. Bound
' views therefore refresh on every assignment, even when the value has not changed. Clear
' overrides the base reset and runs through the public setters, so one reset raises one
' notification per property. The detail line owns its Properties collection of
' TORDOrderPropertyType entries, which XmlSerializer writes as nested elements.
Imports System.ComponentModel

Namespace TYPES
    Public Class TORDOrderDetailType
        Inherits WellaVan.GLBTypeBase


        ''' <summary>
        ''' XmlSerializer writes this collection as one &lt;Properties&gt; wrapper element holding
        ''' one &lt;Property&gt; element per entry. Because the type is an ObservableCollection,
        ''' bound lists also follow adds and removes made after the collection is assigned.
        ''' </summary>
        <Xml.Serialization.XmlArray("Properties")>
        <Xml.Serialization.XmlArrayItem("Property")>
        Public Property Properties As System.Collections.ObjectModel.ObservableCollection(Of TORDOrderPropertyType)
            Get
                Return pvProperties
            End Get
            Set(value As System.Collections.ObjectModel.ObservableCollection(Of TORDOrderPropertyType))
                pvProperties = value
                ' The literal must match the property name exactly. If the property is renamed and
                ' the string is not, bindings stop refreshing and no compiler error appears, and
                ' the same holds for every setter in this file.
                NotifyPropertyChanged("Properties")
            End Set
        End Property
        ''' <summary>
        ''' Keep CategoryId backwards compatibel
        ''' </summary>
        <Xml.Serialization.XmlElement("CategoryId")>
        Public Property CategoryId As Long
            Get
                Return pvCategoryId
            End Get
            Set(value As Long)
                pvCategoryId = value
                NotifyPropertyChanged("CategoryId")
            End Set
        End Property
        ''' <summary>
        ''' Unlike its neighbours, OrderId has no XmlElement attribute, so XmlSerializer uses the
        ''' property name itself. Renaming it changes the serialized element name, while the
        ''' attributed properties keep theirs.
        ''' </summary>
        Public Property OrderId As Long
            Get
                Return pvOrderId
            End Get
            Set(value As Long)
                pvOrderId = value
                NotifyPropertyChanged("OrderId")
            End Set
        End Property
        ''' <summary>
        ''' Orderline inside the ORD-Structure of the orderdetails in ORD_ORDLINE_TABLE.
        ''' </summary>
        <Xml.Serialization.XmlElement("OrderLine")>
        Public Property OrderLine As Integer
            Get
                Return pvOrderLine
            End Get
            Set(value As Integer)
                pvOrderLine = value
                NotifyPropertyChanged("OrderLine")
            End Set
        End Property
        ''' <summary>
        ''' Keep OriginalOrderId backwards compatibel
        ''' </summary>
        <Xml.Serialization.XmlElement("OriginalOrderId")>
        Public Property OriginalOrderId As Long
            Get
                Return pvOriginalOrderId
            End Get
            Set(value As Long)
                pvOriginalOrderId = value
                NotifyPropertyChanged("OriginalOrderId")
            End Set
        End Property
        ''' <summary>
        ''' OrderLine and OriginalOrderLine are Integer, while the order ids beside them are Long.
        ''' Code copying lines between them must stay within the Int32 range.
        ''' </summary>
        <Xml.Serialization.XmlElement("OriginalOrderLine")>
        Public Property OriginalOrderLine As Integer
            Get
                Return pvOriginalOrderLine
            End Get
            Set(value As Integer)
                pvOriginalOrderLine = value
                NotifyPropertyChanged("OriginalOrderLine")
            End Set
        End Property
        ''' <summary>
        ''' UniqueId is stored apart from the OrderId/OrderLine pair, and nothing in this class
        ''' keeps the two in step.
        ''' </summary>
        <Xml.Serialization.XmlElement("UniqueId")>
        Public Property UniqueId As Long
            Get
                Return pvUniqueId
            End Get
            Set(value As Long)
                pvUniqueId = value
                NotifyPropertyChanged("UniqueId")
            End Set
        End Property
        ''' <summary>
        ''' The property and its XML element both keep the name TBL_ORDSTATE as written. The Long is
        ''' only stored here and is mapped to nothing.
        ''' </summary>
        <Xml.Serialization.XmlElement("TBL_ORDSTATE")>
        Public Property TBL_ORDSTATE As Long
            Get
                Return pvTBL_ORDSTATE
            End Get
            Set(value As Long)
                pvTBL_ORDSTATE = value
                NotifyPropertyChanged("TBL_ORDSTATE")
            End Set
        End Property
        <Xml.Serialization.XmlElement("ArticleName")>
        Public Property ArticleName As String
            Get
                Return pvArticleName
            End Get
            Set(value As String)
                pvArticleName = value
                NotifyPropertyChanged("ArticleName")
            End Set
        End Property
        ''' <summary>
        ''' Keep backwards compatibel with Description
        ''' </summary>
        <Xml.Serialization.XmlElement("ArticleDescription")>
        Public Property ArticleDescription As String
            Get
                Return pvArticleDescription
            End Get
            Set(value As String)
                pvArticleDescription = value
                NotifyPropertyChanged("ArticleDescription")
            End Set
        End Property
        ''' <summary>
        ''' The three quantities are independent Decimals. The class enforces no relation between
        ''' them, such as delivered not exceeding ordered, so any such check belongs to the caller.
        ''' </summary>
        <Xml.Serialization.XmlElement("QuantityOrdered")>
        Public Property QuantityOrdered As Decimal
            Get
                Return pvQuantityOrdered
            End Get
            Set(value As Decimal)
                pvQuantityOrdered = value
                NotifyPropertyChanged("QuantityOrdered")
            End Set
        End Property
        <Xml.Serialization.XmlElement("QuantityDelivered")>
        Public Property QuantityDelivered As Decimal
            Get
                Return pvQuantityDelivered
            End Get
            Set(value As Decimal)
                pvQuantityDelivered = value
                NotifyPropertyChanged("QuantityDelivered")
            End Set
        End Property
        <Xml.Serialization.XmlElement("QuantityInvoiced")>
        Public Property QuantityInvoiced As Decimal
            Get
                Return pvQuantityInvoiced
            End Get
            Set(value As Decimal)
                pvQuantityInvoiced = value
                NotifyPropertyChanged("QuantityInvoiced")
            End Set
        End Property
        ''' <summary>
        ''' No price, discount or VAT value is derived from another inside this class. VatValue, for
        ''' instance, keeps whatever was last assigned and is not recomputed when Vat or NetPrice
        ''' changes.
        ''' </summary>
        <Xml.Serialization.XmlElement("NetPrice")>
        Public Property NetPrice As Decimal
            Get
                Return pvNetPrice
            End Get
            Set(value As Decimal)
                pvNetPrice = value
                NotifyPropertyChanged("NetPrice")
            End Set
        End Property
        <Xml.Serialization.XmlElement("GrossPrice")>
        Public Property GrossPrice As Decimal
            Get
                Return pvGrossPrice
            End Get
            Set(value As Decimal)
                pvGrossPrice = value
                NotifyPropertyChanged("GrossPrice")
            End Set
        End Property
        <Xml.Serialization.XmlElement("CalcPrice")>
        Public Property CalcPrice As Decimal
            Get
                Return pvCalcPrice
            End Get
            Set(value As Decimal)
                pvCalcPrice = value
                NotifyPropertyChanged("CalcPrice")
            End Set
        End Property
        <Xml.Serialization.XmlElement("CommittedPrice")>
        Public Property CommittedPrice As Decimal
            Get
                Return pvCommittedPrice
            End Get
            Set(value As Decimal)
                pvCommittedPrice = value
                NotifyPropertyChanged("CommittedPrice")
            End Set
        End Property
        <Xml.Serialization.XmlElement("Discount")>
        Public Property Discount As Decimal
            Get
                Return pvDiscount
            End Get
            Set(value As Decimal)
                pvDiscount = value
                NotifyPropertyChanged("Discount")
            End Set
        End Property
        <Xml.Serialization.XmlElement("RestValue")>
        Public Property RestValue As Decimal
            Get
                Return pvRestValue
            End Get
            Set(value As Decimal)
                pvRestValue = value
                NotifyPropertyChanged("RestValue")
            End Set
        End Property
        <Xml.Serialization.XmlElement("Vat")>
        Public Property Vat As Decimal
            Get
                Return pvVat
            End Get
            Set(value As Decimal)
                pvVat = value
                NotifyPropertyChanged("Vat")
            End Set
        End Property
        <Xml.Serialization.XmlElement("VatValue")>
        Public Property VatValue As Decimal
            Get
                Return pvVatValue
            End Get
            Set(value As Decimal)
                pvVatValue = value
                NotifyPropertyChanged("VatValue")
            End Set
        End Property
        ''' <summary>
        ''' FlagSet1 is Int16 here, while Flagset1 in TORDPURCHINfoType is Long. A value copied from
        ''' there to here must fit between -32768 and 32767, or the conversion overflows.
        ''' </summary>
        <Xml.Serialization.XmlElement("FlagSet1")>
        Public Property FlagSet1 As Int16
            Get
                Return pvFlagSet1
            End Get
            Set(value As Int16)
                pvFlagSet1 = value
                NotifyPropertyChanged("FlagSet1")
            End Set
        End Property
        <Xml.Serialization.XmlElement("Comment")>
        Public Property Comment As String
            Get
                Return pvComment
            End Get
            Set(value As String)
                pvComment = value
                NotifyPropertyChanged("Comment")
            End Set
        End Property

        ''' <summary>
        ''' XmlSerializer skips private members, so only the public properties above make up the
        ''' serialized form of a detail line.
        ''' </summary>
        Private pvProperties As System.Collections.ObjectModel.ObservableCollection(Of TORDOrderPropertyType)
        Private pvCategoryId As Long
        Private pvOrderId As Long
        Private pvOrderLine As Integer
        Private pvOriginalOrderId As Long
        Private pvOriginalOrderLine As Integer
        Private pvUniqueId As Long
        Private pvTBL_ORDSTATE As Long
        Private pvArticleName As String
        Private pvArticleDescription As String
        Private pvQuantityOrdered As Decimal
        Private pvQuantityDelivered As Decimal
        Private pvQuantityInvoiced As Decimal
        Private pvNetPrice As Decimal
        Private pvGrossPrice As Decimal
        Private pvCalcPrice As Decimal
        Private pvCommittedPrice As Decimal
        Private pvDiscount As Decimal
        Private pvRestValue As Decimal
        Private pvVat As Decimal
        Private pvVatValue As Decimal
        Private pvFlagSet1 As Int16
        Private pvComment As String

        ''' <summary>
        ''' Properties gets a fresh collection rather than having the old one cleared. Handlers
        ''' attached to the previous collection's CollectionChanged stay on that old instance and
        ''' hear nothing more, so observers must re-read Properties when its PropertyChanged
        ''' arrives.
        ''' </summary>
        Public Overrides Sub Clear()
            Properties = New System.Collections.ObjectModel.ObservableCollection(Of TORDOrderPropertyType)
            CategoryId = 0
            OrderId = 0
            OrderLine = 0
            OriginalOrderId = 0
            OriginalOrderLine = 0
            UniqueId = 0
            TBL_ORDSTATE = 0
            ' Strings become String.Empty rather than Nothing. After Clear, XmlSerializer
            ' therefore writes empty ArticleName, ArticleDescription and Comment elements instead
            ' of leaving null ones out.
            ArticleName = String.Empty
            ArticleDescription = String.Empty
            QuantityOrdered = 0
            QuantityDelivered = 0
            QuantityInvoiced = 0
            NetPrice = 0
            GrossPrice = 0
            CalcPrice = 0
            CommittedPrice = 0
            Discount = 0
            RestValue = 0
            Vat = 0
            VatValue = 0
            FlagSet1 = 0
            Comment = String.Empty
        End Sub

    End Class

    ''' <summary>
    ''' Keep everything in 1 file for now
    ''' </summary>
    Public Class TORDOrderPropertyType
        Inherits WellaVan.GLBTypeBase

        ''' <summary>
        ''' XmlAttribute places both values on the &lt;Property&gt; element itself, e.g.
        ''' &lt;Property PropertyId="7" PropertyValue="red"/&gt;, rather than as child elements.
        ''' Renaming the properties does not change these attribute names.
        ''' </summary>
        <Xml.Serialization.XmlAttribute("PropertyId")>
        Public Property PropertyId As Long
            Get
                Return pvPropertyId
            End Get
            Set(value As Long)
                pvPropertyId = value
                NotifyPropertyChanged("PropertyId")
            End Set
        End Property
        <Xml.Serialization.XmlAttribute("PropertyValue")>
        Public Property PropertyValue As String
            Get
                Return pvPropertyValue
            End Get
            Set(value As String)
                pvPropertyValue = value
                NotifyPropertyChanged("PropertyValue")
            End Set
        End Property


        Private pvPropertyId As Long
        Private pvPropertyValue As String

        ''' <summary>
        ''' Uses the same reset pattern as the detail line: the id goes to 0 and the value to
        ''' String.Empty, raising two notifications.
        ''' </summary>
        Public Overrides Sub Clear()
            PropertyId = 0
            PropertyValue = String.Empty
        End Sub
    End Class
End Namespace
