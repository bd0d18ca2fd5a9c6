' Defines XML-serializable data classes for order exchange. They cover manifest, backorder and
' part-number change lines with their collection wrappers, a purchase order transfer with its head
' and detail lines, and an order transfer with an order head. Each class derived from GLBTypeBase
' keeps its values in private pv fields. Each property setter stores the value and then passes the
' property's own name to NotifyPropertyChanged, and each of these classes overrides Clear to reset
' values through those setters. Every property carries an explicit Xml attribute name, so renaming
' a property leaves the XML format unchanged, but editing an attribute string changes it.
Imports System.Xml.Serialization
Imports System.Collections.ObjectModel
Imports WellaVan

Namespace TYPES
''' <summary>
''' This class and BackorderCollObs share the root XMLIN. XmlSerializer names each item after the
''' item class's XmlType, so a manifest list reads as XMLIN with Manifest children and a backorder
''' list as XMLIN with Backorder children. The serializer must be built for the matching collection
''' class, because the root alone does not tell the two apart.
''' </summary>
<XmlRoot("XMLIN")> _
Public Class ManifestCollObs
  Inherits System.Collections.ObjectModel.ObservableCollection(Of TORDManifest)
End Class
<XmlRoot("XMLIN")> _
Public Class BackorderCollObs
  Inherits System.Collections.ObjectModel.ObservableCollection(Of TORDBackorder)
End Class
''' <summary>
''' The root and the item type share the name PNChange, which gives nested PNChange elements: the
''' outer one is the list and each inner one is a TORDPNChange.
''' </summary>
<XmlRoot("PNChange")> _
Public Class PNChangeCollObs
  Inherits System.Collections.ObjectModel.ObservableCollection(Of TORDPNChange)
End Class


''' <summary>
''' One manifest line ties a purchase order number and line number to an ordered part number, a
''' delivered part number, a quantity and a price. The two part numbers are stored separately.
''' </summary>
<XmlType("Manifest")> _
Public Class TORDManifest
  Inherits WellaVan.GLBTypeBase

#Region "private variables"

  Private pvPOnr As Long
  Private pvPOlinenr As Integer
  Private pvOrderedPartnr As String
  Private pvDeliveredPartnr As String
  ''' <summary>
  ''' Quantity and Price are Decimal, and XmlSerializer reads and writes them in invariant form. For
  ''' example, 12.5 appears as the text 12.5 whatever the machine's culture is.
  ''' </summary>
  Private pvQuantity As Decimal
  Private pvPrice As Decimal
