' Holds one invoice summary row: date, invoice number, customer name, and totals excluding VAT,
' VAT alone, and including VAT. Each public property wraps a private storage property and calls
' NotifyPropertyChanged from GLBTypeBase with its own name after storing. Nothing here computes
' TotalInclVAT from the other two totals, so callers must set all three. Clear resets every value
' through the public setters.
Imports WellaVan

Namespace TYPES
Public Class TAPINVExportESType
   Inherits GLBTypeBase

#Region "Private Properties"
   ''' <summary>
   ''' Storage is held in private auto-implemented properties instead of fields. The public wrappers
   ''' behave the same either way, and the strings stay Nothing until they are set or cleared.
   ''' </summary>
   Private Property pvInvoiceDate As Date
   Private Property pvInvoiceNr As String
   Private Property pvRELCustName As String
   Private Property pvTotalExclVAT As Decimal
   Private Property pvTotalVAT As Decimal
   Private Property pvTotalInclVAT As Decimal
#End Region

#Region "Public Properties"

   Public Property InvoiceDate As Date
      Get
         Return pvInvoiceDate
      End Get
      Set(value As Date)
         pvInvoiceDate = value
         NotifyPropertyChanged("InvoiceDate")
      End Set
   End Property

   Public Property InvoiceNr As String
      Get
         Return pvInvoiceNr
      End Get
      Set(value As String)
         pvInvoiceNr = value
         NotifyPropertyChanged("InvoiceNr")
      End Set
   End Property

   Public Property RELCustName As String
      Get
         Return pvRELCustName
      End Get
      Set(value As String)
         pvRELCustName = value
         NotifyPropertyChanged("RELCustName")
      End Set
   End Property

   Public Property TotalExclVAT As Decimal
      Get
         Return pvTotalExclVAT
      End Get
      Set(value As Decimal)
         pvTotalExclVAT = value
         NotifyPropertyChanged("TotalExclVAT")
      End Set
   End Property

   Public Property TotalVAT As Decimal
      Get
         Return pvTotalVAT
      End Get
      Set(value As Decimal)
         pvTotalVAT = value
         NotifyPropertyChanged("TotalVAT")
      End Set
   End Property

   Public Property TotalInclVAT As Decimal
      Get
         Return pvTotalInclVAT
      End Get
      Set(value As Decimal)
         pvTotalInclVAT = value
         NotifyPropertyChanged("TotalInclVAT")
      End Set
   End Property
#End Region

#Region "Public Methods"
   ''' <summary>
   ''' Sets the date to Date.MinValue, the text to String.Empty and all three totals to
   ''' Decimal.Zero. Each reset goes through the notifying setters.
   ''' </summary>
   Public Overrides Sub Clear()
      InvoiceDate = Date.MinValue
      InvoiceNr = String.Empty
      RELCustName = String.Empty
      TotalExclVAT = Decimal.Zero
      TotalVAT = Decimal.Zero
      TotalInclVAT = Decimal.Zero
   End Sub
#End Region

End Class
End Namespace
