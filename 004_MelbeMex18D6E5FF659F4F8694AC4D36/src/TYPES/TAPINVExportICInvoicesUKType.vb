' Holds one invoice line with article, Decimal quantity, separate GBP and EUR prices, country of
' origin, an EU or non-EU text flag, HS code, a Long export id and an invoice number. Each public
' property stores into its private pv field and then calls NotifyPropertyChanged from GLBTypeBase
' with its own name. Clear resets all nine properties through those setters. The two collection
' classes gather these lines.
Imports WellaVan

Namespace TYPES
Public Class TAPINVExportICInvoicesUKType
   Inherits GLBTypeBase

#Region "Private Properities"
   ''' <summary>
   ''' String fields are Nothing on a new instance and String.Empty after Clear.
   ''' </summary>
   Private pvArticle As String
   Private pvQuantity As Decimal
   ''' <summary>
   ''' The GBP and EUR prices are stored independently, and neither is converted from the other in
   ''' this class. Callers must set both.
   ''' </summary>
   Private pvICPriceGBP As Decimal
   Private pvICPriceEUR As Decimal
   Private pvCountryOfOrigin As String
   Private pvEUNonEU As String
   ''' <summary>
   ''' EUNonEU is free text, with no fixed set of values enforced here.
   ''' </summary>
   Private pvHSCode As String
   ''' <summary>
   ''' ExportId is 0 on a new instance and after Clear.
   ''' </summary>
   Private pvExportId As Long
   Private pvInvoiceNr As String
#End Region

#Region "Public Properities"
   Public Property Article As String
      Get
         Return (pvArticle)
      End Get
      Set(ByVal value As String)
         pvArticle = value
         NotifyPropertyChanged("Article")
      End Set
   End Property

   Public Property Quantity As Decimal
      Get
         Return (pvQuantity)
      End Get
      Set(ByVal value As Decimal)
         pvQuantity = value
         NotifyPropertyChanged("Quantity")
      End Set
   End Property

   Public Property ICPriceGBP As Decimal
      Get
         Return (pvICPriceGBP)
      End Get
      Set(ByVal value As Decimal)
         pvICPriceGBP = value
         NotifyPropertyChanged("ICPriceGBP")
      End Set
   End Property

   Public Property ICPriceEUR As Decimal
      Get
         Return (pvICPriceEUR)
      End Get
      Set(ByVal value As Decimal)
         pvICPriceEUR = value
         NotifyPropertyChanged("ICPriceEUR")
      End Set
   End Property

   Public Property CountryOfOrigin As String
      Get
         Return (pvCountryOfOrigin)
      End Get
      Set(ByVal value As String)
         pvCountryOfOrigin = value
         NotifyPropertyChanged("CountryOfOrigin")
      End Set
   End Property

   Public Property EUNonEU As String
      Get
         Return (pvEUNonEU)
      End Get
      Set(ByVal value As String)
         pvEUNonEU = value
         NotifyPropertyChanged("EUNonEU")
      End Set
   End Property

   Public Property HSCode As String
      Get
         Return (pvHSCode)
      End Get

      Set(ByVal value As String)
         pvHSCode = value
         NotifyPropertyChanged("HSCode")
      End Set
   End Property

   Public Property ExportId As Long
      Get
         Return (pvExportId)
      End Get
      Set(ByVal value As Long)
         pvExportId = value
         NotifyPropertyChanged("ExportId")
      End Set
   End Property

   Public Property InvoiceNr As String
      Get
         Return (pvInvoiceNr)
      End Get
      Set(ByVal value As String)
         pvInvoiceNr = value
         NotifyPropertyChanged("InvoiceNr")
      End Set
   End Property
#End Region

#Region "Public Methods"
   ''' <summary>
   ''' Clear all properties
   ''' </summary>
   Public Overrides Sub Clear()
      Article = String.Empty
      CountryOfOrigin = String.Empty
      EUNonEU = String.Empty
      ICPriceGBP = Decimal.Zero
      ICPriceEUR = Decimal.Zero
      Quantity = Decimal.Zero
      HSCode = String.Empty
      ExportId = 0
      InvoiceNr = String.Empty
   End Sub
#End Region

End Class

End Namespace