#End Region

  <XmlElement("POnr")> _
  Public Property POnr() As Long
    Get
      Return pvPOnr
    End Get
    Set(ByVal value As Long)
      ' The setter does not compare the old and new values, so it notifies on every assignment,
      ' including one that stores the same value again.
      pvPOnr = value
      NotifyPropertyChanged("POnr")
    End Set
  End Property

  <XmlElement("POlinenr")> _
  Public Property POlinenr() As Integer
    Get
      Return pvPOlinenr
    End Get
    Set(ByVal value As Integer)
      pvPOlinenr = value
      NotifyPropertyChanged("POlinenr")
    End Set
  End Property

  <XmlElement("OrderedPartnr")> _
  Public Property OrderedPartnr() As String
    Get
      Return pvOrderedPartnr
    End Get
    Set(ByVal value As String)
      pvOrderedPartnr = value
      NotifyPropertyChanged("OrderedPartnr")
    End Set
  End Property

  <XmlElement("DeliveredPartnr")> _
  Public Property DeliveredPartnr() As String
    Get
      Return pvDeliveredPartnr
    End Get
    Set(ByVal value As String)
      pvDeliveredPartnr = value
      NotifyPropertyChanged("DeliveredPartnr")
    End Set
  End Property

  <XmlElement("Quantity")> _
  Public Property Quantity() As Decimal
    Get
      Return pvQuantity
    End Get
    Set(ByVal value As Decimal)
      pvQuantity = value
      NotifyPropertyChanged("Quantity")
    End Set
  End Property

  <XmlElement("Price")> _
  Public Property Price() As Decimal
    Get
      Return pvPrice
    End Get
    Set(ByVal value As Decimal)
      pvPrice = value
      NotifyPropertyChanged("Price")
    End Set
  End Property


  ''' <summary>
  ''' Clear goes through the properties rather than the fields, so each reset raises its own
  ''' notification. Assigning Nothing to the numeric properties gives their default of 0, while both
  ''' part numbers become an empty string rather than Nothing.
  ''' </summary>
  Public Overrides Sub Clear()
    Me.POlinenr = Nothing
    Me.POnr = Nothing
    Me.Price = Nothing
    Me.DeliveredPartnr = String.Empty
    Me.OrderedPartnr = String.Empty
    Me.Quantity = Nothing
  End Sub
End Class


''' <summary>
''' This class has the same shape as TORDManifest, except that an ETA date takes the place of the
''' price.
''' </summary>
<XmlType("Backorder")> _
Public Class TORDBackorder
  Inherits WellaVan.GLBTypeBase

#Region "private variables"

  Private pvPOnr As Long
  Private pvPOlinenr As Integer
  Private pvOrderedPartnr As String
  Private pvDeliveredPartnr As String
  Private pvQuantity As Decimal
  Private pvETA As Date
#End Region

  <XmlElement("POnr")> _
  Public Property POnr() As Long
    Get
      Return pvPOnr
    End Get
    Set(ByVal value As Long)
      pvPOnr = value
      NotifyPropertyChanged("POnr")
    End Set
  End Property

  <XmlElement("POlinenr")> _
  Public Property POlinenr() As Integer
    Get
      Return pvPOlinenr
    End Get
    Set(ByVal value As Integer)
      pvPOlinenr = value
      NotifyPropertyChanged("POlinenr")
    End Set
  End Property

  <XmlElement("OrderedPartnr")> _
  Public Property OrderedPartnr() As String
    Get
      Return pvOrderedPartnr
    End Get
    Set(ByVal value As String)
      pvOrderedPartnr = value
      NotifyPropertyChanged("OrderedPartnr")
    End Set
  End Property

  <XmlElement("DeliveredPartnr")> _
  Public Property DeliveredPartnr() As String
    Get
      Return pvDeliveredPartnr
    End Get
    Set(ByVal value As String)
      pvDeliveredPartnr = value
      NotifyPropertyChanged("DeliveredPartnr")
    End Set
  End Property

  <XmlElement("Quantity")> _
  Public Property Quantity() As Decimal
    Get
      Return pvQuantity
    End Get
    Set(ByVal value As Decimal)
      pvQuantity = value
      NotifyPropertyChanged("Quantity")
    End Set
  End Property

  ''' <summary>
  ''' ETA is a non-nullable Date, so an ETA missing from the XML leaves Date.MinValue, which cannot
  ''' be told apart from a cleared value. Clear assigns Nothing, and in Visual Basic that is also
  ''' Date.MinValue.
  ''' </summary>
  <XmlElement("ETA")> _
  Public Property ETA() As Date
    Get
      Return pvETA
    End Get
    Set(ByVal value As Date)
      pvETA = value
      NotifyPropertyChanged("ETA")
    End Set
  End Property

  Public Overrides Sub Clear()
    Me.POlinenr = Nothing
    Me.POnr = Nothing
    Me.DeliveredPartnr = String.Empty
    Me.OrderedPartnr = String.Empty
    Me.Quantity = Nothing
    Me.ETA = Nothing
  End Sub
End Class

''' <summary>
''' Holds only an ordered part number and a delivered part number, with no order number, line or
''' quantity.
''' </summary>
<XmlType("PNChange")> _
Public Class TORDPNChange
  Inherits WellaVan.GLBTypeBase

#Region "private variables"

  Private pvOrderedPartnr As String
  Private pvDeliveredPartnr As String
#End Region


  <XmlElement("OrderedPartnr")> _
  Public Property OrderedPartnr() As String
    Get
      Return pvOrderedPartnr
    End Get
    Set(ByVal value As String)
      pvOrderedPartnr = value
      NotifyPropertyChanged("OrderedPartnr")
    End Set
  End Property

  <XmlElement("DeliveredPartnr")> _
  Public Property DeliveredPartnr() As String
    Get
      Return pvDeliveredPartnr
    End Get
    Set(ByVal value As String)
      pvDeliveredPartnr = value
      NotifyPropertyChanged("DeliveredPartnr")
    End Set
  End Property

  Public Overrides Sub Clear()
    Me.DeliveredPartnr = String.Empty
    Me.OrderedPartnr = String.Empty
  End Sub
