' Adds display values to the TINVGRPPR item: article name, currency and VAT descriptions, a
' default price and two flags. Each value is kept in a private field, and its setter raises
' NotifyPropertyChanged with the property's name so bound views refresh. Nothing here derives one
' value from another; callers set them all. Clear resets these values together with the VAT and
' currency code ids.
Namespace EXT

  <Serializable()>
  Public Class TINVGrpprExt
    Inherits BASE.TINVGRPPRBase
    Private pvArticleName As String
    Public Property ArticleName As String
      Get
        Return pvArticleName
      End Get
      Set(ByVal value As String)
        pvArticleName = value
        NotifyPropertyChanged("ArticleName")
      End Set
    End Property

    Private pvCurrencyDescription As String
    Public Property CurrencyDescription As String
      Get
        Return pvCurrencyDescription
      End Get
      Set(ByVal value As String)
        pvCurrencyDescription = value
        NotifyPropertyChanged("CurrencyDescription")
      End Set
    End Property

    Private pvDefaultPrice As Decimal
    Public Property DefaultPrice As Decimal
      Get
        Return pvDefaultPrice
      End Get
      Set(ByVal value As Decimal)
        pvDefaultPrice = value
        NotifyPropertyChanged("DefaultPrice")
      End Set
    End Property

    Private pvIsDifferent As Boolean
    Public Property IsDifferent As Boolean
      Get
        Return pvIsDifferent
      End Get
      Set(ByVal value As Boolean)
        pvIsDifferent = value
        NotifyPropertyChanged("IsDifferent")
      End Set
    End Property

    Private pvIsPriceActive As Boolean
    Public Property IsPriceActive As Boolean
      Get
        Return pvIsPriceActive
      End Get
      Set(ByVal value As Boolean)
        pvIsPriceActive = value
        NotifyPropertyChanged("IsPriceActive")
      End Set
    End Property

    Private pvVatDescription As String
    Public Property VatDescription As String
      Get
        Return pvVatDescription
      End Get
      Set(ByVal value As String)
        pvVatDescription = value
        NotifyPropertyChanged("VatDescription")
      End Set
    End Property

    ''' <summary>
    ''' The base reset runs first and these assignments follow. Each of the six setters raises its
    ''' own notification, and the values below replace whatever MyBase.Clear left.
    ''' </summary>
    Public Overrides Sub Clear()
      MyBase.Clear()
      ArticleName = String.Empty
      CurrencyDescription = String.Empty
      DefaultPrice = 0
      IsDifferent = False
      IsPriceActive = False
      VatDescription = String.Empty
      ' After every Clear, both ids end at 1, not 0.
      fldTBL_INVVATCD00 = 1
      fldTBL_INVCURCD00 = 1
    End Sub
  End Class

  <Serializable()>
  Public Class TINVGrpprCollExt
    Inherits BASE.TINVGrpprCollBase

  End Class

  <Serializable()>
  Public Class TINVGrpprCollObsExt
    Inherits BASE.TINVGrpprCollObsBase

  End Class

End Namespace
