''' <summary>
''' Contains details of an order or offer
''' </summary>
Public Class TOrderType
    Inherits TBaseType
#Region "fields"
    Private pvOrderId As Int64
    Private pvReference As String
    Private pvOrderStatus As BrinoDex.ENUMS.TORDOrderStateEnum
    Private pvDeliveryAddress As TAddressType
    Private pvOrderLines As TOrderLineCollObsType
    Private pvComment As String
    Private pvPrefferedDeliveryDate As Date
    Private pvCustomerId As Int64
    Private pvCreationDate As Date
    Private pvSalesCategoryId As Int64
    Private pvCurrency As String
    Private pvWACSReference As String
#End Region

#Region "constructors"
    ''' <summary>
    ''' The constructor does nothing, so OrderLines stays Nothing and OrderStatus holds the enum's
    ''' default until Clear is called or the properties are set.
    ''' </summary>
    Public Sub New()

    End Sub
#End Region

#Region "properties"
    Public Property OrderId As Int64
        Get
            Return pvOrderId
        End Get
        Set(value As Int64)
            pvOrderId = value
            NotifyPropertyChanged("OrderId")
            ' OrderType and IsNotWiuseOrder are both derived from OrderId, so they are announced
            ' whenever it changes.
            NotifyPropertyChanged("OrderType")
            NotifyPropertyChanged("IsNotWiuseOrder")
        End Set
    End Property

    Public Property Reference As String
        Get
            Return pvReference
        End Get
        Set(value As String)
            pvReference = value
            NotifyPropertyChanged("Reference")
        End Set
    End Property

    Public Property OrderStatus As BrinoDex.ENUMS.TORDOrderStateEnum
        Get
            Return pvOrderStatus
        End Get
        Set(value As BrinoDex.ENUMS.TORDOrderStateEnum)
            pvOrderStatus = value
            NotifyPropertyChanged("OrderStatus")
            ' OrderStatusText is derived from the status, so it is announced with it.
            NotifyPropertyChanged("OrderStatusText")
        End Set
    End Property

    Public ReadOnly Property OrderStatusText As String
        Get
            ' The text comes from the enum description helper applied to the current status, so it
            ' needs no backing field of its own.
            Return ENUMS.EnumHelper.GetEnumDescription(Me.OrderStatus)
        End Get
    End Property

    Public Property DeliveryAddress As [TAddressType]
        Get
            Return pvDeliveryAddress
        End Get
        Set(value As [TAddressType])
            pvDeliveryAddress = value
            NotifyPropertyChanged("DeliveryAddress")
        End Set
    End Property

    Public Property OrderLines As TOrderLineCollObsType
        Get
            Return pvOrderLines
        End Get
        Set(value As TOrderLineCollObsType)
            ' Only replacing the whole collection is announced here; adding or removing lines does
            ' not go through this setter.
            pvOrderLines = value
            NotifyPropertyChanged("OrderLines")
        End Set
    End Property

    Public Property Comment As String
        Get
            Return pvComment
        End Get
        Set(value As String)
            pvComment = value
            NotifyPropertyChanged("Comment")
        End Set
    End Property

    Public Property PrefferedDeliveryDate As Date
        Get
            Return pvPrefferedDeliveryDate
        End Get
        Set(value As Date)
            pvPrefferedDeliveryDate = value
            NotifyPropertyChanged("PrefferedDeliveryDate")
        End Set
    End Property

    Public Property CustomerId As Int64
        Get
            Return pvCustomerId
        End Get
        Set(value As Int64)
            pvCustomerId = value
            NotifyPropertyChanged("CustomerId")
        End Set
    End Property

    Public Property CreationDate As Date
        Get
            Return pvCreationDate
        End Get
        Set(value As Date)
            pvCreationDate = value
            NotifyPropertyChanged("CreationDate")
        End Set
    End Property

    ''' <summary>
    ''' Classifies the order by OrderId range: below 50,000,000 (including 0) is Order, up to
    ''' 59,999,999 is Offer, up to 69,999,999 is Wiuse, and 70,000,000 or more is External Offer.
    ''' For example, 55,000,000 gives Offer. The last branch catches every remaining id, so the
    ''' result is never empty.
    ''' </summary>
    Public ReadOnly Property OrderType As String
        Get
            Dim lvType As String = String.Empty

            If Me.OrderId < 50000000 Then
                lvType = "Order"
            ElseIf Me.OrderId < 60000000 Then
                lvType = "Offer"
            ElseIf Me.OrderId < 70000000 Then
                lvType = "Wiuse"
            ElseIf Me.OrderId >= 70000000 Then
                lvType = "External Offer"
            End If
            Return lvType
        End Get
    End Property

    Public Property SalesCategoryId As Int64
        Get
            Return pvSalesCategoryId
        End Get
        Set(value As Int64)
            pvSalesCategoryId = value
            NotifyPropertyChanged("SalesCategoryId")
        End Set
    End Property

    Public Property Currency As String
        Get
            Return pvCurrency
        End Get
        Set(value As String)
            pvCurrency = value
            NotifyPropertyChanged("Currency")
        End Set
    End Property

    Public ReadOnly Property IsNotWiuseOrder As Boolean
        Get
            Dim lvIsNotWiuse As Boolean = False

            ' True only below 60,000,000, i.e. for the Order and Offer ranges of OrderType; e.g.
            ' 65,000,000 (Wiuse) and 72,000,000 (External Offer) both give False.
            If Me.OrderId < 60000000 Then
                lvIsNotWiuse = True
            End If

            Return lvIsNotWiuse
        End Get
    End Property

    Public Property WACSReference As String
        Get
            Return pvWACSReference
        End Get
        Set(value As String)
            pvWACSReference = value
            NotifyPropertyChanged("WACSReference")
        End Set
    End Property

#End Region

#Region "methods"
    ''' <summary>
    ''' Resets only reference, status, comment and lines; OrderId, customer, dates, address,
    ''' currency, sales category and WACSReference keep their values.
    ''' </summary>
    Public Overrides Sub Clear()
        Me.Reference = String.Empty
        Me.OrderStatus = BrinoDex.ENUMS.TORDOrderStateEnum.OrderStateNew
        Me.Comment = String.Empty
        ' A new collection replaces the old one, so anyone still holding the previous OrderLines
        ' instance no longer sees this order's lines.
        Me.OrderLines = New TOrderLineCollObsType
    End Sub
#End Region

End Class