End Class
''' <summary>
''' This envelope is serialized under the root OrderTransfer and holds one purchase order inside an
''' Order element.
''' </summary>
<XmlRoot("OrderTransfer")> _
Public Class TORDPurchOrderTransferType
  Inherits WellaVan.GLBTypeBase
#Region " Private variables "
  Private pvflxPurchaseOrder As TORDPurchOrderType
#End Region

#Region " Properties "

  <XmlElement("Order")> _
  Public Property flxPurchaseOrder() As TORDPurchOrderType
    Get
      Return pvflxPurchaseOrder
    End Get
    Set(ByVal value As TORDPurchOrderType)
      pvflxPurchaseOrder = value
      NotifyPropertyChanged("flxPurchaseOrder")
    End Set
  End Property

#End Region

  ''' <summary>
  ''' Clear replaces the order with a new instance instead of clearing the existing one, so any code
  ''' still holding the previous order keeps it unchanged.
  ''' </summary>
  Public Overrides Sub Clear()
    Me.flxPurchaseOrder = New TORDPurchOrderType
  End Sub
End Class
''' <summary>
''' The purchase order head has no XmlType or XmlRoot of its own. Its element name therefore comes
''' from the property that holds it, which is Order inside OrderTransfer.
''' </summary>
Public Class TORDPurchOrderType
  Inherits WellaVan.GLBTypeBase
#Region " Private variables "
  Private pvflxDeliveryPointerCd As String
  Private pvflxDeliveryPointerId As Long
  Private pvflxDeliveryPointerTable As String
  Private pvflxRemark As String
  Private pvflxSourceGUID As String
  Private pvflxTag As String
  ''' <summary>
  ''' Replacing the whole collection notifies under flxTORDPurchOrderDetailCollObs. Adding or
  ''' removing single lines raises only the collection's own CollectionChanged event.
  ''' </summary>
  Private pvflxTORDPurchOrderDetailCollObs As ObservableCollection(Of TORDPurchOrderDetailType)
#End Region

