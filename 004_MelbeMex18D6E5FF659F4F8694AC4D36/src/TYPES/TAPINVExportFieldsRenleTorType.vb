' Holds one export row: company VAT number and name, invoice date, order tag, VIN, brand, invoice
' total excluding VAT, and a Long APFORDER value. Every public property stores into its private pv
' field and then calls NotifyPropertyChanged from GLBTypeBase with its own name. Clear returns all
' eight properties to empty text, Date.MinValue or zero through those setters. Both the observable
' collection and TAPINVExportFieldsAplhaScaleCollType hold items of this type.
Imports WellaVan

Namespace TYPES
Public Class TAPINVExportFieldsRenleTorType
   Inherits GLBTypeBase

#Region "Private Properities"
   ''' <summary>
   ''' The String fields start as Nothing, and only Clear turns them into String.Empty. Code reading
   ''' a fresh instance must allow for Nothing.
   ''' </summary>
   Private pvRELCOMPAVATNr As String
   Private pvRELCOMPAName As String
   Private pvINVINVHDInvoiceDate As Date
   Private pvORDORDERTag As String
   Private pvINVINVDTVINNr As String
   Private pvIVINVDTBrand As String
   ''' <summary>
   ''' A single Decimal total. No amount or VAT figure is derived from it here.
   ''' </summary>
   Private pvINVINVHDTotalExclVAT As Decimal
   Private pvAPFORDER As Long
#End Region

#Region "Public Properities"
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

   Public Property INVINVHDTotalExclVAT As Decimal
      Get
         Return (pvINVINVHDTotalExclVAT)
      End Get
      Set(ByVal value As Decimal)
         pvINVINVHDTotalExclVAT = value
         NotifyPropertyChanged("INVINVHDTotalExclVAT")
      End Set
   End Property

   ''' <summary>
   ''' The setter notifies under "APFORDER", and Clear sets the value to 0. This is the same value a
   ''' new instance holds.
   ''' </summary>
   Public Property APFORDER As Long
      Get
         Return (pvAPFORDER)
      End Get
      Set(ByVal value As Long)
         pvAPFORDER = value
         NotifyPropertyChanged("APFORDER")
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
      INVINVHDTotalExclVAT = Decimal.Zero
      APFORDER = 0
   End Sub
#End Region

End Class

End Namespace
