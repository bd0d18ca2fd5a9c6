' Holds one record of twenty values (text, dates, decimals and ids) as change-notifying
' properties, and converts it to and from several forms: a cleared state, a raw or
' property-by-property copy, a flat text record, a STRUCT.TARTPURPRStruct and any late-bound
' object with matching member names. Apart from ShallowClone, every conversion reads and writes
' through the fld properties rather than the pv fields, so each value copied into an instance also
' raises NotifyPropertyChanged on it. Two list classes, one plain and one observable, clone their
' items and turn a whole list into text. Inside a record, fields are joined by "|@|", and records
' are joined by "|#|". Text written by either list's Serialize can be read by either list's
' Deserialize, as long as it is read under the same culture it was written in.
Imports System.Collections.ObjectModel
Imports Newtonsoft.Json
Imports System.Windows
Imports System.Windows.Markup
Imports WellaVan
Imports EvdeTec
Imports NorvaTo
Imports LyPAR_TYPES

Namespace BASE
''' <summary>
''' Several methods return Me or a MemberwiseClone converted to EXT.TARTPURPRExt, so they only
''' succeed when the running instance can be converted to that type; otherwise the conversion throws
''' InvalidCastException.
''' </summary>
<Serializable> _
Public Class TARTPURPRBase
  Inherits GLBTypeBase
  
  ''' <summary>
  ''' Backing store for the fld properties. ShallowClone copies these fields directly without
  ''' running any setter; every other member goes through the properties.
  ''' </summary>
  Private pvLastArticleName As String 
  Private pvCreatedDT As Date 
  Private pvForecast As Decimal 
  Private pvCorrection As Decimal 
  Private pvQuantity As Decimal 
  Private pvActualStock As Decimal 
  Private pvSupplRELPointerTable As String 
  Private pvSupplRELPointerCd As String 
  Private pvSupplPrefPointerId As Long 
  ''' <summary>
  ''' Short limits the value to -32768..32767, so a larger number arriving through Deserialize or
  ''' FillTypeThrift throws OverflowException when it is converted.
  ''' </summary>
  Private pvDeliveryTime As Short 
  Private pvSupplRushPointerId As Long 
  Private pvPreferredPrice As Decimal 
  Private pvRushPrice As Decimal 
  Private pvPurchaseOrderId As Long 
  Private pvStartPeriod As Date 
  Private pvEndPeriod As Date 
  Private pvOrderedInPeriod As Decimal 
  Private pvUserId As Long 
  ''' <summary>
  ''' Same Short range and overflow behaviour as pvDeliveryTime.
  ''' </summary>
  Private pvRequestId As Short 
  Private pvDummy18 As String 

#Region "Base Property"

  ''' <summary>
  ''' Every property follows this pattern: store the value, then pass the property's own name to
  ''' NotifyPropertyChanged. It notifies even when the new value equals the old one, and the name
  ''' string has to be changed by hand if the property is renamed.
  ''' </summary>
  Public Overridable Property fldLastArticleName As String
    Get
      Return pvLastArticleName
    End Get
    Set (value As String)
      pvLastArticleName = value
      NotifyPropertyChanged("fldLastArticleName")
    End Set
  End Property      
  
  Public Overridable Property fldCreatedDT As Date
    Get
      Return pvCreatedDT
    End Get
    Set (value As Date)
      pvCreatedDT = value
      NotifyPropertyChanged("fldCreatedDT")
    End Set
  End Property      
  
''' <summary>
'''   Forecast quantity
''' </summary>
  Public Overridable Property fldForecast As Decimal
    Get
      Return pvForecast
    End Get
    Set (value As Decimal)
      pvForecast = value
      NotifyPropertyChanged("fldForecast")
    End Set
  End Property      
  
  Public Overridable Property fldCorrection As Decimal
    Get
      Return pvCorrection
    End Get
    Set (value As Decimal)
      pvCorrection = value
      NotifyPropertyChanged("fldCorrection")
    End Set
  End Property      
  