#Region " Properties "
  <XmlElement("DeliveryPointerCd")> _
  Public Property flxDeliveryPointerCd() As String
    Get
      Return pvflxDeliveryPointerCd
    End Get
    Set(ByVal value As String)
      pvflxDeliveryPointerCd = value
      NotifyPropertyChanged("flxDeliveryPointerCd")
    End Set
  End Property
  <XmlElement("DeliveryPointerId")> _
  Public Property flxDeliveryPointerId() As Long
    Get
      Return pvflxDeliveryPointerId
    End Get
    Set(ByVal value As Long)
      pvflxDeliveryPointerId = value
      NotifyPropertyChanged("flxDeliveryPointerId")
    End Set
  End Property
  <XmlElement("DeliveryPointerTable ")> _
  Public Property flxDeliveryPointerTable() As String
    Get
      Return pvflxDeliveryPointerTable
    End Get
    Set(ByVal value As String)
      pvflxDeliveryPointerTable = value
      NotifyPropertyChanged("flxDeliveryPointerTable")
    End Set
  End Property
  ''' <summary>
  ''' XmlArray and XmlArrayItem together produce a PurchaseOrderDetails wrapper with one
  ''' PurchaseOrderDetail element per line. For example, two details serialize as one
  ''' PurchaseOrderDetails element containing two PurchaseOrderDetail children.
  ''' </summary>
  <XmlArray("PurchaseOrderDetails")> _
  <XmlArrayItem("PurchaseOrderDetail")> _
  Public Property flxTORDPurchOrderDetailCollObs() As ObservableCollection(Of TORDPurchOrderDetailType)
    Get
      Return pvflxTORDPurchOrderDetailCollObs
    End Get
    Set(ByVal value As ObservableCollection(Of TORDPurchOrderDetailType))
      pvflxTORDPurchOrderDetailCollObs = value
      NotifyPropertyChanged("flxTORDPurchOrderDetailCollObs")
    End Set
  End Property
  <XmlElement("Remark")> _
  Public Property flxRemark() As String
    Get
      Return pvflxRemark
    End Get
    Set(ByVal value As String)
      pvflxRemark = value
      NotifyPropertyChanged("flxRemark")
    End Set
  End Property
  <XmlElement("Tag")> _
  Public Property flxTag() As String
    Get
      Return pvflxTag
    End Get
    Set(ByVal value As String)
      pvflxTag = value
      NotifyPropertyChanged("flxTag")
    End Set
  End Property
  <XmlElement("SourceGUID")> _
  Public Property flxSourceGUID() As String
    Get
      Return pvflxSourceGUID
    End Get
    Set(ByVal value As String)
      pvflxSourceGUID = value
      NotifyPropertyChanged("flxSourceGUID")
    End Set
  End Property

#End Region

  ''' <summary>
  ''' Clear gives the order a new empty detail collection. Lines added before the call are no longer
  ''' attached to this order, even if another reference still holds the old collection.
  ''' </summary>
  Public Overrides Sub Clear()
    Me.flxTORDPurchOrderDetailCollObs = New ObservableCollection(Of TORDPurchOrderDetailType)
    Me.flxRemark = String.Empty
    Me.flxTag = String.Empty
  End Sub
End Class
''' <summary>
''' One purchase order line holds an article name, a comment, the ordered quantity, a purchase order
''' id, a line number and a distribution code.
''' </summary>
Public Class TORDPurchOrderDetailType
  Inherits WellaVan.GLBTypeBase

#Region " Private variables "
  Private pvflxArticleName As String
  Private pvflxComment As String
  Private pvflxQuantityOrdered As Decimal
  Private pvflxPurchaseOrderId As Long
  Private pvflxPurchaseOrderLine As Integer
  Private pvflxDistributionCode As String
#End Region

#Region " Properties "
  <XmlElement("ArticleName")> _
  Public Property flxArticleName() As String
    Get
      Return pvflxArticleName
    End Get
    Set(ByVal value As String)
      pvflxArticleName = value
      NotifyPropertyChanged("flxArticleName")
    End Set
  End Property
  <XmlElement("Comment")> _
  Public Property flxComment() As String
    Get
      Return pvflxComment
    End Get
    Set(ByVal value As String)
      pvflxComment = value
      NotifyPropertyChanged("flxComment")
    End Set
  End Property
  <XmlElement("QuantityOrdered")> _
  Public Property flxQuantityOrdered() As Decimal
    Get
      Return pvflxQuantityOrdered
    End Get
    Set(ByVal value As Decimal)
      pvflxQuantityOrdered = value
      NotifyPropertyChanged("flxQuantityOrdered")
    End Set
  End Property
  ''' <summary>
  ''' Each detail carries its own purchase order id and line number. The head class above has no
  ''' order id field from which these could be taken.
  ''' </summary>
  <XmlElement("PurchaseOrderId")> _
  Public Property flxPurchaseOrderId() As Long
    Get
      Return pvflxPurchaseOrderId
    End Get
    Set(ByVal value As Long)
      pvflxPurchaseOrderId = value
      NotifyPropertyChanged("flxPurchaseOrderId")
    End Set
  End Property
  <XmlElement("PurchaseOrderLine")> _
  Public Property flxPurchaseOrderLine() As Integer
    Get
      Return pvflxPurchaseOrderLine
    End Get
    Set(ByVal value As Integer)
      pvflxPurchaseOrderLine = value
      NotifyPropertyChanged("flxPurchaseOrderLine")
    End Set
  End Property
  <XmlElement("DistributionCode")> _
  Public Property flxDistributionCode() As String
    Get
      Return pvflxDistributionCode
    End Get
    Set(ByVal value As String)
      pvflxDistributionCode = value
      NotifyPropertyChanged("flxDistributionCode")
    End Set
  End Property

#End Region

  ''' <summary>
  ''' Resets the text fields to empty and the numbers to 0 through the setters, so each reset raises
  ''' a notification.
  ''' </summary>
  Public Overrides Sub Clear()
    Me.flxArticleName = String.Empty
    Me.flxComment = String.Empty
    Me.flxQuantityOrdered = 0
    Me.flxPurchaseOrderId = 0
    Me.flxPurchaseOrderLine = 0
  End Sub
End Class
''' <summary>
''' An order transfer pairs a relation identifier string with one order. This class has no XmlRoot,
''' so when it is serialized on its own, XmlSerializer uses the class name TORDOrderTransferType as
''' the root element.
''' </summary>
Public Class TORDOrderTransferType
  Inherits WellaVan.GLBTypeBase

