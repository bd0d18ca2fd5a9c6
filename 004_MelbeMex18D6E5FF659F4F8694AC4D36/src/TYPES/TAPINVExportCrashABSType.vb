' Holds one row of invoice export data: company VAT number and name, invoice date, order tag, VIN,
' brand, four Decimal amounts (CrashExclAS, ABSExclAS, CrashAS, ABSAS), a second invoice number
' and a Long order id. Each public property reads and writes its own private pv field, and most
' setters then call NotifyPropertyChanged from GLBTypeBase with the property's name. Clear resets
' all twelve properties through those public setters. The CrashABS collection classes hold
' instances of this type.
Imports WellaVan

Namespace TYPES
Public Class TAPINVExportCrashABSType
   Inherits GLBTypeBase

#Region "Private Properities"
   ''' <summary>
   ''' Until Clear runs, the String fields are Nothing rather than String.Empty, and the date field
   ''' is Date.MinValue by default. Code that checks for empty text must handle both cases.
   ''' </summary>
   Private pvRELCOMPAVATNr As String
   Private pvRELCOMPAName As String
   Private pvINVINVHDInvoiceDate As Date
   Private pvORDORDERTag As String
   Private pvINVINVDTVINNr As String
   Private pvIVINVDTBrand As String
   ''' <summary>
   ''' The amounts are Decimal, so summing them keeps exact decimal digits. They start at 0, and
   ''' Clear sets them back to Decimal.Zero.
   ''' </summary>
   Private pvCrashExclAS As Decimal
   Private pvABSExclAS As Decimal
   Private pvCrashAS As Decimal
   Private pvABSAS As Decimal
   Private pvInvInvHD2Nr As String
   Private pvORDORDERId As Long
#End Region

#Region "Public Properities"
   ''' <summary>
   ''' Each setter stores the value first and then passes the property's name as a literal string to
   ''' NotifyPropertyChanged. That string must be kept equal to the property name whenever a
   ''' property is renamed.
   ''' </summary>
   Public Property RELCOMPAVATNr As String
      Get
         Return (pvRELCOMPAVATNr)
      End Get
      Set(ByVal value As String)
         pvRELCOMPAVATNr = value
         NotifyPropertyChanged("RELCOMPAVATNr")
      End Set
   End Property

   Public Property RELCOMPAName As String
      Get
         Return (pvRELCOMPAName)
      End Get
      Set(ByVal value As String)
         pvRELCOMPAName = value
         NotifyPropertyChanged("RELCOMPAName")
      End Set
   End Property

   ''' <summary>
   ''' Clear uses Date.MinValue to mean no date, so a never-set date and a cleared date compare
   ''' equal.
   ''' </summary>
   Public Property INVINVHDInvoiceDate As Date
      Get
         Return (pvINVINVHDInvoiceDate)
      End Get
      Set(ByVal value As Date)
         pvINVINVHDInvoiceDate = value
         NotifyPropertyChanged("INVINVHDInvoiceDate")
      End Set
   End Property

   Public Property ORDORDERTag As String
      Get
         Return (pvORDORDERTag)
      End Get
      Set(ByVal value As String)
         pvORDORDERTag = value
         NotifyPropertyChanged("ORDORDERTag")
      End Set
   End Property

   Public Property INVINVDTVINNr As String
      Get
         Return (pvINVINVDTVINNr)
      End Get
      Set(ByVal value As String)
         pvINVINVDTVINNr = value
         NotifyPropertyChanged("INVINVDTVINNr")
      End Set
   End Property

   Public Property IVINVDTBrand As String
      Get
         Return (pvIVINVDTBrand)
      End Get
      Set(ByVal value As String)
         pvIVINVDTBrand = value
         NotifyPropertyChanged("IVINVDTBrand")
      End Set
   End Property

   Public Property CrashExclAS As Decimal
      Get
         Return (pvCrashExclAS)
      End Get
      Set(ByVal value As Decimal)
         pvCrashExclAS = value
         NotifyPropertyChanged("CrashExclAS")
      End Set
   End Property

   Public Property ABSExclAS As Decimal
      Get
         Return (pvABSExclAS)
      End Get
      Set(ByVal value As Decimal)
         pvABSExclAS = value
         NotifyPropertyChanged("ABSExclAS")
      End Set
   End Property

   Public Property CrashAS As Decimal
      Get
         Return (pvCrashAS)
      End Get
      Set(ByVal value As Decimal)
         pvCrashAS = value
         NotifyPropertyChanged("CrashAS")
      End Set
   End Property

   Public Property ABSAS As Decimal
      Get
         Return (pvABSAS)
      End Get
      Set(ByVal value As Decimal)
         pvABSAS = value
         NotifyPropertyChanged("ABSAS")
      End Set
   End Property

   Public Property InvInvHD2Nr As String
      Get
         Return (pvInvInvHD2Nr)
      End Get
      Set(ByVal value As String)
         pvInvInvHD2Nr = value
         NotifyPropertyChanged("InvInvHD2Nr")
      End Set
   End Property

   Public Property ORDORDERId As Long
      Get
         Return (pvORDORDERId)
      End Get
      Set(ByVal value As Long)
         pvORDORDERId = value
      End Set
   End Property
#End Region

#Region "Public Methods"
   ''' <summary>
   ''' Clear all properties
   ''' </summary>
   Public Overrides Sub Clear()
      RELCOMPAVATNr = String.Empty
      RELCOMPAName = String.Empty
      INVINVHDInvoiceDate = Date.MinValue
      ORDORDERTag = String.Empty
      INVINVDTVINNr = String.Empty
      IVINVDTBrand = String.Empty
      CrashExclAS = Decimal.Zero
      CrashAS = Decimal.Zero
      ABSAS = Decimal.Zero
      ABSExclAS = Decimal.Zero
      InvInvHD2Nr = String.Empty
      ORDORDERId = 0
   End Sub
#End Region

End Class

End Namespace
