Imports LyGlobal
Imports BrinoDex.BASE


Namespace EXT

    ''' <summary>
    ''' TORDSAPULCollExt declares no members and inherits everything from TORDSAPULCollBase;
    ''' Serializable must be restated on each derived class because the attribute is not inherited.
    ''' </summary>
    <Serializable()> _
    Public Class TORDSAPULCollExt
        Inherits TORDSAPULCollBase
    End Class

    <Serializable()>
    Public Class TORDSAPULCollObsExt
        Inherits TORDSAPULCollObsBase
    End Class

    ''' <summary>
    ''' Rebooking line with display values for the article, supplier, customer and linked sales
    ''' order line, plus the quantity to rebook.
    ''' </summary>
    <Serializable()> _
    Public Class TORDSAPULExt
        Inherits TORDSAPULBase

        ''' <summary>
        ''' Date is a value type, so this holds the default Date value until it is set.
        ''' </summary>
        Private pvRequestedOrderDeliveryDate As Date
        ''' <summary>
        ''' Each setter in this class stores the value and then calls NotifyPropertyChanged with the
        ''' property name as a literal string. The compiler does not check that string against the
        ''' property, so renaming a property means changing its string as well. No setter compares
        ''' the old and new values, so assigning an equal value still calls NotifyPropertyChanged.
        ''' </summary>
        Public Property RequestedOrderDeliveryDate() As Date
            Get
                Return pvRequestedOrderDeliveryDate
            End Get
            Set(ByVal value As Date)
                pvRequestedOrderDeliveryDate = value
                NotifyPropertyChanged("RequestedOrderDeliveryDate")
            End Set
        End Property

        ''' <summary>
        ''' The backing Decimal starts at 0 until a value is assigned.
        ''' </summary>
        Private pvQuantToRebook As Decimal
        ''' <summary>
        ''' Any Decimal is accepted; no range check is made here.
        ''' </summary>
        Public Property QuantToRebook() As Decimal
            Get
                Return pvQuantToRebook
            End Get
            Set(ByVal value As Decimal)
                pvQuantToRebook = value
                NotifyPropertyChanged("QuantToRebook")
            End Set
        End Property

        ''' <summary>
        ''' String fields start as Nothing. Clear sets most of them to String.Empty, so a new
        ''' instance returns Nothing while a cleared one returns "".
        ''' </summary>
        Private pvArticleName As String
        Public Property ArticleName() As String
            Get
                Return pvArticleName
            End Get
            Set(ByVal value As String)
                pvArticleName = value
                NotifyPropertyChanged("ArticleName")
            End Set
        End Property

        Private pvArticleNameSupplier As String
        Public Property ArticleNameSupplier() As String
            Get
                Return pvArticleNameSupplier
            End Get
            Set(ByVal value As String)
                pvArticleNameSupplier = value
                NotifyPropertyChanged("ArticleNameSupplier")
            End Set
        End Property

        Private pvInfo1 As String
        Public Property Info1() As String
            Get
                Return pvInfo1
            End Get
            Set(ByVal value As String)
                pvInfo1 = value
                NotifyPropertyChanged("Info1")
            End Set
        End Property

        Private pvSupplierName As String
        Public Property SupplierName() As String
            Get
                Return pvSupplierName
            End Get
            Set(ByVal value As String)
                pvSupplierName = value
                NotifyPropertyChanged("SupplierName")
            End Set
        End Property

        ''' <summary>
        ''' Clear does not touch this field, so after a Clear it can still hold a customer name
        ''' while the supplier and article names are empty.
        ''' </summary>
        Private pvCustomerName As String
        Public Property CustomerName() As String
            Get
                Return pvCustomerName
            End Get
            Set(ByVal value As String)
                pvCustomerName = value
                NotifyPropertyChanged("CustomerName")
            End Set
        End Property


        ''' <summary>
        ''' Clear uses 0 as the empty value for this and the two sales order members below.
        ''' </summary>
        Private pvSalesCategoryId As Int64
        Public Property SalesCategoryId() As Int64
            Get
                Return pvSalesCategoryId
            End Get
            Set(ByVal value As Int64)
                pvSalesCategoryId = value
                NotifyPropertyChanged("SalesCategoryId")
            End Set
        End Property

        Private pvSalesOrderId As Int64
        Public Property SalesOrderId() As Int64
            Get
                Return pvSalesOrderId
            End Get
            Set(ByVal value As Int64)
                pvSalesOrderId = value
                NotifyPropertyChanged("SalesOrderId")
            End Set
        End Property

        ''' <summary>
        ''' The line number is an Int32, while the two ids above are Int64.
        ''' </summary>
        Private pvSalesOrderLine As Int32
        Public Property SalesOrderLine() As Int32
            Get
                Return pvSalesOrderLine
            End Get
            Set(ByVal value As Int32)
                pvSalesOrderLine = value
                NotifyPropertyChanged("SalesOrderLine")
            End Set
        End Property

        ''' <summary>
        ''' Clear assigns through the properties, not the backing fields, so each reset calls
        ''' NotifyPropertyChanged. On a new instance, for example, ArticleName goes from Nothing to
        ''' "" and its name is still passed, because the setter never compares old and new values.
        ''' </summary>
        Public Overrides Sub Clear()
            ' Base fields are reset first. RequestedOrderDeliveryDate, QuantToRebook and
            ' CustomerName are not reset and keep their values.
            MyBase.Clear()
            ' The three numeric members and the four string members are reset. That gives seven
            ' NotifyPropertyChanged calls here, in addition to whatever MyBase.Clear does.
            Info1 = String.Empty
            SalesCategoryId = 0
            SalesOrderId = 0
            SalesOrderLine = 0
            SupplierName = String.Empty
            ArticleName = String.Empty
            ArticleNameSupplier = String.Empty
        End Sub
    End Class

End Namespace