''' <summary>
'''   Proposed order quantity
''' </summary>
  Public Overridable Property fldQuantity As Decimal
    Get
      Return pvQuantity
    End Get
    Set (value As Decimal)
      pvQuantity = value
      NotifyPropertyChanged("fldQuantity")
    End Set
  End Property      
  
  Public Overridable Property fldActualStock As Decimal
    Get
      Return pvActualStock
    End Get
    Set (value As Decimal)
      pvActualStock = value
      NotifyPropertyChanged("fldActualStock")
    End Set
  End Property      
  
  Public Overridable Property fldSupplRELPointerTable As String
    Get
      Return pvSupplRELPointerTable
    End Get
    Set (value As String)
      pvSupplRELPointerTable = value
      NotifyPropertyChanged("fldSupplRELPointerTable")
    End Set
  End Property      
  
  Public Overridable Property fldSupplRELPointerCd As String
    Get
      Return pvSupplRELPointerCd
    End Get
    Set (value As String)
      pvSupplRELPointerCd = value
      NotifyPropertyChanged("fldSupplRELPointerCd")
    End Set
  End Property      
  
  Public Overridable Property fldSupplPrefPointerId As Long
    Get
      Return pvSupplPrefPointerId
    End Get
    Set (value As Long)
      pvSupplPrefPointerId = value
      NotifyPropertyChanged("fldSupplPrefPointerId")
    End Set
  End Property      
  
  Public Overridable Property fldDeliveryTime As Short
    Get
      Return pvDeliveryTime
    End Get
    Set (value As Short)
      pvDeliveryTime = value
      NotifyPropertyChanged("fldDeliveryTime")
    End Set
  End Property      
  
  Public Overridable Property fldSupplRushPointerId As Long
    Get
      Return pvSupplRushPointerId
    End Get
    Set (value As Long)
      pvSupplRushPointerId = value
      NotifyPropertyChanged("fldSupplRushPointerId")
    End Set
  End Property      
  
  Public Overridable Property fldPreferredPrice As Decimal
    Get
      Return pvPreferredPrice
    End Get
    Set (value As Decimal)
      pvPreferredPrice = value
      NotifyPropertyChanged("fldPreferredPrice")
    End Set
  End Property      
  
  Public Overridable Property fldRushPrice As Decimal
    Get
      Return pvRushPrice
    End Get
    Set (value As Decimal)
      pvRushPrice = value
      NotifyPropertyChanged("fldRushPrice")
    End Set
  End Property      
  
  Public Overridable Property fldPurchaseOrderId As Long
    Get
      Return pvPurchaseOrderId
    End Get
    Set (value As Long)
      pvPurchaseOrderId = value
      NotifyPropertyChanged("fldPurchaseOrderId")
    End Set
  End Property      
  
  Public Overridable Property fldStartPeriod As Date
    Get
      Return pvStartPeriod
    End Get
    Set (value As Date)
      pvStartPeriod = value
      NotifyPropertyChanged("fldStartPeriod")
    End Set
  End Property      
  
  Public Overridable Property fldEndPeriod As Date
    Get
      Return pvEndPeriod
    End Get
    Set (value As Date)
      pvEndPeriod = value
      NotifyPropertyChanged("fldEndPeriod")
    End Set
  End Property      
  
  Public Overridable Property fldOrderedInPeriod As Decimal
    Get
      Return pvOrderedInPeriod
    End Get
    Set (value As Decimal)
      pvOrderedInPeriod = value
      NotifyPropertyChanged("fldOrderedInPeriod")
    End Set
  End Property      
  
  Public Overridable Property fldUserId As Long
    Get
      Return pvUserId
    End Get
    Set (value As Long)
      pvUserId = value
      NotifyPropertyChanged("fldUserId")
    End Set
  End Property      
  
  Public Overridable Property fldRequestId As Short
    Get
      Return pvRequestId
    End Get
    Set (value As Short)
      pvRequestId = value
      NotifyPropertyChanged("fldRequestId")
    End Set
  End Property      
  
  Public Overridable Property fldDummy18 As String
    Get
      Return pvDummy18
    End Get
    Set (value As String)
      pvDummy18 = value
      NotifyPropertyChanged("fldDummy18")
    End Set
  End Property      
  
#End Region

  ''' <summary>
  ''' Nothing on a value type gives its default, so numbers become 0 and dates become Date.MinValue.
  ''' Strings become String.Empty rather than Nothing. Every assignment raises its own change
  ''' notification.
  ''' </summary>
  Public Overrides Sub Clear()
    fldLastArticleName = String.Empty 
    fldCreatedDT = Nothing 
    fldForecast = Nothing 
    fldCorrection = Nothing 
    fldQuantity = Nothing 
    fldActualStock = Nothing 
    fldSupplRELPointerTable = String.Empty 
    fldSupplRELPointerCd = String.Empty 
    fldSupplPrefPointerId = Nothing 
    fldDeliveryTime = Nothing 
    fldSupplRushPointerId = Nothing 
    fldPreferredPrice = Nothing 
    fldRushPrice = Nothing 
    fldPurchaseOrderId = Nothing 
    fldStartPeriod = Nothing 
    fldEndPeriod = Nothing 
    fldOrderedInPeriod = Nothing 
    fldUserId = Nothing 
    fldRequestId = Nothing 
    fldDummy18 = String.Empty 
  End Sub

  ''' <summary>
  ''' MemberwiseClone creates an object of the same runtime type and copies all of its fields,
  ''' including those declared in GLBTypeBase, without any notification. The strings are shared,
  ''' which is harmless because they cannot change, but any reference held in a base field is shared
  ''' as well, not copied.
  ''' </summary>
  Public Overridable Function ShallowClone() As EXT.TARTPURPRExt
    Return Me.MemberwiseClone()
  End Function

  ''' <summary>
  ''' Unlike ShallowClone, builds a fresh EXT.TARTPURPRExt and copies only the twenty properties of
  ''' this class through their setters. The copy raises its own notifications and receives nothing
  ''' that GLBTypeBase keeps in its own fields.
  ''' </summary>
  Public Overridable Function DeepClone() As EXT.TARTPURPRExt
    Dim T100 As New EXT.TARTPURPRExt()
    T100.fldLastArticleName = fldLastArticleName
    T100.fldCreatedDT = fldCreatedDT
    T100.fldForecast = fldForecast
    T100.fldCorrection = fldCorrection
    T100.fldQuantity = fldQuantity
    T100.fldActualStock = fldActualStock
    T100.fldSupplRELPointerTable = fldSupplRELPointerTable
    T100.fldSupplRELPointerCd = fldSupplRELPointerCd
    T100.fldSupplPrefPointerId = fldSupplPrefPointerId
    T100.fldDeliveryTime = fldDeliveryTime
    T100.fldSupplRushPointerId = fldSupplRushPointerId
    T100.fldPreferredPrice = fldPreferredPrice
    T100.fldRushPrice = fldRushPrice
    T100.fldPurchaseOrderId = fldPurchaseOrderId
    T100.fldStartPeriod = fldStartPeriod
    T100.fldEndPeriod = fldEndPeriod
    T100.fldOrderedInPeriod = fldOrderedInPeriod
    T100.fldUserId = fldUserId
    T100.fldRequestId = fldRequestId
    T100.fldDummy18 = fldDummy18
    Return T100
  End Function

  ''' <summary>
  ''' Fields are joined by "|@|" in the same order as the indexes 0 to 19 in Deserialize. No string
  ''' field may contain "|@|" or "|#|", or the fields and records will split in the wrong places. A
  ''' string field that is Nothing is written as empty text.
  ''' </summary>
  Public Overridable Function Serialize() As String
    Dim T100 As String = String.Empty
    ' String properties are appended unchanged. Every other value is turned into text with
    ' ToString, which uses the current culture for dates and decimals.
    T100 = T100 & fldLastArticleName & "|@|"
    ' Date text follows the current culture, and Deserialize converts it back under whatever
    ' culture is active then. A record written with one day/month order and read with another can
    ' throw or swap day and month.
    T100 = T100 & fldCreatedDT.ToString & "|@|"
    ' Decimal ToString keeps the scale. For example, 2.50D becomes "2.50" where the decimal
    ' separator is a period and "2,50" where it is a comma, and that text only converts back under
    ' a culture with the same separator.
    T100 = T100 & fldForecast.ToString & "|@|"
    T100 = T100 & fldCorrection.ToString & "|@|"
    T100 = T100 & fldQuantity.ToString & "|@|"
    T100 = T100 & fldActualStock.ToString & "|@|"
    T100 = T100 & fldSupplRELPointerTable & "|@|"
    T100 = T100 & fldSupplRELPointerCd & "|@|"
    T100 = T100 & fldSupplPrefPointerId.ToString & "|@|"
    T100 = T100 & fldDeliveryTime.ToString & "|@|"
    T100 = T100 & fldSupplRushPointerId.ToString & "|@|"
    T100 = T100 & fldPreferredPrice.ToString & "|@|"
    T100 = T100 & fldRushPrice.ToString & "|@|"
    T100 = T100 & fldPurchaseOrderId.ToString & "|@|"
    T100 = T100 & fldStartPeriod.ToString & "|@|"
    T100 = T100 & fldEndPeriod.ToString & "|@|"
    T100 = T100 & fldOrderedInPeriod.ToString & "|@|"
    T100 = T100 & fldUserId.ToString & "|@|"
    T100 = T100 & fldRequestId.ToString & "|@|"
    T100 = T100 & fldDummy18 & "|@|"
    ' Before trimming, the text ends with twenty separators (60 characters), so Remove never gets
    ' a negative index. Removing the last one leaves 19 separators between 20 fields.
    T100 = T100.Remove(T100.Length - 3)
    Return T100
  End Function

  Public Overridable Function Deserialize(pString As String) As EXT.TARTPURPRExt
    ' If there are fewer than 20 pieces, IndexOutOfRangeException is thrown at the first missing
    ' index, and the properties before it have already been overwritten.
    Dim T100() As String = Split(pString, "|@|")
    fldLastArticleName = T100(0)
    ' Each non-string property gets its piece through an implicit conversion from String. Text it
    ' cannot parse, including an empty piece, throws InvalidCastException. Because properties are
    ' set in order, a failure leaves the earlier ones already changed.
    fldCreatedDT = T100(1)
    fldForecast = T100(2)
    fldCorrection = T100(3)
    fldQuantity = T100(4)
    fldActualStock = T100(5)
    fldSupplRELPointerTable = T100(6)
    fldSupplRELPointerCd = T100(7)
    fldSupplPrefPointerId = T100(8)
    fldDeliveryTime = T100(9)
    fldSupplRushPointerId = T100(10)
    fldPreferredPrice = T100(11)
    fldRushPrice = T100(12)
    fldPurchaseOrderId = T100(13)
    fldStartPeriod = T100(14)
    fldEndPeriod = T100(15)
    fldOrderedInPeriod = T100(16)
    fldUserId = T100(17)
    fldRequestId = T100(18)
    fldDummy18 = T100(19)
    ' Returning Me lets a caller create an instance and fill it in one expression. The conversion
    ' to EXT.TARTPURPRExt has the same requirement as ShallowClone.
    Return Me
  End Function

  ''' <summary>
  ''' Builds a new STRUCT.TARTPURPRStruct with an object initializer that reads each property once;
  ''' FillType does the reverse.
  ''' </summary>
  Public Function FillStruct() As STRUCT.TARTPURPRStruct
    Return New STRUCT.TARTPURPRStruct With {.fldLastArticleName = fldLastArticleName, .fldCreatedDT = fldCreatedDT, .fldForecast = fldForecast, .fldCorrection = fldCorrection, .fldQuantity = fldQuantity, .fldActualStock = fldActualStock, .fldSupplRELPointerTable = fldSupplRELPointerTable, .fldSupplRELPointerCd = fldSupplRELPointerCd, .fldSupplPrefPointerId = fldSupplPrefPointerId, .fldDeliveryTime = fldDeliveryTime, .fldSupplRushPointerId = fldSupplRushPointerId, .fldPreferredPrice = fldPreferredPrice, .fldRushPrice = fldRushPrice, .fldPurchaseOrderId = fldPurchaseOrderId, .fldStartPeriod = fldStartPeriod, .fldEndPeriod = fldEndPeriod, .fldOrderedInPeriod = fldOrderedInPeriod, .fldUserId = fldUserId, .fldRequestId = fldRequestId, .fldDummy18 = fldDummy18} 
  End Function

  ''' <summary>
  ''' Reverse of FillStruct: copies every member of the argument into the matching property through
  ''' its setter, so twenty notifications fire. The argument is only read.
  ''' </summary>
  Public Sub FillType(pTARTPURPRStruct As STRUCT.TARTPURPRStruct)
    fldLastArticleName = pTARTPURPRStruct.fldLastArticleName 
    fldCreatedDT = pTARTPURPRStruct.fldCreatedDT 
    fldForecast = pTARTPURPRStruct.fldForecast 
    fldCorrection = pTARTPURPRStruct.fldCorrection 
    fldQuantity = pTARTPURPRStruct.fldQuantity 
    fldActualStock = pTARTPURPRStruct.fldActualStock 
    fldSupplRELPointerTable = pTARTPURPRStruct.fldSupplRELPointerTable 
    fldSupplRELPointerCd = pTARTPURPRStruct.fldSupplRELPointerCd 
    fldSupplPrefPointerId = pTARTPURPRStruct.fldSupplPrefPointerId 
    fldDeliveryTime = pTARTPURPRStruct.fldDeliveryTime 
    fldSupplRushPointerId = pTARTPURPRStruct.fldSupplRushPointerId 
    fldPreferredPrice = pTARTPURPRStruct.fldPreferredPrice 
    fldRushPrice = pTARTPURPRStruct.fldRushPrice 
    fldPurchaseOrderId = pTARTPURPRStruct.fldPurchaseOrderId 
    fldStartPeriod = pTARTPURPRStruct.fldStartPeriod 
    fldEndPeriod = pTARTPURPRStruct.fldEndPeriod 
    fldOrderedInPeriod = pTARTPURPRStruct.fldOrderedInPeriod 
    fldUserId = pTARTPURPRStruct.fldUserId 
    fldRequestId = pTARTPURPRStruct.fldRequestId 
    fldDummy18 = pTARTPURPRStruct.fldDummy18 
  End Sub
 
  ''' <summary>
  ''' Late-bound counterpart of FillStruct for any object whose members carry these names. Each
  ''' assignment is resolved by name at run time, so a missing member throws MissingMemberException,
  ''' and a type mismatch fails only when that line runs, after the earlier members are already
  ''' written.
  ''' </summary>
  Public Sub FillStructThrift(ByRef pTARTPURPRStruct As Object) 
    pTARTPURPRStruct.fldLastArticleName = fldLastArticleName
    pTARTPURPRStruct.fldCreatedDT = fldCreatedDT
    pTARTPURPRStruct.fldForecast = fldForecast
    pTARTPURPRStruct.fldCorrection = fldCorrection
    pTARTPURPRStruct.fldQuantity = fldQuantity
    pTARTPURPRStruct.fldActualStock = fldActualStock
    pTARTPURPRStruct.fldSupplRELPointerTable = fldSupplRELPointerTable
    pTARTPURPRStruct.fldSupplRELPointerCd = fldSupplRELPointerCd
    pTARTPURPRStruct.fldSupplPrefPointerId = fldSupplPrefPointerId
    pTARTPURPRStruct.fldDeliveryTime = fldDeliveryTime
    pTARTPURPRStruct.fldSupplRushPointerId = fldSupplRushPointerId
    pTARTPURPRStruct.fldPreferredPrice = fldPreferredPrice
    pTARTPURPRStruct.fldRushPrice = fldRushPrice
    pTARTPURPRStruct.fldPurchaseOrderId = fldPurchaseOrderId
    pTARTPURPRStruct.fldStartPeriod = fldStartPeriod
    pTARTPURPRStruct.fldEndPeriod = fldEndPeriod
    pTARTPURPRStruct.fldOrderedInPeriod = fldOrderedInPeriod
    pTARTPURPRStruct.fldUserId = fldUserId
    pTARTPURPRStruct.fldRequestId = fldRequestId
    pTARTPURPRStruct.fldDummy18 = fldDummy18
  End Sub

  ''' <summary>
  ''' Late-bound reverse of FillStructThrift: reads each member by name and converts it to the
  ''' property's type at run time. A missing member throws MissingMemberException, and values
  ''' outside the Short or Long range throw OverflowException.
  ''' </summary>
  Public Sub FillTypeThrift(pTARTPURPRStruct As Object) 
    fldLastArticleName = pTARTPURPRStruct.fldLastArticleName 
    fldCreatedDT = pTARTPURPRStruct.fldCreatedDT 
    fldForecast = pTARTPURPRStruct.fldForecast 
    fldCorrection = pTARTPURPRStruct.fldCorrection 
    fldQuantity = pTARTPURPRStruct.fldQuantity 
    fldActualStock = pTARTPURPRStruct.fldActualStock 
    fldSupplRELPointerTable = pTARTPURPRStruct.fldSupplRELPointerTable 
    fldSupplRELPointerCd = pTARTPURPRStruct.fldSupplRELPointerCd 
    fldSupplPrefPointerId = pTARTPURPRStruct.fldSupplPrefPointerId 
    fldDeliveryTime = pTARTPURPRStruct.fldDeliveryTime 
    fldSupplRushPointerId = pTARTPURPRStruct.fldSupplRushPointerId 
    fldPreferredPrice = pTARTPURPRStruct.fldPreferredPrice 
    fldRushPrice = pTARTPURPRStruct.fldRushPrice 
    fldPurchaseOrderId = pTARTPURPRStruct.fldPurchaseOrderId 
    fldStartPeriod = pTARTPURPRStruct.fldStartPeriod 
    fldEndPeriod = pTARTPURPRStruct.fldEndPeriod 
    fldOrderedInPeriod = pTARTPURPRStruct.fldOrderedInPeriod 
    fldUserId = pTARTPURPRStruct.fldUserId 
    fldRequestId = pTARTPURPRStruct.fldRequestId 
    fldDummy18 = pTARTPURPRStruct.fldDummy18 
  End Sub

End Class

''' <summary>
''' Plain list of EXT.TARTPURPRExt items. It adds cloning and a text form in which the records are
''' separated by "|#|".
''' </summary>
<Serializable> _
Public Class TARTPURPRCollBase
  Inherits Collection(Of EXT.TARTPURPRExt)
  
  ''' <summary>
  ''' The clone gets a new inner list holding the same items, so adding or removing items in one
  ''' does not change the other.
  ''' </summary>
  Public Overridable Function ShallowClone() As Collection(Of EXT.TARTPURPRExt)
    Dim T100 As New EXT.TARTPURPRCollExt
    For Each item As EXT.TARTPURPRExt In Me
      T100.Add(item)
    Next
    Return T100
  End Function

  ''' <summary>
  ''' Replaces each item with its own DeepClone, so changing a cloned item's properties leaves the
  ''' original item unchanged. A Nothing entry, which Collection accepts, throws
  ''' NullReferenceException here.
  ''' </summary>
  Public Overridable Function DeepClone() As Collection(Of EXT.TARTPURPRExt)
    Dim T100 As New EXT.TARTPURPRCollExt()    
    Dim T200 As EXT.TARTPURPRExt    
    For Each item As EXT.TARTPURPRExt In Me
      T200 = New EXT.TARTPURPRExt()
      T200 = item.DeepClone()
      T100.Add(T200)
    Next
    Return T100
  End Function

  ''' <summary>
  ''' Joins each item's Serialize output with "|#|" and then trims the trailing separator. Two items
  ''' that give "A" and "B" build "A|#|B|#|", which is trimmed to "A|#|B".
  ''' </summary>
  Public Function Serialize() As String
    Dim T500 As String = String.Empty
    Dim T200 As String = String.Empty
    For Each T100 As EXT.TARTPURPRExt In Me
      T500 = T100.Serialize()
      T200 = T200 & T500 & "|#|"
    Next T100
    ' For an empty list T200 is still empty text, and the length check keeps Remove from getting a
    ' negative index. Any non-empty result ends in "|#|" and is longer than three characters.
    If T200.Length > 3 Then T200 = T200.Remove(T200.Length - 3)
    Return T200
  End Function

  ''' <summary>
  ''' Appends to the items already present instead of replacing them. An empty string, as written
  ''' for an empty collection, adds no item.
  ''' </summary>
  Public Function Deserialize(pString As String) As EXT.TARTPURPRCollExt
    If String.IsNullOrEmpty(pString) Then Return Me
    ' Each piece becomes one new item. For example, "A|#|B" splits into two pieces and adds two
    ' items after those already present.
    Dim T200() As String = Split(pString, "|#|")
    Dim T100 As EXT.TARTPURPRExt
    For Each T500 As String In T200
      T100 = New EXT.TARTPURPRExt()
      ' A malformed piece throws inside TARTPURPRExt.Deserialize before Add runs. Items from
      ' earlier pieces stay in the list, and the failing item is not added.
      T100.Deserialize(T500)
      Me.Add(T100)
    Next
    Return Me
  End Function

