Imports BrinoDex.EXT
Imports BrinoDex.STRUCT

Namespace BASE
<Serializable()> _
Public Class TORDRANGEBase : Inherits WellaVan.GLBTypeBase
 ''' <summary>
 ''' These are private backing fields, reached from outside only through the properties, whose
 ''' setters raise change notification.
 ''' </summary>
 Dim pvTBL_ORDORDTY As Int64
 Dim pvStatus As Int16
 Dim pvMinOrderNr As Int64
 Dim pvMaxOrderNr As Int64
 Dim pvDummy20 As String
 ''' <summary>
 ''' Each setter assigns before NotifyPropertyChanged so listeners read the new value, and it
 ''' notifies even when the value is unchanged.
 ''' </summary>
 Public Overridable Property fldTBL_ORDORDTY() As Int64
  Get
   Return pvTBL_ORDORDTY
  End Get
  Set(value As Int64)
   pvTBL_ORDORDTY = value
			NotifyPropertyChanged("fldTBL_ORDORDTY")
  End Set
 End Property
 Public Overridable Property fldStatus() As Int16
  Get
   Return pvStatus
  End Get
  Set(value As Int16)
   pvStatus = value
			NotifyPropertyChanged("fldStatus")
  End Set
 End Property
 Public Overridable Property fldMinOrderNr() As Int64
  Get
   Return pvMinOrderNr
  End Get
  Set(value As Int64)
   pvMinOrderNr = value
			NotifyPropertyChanged("fldMinOrderNr")
  End Set
 End Property
 Public Overridable Property fldMaxOrderNr() As Int64
  Get
   Return pvMaxOrderNr
  End Get
  Set(value As Int64)
   pvMaxOrderNr = value
			NotifyPropertyChanged("fldMaxOrderNr")
  End Set
 End Property
 Public Overridable Property fldDummy20() As String
  Get
   Return pvDummy20
  End Get
  Set(value As String)
   pvDummy20 = value
			NotifyPropertyChanged("fldDummy20")
  End Set
 End Property
 ''' <summary>
 ''' Resets every field through its setter, which raises one notification per field. fldDummy20
 ''' becomes an empty string rather than Nothing.
 ''' </summary>
 Public Overrides Sub Clear()
  Me.fldTBL_ORDORDTY = 0
  Me.fldStatus = 0
  Me.fldMinOrderNr = 0
  Me.fldMaxOrderNr = 0
  Me.fldDummy20 = String.Empty
 End Sub
 ''' <summary>
 ''' MemberwiseClone makes a field-by-field copy. The cast fails with InvalidCastException if this
 ''' object is not a TORDRANGEExt.
 ''' </summary>
 Public Overridable Function ShallowClone() As TORDRANGEExt
  Return CType(Me.MemberwiseClone, TORDRANGEExt)
 End Function
 ''' <summary>
 ''' Every field is a value type or an immutable string, so the copy made through the properties is
 ''' independent of this one.
 ''' </summary>
 Public Overridable Function DeepClone() As TORDRANGEExt
  Dim TORDRANGETmp As New TORDRANGEExt
  TORDRANGETmp.fldTBL_ORDORDTY = Me.fldTBL_ORDORDTY
  TORDRANGETmp.fldStatus = Me.fldStatus
  TORDRANGETmp.fldMinOrderNr = Me.fldMinOrderNr
  TORDRANGETmp.fldMaxOrderNr = Me.fldMaxOrderNr
  TORDRANGETmp.fldDummy20 = Me.fldDummy20
  Return TORDRANGETmp
 End Function
 'SERIALIZEDESERIALIZE
 Public Overridable Function Serialize() As String
  ' Writes the five fields in a fixed order with "|@|" between them. Type 3, status 1, min 1000,
  ' max 1999 and dummy "X" give "3|@|1|@|1000|@|1999|@|X" once the trailing separator is removed.
  ' A Nothing fldDummy20 is written as an empty piece.
  Dim StringPadre As String = String.Empty
  StringPadre = StringPadre & Me.fldTBL_ORDORDTY.ToString & "|@|"
  StringPadre = StringPadre & Me.fldStatus.ToString & "|@|"
  StringPadre = StringPadre & Me.fldMinOrderNr.ToString & "|@|"
  StringPadre = StringPadre & Me.fldMaxOrderNr.ToString & "|@|"
  StringPadre = StringPadre & Me.fldDummy20 & "|@|"
  StringPadre = StringPadre.Remove(StringPadre.Length - 3)
  Return StringPadre
 End Function
 Public Overridable Function Deserialize(ByVal pString As String) As TORDRANGEExt
  ' Reads by position, so the order must match what Serialize writes. Fewer than five pieces
  ' throws IndexOutOfRangeException, and text that does not fit the target numeric type throws.
  ' Pieces past the fifth are ignored.
  Dim StringPadre() As String = Split(pString, "|@|")
  Me.fldTBL_ORDORDTY = CType(StringPadre(0), Int64)
  Me.fldStatus = CType(StringPadre(1), Int16)
  Me.fldMinOrderNr = CType(StringPadre(2), Int64)
  Me.fldMaxOrderNr = CType(StringPadre(3), Int64)
  Me.fldDummy20 = StringPadre(4)
  Return Me
 End Function
 ''' <summary>
 ''' FillStruct and FillType copy the same five fields to and from TORDRANGEStruct. FillType writes
 ''' through the setters and so raises a notification per field.
 ''' </summary>
 Public Function FillStruct() As TORDRANGEStruct
  Dim pTORDRANGEStruct As New TORDRANGEStruct
  pTORDRANGEStruct.fldTBL_ORDORDTY = Me.fldTBL_ORDORDTY
  pTORDRANGEStruct.fldStatus = Me.fldStatus
  pTORDRANGEStruct.fldMinOrderNr = Me.fldMinOrderNr
  pTORDRANGEStruct.fldMaxOrderNr = Me.fldMaxOrderNr
  pTORDRANGEStruct.fldDummy20 = Me.fldDummy20
  Return pTORDRANGEStruct
 End Function
 Public Sub FillType(ByVal pTORDRANGEStruct As TORDRANGEStruct)
  Me.fldTBL_ORDORDTY = pTORDRANGEStruct.fldTBL_ORDORDTY
  Me.fldStatus = pTORDRANGEStruct.fldStatus
  Me.fldMinOrderNr = pTORDRANGEStruct.fldMinOrderNr
  Me.fldMaxOrderNr = pTORDRANGEStruct.fldMaxOrderNr
  Me.fldDummy20 = pTORDRANGEStruct.fldDummy20
 End Sub
 ''' <summary>
 ''' The target is late bound, so it needs members named like these or a MissingMemberException is
 ''' thrown at run time. ByRef returns the updated value when a boxed structure is passed.
 ''' </summary>
 Public Sub FillStructThrift(ByRef pTORDRANGEStruct As Object)
  pTORDRANGEStruct.fldTBL_ORDORDTY = Me.fldTBL_ORDORDTY
  pTORDRANGEStruct.fldStatus = Me.fldStatus
  pTORDRANGEStruct.fldMinOrderNr = Me.fldMinOrderNr
  pTORDRANGEStruct.fldMaxOrderNr = Me.fldMaxOrderNr
  pTORDRANGEStruct.fldDummy20 = Me.fldDummy20
 End Sub
 ''' <summary>
 ''' Reads the same five members by late binding and converts each value to the property's type at
 ''' run time.
 ''' </summary>
 Public Sub FillTypeThrift(ByVal pTORDRANGEStruct As Object)
  Me.fldTBL_ORDORDTY = pTORDRANGEStruct.fldTBL_ORDORDTY
  Me.fldStatus = pTORDRANGEStruct.fldStatus
  Me.fldMinOrderNr = pTORDRANGEStruct.fldMinOrderNr
  Me.fldMaxOrderNr = pTORDRANGEStruct.fldMaxOrderNr
  Me.fldDummy20 = pTORDRANGEStruct.fldDummy20
 End Sub
End Class
End Namespace
