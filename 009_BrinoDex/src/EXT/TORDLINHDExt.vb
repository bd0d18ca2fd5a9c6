' Extends the base order-line record with values shown or planned alongside it: article, customer,
' supplier, purchase, delivery and cancel details. Each writable property stores into its own
' private field and then raises a property-change notice, so bound views refresh after every
' assignment. Five Boolean order-kind flags feed two read-only texts, OrderType and Target, and
' the setters of those flags announce both derived names as well. The inherited numeric order
' state is exposed as readable text through OrderStatus. Clear first resets the base record and
' then returns most added values to empty strings, zero, False or the default DateTime.
Namespace EXT
''' <summary>
''' Marking the type Serializable means every field it holds, including the Replacements collection,
''' has to be serializable too whenever an instance is serialized.
''' </summary>
<Serializable>
Public Class TORDLINHDExt
    Inherits BrinoDex.BASE.TORDLINHDBase

    ''' <summary>
    ''' Backing fields for the properties below; no setter validates its input, so null strings and
    ''' any Date or numeric value are stored exactly as given.
    ''' </summary>
    Private pvArticleDescription As String
    Private pvCategoryDescription As String

    Private pvComment As String
    Private pvCancelDate As DateTime
    Private pvCreationDate As DateTime
    Private pvCustomerId As Long
    Private pvCustomerName As String
    Private pvDeliveryTime As String
    Private pvETA As DateTime
    Private pvETAExceedsPreferredDelDate As Integer
    Private pvInvoiceAddress As String
    ''' <summary>
    ''' These five flags are read only by OrderType and Target; IsStandardOrder is stored and
    ''' announced, but neither getter consults it.
    ''' </summary>
    Private pvIsStockOrder As Boolean
    Private pvIsCallOrder As Boolean
    Private pvIsSpecialPurchaseHandling As Boolean
    Private pvDoNotPickFromStock As Boolean
    Private pvIsStandardOrder As Boolean

    Private pvLatestArticle As String
    Private pvOrderCreationDate As DateTime
    Private pvOrderStatus As String
    Private pvPreferredSupplierPointerCd As String
    Private pvPreferredSupplierPointerId As Long
    Private pvPreferredSupplierPointerTable As String
    Private pvPurchEta As DateTime
    Private pvPurchOrderId As Long
    Private pvPurchOrderLine As Integer
    Private pvPurchPricePreferredSupplier As Decimal
    Private pvPurchTotalCostPreferredSupplier As Decimal
    Private pvQuantToCancel As Decimal
    Private pvQuantToPurchase As Decimal
    Private pvRemark As String
    ''' <summary>
    ''' Holds the replacement collection reference; Clear puts a new instance here rather than
    ''' leaving Nothing.
    ''' </summary>
    Private pvReplacements As BriteVex.EXT.TARTREPLICollobsExt
    Private pvCommunicationDate As Date
    Private pvRequestedOrderDeliveryDate As Date
    Private pvShipmentRegion As String
    Private pvSupplierArticleName As String
    Private pvSupplierName As String
    Private pvTag As String
    Private pvDistributionCode As String
    'Toegevoegd als extra property (i.p.v. onderliggende _Exp tabel: TSYSFlag)
    Private pvCancelProposal As Boolean
    Private pvNetPrice As Decimal

    ''' <summary>
    ''' Delivery address parts; Clear does not assign these four, so they keep their earlier values
    ''' after a Clear.
    ''' </summary>
    Private pvDeliveryName As String
    Private pvDeliveryCity As String
    Private pvDeliveryCountry As String
    Private pvDeliveryAddress1 As String

    Public Property ArticleDescription As String
        Get
            Return pvArticleDescription
        End Get
        Set(value As String)
            pvArticleDescription = value
            ' Called without a name, unlike the flag setters below that pass explicit names; the
            ' name reported is decided inside NotifyPropertyChanged itself.
            NotifyPropertyChanged()
        End Set
    End Property

    Public Property CategoryDescription As String
        Get
            Return pvCategoryDescription
        End Get
        Set(value As String)
            pvCategoryDescription = value
            NotifyPropertyChanged()
        End Set
    End Property

    Public Property Comment As String
        Get
            Return pvComment
        End Get
        Set(ByVal value As String)
            pvComment = value
            NotifyPropertyChanged()
        End Set
    End Property

    Public Property CancelDate As Date
        Get
            Return pvCancelDate
        End Get
        Set(value As Date)
            pvCancelDate = value
            NotifyPropertyChanged()
        End Set
    End Property

    Public Property CustomerId As Long
        Get
            Return pvCustomerId
        End Get
        Set(ByVal value As Long)
            pvCustomerId = value
            NotifyPropertyChanged()
        End Set
    End Property

    Public Property CustomerName As String
        Get
            Return pvCustomerName
        End Get
        Set(ByVal value As String)
            pvCustomerName = value
            NotifyPropertyChanged()
        End Set
    End Property

    Public Property DeliveryTime As String
        Get
            Return pvDeliveryTime
        End Get
        Set(value As String)
            pvDeliveryTime = value
            NotifyPropertyChanged()
        End Set
    End Property

    Public Property ETA As Date
        Get
            Return pvETA
        End Get
        Set(ByVal value As Date)
            pvETA = value
            NotifyPropertyChanged()
        End Set
    End Property

    Public Property ETAExceedsPreferredDelDate As Integer
        Get
            Return pvETAExceedsPreferredDelDate
        End Get
        Set(ByVal value As Integer)
            pvETAExceedsPreferredDelDate = value
            NotifyPropertyChanged()
        End Set
    End Property

    ''' <summary>
    ''' Overrides the inherited state only to add a notice: OrderStatus is computed from this
    ''' number, so a view showing that text must be told to re-read it whenever the state changes.
    ''' </summary>
    Public Overrides Property fldTBL_ORDSTATE As Long
        Get
            Return MyBase.fldTBL_ORDSTATE
        End Get
        Set(value As Long)
            MyBase.fldTBL_ORDSTATE = value
            NotifyPropertyChanged("OrderStatus")
        End Set
    End Property

    Public Property InvoiceAddress As String
        Get
            Return pvInvoiceAddress
        End Get
        Set(ByVal value As String)
            pvInvoiceAddress = value
            NotifyPropertyChanged()
        End Set
    End Property

    Public Property LatestArticle As String
        Get
            Return pvLatestArticle
        End Get
        Set(value As String)
            pvLatestArticle = value
            NotifyPropertyChanged()
        End Set
    End Property

    Public Property OrderCreationDate As Date
        Get
            Return pvOrderCreationDate
        End Get
        Set(value As Date)
            pvOrderCreationDate = value
            NotifyPropertyChanged()
        End Set
    End Property

    '''<summary>
    ''' Toegevoegd als extra property (i.p.v. onderliggende _Exp tabel: TSYSFlag)
    '''</summary>
    Public Property CancelProposal As Boolean
        Get
            Return pvCancelProposal
        End Get
        Set(value As Boolean)
            pvCancelProposal = value
            NotifyPropertyChanged()
        End Set
    End Property

    '''<summary>
    ''' Toegevoegd als afgeleide waarden (i.p.v. onderliggende _Exp tabel: TSYSFlag)
    '''</summary>
    Public Property CommunicationDate As Date
        Get
            Return pvCommunicationDate
        End Get
        Set(value As Date)
            pvCommunicationDate = value
            NotifyPropertyChanged()
        End Set
    End Property

    Public Property IsStockOrder As Boolean
        Get
            Return pvIsStockOrder
        End Get
        Set(ByVal value As Boolean)
            pvIsStockOrder = value
            ' Besides its own name, the setter announces OrderType and Target, because both
            ' read-only texts are computed from this flag and raise no notices of their own.
            NotifyPropertyChanged("IsStockOrder")
            NotifyPropertyChanged("OrderType")
            NotifyPropertyChanged("Target")
        End Set
    End Property

    Public Property IsCallOrder As Boolean
        Get
            Return pvIsCallOrder
        End Get
        Set(ByVal value As Boolean)
            pvIsCallOrder = value
            NotifyPropertyChanged("IsCallOrder")
            NotifyPropertyChanged("OrderType")
            NotifyPropertyChanged("Target")
        End Set
    End Property

    Public Property IsStandardOrder As Boolean
        Get
            Return pvIsStandardOrder
        End Get
        Set(ByVal value As Boolean)
            pvIsStandardOrder = value
            NotifyPropertyChanged("IsStandardOrder")
            NotifyPropertyChanged("OrderType")
            NotifyPropertyChanged("Target")
        End Set
    End Property

    Public Property IsSpecialPurchaseHandling As Boolean
        Get
            Return pvIsSpecialPurchaseHandling
        End Get
        Set(ByVal value As Boolean)
            pvIsSpecialPurchaseHandling = value
            NotifyPropertyChanged("IsSpecialPurchaseHandling")
            NotifyPropertyChanged("OrderType")
            NotifyPropertyChanged("Target")
        End Set
    End Property

    Public Property DoNotPickFromStock As Boolean
        Get
            Return pvDoNotPickFromStock
        End Get
        Set(ByVal value As Boolean)
            pvDoNotPickFromStock = value
            NotifyPropertyChanged("DoNotPickFromStock")
            NotifyPropertyChanged("OrderType")
            NotifyPropertyChanged("Target")
        End Set
    End Property

    ''' <summary>
    ''' Derives a label from the flags in a fixed priority: IsCallOrder wins outright, then
    ''' IsStockOrder selects the stock branch, otherwise the standard branch applies; inside either
    ''' branch DoNotPickFromStock overrides the rest and yields "Only Pick Orderline". Example:
    ''' IsCallOrder False, IsStockOrder True, IsSpecialPurchaseHandling True and DoNotPickFromStock
    ''' False give "Only Purchase Order (Special)".
    ''' </summary>
    Public ReadOnly Property OrderType As String
        Get
            If IsCallOrder Then
                Return "Only Pick Order"
            ElseIf IsStockOrder Then
                ' In the stock branch IsSpecialPurchaseHandling matters only when
                ' DoNotPickFromStock is False; it adds the "(Special)" suffix to the purchase
                ' text.
                If IsSpecialPurchaseHandling Then
                    If DoNotPickFromStock Then
                        Return "Only Pick Orderline"
                    Else
                        Return "Only Purchase Order (Special)"
                    End If
                Else
                    If DoNotPickFromStock Then
                        Return "Only Pick Orderline"
                    Else
                        Return "Only Purchase Order"
                    End If
                End If
            Else 'Standard Order
                ' With all flags False the result is "Standard"; turning on only
                ' IsSpecialPurchaseHandling changes it to "Manual Purchase Order".
                If IsSpecialPurchaseHandling Then
                    If DoNotPickFromStock Then
                        Return "Only Pick Orderline"
                    Else
                        Return "Manual Purchase Order"
                    End If
                Else
                    If DoNotPickFromStock Then
                        Return "Only Pick Orderline"
                    Else
                        Return "Standard"
                    End If
                End If
            End If
        End Get
    End Property

    ''' <summary>
    ''' Follows the same branch structure as OrderType, so the two texts stay in step: each path
    ''' that gives a pick-only OrderType gives "Picklist" here, and each remaining path gives a text
    ''' naming PO.
    ''' </summary>
    Public ReadOnly Property Target As String
        Get
            ' A call order always targets the picklist, even if the stock, special-purchase or
            ' do-not-pick flags are also set.
            If IsCallOrder Then
                Return "Picklist"
            ElseIf IsStockOrder Then
                If IsSpecialPurchaseHandling Then
                    If DoNotPickFromStock Then
                        Return "Picklist"
                    Else
                        Return "PO (Special)"
                    End If
                Else
                    If DoNotPickFromStock Then
                        Return "Picklist"
                    Else
                        Return "PO"
                    End If
                End If
            Else    'Standard Order
                ' In the standard branch IsSpecialPurchaseHandling does not change the result:
                ' both of its sub-branches give "Picklist" when DoNotPickFromStock is set and "PO
                ' or Picklist" otherwise.
                If IsSpecialPurchaseHandling Then
                    If DoNotPickFromStock Then
                        Return "Picklist"
                    Else
                        Return "PO or Picklist"
                    End If
                Else
                    If DoNotPickFromStock Then
                        Return "Picklist"
                    Else
                        Return "PO or Picklist"
                    End If
                End If
            End If
        End Get
    End Property

    Public Property NetPrice As Decimal
        Get
            Return pvNetPrice
        End Get
        Set(value As Decimal)
            pvNetPrice = value
            NotifyPropertyChanged()
        End Set
    End Property

    ''' <summary>
    ''' Casts the stored Long state to TORDOrdlineStateEnum and returns that member's description
    ''' from EnumHelper; VB enum conversion does not check range, so a number with no matching
    ''' member is still passed on.
    ''' </summary>
    Public ReadOnly Property OrderStatus As String
        Get
            Return ENUMS.EnumHelper.GetEnumDescription(CType(fldTBL_ORDSTATE, ENUMS.TORDOrdlineStateEnum))
        End Get
    End Property

    Public Property PreferredSupplierPointerCd As String
        Get
            Return pvPreferredSupplierPointerCd
        End Get
        Set(ByVal value As String)
            pvPreferredSupplierPointerCd = value
            ' Passes its own name explicitly; no other property in this class is computed from
            ' this value.
            NotifyPropertyChanged("PreferredSupplierPointerCd")
        End Set
    End Property

    Public Property PreferredSupplierPointerId As Long
        Get
            Return pvPreferredSupplierPointerId
        End Get
        Set(ByVal value As Long)
            pvPreferredSupplierPointerId = value
            NotifyPropertyChanged()
        End Set
    End Property

    Public Property PreferredSupplierPointerTable As String
        Get
            Return pvPreferredSupplierPointerTable
        End Get
        Set(ByVal value As String)
            pvPreferredSupplierPointerTable = value
            NotifyPropertyChanged()
        End Set
    End Property

    Public Property PurchEta As Date
        Get
            Return pvPurchEta
        End Get
        Set(ByVal value As Date)
            pvPurchEta = value
            NotifyPropertyChanged()
        End Set
    End Property

    Public Property PurchOrderId As Long
        Get
            Return pvPurchOrderId
        End Get
        Set(ByVal value As Long)
            pvPurchOrderId = value
            NotifyPropertyChanged()
        End Set
    End Property

    Public Property PurchOrderLine As Integer
        Get
            Return pvPurchOrderLine
        End Get
        Set(ByVal value As Integer)
            pvPurchOrderLine = value
            NotifyPropertyChanged()
        End Set
    End Property

    Public Property PurchPricePreferredSupplier As Decimal
        Get
            Return pvPurchPricePreferredSupplier
        End Get
        Set(ByVal value As Decimal)
            pvPurchPricePreferredSupplier = value
            NotifyPropertyChanged()
        End Set
    End Property

    Public Property PurchTotalCostPreferredSupplier As Decimal
        Get
            Return pvPurchTotalCostPreferredSupplier
        End Get
        Set(ByVal value As Decimal)
            pvPurchTotalCostPreferredSupplier = value
            NotifyPropertyChanged()
        End Set
    End Property

    Public Property QuantToCancel As Decimal
        Get
            Return pvQuantToCancel
        End Get
        Set(ByVal value As Decimal)
            pvQuantToCancel = value
            NotifyPropertyChanged()
        End Set
    End Property

    Public Property QuantToPurchase As Decimal
        Get
            Return pvQuantToPurchase
        End Get
        Set(value As Decimal)
            pvQuantToPurchase = value
            NotifyPropertyChanged()
        End Set
    End Property

    Public Property Remark As String
        Get
            Return pvRemark
        End Get
        Set(ByVal value As String)
            pvRemark = value
            NotifyPropertyChanged()
        End Set
    End Property

    ''' <summary>
    ''' Assigning a new collection replaces the reference and announces that; additions or removals
    ''' inside the collection are not announced by this setter.
    ''' </summary>
    Public Property Replacements() As BriteVex.EXT.TARTREPLICollObsExt
        Get
            Return pvReplacements
        End Get
        Set(ByVal myValue As BriteVex.EXT.TARTREPLICollObsExt)
            pvReplacements = myValue
            NotifyPropertyChanged()
        End Set
    End Property

    Public Property RequestedOrderDeliveryDate As Date
        Get
            Return pvRequestedOrderDeliveryDate
        End Get
        Set(ByVal value As Date)
            pvRequestedOrderDeliveryDate = value
            NotifyPropertyChanged()
        End Set
    End Property

    Public Property ShipmentRegion As String
        Get
            Return pvShipmentRegion
        End Get
        Set(ByVal value As String)
            pvShipmentRegion = value
            NotifyPropertyChanged()
        End Set
    End Property

    Public Property SupplierArticleName As String
        Get
            Return pvSupplierArticleName
        End Get
        Set(ByVal value As String)
            pvSupplierArticleName = value
            NotifyPropertyChanged()
        End Set
    End Property

    Public Property SupplierName As String
        Get
            Return pvSupplierName
        End Get
        Set(ByVal value As String)
            pvSupplierName = value
            NotifyPropertyChanged()
        End Set
    End Property

    Public Property Tag As String
        Get
            Return pvTag
        End Get
        Set(ByVal value As String)
            pvTag = value
            NotifyPropertyChanged()
        End Set
    End Property

    Public Property DistributionCode As String
        Get
            Return pvDistributionCode
        End Get
        Set(ByVal value As String)
            pvDistributionCode = value
            NotifyPropertyChanged()
        End Set
    End Property

    Public Property DeliveryName As String
        Get
            Return pvDeliveryName
        End Get
        Set(value As String)
            pvDeliveryName = value
            NotifyPropertyChanged()
        End Set
    End Property

    Public Property DeliveryCity As String
        Get
            Return pvDeliveryCity
        End Get
        Set(value As String)
            pvDeliveryCity = value
            NotifyPropertyChanged()
        End Set
    End Property

    Public Property DeliveryCountry As String
        Get
            Return pvDeliveryCountry
        End Get
        Set(value As String)
            pvDeliveryCountry = value
            NotifyPropertyChanged()
        End Set
    End Property

    Public Property DeliveryAddress1 As String
        Get
            Return pvDeliveryAddress1
        End Get
        Set(value As String)
            pvDeliveryAddress1 = value
            NotifyPropertyChanged()
        End Set
    End Property

    ''' <summary>
    ''' Resets the base record first, then each added value through its setter, so a change notice
    ''' fires for almost every reset; because fldTBL_ORDSTATE is overridden here, its reset also
    ''' re-announces OrderStatus.
    ''' </summary>
    Public Overrides Sub Clear()
        MyBase.Clear()
        ArticleDescription = String.Empty
        CategoryDescription = String.Empty

        Comment = String.Empty
        CustomerName = String.Empty
        DeliveryTime = String.Empty
        ' New DateTime() is the default DateTime value, used throughout this method as the empty
        ' date.
        ETA = New DateTime()
        ' Nothing assigned to a Long is 0, so the state becomes 0 and OrderStatus is announced
        ' through the overriding setter.
        fldTBL_ORDSTATE = Nothing
        InvoiceAddress = String.Empty
        ' Only IsStockOrder and IsStandardOrder of the five order-kind flags are reset here;
        ' IsCallOrder, IsSpecialPurchaseHandling and DoNotPickFromStock keep their values, so
        ' OrderType and Target after Clear still depend on those three.
        IsStockOrder = False
        IsStandardOrder = False
        LatestArticle = String.Empty
        OrderCreationDate = New DateTime()
        PreferredSupplierPointerCD = String.Empty
        ' Nothing on a numeric type gives 0, the same result as the literal 0 used for
        ' PurchOrderLine.
        PreferredSupplierPointerId = Nothing
        PreferredSupplierPointerTable = String.Empty
        PurchEta = New DateTime()
        PurchOrderId = Nothing
        PurchOrderLine = 0
        PurchPricePreferredSupplier = Nothing
        PurchTotalCostPreferredSupplier = Nothing
        ' These two are written straight to their fields, so unlike the neighbouring lines no
        ' change notice is raised for CustomerId or ETAExceedsPreferredDelDate.
        pvCustomerId = Nothing
        pvETAExceedsPreferredDelDate = Nothing
        ' QuantToPurchase, NetPrice and CancelDate are not assigned in this method and keep their
        ' values.
        QuantToCancel = Nothing
        Remark = String.Empty
        ' A new collection instance replaces the old one, so code still holding the previous
        ' reference no longer shares it with this line.
        Replacements = New BriteVex.EXT.TARTREPLICollobsExt
        RequestedOrderDeliveryDate = New DateTime()
        ShipmentRegion = String.Empty
        SupplierArticleName = String.Empty
        SupplierName = String.Empty
        Tag = String.Empty
        DistributionCode = String.Empty
        ' CancelProposal and CommunicationDate are reset through their setters, so both announce
        ' the change like the rest.
        CancelProposal = False
        CommunicationDate = New DateTime()
    End Sub
End Class
End Namespace
