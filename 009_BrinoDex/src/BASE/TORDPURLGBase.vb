Imports BrinoDex.EXT
Imports BrinoDex.STRUCT

Namespace BASE
<Serializable()> _
Public Class TORDPURLGBase : Inherits WellaVan.GLBTypeBase
 ''' <summary>
 ''' These are private backing fields, so outside code reaches them only through the properties
 ''' below, whose setters raise change notification.
 ''' </summary>
 Dim pvPurchOrderCategoryId As Int64
 Dim pvPurchOrderId As Int64
 Dim pvPurchOrderLine As Int32
 Dim pvActionId As Int32
 Dim pvQuantity As Decimal
 Dim pvUserId As Int64
 Dim pvDATETIMEREG As System.DateTime
 Dim pvDUMMY_100 As String
 ''' <summary>
 ''' Every setter stores the value before it calls NotifyPropertyChanged, so a listener that reads
 ''' the property sees the new value. The notification is raised even when the value is unchanged.
 ''' </summary>
 Public Overridable Property fldPurchOrderCategoryId() As Int64
  Get
   Return pvPurchOrderCategoryId
  End Get
  Set(value As Int64)
   pvPurchOrderCategoryId = value
			NotifyPropertyChanged("fldPurchOrderCategoryId")
  End Set
 End Property
 Public Overridable Property fldPurchOrderId() As Int64
  Get
   Return pvPurchOrderId
  End Get
  Set(value As Int64)
   pvPurchOrderId = value
			NotifyPropertyChanged("fldPurchOrderId")
  End Set
 End Property
 Public Overridable Property fldPurchOrderLine() As Int32
  Get
   Return pvPurchOrderLine
  End Get
  Set(value As Int32)
   pvPurchOrderLine = value
			NotifyPropertyChanged("fldPurchOrderLine")
  End Set
 End Property
 Public Overridable Property fldActionId() As Int32
  Get
   Return pvActionId
  End Get
  Set(value As Int32)
   pvActionId = value
			NotifyPropertyChanged("fldActionId")
  End Set
 End Property
 Public Overridable Property fldQuantity() As Decimal
  Get
   Return pvQuantity
  End Get
  Set(value As Decimal)
   pvQuantity = value
			NotifyPropertyChanged("fldQuantity")
  End Set
 End Property
 Public Overridable Property fldUserId() As Int64
  Get
   Return pvUserId
  End Get
  Set(value As Int64)
   pvUserId = value
			NotifyPropertyChanged("fldUserId")
  End Set
 End Property
 Public Overridable Property fldDATETIMEREG() As System.DateTime
  Get
   Return pvDATETIMEREG
  End Get
  Set(value As System.DateTime)
   pvDATETIMEREG = value
			NotifyPropertyChanged("fldDATETIMEREG")
  End Set
 End Property
 Public Overridable Property fldDUMMY_100() As String
  Get
   Return pvDUMMY_100
  End Get
  Set(value As String)
   pvDUMMY_100 = value
			NotifyPropertyChanged("fldDUMMY_100")
  End Set
 End Property
 ''' <summary>
 ''' Resets through the properties, so each field raises its own notification. The date becomes
 ''' DateTime.MinValue, which is what Nothing means for a DateTime.
 ''' </summary>
 Public Overrides Sub Clear()
  Me.fldPurchOrderCategoryId = 0
  Me.fldPurchOrderId = 0
  Me.fldPurchOrderLine = 0
  Me.fldActionId = 0
  Me.fldQuantity = 0
  Me.fldUserId = 0
  Me.fldDATETIMEREG = CType(Nothing, System.DateTime)
  Me.fldDUMMY_100 = String.Empty
 End Sub
 ''' <summary>
 ''' MemberwiseClone copies every field, including those of the base type. The cast throws
 ''' InvalidCastException when this instance is not actually a TORDPURLGExt.
 ''' </summary>
 Public Overridable Function ShallowClone() As TORDPURLGExt
  Return CType(Me.MemberwiseClone, TORDPURLGExt)
 End Function
 ''' <summary>
 ''' All fields are value types or immutable strings, so copying them through the properties yields
 ''' a fully independent TORDPURLGExt.
 ''' </summary>
 Public Overridable Function DeepClone() As TORDPURLGExt
  Dim TORDPURLGTmp As New TORDPURLGExt
  TORDPURLGTmp.fldPurchOrderCategoryId = Me.fldPurchOrderCategoryId
  TORDPURLGTmp.fldPurchOrderId = Me.fldPurchOrderId
  TORDPURLGTmp.fldPurchOrderLine = Me.fldPurchOrderLine
  TORDPURLGTmp.fldActionId = Me.fldActionId
  TORDPURLGTmp.fldQuantity = Me.fldQuantity
  TORDPURLGTmp.fldUserId = Me.fldUserId
  TORDPURLGTmp.fldDATETIMEREG = Me.fldDATETIMEREG
  TORDPURLGTmp.fldDUMMY_100 = Me.fldDUMMY_100
  Return TORDPURLGTmp
 End Function
 'SERIALIZEDESERIALIZE
 Public Overridable Function Serialize() As String
  Dim StringPadre As String = String.Empty
  StringPadre = StringPadre & Me.fldPurchOrderCategoryId.ToString & "|@|"
  StringPadre = StringPadre & Me.fldPurchOrderId.ToString & "|@|"
  StringPadre = StringPadre & Me.fldPurchOrderLine.ToString & "|@|"
  StringPadre = StringPadre & Me.fldActionId.ToString & "|@|"
  StringPadre = StringPadre & Me.fldQuantity.ToString & "|@|"
  StringPadre = StringPadre & Me.fldUserId.ToString & "|@|"
  StringPadre = StringPadre & Me.fldDATETIMEREG.ToString & "|@|"
  ' A Nothing fldDUMMY_100 concatenates as an empty string, so Deserialize gives it back as
  ' String.Empty. Text containing "|@|" or "|#|" would be split apart when read back.
  StringPadre = StringPadre & Me.fldDUMMY_100 & "|@|"
  StringPadre = StringPadre.Remove(StringPadre.Length - 3)
  Return StringPadre
 End Function
 Public Overridable Function Deserialize(ByVal pString As String) As TORDPURLGExt
  ' Fields are read by position and must match the order Serialize writes. Fewer than eight pieces
  ' throws IndexOutOfRangeException, and text that does not convert throws InvalidCastException.
  ' Pieces past the eighth are ignored.
  Dim StringPadre() As String = Split(pString, "|@|")
  Me.fldPurchOrderCategoryId = CType(StringPadre(0), Int64)
  Me.fldPurchOrderId = CType(StringPadre(1), Int64)
  Me.fldPurchOrderLine = CType(StringPadre(2), Int32)
  Me.fldActionId = CType(StringPadre(3), Int32)
  Me.fldQuantity = CType(StringPadre(4), Decimal)
  Me.fldUserId = CType(StringPadre(5), Int64)
  Me.fldDATETIMEREG = CType(StringPadre(6), System.DateTime)
  Me.fldDUMMY_100 = StringPadre(7)
  Return Me
 End Function
 ''' <summary>
 ''' Copies every field into a new TORDPURLGStruct, in the same field set that FillType reads back.
 ''' </summary>
 Public Function FillStruct() As TORDPURLGStruct
  Dim pTORDPURLGStruct As New TORDPURLGStruct
  pTORDPURLGStruct.fldPurchOrderCategoryId = Me.fldPurchOrderCategoryId
  pTORDPURLGStruct.fldPurchOrderId = Me.fldPurchOrderId
  pTORDPURLGStruct.fldPurchOrderLine = Me.fldPurchOrderLine
  pTORDPURLGStruct.fldActionId = Me.fldActionId
  pTORDPURLGStruct.fldQuantity = Me.fldQuantity
  pTORDPURLGStruct.fldUserId = Me.fldUserId
  pTORDPURLGStruct.fldDATETIMEREG = Me.fldDATETIMEREG
  pTORDPURLGStruct.fldDUMMY_100 = Me.fldDUMMY_100
  Return pTORDPURLGStruct
 End Function
 ''' <summary>
 ''' Writes through the setters, so every field raises a notification even when the incoming value
 ''' matches the current one.
 ''' </summary>
 Public Sub FillType(ByVal pTORDPURLGStruct As TORDPURLGStruct)
  Me.fldPurchOrderCategoryId = pTORDPURLGStruct.fldPurchOrderCategoryId
  Me.fldPurchOrderId = pTORDPURLGStruct.fldPurchOrderId
  Me.fldPurchOrderLine = pTORDPURLGStruct.fldPurchOrderLine
  Me.fldActionId = pTORDPURLGStruct.fldActionId
  Me.fldQuantity = pTORDPURLGStruct.fldQuantity
  Me.fldUserId = pTORDPURLGStruct.fldUserId
  Me.fldDATETIMEREG = pTORDPURLGStruct.fldDATETIMEREG
  Me.fldDUMMY_100 = pTORDPURLGStruct.fldDUMMY_100
 End Sub
 ''' <summary>
 ''' The target is late bound, so it only needs members with these names, and a missing one throws
 ''' MissingMemberException at run time. ByRef lets the caller's variable receive the updated value
 ''' when a structure is passed in and boxed.
 ''' </summary>
 Public Sub FillStructThrift(ByRef pTORDPURLGStruct As Object)
  pTORDPURLGStruct.fldPurchOrderCategoryId = Me.fldPurchOrderCategoryId
  pTORDPURLGStruct.fldPurchOrderId = Me.fldPurchOrderId
  pTORDPURLGStruct.fldPurchOrderLine = Me.fldPurchOrderLine
  pTORDPURLGStruct.fldActionId = Me.fldActionId
  pTORDPURLGStruct.fldQuantity = Me.fldQuantity
  pTORDPURLGStruct.fldUserId = Me.fldUserId
  pTORDPURLGStruct.fldDATETIMEREG = Me.fldDATETIMEREG
  pTORDPURLGStruct.fldDUMMY_100 = Me.fldDUMMY_100
 End Sub
 ''' <summary>
 ''' Reads the source by late binding and converts each value to the property's type at run time.
 ''' Only reading is needed, so ByVal is enough.
 ''' </summary>
 Public Sub FillTypeThrift(ByVal pTORDPURLGStruct As Object)
  Me.fldPurchOrderCategoryId = pTORDPURLGStruct.fldPurchOrderCategoryId
  Me.fldPurchOrderId = pTORDPURLGStruct.fldPurchOrderId
  Me.fldPurchOrderLine = pTORDPURLGStruct.fldPurchOrderLine
  Me.fldActionId = pTORDPURLGStruct.fldActionId
  Me.fldQuantity = pTORDPURLGStruct.fldQuantity
  Me.fldUserId = pTORDPURLGStruct.fldUserId
  Me.fldDATETIMEREG = pTORDPURLGStruct.fldDATETIMEREG
  Me.fldDUMMY_100 = pTORDPURLGStruct.fldDUMMY_100
 End Sub
End Class
End Namespace
