' Holds one shopping cart as a change-notifying object. Each setter stores its value and raises
' notifications for itself and for read-only properties derived from it, such as the price texts,
' CurrencyText, HasLastCarSearched and CanEditReference. Reference and OrderReference stay linked
' through AreEqualReferences, and replacing the item collection recomputes totals and currency.
' DefineMinimalDeliveryDate derives a delivery date from each item's article. The constructor runs
' Clear, so no reference-type property starts as Nothing. Two WPF validation rules and generated
' XML-serialization classes for a ShoppingCarts document share the file. Option Compare Text makes
' its = and Select Case string tests case-insensitive.
Option Compare Text

<Serializable>
Public Class TShoppingCartType
  Inherits TBaseType

  Dim pvId As Long
  ''' <summary>
  ''' XmlIgnore keeps Id out of XML serialization, as it does for the totals, currency, minimal date
  ''' and derived texts below.
  ''' </summary>
  <Xml.Serialization.XmlIgnore>
  Public Property Id As Long
    Get
      Return pvId
    End Get
    Set(vNewValue As Long)
      pvId = vNewValue
      NotifyPropertyChanged("Id")
    End Set
  End Property

  Dim pvReference As String
  Public Property Reference As String
    Get
      Return pvReference
    End Get
    Set(vNewValue As String)
      pvReference = vNewValue
      NotifyPropertyChanged("Reference")
      ' While the two references are equal, OrderReference follows Reference. For example, with
      ' both at "A", setting Reference to "B" also sets OrderReference to "B" and the flag stays
      ' True. Once OrderReference has been set to something else, later Reference changes leave it
      ' alone.
      If AreEqualReferences Then
        OrderReference = Reference
      End If
    End Set
  End Property

  Dim pvOrderReference As String
  Public Property OrderReference As String
    Get
      Return pvOrderReference
    End Get
    Set(value As String)
      pvOrderReference = value
      NotifyPropertyChanged("OrderReference")
      ' String.Equals is ordinal and ignores Option Compare Text, so "abc" against "ABC" gives
      ' False. The new value must not be Nothing, since Equals is called on it.
      If OrderReference.Equals(Reference) Then
        AreEqualReferences = True
      Else
        AreEqualReferences = False
      End If
    End Set
  End Property

  ''' <summary>
  ''' True while OrderReference matches Reference; it is recomputed each time OrderReference is set.
  ''' </summary>
  Dim pvAreEqualReferences As Boolean
  Public Property AreEqualReferences As Boolean
    Get
      Return pvAreEqualReferences
    End Get
    Set(value As Boolean)
      pvAreEqualReferences = value
      NotifyPropertyChanged("AreEqualReferences")
    End Set
  End Property

  Dim pvTShoppingCartItemCollObs As TShoppingCartItemCollObsType
  Public Property TShoppingCartItemCollObs As TShoppingCartItemCollObsType
    Get
      Return pvTShoppingCartItemCollObs
    End Get
    Set(vNewValue As TShoppingCartItemCollObsType)
      ' Only replacing the whole collection recomputes the totals here; adding to the existing
      ' collection does not. The value must not be Nothing, because CalculateTotalPrices
      ' enumerates it.
      pvTShoppingCartItemCollObs = vNewValue
      NotifyPropertyChanged("TShoppingCartItemCollObs")
      CalculateTotalPrices()
    End Set
  End Property

  Dim pvTotalSalesPrice As Decimal
  <Xml.Serialization.XmlIgnore>
  Public Property TotalSalesPrice As Decimal
    Get
      Return pvTotalSalesPrice
    End Get
    Set(vNewValue As Decimal)
      pvTotalSalesPrice = vNewValue
      NotifyPropertyChanged("TotalSalesPrice")
      NotifyPropertyChanged("TotalSalesPriceText")
    End Set
  End Property

  <Xml.Serialization.XmlIgnore>
  Public ReadOnly Property TotalSalesPriceText As String
    Get
      Dim vTotalSalesPriceText As String = String.Empty
      ' Empty for a total of zero or below. Otherwise it is the symbol plus two decimals, e.g.
      ' 12.5 with Currency "GBP" gives "£12.50".
      If TotalSalesPrice > 0 Then
        vTotalSalesPriceText = CurrencyText & Format(TotalSalesPrice, "0.00")
      End If
      Return vTotalSalesPriceText
    End Get
  End Property

  Dim pvTotalPurchasePrice As Decimal
  <Xml.Serialization.XmlIgnore>
  Public Property TotalPurchasePrice As Decimal
    Get
      Return pvTotalPurchasePrice
    End Get
    Set(vNewValue As Decimal)
      pvTotalPurchasePrice = vNewValue
      NotifyPropertyChanged("TotalPurchasePrice")
      NotifyPropertyChanged("TotalPurchasePriceText")
    End Set
  End Property

  <Xml.Serialization.XmlIgnore>
  Public ReadOnly Property TotalPurchasePriceText As String
    Get
      Dim vTotalPurchasePriceText As String = String.Empty
      If TotalPurchasePrice > 0 Then
        vTotalPurchasePriceText = CurrencyText & Format(TotalPurchasePrice, "0.00")
      End If
      Return vTotalPurchasePriceText
    End Get
  End Property

  Dim pvCurrency As String
  <Xml.Serialization.XmlIgnore>
  Public Property Currency As String
    Get
      Return pvCurrency
    End Get
    Set(vNewValue As String)
      pvCurrency = vNewValue
      NotifyPropertyChanged("Currency")
      ' The symbol and both price texts are derived from Currency, so their notifications are
      ' raised here too.
      NotifyPropertyChanged("CurrencyText")
      NotifyPropertyChanged("TotalPurchasePriceText")
      NotifyPropertyChanged("TotalSalesPriceText")
    End Set
  End Property

  Dim pvMinimalDeliveryDate As Date
  <Xml.Serialization.XmlIgnore>
  Public Property MinimalDeliveryDate As Date
    Get
      Return pvMinimalDeliveryDate
    End Get
    Set(vNewValue As Date)
      pvMinimalDeliveryDate = vNewValue
      NotifyPropertyChanged("MinimalDeliveryDate")
    End Set
  End Property

  <Xml.Serialization.XmlIgnore>
  Public ReadOnly Property CurrencyText As String
    Get
      Dim vCurrencyText As String
      ' Because of Option Compare Text, "gbp" matches as well. Any other value, including an empty
      ' string, gives the euro sign.
      If Currency = "GBP" Then
        vCurrencyText = ChrW(163)
      Else
        vCurrencyText = ChrW(8364)
      End If
      Return vCurrencyText
    End Get
  End Property

  Dim pvTSearchMethod As ENUMS.TSearchMethodEnum
  Public Property TSearchMethod As ENUMS.TSearchMethodEnum
    Get
      Return pvTSearchMethod
    End Get
    Set(value As ENUMS.TSearchMethodEnum)
      pvTSearchMethod = value
      NotifyPropertyChanged("TSearchMethod")
      ' CanEditReference is derived from the search method, so bindings on it are refreshed here.
      NotifyPropertyChanged("CanEditReference")
    End Set
  End Property

  Dim pvTARTSearchPlatform As BriteVex.ENUMS.AUTOMOTIVE.TARTSearchPlatformEnum
  Public Property TARTSearchPlatform As BriteVex.ENUMS.AUTOMOTIVE.TARTSearchPlatformEnum
    Get
      Return pvTARTSearchPlatform
    End Get
    Set(value As BriteVex.ENUMS.AUTOMOTIVE.TARTSearchPlatformEnum)
      pvTARTSearchPlatform = value
      NotifyPropertyChanged("TARTSearchPlatform")
    End Set
  End Property

  Dim pvPlate As String
  Public Property LicensePlate As String
    Get
      Return pvPlate
    End Get
    Set(value As String)
      pvPlate = value
      NotifyPropertyChanged("LicensePlate")
    End Set
  End Property

  Dim pvVin As String
  Public Property Vin As String
    Get
      Return pvVin
    End Get
    Set(value As String)
      pvVin = value
      NotifyPropertyChanged("Vin")
    End Set
  End Property

  Dim pvModel As String
  Public Property Model As String
    Get
      Return pvModel
    End Get
    Set(value As String)
      pvModel = value
      NotifyPropertyChanged("Model")
    End Set
  End Property

  Dim pvBrand As String
  Public Property Brand As String
    Get
      Return pvBrand
    End Get
    Set(value As String)
      pvBrand = value
      NotifyPropertyChanged("Brand")
    End Set
  End Property

  Dim pvHasLastCarSearched As Boolean
  ''' <summary>
  ''' Computed from LastCarSearched: True when it holds any non-whitespace text. LastCarSearched's
  ''' setter raises this property's notification.
  ''' </summary>
  Public ReadOnly Property HasLastCarSearched As Boolean
    Get
      Dim vHasLastCarSearched As Boolean = False
      If Not String.IsNullOrWhiteSpace(LastCarSearched) Then
        vHasLastCarSearched = True
      End If
      Return vHasLastCarSearched
    End Get
  End Property

  Dim pvLastCarSearched As String
  Public Property LastCarSearched As String
    Get
      Return pvLastCarSearched
    End Get
    Set(value As String)
      pvLastCarSearched = value
      NotifyPropertyChanged("LastCarSearched")
      NotifyPropertyChanged("HasLastCarSearched")
    End Set
  End Property

  Dim pvLastCarSearchedUri As String
  Public Property LastCarSearchedUri As String
    Get
      Return pvLastCarSearchedUri
    End Get
    Set(value As String)
      pvLastCarSearchedUri = value
      NotifyPropertyChanged("LastCarSearchedUri")
    End Set
  End Property

  Dim pvPrefferedDeliveryDate As Date
  Public Property PrefferedDeliveryDate As Date
    Get
      Return pvPrefferedDeliveryDate
    End Get
    Set(value As Date)
      pvPrefferedDeliveryDate = value
      NotifyPropertyChanged("PrefferedDeliveryDate")
    End Set
  End Property

  Dim pvComment As String
  Public Property Comment As String
    Get
      Return pvComment
    End Get
    Set(value As String)
      pvComment = value
      NotifyPropertyChanged("Comment")
    End Set
  End Property

  Dim pvImages As ObjectModel.ObservableCollection(Of Byte())
  Public Property Images As ObjectModel.ObservableCollection(Of Byte())
    Get
      Return pvImages
    End Get
    Set(value As ObjectModel.ObservableCollection(Of Byte()))
      pvImages = value
      NotifyPropertyChanged("Images")
    End Set
  End Property

  Dim pvIsActive As Boolean
  Public Property IsActive As Boolean
    Get
      Return pvIsActive
    End Get
    Set(value As Boolean)
      pvIsActive = value
      NotifyPropertyChanged("IsActive")
    End Set
  End Property

  <Xml.Serialization.XmlIgnore>
  Public ReadOnly Property CanEditReference As Boolean
    Get
      Dim vCanEditReference As Boolean
      ' Only the ArticleName search method allows editing; every other value, including the enum's
      ' default, leaves this False.
      If TSearchMethod = ENUMS.TSearchMethodEnum.ArticleName Then
        vCanEditReference = True
      End If
      Return vCanEditReference
    End Get
  End Property

  Dim pvWACSReference As String
  Public Property WACSReference As String
    Get
      Return pvWACSReference
    End Get
    Set(value As String)
      pvWACSReference = value
      NotifyPropertyChanged("WACSReference")
    End Set
  End Property

  Dim pvIsRenleTorOrder As Boolean
  Public Property IsRenleTorOrder As Boolean
    Get
      Return pvIsRenleTorOrder
    End Get
    Set(value As Boolean)
      pvIsRenleTorOrder = value
      NotifyPropertyChanged("IsRenleTorOrder")
    End Set
  End Property

  Public Sub New()
    MyBase.New()
    ' Clear goes through the setters, so a new cart starts with empty strings, an empty image list
    ' and an empty item collection rather than Nothing.
    Clear()
  End Sub

  ''' <summary>
  ''' OrderReference is set before Reference, so the resulting AreEqualReferences depends on the
  ''' previous Reference. On a new object, "" is compared with Nothing and gives False, and
  ''' Reference "" is then not copied over. TSearchMethod, IsActive and MinimalDeliveryDate are not
  ''' reset here.
  ''' </summary>
  Public Overrides Sub Clear()
    Brand = String.Empty
    Comment = String.Empty
    Currency = String.Empty
    Id = 0
    Images = New ObjectModel.ObservableCollection(Of Byte())()
    LastCarSearched = String.Empty
    LastCarSearchedUri = String.Empty
    LicensePlate = String.Empty
    Model = String.Empty
    OrderReference = String.Empty
    ' The preferred date resets to tomorrow; DefineMinimalDeliveryDate may later push it further
    ' out.
    PrefferedDeliveryDate = Today.AddDays(1)
    Reference = String.Empty
    ' Assigning Nothing to an enum gives its zero value.
    TARTSearchPlatform = Nothing
    ' The new, empty collection also triggers CalculateTotalPrices, which sets both totals to 0.
    TShoppingCartItemCollObs = New TShoppingCartItemCollObsType
    Vin = String.Empty
    WACSReference = String.Empty
    IsRenleTorOrder = False
  End Sub

  ''' <summary>
  ''' Sums each item's sales and purchase totals. Currency is overwritten per item, so the last
  ''' item's article currency wins. With no items, both totals become 0 and Currency keeps its
  ''' previous value. Totals are assigned once after the loop, so each raises a single notification.
  ''' </summary>
  Public Sub CalculateTotalPrices()
    Dim vTotalSalesPrice As Decimal = 0
    Dim vTotalPurchasePrice As Decimal = 0
    For Each s_TShoppingCartItem As TShoppingCartItemType In TShoppingCartItemCollObs
      Currency = s_TShoppingCartItem.TArticle.Currency
      vTotalSalesPrice += s_TShoppingCartItem.TotalSalesPrice
      vTotalPurchasePrice += s_TShoppingCartItem.TotalPurchasePrice
    Next
    If TShoppingCartItemCollObs.ContainsSalesOnDemand Then
    End If
    TotalSalesPrice = vTotalSalesPrice
    TotalPurchasePrice = vTotalPurchasePrice
  End Sub

  ''' <summary>
  ''' Each article's EstimatedDeliveryTime, in the form prefix-count, moves a date forward from
  ''' today: "D" counts calendar days and "WD" counts only weekdays. MinimalDeliveryDate becomes the
  ''' latest of these dates, starting from today. PrefferedDeliveryDate is raised to it if it is
  ''' earlier.
  ''' </summary>
  Public Sub DefineMinimalDeliveryDate()
    Dim vDate As Date
    Dim vContinueLoop As Boolean
    Dim vError As Integer = 0
    MinimalDeliveryDate = Today
    For Each vTSCI As TShoppingCartItemType In TShoppingCartItemCollObs
      ' Values without "-" take no part in the date calculation. For a value like "WD-3-5", only
      ' index 1 ("3") is used as the count.
      If vTSCI.TArticle.EstimatedDeliveryTime.Contains("-") Then
        vContinueLoop = True
        vError = 0
        Dim vTimeSplits() As String = vTSCI.TArticle.EstimatedDeliveryTime.Split(CChar("-"))
        Dim vTimeSplitsLastNumeric As String = vTimeSplits(1)
        vDate = Now.Date
        ' A non-numeric or zero count, or a prefix other than WD or D, leaves vDate at today.
        If IsNumeric(vTimeSplitsLastNumeric) Then
          Dim vNumericValue As Integer = CInt(vTimeSplitsLastNumeric)
          If vNumericValue > 0 Then
            Select Case UCase(vTimeSplits(0))
              Case "WD"
                ' Example: on a Friday, "WD-2" passes Saturday and Sunday without counting, counts
                ' Monday as 1 and Tuesday as 2, and ends on Tuesday. "D-2" on the same Friday ends
                ' on Sunday.
                While vContinueLoop
                  vDate = vDate.AddDays(1)
                  'check to prevent duplicate iteration counting with sat & sun as delivery days
                  If vDate.DayOfWeek <> DayOfWeek.Saturday And vDate.DayOfWeek <> DayOfWeek.Sunday Then
                    vError += 1
                  End If
                  If vError >= vNumericValue Then
                    vContinueLoop = False
                  End If
                End While
              Case "D"
                While vContinueLoop
                  vDate = vDate.AddDays(1)
                  vError += 1
                  If vError >= vNumericValue Then
                    vContinueLoop = False
                  End If
                End While
            End Select
          End If
        End If
      End If
      ' Keeps the latest date reached across all items.
      If vDate > MinimalDeliveryDate Then
        MinimalDeliveryDate = vDate
      End If
      ' Only ever moves the preferred date later; a preferred date already after the minimum is
      ' kept.
      If PrefferedDeliveryDate.Date < MinimalDeliveryDate Then
        PrefferedDeliveryDate = MinimalDeliveryDate
      End If
    Next
  End Sub

