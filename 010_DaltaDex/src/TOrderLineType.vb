''' <summary>
''' Holds one order line: article texts, ordered, delivered, invoiced, in-handling and shipped
''' quantities, prices and a comment. Every setter except TRELDOCAR calls NotifyPropertyChanged so
''' bound views refresh. CalculatedPriceTotal is a stored value that the QuantityOrdered and
''' CalculatedPrice setters recompute. QuantityBackorder is computed on each read and re-announced
''' by the setters of the three quantities it uses. The constructor runs Clear, and
''' FillFromShoppingCartItem copies a cart item into the line; the total is consistent after either
''' one.
''' </summary>
Public Class TOrderLineType
    Inherits TBaseType
#Region "fields"
    Private pvOrderLineId As Int64
    Private pvOrderLineStatus As Int16
    Private pvArticleName As String
    Private pvArticleDescription As String
    Private pvQuantityOrdered As Int16
    Private pvQuantityDelivered As Int16
    Private pvQuantityInvoiced As Int16
    Private pvGrossPrice As Decimal
    Private pvCalculatedPrice As Decimal
    Private pvCurrency As String
    ''' <summary>
    ''' Cached product of CalculatedPrice and QuantityOrdered; it has no setter of its own, so it
    ''' changes only through those two setters.
    ''' </summary>
    Private pvCalculatedPriceTotal As Decimal
    Private pvDiscount As Double
    Private pvComment As String
    Private pvTRELDOCAR As EXT.TRELDOCARExt
    ''' <summary>
    ''' In-handling and shipped quantities are Decimal while QuantityOrdered is Int16, which is why
    ''' QuantityBackorder comes out as Decimal.
    ''' </summary>
    Private pvQuantityInHandling As Decimal
    Private pvQuantityShipped As Decimal
#End Region


#Region "properties"
    Public Property OrderLineId As Int64
        Get
            Return pvOrderLineId
        End Get
        Set(value As Int64)
            pvOrderLineId = value
            NotifyPropertyChanged("OrderLineId")
        End Set
    End Property

    Public Property OrderLineStatus As Int16
        Get
            Return pvOrderLineStatus
        End Get
        Set(value As Int16)
            pvOrderLineStatus = value
            NotifyPropertyChanged("OrderLineStatus")
        End Set
    End Property

    Public Property ArticleName As String
        Get
            Return pvArticleName
        End Get
        Set(value As String)
            pvArticleName = value
            NotifyPropertyChanged("ArticleName")
        End Set
    End Property

    Public Property ArticleDescription As String
        Get
            Return pvArticleDescription
        End Get
        Set(value As String)
            pvArticleDescription = value
            NotifyPropertyChanged("ArticleDescription")
        End Set
    End Property

    Public Property QuantityOrdered As Int16
        Get
            Return pvQuantityOrdered
        End Get
        Set(value As Int16)
            pvQuantityOrdered = value
            ' Recompute the cached total with the new quantity, e.g. price 2.50 and quantity 4
            ' give 10.00; GrossPrice plays no part in it.
            pvCalculatedPriceTotal = CalculatedPrice * QuantityOrdered
            NotifyPropertyChanged("QuantityOrdered")
            NotifyPropertyChanged("CalculatedPriceTotal")
            ' QuantityBackorder reads QuantityOrdered, so it is announced here too.
            NotifyPropertyChanged("QuantityBackorder")
        End Set
    End Property

    Public Property QuantityDelivered As Int16
        Get
            Return pvQuantityDelivered
        End Get
        Set(value As Int16)
            pvQuantityDelivered = value
            NotifyPropertyChanged("QuantityDelivered")
        End Set
    End Property

    Public Property QuantityInvoiced As Int16
        Get
            Return pvQuantityInvoiced
        End Get
        Set(value As Int16)
            pvQuantityInvoiced = value
            NotifyPropertyChanged("QuantityInvoiced")
        End Set
    End Property

    Public Property GrossPrice As Decimal
        Get
            Return pvGrossPrice
        End Get
        Set(value As Decimal)
            pvGrossPrice = value
            NotifyPropertyChanged("GrossPrice")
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

    Public Property CalculatedPrice As Decimal
        Get
            Return pvCalculatedPrice
        End Get
        Set(value As Decimal)
            pvCalculatedPrice = value
            ' Same recomputation as in QuantityOrdered, so the total stays right whichever of the
            ' two is set last.
            pvCalculatedPriceTotal = CalculatedPrice * QuantityOrdered
            NotifyPropertyChanged("CalculatedPrice")
            NotifyPropertyChanged("CalculatedPriceTotal")
        End Set
    End Property
    Public ReadOnly Property CalculatedPriceTotal As Decimal
        Get
            Return pvCalculatedPriceTotal
        End Get
    End Property

    Public Property Discount As Double
        Get
            Return pvDiscount
        End Get
        Set(value As Double)
            pvDiscount = value
            NotifyPropertyChanged("Discount")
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

    Public ReadOnly Property QuantityBackorder As Decimal
        Get
            ' Computed on every read, e.g. 10 ordered, 3 in handling and 5 shipped give 2.
            ' QuantityDelivered and QuantityInvoiced are not used here. The result goes negative
            ' when handling plus shipped exceed the order, e.g. 5 - 3 - 4 = -2.
            Return QuantityOrdered - QuantityInHandling - QuantityShipped
        End Get
    End Property

    Public Property QuantityInHandling As Decimal
        Get
            Return pvQuantityInHandling
        End Get
        Set(value As Decimal)
            pvQuantityInHandling = value
            NotifyPropertyChanged("QuantityInHandling")
            NotifyPropertyChanged("QuantityBackorder")
        End Set
    End Property
    Public Property QuantityShipped As Decimal
        Get
            Return pvQuantityShipped
        End Get
        Set(value As Decimal)
            pvQuantityShipped = value
            NotifyPropertyChanged("QuantityShipped")
            NotifyPropertyChanged("QuantityBackorder")
        End Set
    End Property

    Public Property TRELDOCAR() As EXT.TRELDOCARExt
        Get
            Return Me.pvTRELDOCAR
        End Get
        Set
            ' Unlike the other setters, this one raises no change notification.
            pvTRELDOCAR = Value
        End Set
    End Property
#End Region

#Region "constructors"
    Public Sub New()
        MyBase.New()
        ' Clear runs through the public setters, so construction already raises property
        ' notifications and leaves the total at zero.
        Me.Clear()
    End Sub
#End Region

#Region "methods"
    ''' <summary>
    ''' Currency, Discount, Comment and TRELDOCAR are not touched and keep whatever values they
    ''' hold.
    ''' </summary>
    Public Overrides Sub Clear()
        Me.OrderLineId = 0
        Me.OrderLineStatus = 0
        Me.ArticleName = String.Empty
        Me.ArticleDescription = String.Empty
        Me.QuantityOrdered = 0
        Me.QuantityDelivered = 0
        Me.QuantityInvoiced = 0
        Me.GrossPrice = 0.0
        Me.CalculatedPrice = 0.0
        Me.QuantityInHandling = 0.0
        Me.QuantityShipped = 0.0
    End Sub

    ''' <summary>
    ''' The caller must pass an item whose TArticle is set; a missing item or article throws a
    ''' NullReferenceException on first access.
    ''' </summary>
    Public Sub FillFromShoppingCartItem(pShoppingCartItem As TShoppingCartItemType)
        Me.ArticleName = pShoppingCartItem.TArticle.Name
        Me.ArticleDescription = pShoppingCartItem.TArticle.Description2
        Me.QuantityOrdered = pShoppingCartItem.Quantity
        Me.GrossPrice = pShoppingCartItem.TArticle.SalesPrice
        ' The line's calculated price is the article's purchase price, while its gross price is
        ' the sales price. Because QuantityOrdered was set first, the total ends as PurchasePrice
        ' times Quantity, e.g. 3 × 12.00 = 36.00.
        Me.CalculatedPrice = pShoppingCartItem.TArticle.PurchasePrice
    End Sub
#End Region

End Class