#Region "private variables"
  Private pvRelUID As String
  Private pvOrder As TORDOrderType
#End Region

#Region "Properties"
  <XmlElement("RelUID")> _
  Public Property RelUID() As String
    Get
      Return pvRelUID
    End Get
    Set(ByVal value As String)
      pvRelUID = value
      NotifyPropertyChanged("RelUID")
    End Set
  End Property

  <XmlElement("Order")> _
  Public Property Order() As TORDOrderType
    Get
      Return pvOrder
    End Get
    Set(ByVal value As TORDOrderType)
      pvOrder = value
      NotifyPropertyChanged("Order")
    End Set
  End Property

#End Region

  ''' <summary>
  ''' As in the purchase order transfer, Clear sets RelUID to empty and swaps in a new order object
  ''' rather than clearing the old one.
  ''' </summary>
  Public Overrides Sub Clear()
    Me.RelUID = String.Empty
    Me.Order = New TORDOrderType
  End Sub
End Class
''' <summary>
''' An order head holds detail lines, properties, a delivery relation, several Long identifiers, a
''' state value, a creation date, a currency code, a remark and a 16-bit flag set.
''' </summary>
Public Class TORDOrderType
  Inherits WellaVan.GLBTypeBase

#Region "private variables"
  Private pvOrderId As Long
  Private pvOrderDetails As ObservableCollection(Of TORDOrderDetailType)
  Private pvProperties As ObservableCollection(Of TORDOrderPropertyType)
  Private pvDeliverRelation As TORDRelationType
  Private pvCategoryId As Long
  Private pvOriginalOrderId As Long
  Private pvUniqueId As Long
  Private pvTag As String
  Private pvTBL_ORDSTATE As Long
  Private pvCreatedDt As Date
  Private pvCurrencyCd As String
  Private pvRemark As String
  Private pvExternalOrderId As Long
  Private pvFlagSet1 As Int16
#End Region

#Region "Properties"
#Region " Minimal "
  ''' <CodeGenMetaData>
  ''' <ClassName>MAR_ORDERHEAD</ClassName>
  ''' <ColumnName>ORH_COMPANYID</ColumnName>
  ''' </CodeGenMetaData>
  <XmlElement("CategoryId")> _
  Public Property CategoryId() As Long
    Get
      Return pvCategoryId
    End Get
    Set(ByVal value As Long)
      pvCategoryId = value
      NotifyPropertyChanged("CategoryId")
    End Set
  End Property
#End Region