End Class

''' <summary>
''' Same cloning and text format as TARTPURPRCollBase, but built on ObservableCollection, so each
''' Add or removal raises CollectionChanged.
''' </summary>
<Serializable> _
Public Class TARTPURPRCollObsBase
  Inherits ObservableCollection(Of EXT.TARTPURPRExt)
  
  ''' <summary>
  ''' The clone gets a new inner list holding the same items, so adding or removing through one
  ''' does not show up in the other.
  ''' </summary>
  Public Overridable Function ShallowClone() As ObservableCollection(Of EXT.TARTPURPRExt)
    ' The clone is a new observable collection, so handlers subscribed to this list's
    ' CollectionChanged are not carried over to it.
    Dim T100 As New EXT.TARTPURPRCollObsExt
    For Each item As EXT.TARTPURPRExt In Me
      T100.Add(item)
    Next
    Return T100
  End Function

  ''' <summary>
  ''' Copies each item through TARTPURPRExt.DeepClone, so the clone's items raise their own property
  ''' notifications apart from the originals. A Nothing entry throws NullReferenceException.
  ''' </summary>
  Public Overridable Function DeepClone() As ObservableCollection(Of EXT.TARTPURPRExt)
    Dim T100 As New EXT.TARTPURPRCollObsExt()    
    Dim T200 As EXT.TARTPURPRExt    
    For Each item As EXT.TARTPURPRExt In Me
      T200 = New EXT.TARTPURPRExt()
      T200 = item.DeepClone()
      T100.Add(T200)
    Next
    Return T100
  End Function

  ''' <summary>
  ''' Gives the same text as TARTPURPRCollBase.Serialize for the same items in the same order, so
  ''' either list type can read what the other wrote.
  ''' </summary>
  Public Function Serialize() As String
    Dim T500 As String = String.Empty
    Dim T200 As String = String.Empty
    For Each T100 As EXT.TARTPURPRExt In Me
      T500 = T100.Serialize()
      T200 = T200 & T500 & "|#|"
    Next T100
    ' Skipped for an empty list, which therefore returns empty text, as in TARTPURPRCollBase.
    If T200.Length > 3 Then T200 = T200.Remove(T200.Length - 3)
    Return T200
  End Function

  ''' <summary>
  ''' Each added item raises CollectionChanged. Existing items are kept, and an empty string adds
  ''' no item, as in TARTPURPRCollBase.Deserialize.
  ''' </summary>
  Public Function Deserialize(pString As String) As EXT.TARTPURPRCollObsExt
    If String.IsNullOrEmpty(pString) Then Return Me
    Dim T200() As String = Split(pString, "|#|")
    Dim T100 As EXT.TARTPURPRExt
    For Each T500 As String In T200
      T100 = New EXT.TARTPURPRExt()
      ' If a piece fails to parse, the exception escapes after the earlier items were added, and
      ' their CollectionChanged events have already been raised.
      T100.Deserialize(T500)
      Me.Add(T100)
    Next
    Return Me
  End Function

End Class

End Namespace