End Class

Public Class FileNameValidationRule
  Inherits System.Windows.Controls.ValidationRule

  ''' <summary>
  ''' value must not be Nothing, since ToString is called on it directly. The first invalid
  ''' character found, in the order GetInvalidFileNameChars lists them, is placed in the message,
  ''' e.g. "a/b" reports "/". Directory separators are in that set, so a full path such as "C:\x"
  ''' fails and only a bare file name passes.
  ''' </summary>
  Public Overrides Function Validate(value As Object, cultureInfo As System.Globalization.CultureInfo) As System.Windows.Controls.ValidationResult

    Dim vPath As String = value.ToString
    Dim vInvalids() As Char = System.IO.Path.GetInvalidPathChars
    Dim vInvalidFilename() As Char = System.IO.Path.GetInvalidFileNameChars

    For Each vIllegalFilenameCharacter As Char In vInvalidFilename
      If vPath.Contains(vIllegalFilenameCharacter) Then
        Return New System.Windows.Controls.ValidationResult(False, My.Resources.Resources.Contains_invalid_character & vIllegalFilenameCharacter & "]")
      End If
    Next

    Return New System.Windows.Controls.ValidationResult(True, Nothing)

  End Function

End Class

Public Class StringNotNullOrWhitespaceValidator
  Inherits System.Windows.Controls.ValidationRule

  ''' <summary>
  ''' Nothing, an empty string and all-whitespace input fail with the Cannot_be_empty message;
  ''' anything else passes.
  ''' </summary>
  Public Overrides Function Validate(value As Object, cultureInfo As System.Globalization.CultureInfo) As System.Windows.Controls.ValidationResult
    Dim input As String = CType(value, String)
    If String.IsNullOrWhiteSpace(input) Then
      Return New System.Windows.Controls.ValidationResult(False, My.Resources.Resources.Cannot_be_empty)
    End If
    Return New System.Windows.Controls.ValidationResult(True, Nothing)
  End Function