#Region " Maximal "
  <XmlElement("OrderId")> _
  Public Property OrderId() As Long
    Get
      Return pvOrderId
    End Get
    Set(ByVal value As Long)
      pvOrderId = value
      NotifyPropertyChanged("OrderId")
    End Set
  End Property

  ''' <summary>
  ''' Serialized as an OrderDetails wrapper with one OrderDetail element per line, and Properties
  ''' below follows the same pattern with Property items.
  ''' </summary>
  <XmlArray("OrderDetails")> _
  <XmlArrayItem("OrderDetail")> _
  Public Property OrderDetails() As ObservableCollection(Of TORDOrderDetailType)
    Get
      Return pvOrderDetails
    End Get
    Set(ByVal value As ObservableCollection(Of TORDOrderDetailType))
      pvOrderDetails = value
      NotifyPropertyChanged("OrderDetails")
    End Set
  End Property

  <XmlArray("Properties")> _
  <XmlArrayItem("Property")> _
  Public Property Properties() As ObservableCollection(Of TORDOrderPropertyType)
    Get
      Return pvProperties
    End Get
    Set(ByVal value As ObservableCollection(Of TORDOrderPropertyType))
      pvProperties = value
      NotifyPropertyChanged("Properties")
    End Set
  End Property

  ''' <summary>
  ''' DeliverRelation is a single nested object under its own element, not a collection.
  ''' </summary>
  <XmlElement("DeliverRelation")> _
  Public Property DeliverRelation() As TORDRelationType
    Get
      Return pvDeliverRelation
    End Get
    Set(ByVal value As TORDRelationType)
      pvDeliverRelation = value
      NotifyPropertyChanged("DeliverRelation")
    End Set
  End Property

  <XmlElement("OriginalOrderId")> _
  Public Property OriginalOrderId() As Long
    Get
      Return pvOriginalOrderId
    End Get
    Set(ByVal value As Long)
      pvOriginalOrderId = value
      NotifyPropertyChanged("OriginalOrderId")
    End Set
  End Property

  <XmlElement("UniqueId")> _
  Public Property UniqueId() As Long
    Get
      Return pvUniqueId
    End Get
    Set(ByVal value As Long)
      pvUniqueId = value
      NotifyPropertyChanged("UniqueId")
    End Set
  End Property

  <XmlElement("Tag")> _
  Public Property Tag() As String
    Get
      Return pvTag
    End Get
    Set(ByVal value As String)
      pvTag = value
      NotifyPropertyChanged("Tag")
    End Set
  End Property

  <XmlElement("TBL_ORDSTATE")> _
  Public Property TBL_ORDSTATE() As Long
    Get
      Return pvTBL_ORDSTATE
    End Get
    Set(ByVal value As Long)
      pvTBL_ORDSTATE = value
      NotifyPropertyChanged("TBL_ORDSTATE")
    End Set
  End Property

  <XmlElement("CreatedDt")> _
  Public Property CreatedDt() As Date
    Get
      Return pvCreatedDt
    End Get
    Set(ByVal value As Date)
      pvCreatedDt = value
      NotifyPropertyChanged("CreatedDt")
    End Set
  End Property

  <XmlElement("CurrencyCd")> _
  Public Property CurrencyCd() As String
    Get
      Return pvCurrencyCd
    End Get
    Set(ByVal value As String)
      pvCurrencyCd = value
      NotifyPropertyChanged("CurrencyCd")
    End Set
  End Property

  <XmlElement("Remark")> _
  Public Property Remark() As String
    Get
      Return pvRemark
    End Get
    Set(ByVal value As String)
      pvRemark = value
      NotifyPropertyChanged("Remark")
    End Set
  End Property

  <XmlElement("ExternalOrderId")> _
  Public Property ExternalOrderId() As Long
    Get
      Return pvExternalOrderId
    End Get
    Set(ByVal value As Long)
      pvExternalOrderId = value
      NotifyPropertyChanged("ExternalOrderId")
    End Set
  End Property

  ''' <summary>
  ''' Int16 limits FlagSet1 to the range -32768 through 32767. An XML value such as 40000 makes
  ''' deserialization fail rather than wrap around.
  ''' </summary>
  <XmlElement("FlagSet1")> _
  Public Property FlagSet1() As Int16
    Get
      Return pvFlagSet1
    End Get
    Set(ByVal value As Int16)
      pvFlagSet1 = value
      NotifyPropertyChanged("FlagSet1")
    End Set
  End Property
#End Region

#End Region

  ''' <summary>
  ''' Clear resets every field declared in this class: numbers to 0, text to empty, the date to
  ''' Date.MinValue, and both collections and the delivery relation to new instances. A cleared
  ''' order therefore serializes empty OrderDetails and Properties wrappers instead of leaving them
  ''' out.
  ''' </summary>
  Public Overrides Sub Clear()
    Me.OrderId = 0
    Me.OrderDetails = New ObservableCollection(Of TORDOrderDetailType)
    Me.Properties = New ObservableCollection(Of TORDOrderPropertyType)
    Me.DeliverRelation = New TORDRelationType
    Me.CategoryId = 0
    Me.OriginalOrderId = 0
    Me.UniqueId = 0
    Me.Tag = String.Empty
    Me.TBL_ORDSTATE = 0
    ' Date.MinValue is also the value an unassigned Date holds, so after Clear a creation date
    ' that was never set looks the same as a cleared one.
    Me.CreatedDt = Date.MinValue
    Me.CurrencyCd = String.Empty
    Me.Remark = String.Empty
    Me.ExternalOrderId = 0
    Me.FlagSet1 = 0
  End Sub
End Class

End Namespace
