' Bindable record of one label's data for a Zebra printer, linking customer, sales order, purchase
' order, supplier and stock quantities. Each property setter stores its backing field and then
' calls NotifyPropertyChanged, which is inherited from GLBTypeBase, passing its own name so that
' listeners can refresh. Clear resets every property through these setters, so one Clear raises
' one notification per property.
Imports WellaVan

Namespace TYPES
    Public Class TZebraPrinterType
        Inherits GLBTypeBase

        Private pvArticleName As String
        Public Property ArticleName() As String
            Get
                Return pvArticleName
            End Get
            Set(ByVal Value As String)
                pvArticleName = Value
                ' The literal must match the property name exactly; renaming the property without
                ' this string leaves bound listeners watching the old name.
                NotifyPropertyChanged("ArticleName")
            End Set
        End Property

        Private pvCustomerId As Long
        Public Property CustomerId() As Long
            Get
                Return pvCustomerId
            End Get
            Set(ByVal Value As Long)
                ' Setters raise the notification even when the new value equals the old one, since
                ' nothing compares them first.
                pvCustomerId = Value
                NotifyPropertyChanged("CustomerId")
            End Set
        End Property

        Private pvCustomerName As String
        Public Property CustomerName() As String
            Get
                Return pvCustomerName
            End Get
            Set(ByVal Value As String)
                pvCustomerName = Value
                NotifyPropertyChanged("CustomerName")
            End Set
        End Property

        Private pvCustomerOrder As String
        Public Property CustomerOrder() As String
            Get
                Return pvCustomerOrder
            End Get
            Set(ByVal Value As String)
                pvCustomerOrder = Value
                NotifyPropertyChanged("CustomerOrder")
            End Set
        End Property

        ''' <summary>
        ''' Spelled Prefered; the notify string and any binding paths must use this same spelling.
        ''' </summary>
        Private pvPreferedDeliveryTime As Date
        Public Property PreferedDeliveryTime() As Date
            Get
                Return pvPreferedDeliveryTime
            End Get
            Set(ByVal Value As Date)
                pvPreferedDeliveryTime = Value
                NotifyPropertyChanged("PreferedDeliveryTime")
            End Set
        End Property

        Private pvPurchaseOrderId As Long
        Public Property PurchaseOrderId() As Long
            Get
                Return pvPurchaseOrderId
            End Get
            Set(ByVal Value As Long)
                pvPurchaseOrderId = Value
                NotifyPropertyChanged("PurchaseOrderId")
            End Set
        End Property

        Private pvPurchaseOrderLine As Integer
        ''' <summary>
        ''' Line numbers are Integer while the order ids are Long, so the two kinds of value need
        ''' separate range checks.
        ''' </summary>
        Public Property PurchaseOrderLine() As Integer
            Get
                Return pvPurchaseOrderLine
            End Get
            Set(ByVal Value As Integer)
                pvPurchaseOrderLine = Value
                NotifyPropertyChanged("PurchaseOrderLine")
            End Set
        End Property

        Private pvQuantity As Decimal
        Public Property Quantity() As Decimal
            Get
                Return pvQuantity
            End Get
            Set(ByVal Value As Decimal)
                pvQuantity = Value
                NotifyPropertyChanged("Quantity")
            End Set
        End Property

        Private pvQuantityStock As Decimal
        ''' <summary>
        ''' Separate from Quantity; Clear resets both to zero independently.
        ''' </summary>
        Public Property QuantityStock() As Decimal
            Get
                Return pvQuantityStock
            End Get
            Set(ByVal Value As Decimal)
                pvQuantityStock = Value
                NotifyPropertyChanged("QuantityStock")
            End Set
        End Property

        Private pvRegion As String
        Public Property Region() As String
            Get
                Return pvRegion
            End Get
            Set(ByVal Value As String)
                pvRegion = Value
                NotifyPropertyChanged("Region")
            End Set
        End Property

        Private pvSalesOrderId As Long
        Public Property SalesOrderId() As Long
            Get
                Return pvSalesOrderId
            End Get
            Set(ByVal Value As Long)
                pvSalesOrderId = Value
                NotifyPropertyChanged("SalesOrderId")
            End Set
        End Property

        Private pvSalesOrderLine As Integer
        Public Property SalesOrderLine() As Integer
            Get
                Return pvSalesOrderLine
            End Get
            Set(ByVal Value As Integer)
                pvSalesOrderLine = Value
                NotifyPropertyChanged("SalesOrderLine")
            End Set
        End Property

        Private pvScanPost As String
        Public Property ScanPost() As String
            Get
                Return pvScanPost
            End Get
            Set(ByVal Value As String)
                pvScanPost = Value
                NotifyPropertyChanged("ScanPost")
            End Set
        End Property

        Private pvSupplierArticleName As String
        Public Property SupplierArticleName() As String
            Get
                Return pvSupplierArticleName
            End Get
            Set(ByVal Value As String)
                pvSupplierArticleName = Value
                NotifyPropertyChanged("SupplierArticleName")
            End Set
        End Property

        Private pvSupplierId As Long
        Public Property SupplierId() As Long
            Get
                Return pvSupplierId
            End Get
            Set(ByVal Value As Long)
                pvSupplierId = Value
                NotifyPropertyChanged("SupplierId")
            End Set
        End Property

        Private pvUniasId As String
        Public Property UniasId() As String
            Get
                Return pvUniasId
            End Get
            Set(ByVal Value As String)
                pvUniasId = Value
                NotifyPropertyChanged("UniasId")
            End Set
        End Property

        Private pvUniqueId As String
        Public Property UniqueId() As String
            Get
                Return pvUniqueId
            End Get
            Set(ByVal Value As String)
                pvUniqueId = Value
                NotifyPropertyChanged("UniqueId")
            End Set
        End Property

        ''' <summary>
        ''' Assigns through the properties rather than the pv fields so that bound views see each
        ''' reset. Strings become String.Empty rather than Nothing, numbers become zero and the
        ''' delivery time becomes Date.MinValue.
        ''' </summary>
        Public Overrides Sub Clear()
            Me.ArticleName = String.Empty
            Me.CustomerId = 0
            Me.CustomerName = String.Empty
            Me.CustomerOrder = String.Empty
            ' Date.MinValue marks "no time"; callers should test for it before printing a date.
            Me.PreferedDeliveryTime = Date.MinValue
            Me.PurchaseOrderId = 0
            Me.PurchaseOrderLine = 0
            Me.Quantity = 0
            Me.QuantityStock = 0
            Me.Region = String.Empty
            ' ScanPost is reset ahead of the sales order fields, out of declaration order; the
            ' order matters only to listeners that react to each notification in turn.
            Me.ScanPost = String.Empty
            Me.SalesOrderId = 0
            Me.SalesOrderLine = 0
            Me.SupplierArticleName = String.Empty
            Me.SupplierId = 0
            Me.UniasId = String.Empty
            Me.UniqueId = String.Empty
        End Sub
    End Class
End Namespace
