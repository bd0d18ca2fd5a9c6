' Models an article for data binding: each settable property stores its value and raises
' PropertyChanged for itself and for the display properties computed from it, such as the price,
' discount, stock and delivery texts. The setters of ArticleExistsForAPF, HasPurchasePrice and
' HasSalesPrice keep a negated companion flag in step, and IsAlter and IsNotAlter clear each
' other. Clear sets the defaults and runs on construction, FillTypeThrift copies names and
' descriptions from a LyINV00T struct, and DeepClone copies an article together with its
' alternatives. XmlIgnore attributes and ShouldSerialize methods decide what XmlSerializer writes,
' and Option Compare Text makes the currency match case-insensitive.
Option Compare Text
Option Explicit On 
Option Infer Off
Option Strict On
Imports System.Linq
Imports System.Xml.Serialization
Imports LyTRF03C_WMSExternal

<Serializable>
Public Class TArticleType
    Inherits TBaseType
    Private pvName As String
    Public Property Name() As String
        Get
            Return Me.pvName
        End Get
        Set(ByVal value As String)
            Me.pvName = value
            Me.NotifyPropertyChanged("Name")
        End Set
    End Property
    Private pvBrand As String
    Public Property Brand() As String
        Get
            Return Me.pvBrand
        End Get
        Set(ByVal value As String)
            Me.pvBrand = value
            Me.NotifyPropertyChanged("Brand")
        End Set
    End Property
    Private pvDescription1 As String
    Public Property Description1() As String
        Get
            Return Me.pvDescription1
        End Get
        Set(ByVal value As String)
            Me.pvDescription1 = value
            Me.NotifyPropertyChanged("Description1")
        End Set
    End Property
    Private pvDescription2 As String
    Public Property Description2() As String
        Get
            Return Me.pvDescription2
        End Get
        Set(ByVal value As String)
            Me.pvDescription2 = value
            Me.NotifyPropertyChanged("Description2")
        End Set
    End Property
    Private pvDescription3 As String
    Public Property Description3() As String
        Get
            Return Me.pvDescription3
        End Get
        Set(ByVal value As String)
            Me.pvDescription3 = value
            Me.NotifyPropertyChanged("Description3")
        End Set
    End Property
    Private pvPurchasePrice As Decimal
    Public Property PurchasePrice() As Decimal
        Get
            Return Me.pvPurchasePrice
        End Get
        Set(ByVal value As Decimal)
            Me.pvPurchasePrice = value
            Me.NotifyPropertyChanged("PurchasePrice")
            ' PurchasePriceText reads this value, so its binding has to be told to refresh as
            ' well.
            Me.NotifyPropertyChanged("PurchasePriceText")
        End Set
    End Property
    ''' <summary>
    ''' A zero or negative price shows "On demand"; any other price shows the currency symbol and
    ''' two decimals in the current culture, e.g. 12.5 with Currency "GBP" gives "£12.50". XmlIgnore
    ''' keeps this display text out of the XML.
    ''' </summary>
    <XmlIgnore>
    Public ReadOnly Property PurchasePriceText() As String
        Get
            Dim lText As String = String.Empty
            Select Case True
                Case Me.PurchasePrice <= 0D : lText = "On demand"
                Case Else : lText = Me.CurrencyText & Format(Me.PurchasePrice, "0.00")
            End Select
            Return lText
        End Get
    End Property
    Private pvDiscount As Decimal
    Public Property Discount() As Decimal
        Get
            Return Me.pvDiscount
        End Get
        Set(ByVal value As Decimal)
            Me.pvDiscount = value
            Me.NotifyPropertyChanged("Discount")
            Me.NotifyPropertyChanged("DiscountText")
            ' DiscountText formats the discount, and SalesPriceText goes blank once the discount
            ' reaches 100, so both are raised here.
            Me.NotifyPropertyChanged("SalesPriceText")
        End Set
    End Property
    ''' <summary>
    ''' XmlSerializer finds this method by its name pattern. At 100 or more the Discount element is
    ''' left out, e.g. 100 omits it and 99.99 writes it.
    ''' </summary>
    Public Function ShouldSerializeDiscount() As Boolean
        Dim lFlag As Boolean = True
        If Me.Discount >= 100.0D Then lFlag = False
        Return lFlag
    End Function
    ''' <summary>
    ''' Only a discount strictly between 0 and 100 is shown, e.g. 12.5 gives "12.50 %". Zero,
    ''' negative values and 100 or more give an empty string.
    ''' </summary>
    <XmlIgnore>
    Public ReadOnly Property DiscountText() As String
        Get
            Dim lText As String = String.Empty
            Select Case True
                Case Me.Discount >= 100.0D, Me.Discount <= 0D : lText = ""
                Case Else : lText = Format(Me.Discount, "0.00") & " %"
            End Select
            Return lText
        End Get
    End Property
    Private pvSalesPrice As Decimal
    Public Property SalesPrice() As Decimal
        Get
            Return Me.pvSalesPrice
        End Get
        Set(ByVal value As Decimal)
            Me.pvSalesPrice = value
            Me.NotifyPropertyChanged("SalesPrice")
            Me.NotifyPropertyChanged("SalesPriceText")
            Me.NotifyPropertyChanged("DiscountText")
        End Set
    End Property
    Private pvCurrency As String
    Public Property Currency() As String
        Get
            Return Me.pvCurrency
        End Get
        Set(ByVal value As String)
            Me.pvCurrency = value
            Me.NotifyPropertyChanged("Currency")
            Me.NotifyPropertyChanged("CurrencyText")
            Me.NotifyPropertyChanged("PurchasePriceText")
            Me.NotifyPropertyChanged("SalesPriceText")
        End Set
    End Property
    ''' <summary>
    ''' Option Compare Text makes this case-insensitive, so "gbp" also gives £. Every other value,
    ''' including empty or Nothing, falls through to €.
    ''' </summary>
    Public ReadOnly Property CurrencyText() As String
        Get
            Select Case Me.Currency
                Case "GBP" : Return "£"
                Case Else : Return "€"
            End Select
        End Get
    End Property
    ''' <summary>
    ''' Uses the same 100-or-more rule as ShouldSerializeDiscount, so a full discount drops both
    ''' Discount and SalesPrice from the XML.
    ''' </summary>
    Public Function ShouldSerializeSalesPrice() As Boolean
        Dim lFlag As Boolean = True
        If Me.Discount >= 100.0D Then lFlag = False
        Return lFlag
    End Function
    ''' <summary>
    ''' The cases are tried from top to bottom. A discount of 100 or more blanks the text before the
    ''' price is even checked, and a price of 0 shows "On demand". A positive price shows the symbol
    ''' and two decimals, e.g. 15 with an empty Currency gives "€15.00". A negative price falls
    ''' through to an empty string.
    ''' </summary>
    <XmlIgnore>
    Public ReadOnly Property SalesPriceText() As String
        Get
            Dim lText As String = String.Empty
            Select Case True
                Case Me.Discount >= 100.0D : lText = ""
                Case Me.SalesPrice = 0D : lText = "On demand"
                Case Me.SalesPrice > 0D : lText = Me.CurrencyText & Format(Me.SalesPrice, "0.00")
                Case Else : lText = ""
            End Select
            Return lText
        End Get
    End Property
    Private pvScrapValue As Decimal
    Public Property ScrapValue() As Decimal
        Get
            Return Me.pvScrapValue
        End Get
        Set(ByVal value As Decimal)
            Me.pvScrapValue = value
            Me.NotifyPropertyChanged("ScrapValue")
            Me.NotifyPropertyChanged("ScrapValueText")
        End Set
    End Property
    ''' <summary>
    ''' Empty unless the value is positive; unlike the price texts, zero shows nothing here instead
    ''' of "On demand".
    ''' </summary>
    <XmlIgnore>
    Public ReadOnly Property ScrapValueText() As String
        Get
            Dim lText As String = String.Empty
            Select Case True
                Case Me.ScrapValue > 0D : lText = Me.CurrencyText & Format(Me.ScrapValue, "0.00")
            End Select
            Return lText
        End Get
    End Property
    Private pvMinimumOrderQuantity As Decimal
    Public Property MinimumOrderQuantity() As Decimal
        Get
            Return Me.pvMinimumOrderQuantity
        End Get
        Set(ByVal value As Decimal)
            Me.pvMinimumOrderQuantity = value
            Me.NotifyPropertyChanged("MinimumOrderQuantity")
        End Set
    End Property
    Private pvMultiply As Boolean
    Public Property Multiply() As Boolean
        Get
            Return Me.pvMultiply
        End Get
        Set(ByVal value As Boolean)
            Me.pvMultiply = value
            Me.NotifyPropertyChanged("Multiply")
            Me.NotifyPropertyChanged("ShowMultiplyText")
            ' The Multiply flag drives ShowMultiplyText, MultiplyText and both step values, so
            ' each of them is re-raised here.
            Me.NotifyPropertyChanged("MultiplyText")
            Me.NotifyPropertyChanged("SmallChangeValue")
            Me.NotifyPropertyChanged("LargeChangeValue")
        End Set
    End Property
    Private pvIsUnavailable As Boolean
    Public Property IsUnavailable() As Boolean
        Get
            Return Me.pvIsUnavailable
        End Get
        Set(ByVal value As Boolean)
            Me.pvIsUnavailable = value
            Me.NotifyPropertyChanged("IsUnavailable")
        End Set
    End Property
    ''' <summary>
    ''' True only when multiples are enforced and the minimum is neither 0 nor 1, since a step of 1
    ''' restricts nothing. For example, Multiply with a minimum of 6 gives True, and the same
    ''' minimum with Multiply off gives False.
    ''' </summary>
    Public ReadOnly Property ShowMultiplyText() As Boolean
        Get
            Dim lFlag As Boolean = False
            If Me.Multiply AndAlso Me.MinimumOrderQuantity <> 0D AndAlso Me.MinimumOrderQuantity <> 1D Then lFlag = True
            Return lFlag
        End Get
    End Property
    Public ReadOnly Property MultiplyText() As String
        Get
            ' Decimal keeps its scale when formatted, so a minimum of 6D reads "multiple of 6"
            ' while 6.00D reads "multiple of 6.00".
            Return String.Format("Quantity has to be a multiple of {0}", Me.MinimumOrderQuantity)
        End Get
    End Property
    ''' <summary>
    ''' The step size for a quantity control is the minimum order quantity when multiples are
    ''' enforced, and 1 otherwise. With a minimum of 6 this gives 6, and LargeChangeValue gives 60.
    ''' A minimum of 0 with Multiply on gives a step of 0.
    ''' </summary>
    Public ReadOnly Property SmallChangeValue() As Decimal
        Get
            Dim lSmallChangeValue As Decimal = 1.0D
            If Me.Multiply Then lSmallChangeValue = Me.MinimumOrderQuantity
            Return lSmallChangeValue
        End Get
    End Property
    Public ReadOnly Property LargeChangeValue() As Decimal
        Get
            Return Me.SmallChangeValue * 10D
        End Get
    End Property
    Private pvQuantityLocalStock As Decimal
    ''' <summary>
    ''' The stock figures, the supplier check, the delivery time and HasValidatedPrice carry
    ''' XmlIgnore. A deserialized article is built through New, so these hold the values Clear sets
    ''' and no stock data.
    ''' </summary>
    <XmlIgnore>
    Public Property QuantityLocalStock() As Decimal
        Get
            Return Me.pvQuantityLocalStock
        End Get
        Set(ByVal value As Decimal)
            Me.pvQuantityLocalStock = value
            Me.NotifyPropertyChanged("QuantityLocalStock")
            Me.NotifyPropertyChanged("QuantityLocalStockText")
        End Set
    End Property
    ''' <summary>
    ''' Zero or negative stock shows as an empty string instead of "0"; the central stock text below
    ''' follows the same rule.
    ''' </summary>
    Public ReadOnly Property QuantityLocalStockText() As String
        Get
            Dim lText As String = String.Empty
            Select Case True
                Case Me.QuantityLocalStock > 0D : lText = Me.QuantityLocalStock.ToString
            End Select
            Return lText
        End Get
    End Property
    Private pvQuantityCentralStock As Decimal
    <XmlIgnore>
    Public Property QuantityCentralStock() As Decimal
        Get
            Return Me.pvQuantityCentralStock
        End Get
        Set(ByVal value As Decimal)
            Me.pvQuantityCentralStock = value
            Me.NotifyPropertyChanged("QuantityCentralStock")
            Me.NotifyPropertyChanged("QuantityCentralStockText")
        End Set
    End Property
    Public ReadOnly Property QuantityCentralStockText() As String
        Get
            Dim lText As String = String.Empty
            Select Case True
                Case Me.QuantityCentralStock > 0D : lText = Me.QuantityCentralStock.ToString
            End Select
            Return lText
        End Get
    End Property
    Private pvQuantitySupplierStock As Decimal
    <XmlIgnore>
    Public Property QuantitySupplierStock() As Decimal
        Get
            Return Me.pvQuantitySupplierStock
        End Get
        Set(ByVal value As Decimal)
            Me.pvQuantitySupplierStock = value
            Me.NotifyPropertyChanged("QuantitySupplierStock")
            Me.NotifyPropertyChanged("QuantitySupplierStockText")
            Me.NotifyPropertyChanged("EstimatedDeliveryTimeText")
        End Set
    End Property
    ''' <summary>
    ''' A positive supplier stock shows the number itself. Otherwise StockCheckedWithSupplier
    ''' chooses between the No_stock and Unknown resource strings, so zero stock reads differently
    ''' before and after the supplier check.
    ''' </summary>
    Public ReadOnly Property QuantitySupplierStockText() As String
        Get
            Dim lText As String = String.Empty
            Select Case True
                Case Me.QuantitySupplierStock > 0D : lText = Me.QuantitySupplierStock.ToString
                Case Me.StockCheckedWithSupplier : lText = My.Resources.Resources.No_stock
                Case Else : lText = My.Resources.Resources.Unknown
            End Select
            Return lText
        End Get
    End Property
    Private pvStockCheckedWithSupplier As Boolean
    <XmlIgnore>
    Public Property StockCheckedWithSupplier() As Boolean
        Get
            Return Me.pvStockCheckedWithSupplier
        End Get
        Set(ByVal value As Boolean)
            Me.pvStockCheckedWithSupplier = value
            Me.NotifyPropertyChanged("StockCheckedWithSupplier")
            Me.NotifyPropertyChanged("QuantitySupplierStockText")
            Me.NotifyPropertyChanged("EstimatedDeliveryTimeText")
        End Set
    End Property
    Private pvEstimatedDeliveryTime As String
    <XmlIgnore>
    Public Property EstimatedDeliveryTime() As String
        Get
            Return Me.pvEstimatedDeliveryTime
        End Get
        Set(ByVal value As String)
            Me.pvEstimatedDeliveryTime = value
            Me.NotifyPropertyChanged("EstimatedDeliveryTime")
            Me.NotifyPropertyChanged("EstimatedDeliveryTimeText")
        End Set
    End Property
    ''' <summary>
    ''' Gives text only when the purchase price is positive and the value has the form "WD-" plus an
    ''' integer. "WD-3" splits into "WD" and "3" and gives "3 " followed by the working_days
    ''' resource, while "WD-1" uses working_day. Any other prefix, an extra dash such as "WD-3-4",
    ''' or a non-positive price gives an empty string.
    ''' </summary>
    Public ReadOnly Property EstimatedDeliveryTimeText() As String
        Get
            Dim lText As String = String.Empty
            Dim lDays As Integer = 0, lMesg As String = String.Empty
            If Me.PurchasePrice > 0.0D AndAlso Me.EstimatedDeliveryTime IsNot Nothing Then
                ' StartsWith is a .NET String method rather than a VB comparison, so Option
                ' Compare Text does not reach it and the match stays case-sensitive.
                If Me.EstimatedDeliveryTime.StartsWith("WD-") Then
                    Dim Lines() As String = Me.EstimatedDeliveryTime.Split("-"c)
                    If Lines IsNot Nothing AndAlso Lines.Length = 2 Then
                        ' Non-numeric text after the dash, such as "WD-x" or an empty part from
                        ' "WD-", makes this conversion throw InvalidCastException.
                        lDays = CType(Lines(1), Integer)
                        If lDays = 1 Then
                            lMesg = My.Resources.Resources.working_day
                        Else
                            lMesg = My.Resources.Resources.working_days
                        End If
                        lText = CType(lDays, String) & " " & lMesg
                    End If
                End If
            End If
            Return lText
        End Get
    End Property
    ''' <summary>
    ''' DeepClone copies only the reference, so a source and its clone share the same article object
    ''' here.
    ''' </summary>
    Private pvLastRepla As TArticleType
    Public Property LastRepla() As TArticleType
        Get
            Return Me.pvLastRepla
        End Get
        Set(ByVal value As TArticleType)
            Me.pvLastRepla = value
            Me.NotifyPropertyChanged("LastRepla")
        End Set
    End Property
    ''' <summary>
    ''' HasAlters is False both when this is Nothing and when it is empty. DeepClone copies a
    ''' non-Nothing collection through the collection's own DeepClone.
    ''' </summary>
    Private pvAlters As TArticleCollObsType
    Public Property Alters() As TArticleCollObsType
        Get
            Return Me.pvAlters
        End Get
        Set(ByVal value As TArticleCollObsType)
            Me.pvAlters = value
            Me.NotifyPropertyChanged("Alters")
        End Set
    End Property
    Private pvImageUrl As String
    Public Property ImageUrl() As String
        Get
            Return Me.pvImageUrl
        End Get
        Set(ByVal value As String)
            Me.pvImageUrl = value
            Me.NotifyPropertyChanged("ImageUrl")
            ' Nothing, empty or whitespace-only text counts as having no image. A direct
            ' assignment to HasImageUrl holds only until ImageUrl is set again.
            If String.IsNullOrWhiteSpace(Me.ImageUrl) Then
                Me.HasImageUrl = False
            Else
                Me.HasImageUrl = True
            End If
        End Set
    End Property
    Private pvHasImageUrl As Boolean
    Public Property HasImageUrl() As Boolean
        Get
            Return Me.pvHasImageUrl
        End Get
        Set(ByVal value As Boolean)
            Me.pvHasImageUrl = value
            Me.NotifyPropertyChanged("HasImageUrl")
            Me.NotifyPropertyChanged("HasNoImageUrl")
        End Set
    End Property
    Public ReadOnly Property HasNoImageUrl() As Boolean
        Get
            Return Not Me.HasImageUrl
        End Get
    End Property
    Private pvArticleExistsForAPF As Boolean
    Public Property ArticleExistsForAPF() As Boolean
        Get
            Return Me.pvArticleExistsForAPF
        End Get
        Set(ByVal value As Boolean)
            Me.pvArticleExistsForAPF = value
            Me.NotifyPropertyChanged("ArticleExistsForAPF")
            ' Only this setter writes the negation. Setting NotArticleExistsForAPF directly does
            ' not update this flag, and HasPurchasePrice and HasSalesPrice follow the same one-way
            ' pattern with their Not companions.
            Me.NotArticleExistsForAPF = Not Me.ArticleExistsForAPF
        End Set
    End Property
    Private pvNotArticleExistsForAPF As Boolean
    Public Property NotArticleExistsForAPF() As Boolean
        Get
            Return Me.pvNotArticleExistsForAPF
        End Get
        Set(ByVal value As Boolean)
            Me.pvNotArticleExistsForAPF = value
            Me.NotifyPropertyChanged("NotArticleExistsForAPF")
        End Set
    End Property
    Private pvHasPurchasePrice As Boolean
    Public Property HasPurchasePrice() As Boolean
        Get
            Return Me.pvHasPurchasePrice
        End Get
        Set(ByVal value As Boolean)
            Me.pvHasPurchasePrice = value
            Me.NotifyPropertyChanged("HasPurchasePrice")
            Me.NotHasPurchasePrice = Not Me.HasPurchasePrice
        End Set
    End Property
    Private pvNotHasPurchasePrice As Boolean
    Public Property NotHasPurchasePrice() As Boolean
        Get
            Return Me.pvNotHasPurchasePrice
        End Get
        Set(ByVal value As Boolean)
            Me.pvNotHasPurchasePrice = value
            Me.NotifyPropertyChanged("NotHasPurchasePrice")
        End Set
    End Property
    Private pvHasSalesPrice As Boolean
    Public Property HasSalesPrice() As Boolean
        Get
            Return Me.pvHasSalesPrice
        End Get
        Set(ByVal value As Boolean)
            Me.pvHasSalesPrice = value
            Me.NotifyPropertyChanged("HasSalesPrice")
            Me.NotHasSalesPrice = Not Me.HasSalesPrice
        End Set
    End Property
    Private pvNotHasSalesPrice As Boolean
    Public Property NotHasSalesPrice() As Boolean
        Get
            Return Me.pvNotHasSalesPrice
        End Get
        Set(ByVal value As Boolean)
            Me.pvNotHasSalesPrice = value
            Me.NotifyPropertyChanged("NotHasSalesPrice")
        End Set
    End Property
    Private pvHasValidatedPrice As Boolean
    <XmlIgnore>
    Public Property HasValidatedPrice() As Boolean
        Get
            Return Me.pvHasValidatedPrice
        End Get
        Set(ByVal value As Boolean)
            Me.pvHasValidatedPrice = value
            Me.NotifyPropertyChanged("HasValidatedPrice")
        End Set
    End Property
    Private pvIsAlter As Boolean
    Public Property IsAlter() As Boolean
        Get
            Return Me.pvIsAlter
        End Get
        Set(ByVal value As Boolean)
            Me.pvIsAlter = value
            Me.NotifyPropertyChanged("IsAlter")
            ' Only a True value clears the partner flag, and the partner's setter stops there
            ' because it receives False, so there is no recursion. After any setter call, the two
            ' flags are never both True, but both can be False.
            If Me.IsAlter Then Me.IsNotAlter = False
        End Set
    End Property
    Private pvIsNotAlter As Boolean
    Public Property IsNotAlter() As Boolean
        Get
            Return Me.pvIsNotAlter
        End Get
        Set(ByVal value As Boolean)
            Me.pvIsNotAlter = value
            Me.NotifyPropertyChanged("IsNotAlter")
            If Me.IsNotAlter Then Me.IsAlter = False
        End Set
    End Property
    Public ReadOnly Property HasAlters() As Boolean
        Get
            Return Me.Alters IsNot Nothing AndAlso Me.Alters.Count > 0
        End Get
    End Property
    ''' <summary>
    ''' XmlSerializer needs this public parameterless constructor. The TBaseType constructor has
    ''' already run Clear once, and it runs again here.
    ''' </summary>
    Public Sub New()
        Me.Clear()
    End Sub
    ''' <summary>
    ''' Alters is replaced first, so HasAlters starts out False. Setting ImageUrl to empty derives
    ''' HasImageUrl as False, and ArticleExistsForAPF set to False already sets its negation to
    ''' True, which the explicit Not lines then confirm. A minimum of 1 with Multiply on gives a
    ''' step of 1 and ShowMultiplyText False. IsNotAlter is set to True after IsAlter is set to
    ''' False, so a cleared article ends up not marked as an alternative.
    ''' </summary>
    Public Overrides Sub Clear()
        'ComplexProperty
        Me.Alters = New TArticleCollObsType
        'SimpleProperty
        Me.ArticleExistsForAPF = False
        Me.Brand = String.Empty
        ' An empty currency makes CurrencyText fall back to €.
        Me.Currency = String.Empty
        Me.Description1 = String.Empty
        Me.Description2 = String.Empty
        Me.Description3 = String.Empty
        Me.Discount = 0D
        Me.EstimatedDeliveryTime = String.Empty
        Me.HasImageUrl = False
        Me.HasPurchasePrice = False
        Me.HasSalesPrice = False
        Me.HasValidatedPrice = False
        Me.ImageUrl = String.Empty
        Me.IsAlter = False
        Me.IsNotAlter = True
        Me.LastRepla = Nothing
        Me.MinimumOrderQuantity = 1D
        Me.Multiply = True
        Me.Name = String.Empty
        Me.NotArticleExistsForAPF = True
        Me.NotHasPurchasePrice = True
        Me.NotHasSalesPrice = True
        Me.PurchasePrice = 0D
        Me.QuantityCentralStock = 0D
        Me.QuantityLocalStock = 0D
        Me.QuantitySupplierStock = 0D
        Me.SalesPrice = 0D
        Me.ScrapValue = 0D
        Me.StockCheckedWithSupplier = False
    End Sub
    ''' <summary>
    ''' Copies only the name and the three descriptions; prices, stock and flags on a reused
    ''' instance keep their current values.
    ''' </summary>
    Public Sub FillTypeThrift(ByVal pTARTArticStruct As LyINV00T.TARTARTICStruct)
        Me.Name = pTARTArticStruct.FldName
        Me.Description1 = pTARTArticStruct.FldDescription1
        Me.Description2 = pTARTArticStruct.FldDescription2
        Me.Description3 = pTARTArticStruct.FldDescription3
    End Sub
    ''' <summary>
    ''' The clone is built through New, so any member not copied keeps the value Clear sets. That
    ''' includes Currency, which makes the clone's CurrencyText "€", and IsUnavailable.
    ''' </summary>
    Public Overridable Function DeepClone() As TArticleType
        Dim lTArticleType As New DaltaDex.TArticleType
        lTArticleType.ArticleExistsForAPF = Me.ArticleExistsForAPF
        ' Each Not flag is copied after its partner has already written a derived value, so the
        ' clone's pair matches the source even when the source's pair was set directly and no
        ' longer matches.
        lTArticleType.NotArticleExistsForAPF = Me.NotArticleExistsForAPF
        lTArticleType.Name = Me.Name
        lTArticleType.Description1 = Me.Description1
        lTArticleType.Description2 = Me.Description2
        lTArticleType.Description3 = Me.Description3
        lTArticleType.PurchasePrice = Me.PurchasePrice
        lTArticleType.HasPurchasePrice = Me.HasPurchasePrice
        lTArticleType.HasValidatedPrice = Me.HasValidatedPrice
        lTArticleType.NotHasPurchasePrice = Me.NotHasPurchasePrice
        lTArticleType.ScrapValue = Me.ScrapValue
        lTArticleType.MinimumOrderQuantity = Me.MinimumOrderQuantity
        lTArticleType.Multiply = Me.Multiply
        lTArticleType.QuantityLocalStock = Me.QuantityLocalStock
        lTArticleType.QuantityCentralStock = Me.QuantityCentralStock
        lTArticleType.QuantitySupplierStock = Me.QuantitySupplierStock
        lTArticleType.StockCheckedWithSupplier = Me.StockCheckedWithSupplier
        lTArticleType.EstimatedDeliveryTime = Me.EstimatedDeliveryTime
        lTArticleType.Discount = Me.Discount
        lTArticleType.SalesPrice = Me.SalesPrice
        lTArticleType.HasSalesPrice = Me.HasSalesPrice
        lTArticleType.NotHasSalesPrice = Me.NotHasSalesPrice
        lTArticleType.LastRepla = Me.LastRepla
        If Me.Alters IsNot Nothing Then
            lTArticleType.Alters = Me.Alters.DeepClone
        Else
            lTArticleType.Alters = Me.Alters
        End If
        ' Copying IsAlter and then IsNotAlter reproduces every state the setters allow, including
        ' both flags False, because a False assignment never touches the partner flag.
        lTArticleType.IsAlter = Me.IsAlter
        lTArticleType.IsNotAlter = Me.IsNotAlter
        lTArticleType.Brand = Me.Brand
        ' Assigning ImageUrl last derives the clone's HasImageUrl and HasNoImageUrl again from the
        ' copied URL.
        lTArticleType.ImageUrl = Me.ImageUrl
        Return lTArticleType
    End Function
End Class