End Class

Namespace XSD

''' <summary>
''' Generated XML mapping for the ShoppingCarts document; these plain classes carry no change
''' notification or logic.
''' </summary>
<System.Serializable()> _
<System.ComponentModel.DesignerCategory("code")> _
<System.Diagnostics.DebuggerStepThrough()> _
<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.6.1055.0")> _
<System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true)> _
<System.Xml.Serialization.XmlRootAttribute([Namespace]:="", IsNullable:=false)> _
Public Class ShoppingCarts
  
  Private shoppingCartField() As ShoppingCartsShoppingCart
  
  ''' <summary>
  ''' XmlElementAttribute writes each cart as a ShoppingCart element directly under the root, with
  ''' no wrapper element around the array.
  ''' </summary>
  <System.Xml.Serialization.XmlElementAttribute("ShoppingCart")> _
  Public Property ShoppingCart() As ShoppingCartsShoppingCart()
    Get
      Return Me.shoppingCartField
    End Get
    Set
      Me.shoppingCartField = value
    End Set
  End Property
End Class

<System.Serializable()> _
<System.ComponentModel.DesignerCategory("code")> _
<System.Diagnostics.DebuggerStepThrough()> _
<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.6.1055.0")> _
<System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true)> _
Public Class ShoppingCartsShoppingCart

  Private referenceWithDateTimeField As String

  Private lastCarSearchedField As String

  Private lastCarSearchedUriField As String

  ''' <summary>
  ''' The search method is stored in the XML as a plain Byte, not as an enum name.
  ''' </summary>
  Private searchMethodField As Byte

  Private plateField As String

  Private vinField As String

  Private modelField As String

  Private brandField As String

  Private shoppingCartItemsField() As ShoppingCartsShoppingCartShoppingCartItem

  Private idField As Long

  Private isActiveField As Boolean

  Public Property ReferenceWithDateTime() As String
    Get
      Return Me.referenceWithDateTimeField
    End Get
    Set
      Me.referenceWithDateTimeField = value
    End Set
  End Property

  Public Property LastCarSearched() As String
    Get
      Return Me.lastCarSearchedField
    End Get
    Set
      Me.lastCarSearchedField = value
    End Set
  End Property

  Public Property LastCarSearchedUri() As String
    Get
      Return Me.lastCarSearchedUriField
    End Get
    Set
      Me.lastCarSearchedUriField = value
    End Set
  End Property

  Public Property SearchMethod() As Byte
    Get
      Return Me.searchMethodField
    End Get
    Set
      Me.searchMethodField = value
    End Set
  End Property

  Public Property Plate() As String
    Get
      Return Me.plateField
    End Get
    Set
      Me.plateField = value
    End Set
  End Property

  Public Property Vin() As String
    Get
      Return Me.vinField
    End Get
    Set
      Me.vinField = value
    End Set
  End Property

  Public Property Model() As String
    Get
      Return Me.modelField
    End Get
    Set
      Me.modelField = value
    End Set
  End Property

  Public Property Brand() As String
    Get
      Return Me.brandField
    End Get
    Set
      Me.brandField = value
    End Set
  End Property

  ''' <summary>
  ''' Items are written inside a ShoppingCartItems wrapper element, one ShoppingCartItem child per
  ''' entry.
  ''' </summary>
  <System.Xml.Serialization.XmlArrayItemAttribute("ShoppingCartItem", IsNullable:=false)> _
  Public Property ShoppingCartItems() As ShoppingCartsShoppingCartShoppingCartItem()
    Get
      Return Me.shoppingCartItemsField
    End Get
    Set
      Me.shoppingCartItemsField = value
    End Set
  End Property

  ''' <summary>
  ''' Id and IsActive are written as attributes of the ShoppingCart element rather than as child
  ''' elements.
  ''' </summary>
  <System.Xml.Serialization.XmlAttributeAttribute()> _
  Public Property Id() As Long
    Get
      Return Me.idField
    End Get
    Set
      Me.idField = value
    End Set
  End Property

  <System.Xml.Serialization.XmlAttributeAttribute()> _
  Public Property IsActive() As Boolean
    Get
      Return Me.isActiveField
    End Get
    Set
      Me.isActiveField = value
    End Set
  End Property
End Class

<System.Serializable()> _
<System.ComponentModel.DesignerCategory("code")> _
<System.Diagnostics.DebuggerStepThrough()> _
<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.6.1055.0")> _
<System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true)> _
Public Class ShoppingCartsShoppingCartShoppingCartItem

  Private articleField As ShoppingCartsShoppingCartShoppingCartItemArticle

  ''' <summary>
  ''' UInteger means a quantity below zero cannot be represented.
  ''' </summary>
  Private quantityField As UInteger

  Private articleSearchMethodField As String

  Private idField As Long

  Public Property Article() As ShoppingCartsShoppingCartShoppingCartItemArticle
    Get
      Return Me.articleField
    End Get
    Set
      Me.articleField = value
    End Set
  End Property

  Public Property Quantity() As UInteger
    Get
      Return Me.quantityField
    End Get
    Set
      Me.quantityField = value
    End Set
  End Property

  Public Property ArticleSearchMethod() As String
    Get
      Return Me.articleSearchMethodField
    End Get
    Set
      Me.articleSearchMethodField = value
    End Set
  End Property

  ''' <summary>
  ''' The item Id is likewise an attribute of its ShoppingCartItem element.
  ''' </summary>
  <System.Xml.Serialization.XmlAttributeAttribute()> _
  Public Property Id() As Long
    Get
      Return Me.idField
    End Get
    Set
      Me.idField = value
    End Set
  End Property
End Class

<System.Serializable()> _
<System.ComponentModel.DesignerCategory("code")> _
<System.Diagnostics.DebuggerStepThrough()> _
<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.6.1055.0")> _
<System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true)> _
Public Class ShoppingCartsShoppingCartShoppingCartItemArticle

  Private nameField As String

  Private description2Field As String

  Private description3Field As String

  Private purchasePriceField As Decimal

  Private salesPriceField As Decimal

  Private originalArticleNameField As String

  Public Property Name() As String
    Get
      Return Me.nameField
    End Get
    Set
      Me.nameField = value
    End Set
  End Property

  Public Property Description2() As String
    Get
      Return Me.description2Field
    End Get
    Set
      Me.description2Field = value
    End Set
  End Property

  Public Property Description3() As String
    Get
      Return Me.description3Field
    End Get
    Set
      Me.description3Field = value
    End Set
  End Property

  Public Property PurchasePrice() As Decimal
    Get
      Return Me.purchasePriceField
    End Get
    Set
      Me.purchasePriceField = value
    End Set
  End Property

  Public Property SalesPrice() As Decimal
    Get
      Return Me.salesPriceField
    End Get
    Set
      Me.salesPriceField = value
    End Set
  End Property

  Public Property OriginalArticleName() As String
    Get
      Return Me.originalArticleNameField
    End Get
    Set
      Me.originalArticleNameField = value
    End Set
  End Property
End Class

End Namespace
