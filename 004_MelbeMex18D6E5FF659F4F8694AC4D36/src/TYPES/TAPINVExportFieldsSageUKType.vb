' Holds one export line: type, account and nominal references, department code, date text,
' reference, details, net amount, tax code, tax amount, exchange rate, extra reference, user name,
' and project and cost code references. All values except NetAmount and TaxAmount are Strings, so
' any date or rate formatting must be done by the caller before setting. Each public property
' writes its private pv field and then calls NotifyPropertyChanged from GLBTypeBase with its own
' name. Clear empties all fifteen properties through those setters.
Imports WellaVan

Namespace TYPES
Public Class TAPINVExportFieldsSageUKType
   Inherits GLBTypeBase

#Region "Private Properities"
   ''' <summary>
   ''' A new instance has Nothing in every String field until a value is set or Clear runs. Only the
   ''' two Decimal fields start at 0.
   ''' </summary>
   Private pvType As String
   Private pvAccountReference As String
   Private pvNominalACRef As String
   Private pvDepartmentCode As String
   ''' <summary>
   ''' The field is named pvDate, but it is exposed through the DateString property and holds text,
   ''' not a Date.
   ''' </summary>
   Private pvDate As String
   Private pvReference As String
   Private pvDetails As String
   ''' <summary>
   ''' The only numeric field besides TaxAmount. Neither field is computed from the other.
   ''' </summary>
   Private pvNetAmount As Decimal
   Private pvTaxCode As String
   Private pvTaxAmount As Decimal
   ''' <summary>
   ''' The exchange rate is kept as text, so no numeric rounding or parsing happens in this class.
   ''' </summary>
   Private pvExchangeRate As String
   Private pvExtraReference As String
   Private pvUserName As String
   Private pvProjectRefn As String
   Private pvCostCodeRefn As String
#End Region

#Region "Public Properities"
   Public Property Type As String
      Get
         Return (pvType)
      End Get
      Set(ByVal value As String)
         pvType = value
         NotifyPropertyChanged("Type")
      End Set
   End Property

   Public Property AccountReference As String
      Get
         Return (pvAccountReference)
      End Get
      Set(ByVal value As String)
         pvAccountReference = value
         NotifyPropertyChanged("AccountReference")
      End Set
   End Property

   Public Property NominalACRef As String
      Get
         Return (pvNominalACRef)
      End Get
      Set(ByVal value As String)
         pvNominalACRef = value
         NotifyPropertyChanged("NominalACRef")
      End Set
   End Property

   Public Property DepartmentCode As String
      Get
         Return (pvDepartmentCode)
      End Get
      Set(ByVal value As String)
         pvDepartmentCode = value
         NotifyPropertyChanged("DepartmentCode")
      End Set
   End Property

   ''' <summary>
   ''' The brackets escape the identifier. The property stores exactly the text the caller supplies,
   ''' with no check that it forms a valid date.
   ''' </summary>
   Public Property [DateString] As String
      Get
         Return (pvDate)
      End Get
      Set(ByVal value As String)
         pvDate = value
         ' The notification name is "DateString", the property name, not the backing field name
         ' pvDate.
         NotifyPropertyChanged("DateString")
      End Set
   End Property

   Public Property Reference As String
      Get
         Return (pvReference)
      End Get
      Set(ByVal value As String)
         pvReference = value
         NotifyPropertyChanged("Reference")
      End Set
   End Property

   Public Property Details As String
      Get
         Return (pvDetails)
      End Get
      Set(ByVal value As String)
         pvDetails = value
         NotifyPropertyChanged("Details")
      End Set
   End Property

   Public Property NetAmount As Decimal
      Get
         Return (pvNetAmount)
      End Get
      Set(ByVal value As Decimal)
         pvNetAmount = value
         NotifyPropertyChanged("NetAmount")
      End Set
   End Property

   Public Property TaxCode As String
      Get
         Return (pvTaxCode)
      End Get
      Set(ByVal value As String)
         pvTaxCode = value
         NotifyPropertyChanged("TaxCode")
      End Set
   End Property

   Public Property TaxAmount As Decimal
      Get
         Return (pvTaxAmount)
      End Get
      Set(ByVal value As Decimal)
         pvTaxAmount = value
         NotifyPropertyChanged("TaxAmount")
      End Set
   End Property

   Public Property ExchangeRate As String
      Get
         Return (pvExchangeRate)
      End Get
      Set(ByVal value As String)
         pvExchangeRate = value
         NotifyPropertyChanged("ExchangeRate")
      End Set
   End Property

   Public Property ExtraReference As String
      Get
         Return (pvExtraReference)
      End Get
      Set(ByVal value As String)
         pvExtraReference = value
         NotifyPropertyChanged("ExtraReference")
      End Set
   End Property

   Public Property UserName As String
      Get
         Return (pvUserName)
      End Get
      Set(ByVal value As String)
         pvUserName = value
         NotifyPropertyChanged("UserName")
      End Set
   End Property

   Public Property ProjectRefn As String
      Get
         Return (pvProjectRefn)
      End Get
      Set(ByVal value As String)
         pvProjectRefn = value
         NotifyPropertyChanged("ProjectRefn")
      End Set
   End Property

   Public Property CostCodeRefn As String
      Get
         Return (pvCostCodeRefn)
      End Get
      Set(ByVal value As String)
         pvCostCodeRefn = value
         NotifyPropertyChanged("CostCodeRefn")
      End Set
   End Property
#End Region

#Region "Public Methods"
   ''' <summary>
   ''' Clear all properties
   ''' </summary>
   Public Overrides Sub Clear()
      Type = String.Empty
      AccountReference = String.Empty
      NominalACRef = String.Empty
      DepartmentCode = String.Empty
      [DateString] = String.Empty
      Reference = String.Empty
      Details = String.Empty
      NetAmount = Decimal.Zero
      TaxCode = String.Empty
      TaxAmount = Decimal.Zero
      ExchangeRate = String.Empty
      ExtraReference = String.Empty
      UserName = String.Empty
      ProjectRefn = String.Empty
      CostCodeRefn = String.Empty
   End Sub
#End Region

End Class

End Namespace
