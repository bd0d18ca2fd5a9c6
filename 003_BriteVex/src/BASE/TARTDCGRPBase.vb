' Holds one record of eight fields. Each setter raises a change notification through GLBTypeBase,
' and the class can copy the record and convert it to text or to struct objects. Serialize writes
' the fields in a fixed order joined by "|@|", and Deserialize reads them back by position.
' FillStruct, FillType and the two Thrift methods move the same eight fields to or from another
' object. Two collection classes, one plain and one observable, hold TARTDCGRPExt items: they join
' item texts with "|#|", split on it to rebuild the items, and clone either by sharing items or by
' each item's DeepClone.
Imports System.Collections.ObjectModel

Namespace BASE
  <Serializable()> _
  Public Class TARTDCGRPBase
    Inherits WellaVan.GLBTypeBase

    Private pvSupplierPointerTable As String

    Public Overridable Property fldSupplierPointerTable() As String
      Get
        Return pvSupplierPointerTable
      End Get

      Set(value As String)
        ' Every setter here stores the value and then notifies with its own property name. None
        ' checks for an unchanged value, so assigning the same value still raises a notification.
        pvSupplierPointerTable = value
        MyBase.NotifyPropertyChanged("fldSupplierPointerTable")
      End Set
    End Property

    Private pvSupplierPointerCd As String

    Public Overridable Property fldSupplierPointerCd() As String
      Get
        Return pvSupplierPointerCd
      End Get

      Set(value As String)
        pvSupplierPointerCd = value
        MyBase.NotifyPropertyChanged("fldSupplierPointerCd")
      End Set
    End Property

    Private pvSupplierPointerId As Long

    Public Overridable Property fldSupplierPointerId() As Long
      Get
        Return pvSupplierPointerId
      End Get

      Set(value As Long)
        pvSupplierPointerId = value
        MyBase.NotifyPropertyChanged("fldSupplierPointerId")
      End Set
    End Property

    Private pvDiscountGroup As String

    Public Overridable Property fldDiscountGroup() As String
      Get
        Return pvDiscountGroup
      End Get

      Set(value As String)
        pvDiscountGroup = value
        MyBase.NotifyPropertyChanged("fldDiscountGroup")
      End Set
    End Property

    Private pvDiscountValue As Decimal

    Public Overridable Property fldDiscountValue() As Decimal
      Get
        Return pvDiscountValue
      End Get

      Set(value As Decimal)
        pvDiscountValue = value
        MyBase.NotifyPropertyChanged("fldDiscountValue")
      End Set
    End Property

    Private pvStateCd As Short

    Public Overridable Property fldStateCd() As Short
      Get
        Return pvStateCd
      End Get

      Set(value As Short)
        pvStateCd = value
        MyBase.NotifyPropertyChanged("fldStateCd")
      End Set
    End Property

    Private pvFlagset As Short

    Public Overridable Property fldFlagset() As Short
      Get
        Return pvFlagset
      End Get

      Set(value As Short)
        pvFlagset = value
        MyBase.NotifyPropertyChanged("fldFlagset")
      End Set
    End Property

    Private pvDummy200 As String

    Public Overridable Property fldDummy200() As String
      Get
        Return pvDummy200
      End Get

      Set(value As String)
        pvDummy200 = value
        MyBase.NotifyPropertyChanged("fldDummy200")
      End Set
    End Property

    ''' <summary>
    ''' This goes through the setters, so each reset raises its own notification. Strings become
    ''' empty rather than Nothing.
    ''' </summary>
    Public Overrides Sub Clear()
      fldSupplierPointerTable = String.Empty
      fldSupplierPointerCd = String.Empty
      fldSupplierPointerId = 0
      fldDiscountGroup = String.Empty
      fldDiscountValue = 0.0D
      fldStateCd = 0
      fldFlagset = 0
      fldDummy200 = String.Empty
    End Sub

    Public Overridable Function ShallowClone() As BriteVex.EXT.TARTDCGRPExt
      ' MemberwiseClone copies every field, including those held by GLBTypeBase, into a new object
      ' of the same runtime type. DirectCast throws InvalidCastException if this instance is not a
      ' TARTDCGRPExt.
      Return DirectCast(MyBase.MemberwiseClone(), BriteVex.EXT.TARTDCGRPExt)
    End Function

    Public Overridable Function DeepClone() As BriteVex.EXT.TARTDCGRPExt
      ' The copy is built fresh and filled through its setters, so it raises its own
      ' notifications. Its GLBTypeBase state comes from its constructor, not from this object.
      Dim lvTARTDCGRPExt As BriteVex.EXT.TARTDCGRPExt = New BriteVex.EXT.TARTDCGRPExt()
      lvTARTDCGRPExt.fldSupplierPointerTable = fldSupplierPointerTable
      lvTARTDCGRPExt.fldSupplierPointerCd = fldSupplierPointerCd
      lvTARTDCGRPExt.fldSupplierPointerId = fldSupplierPointerId
      lvTARTDCGRPExt.fldDiscountGroup = fldDiscountGroup
      lvTARTDCGRPExt.fldDiscountValue = fldDiscountValue
      lvTARTDCGRPExt.fldStateCd = fldStateCd
      lvTARTDCGRPExt.fldFlagset = fldFlagset
      lvTARTDCGRPExt.fldDummy200 = fldDummy200
      Return lvTARTDCGRPExt
    End Function

    ''' <summary>
    ''' A string field that is Nothing is written as empty text. The field order here fixes the
    ''' part indices that Deserialize reads.
    ''' </summary>
    Public Overridable Function Serialize() As String
      Serialize = String.Empty
      Serialize += fldSupplierPointerTable & "|@|"
      Serialize += fldSupplierPointerCd & "|@|"
      Serialize += fldSupplierPointerId.ToString & "|@|"
      Serialize += fldDiscountGroup & "|@|"
      ' Numbers go through ToString with the current culture, and Deserialize parses them with
      ' CType under the current culture, so the text reads back the same only when both sides use
      ' matching culture settings.
      Serialize += fldDiscountValue.ToString & "|@|"
      Serialize += fldStateCd.ToString & "|@|"
      Serialize += fldFlagset.ToString & "|@|"
      Serialize += fldDummy200 & "|@|"
      ' A marker follows every field, so the last three characters are always a trailing "|@|".
      ' Values "T", "C", 5, "G", 3, 1, 0 and an empty last field give
      ' "T|@|C|@|5|@|G|@|3|@|1|@|0|@|", which splits into eight parts with an empty eighth.
      Serialize = Serialize.Remove(Serialize.Length - 3)
    End Function

    Public Overridable Function Deserialize(ByVal pString As String) As BriteVex.EXT.TARTDCGRPExt
      ' Expects the eight-part layout that Serialize writes. Fewer parts throw
      ' IndexOutOfRangeException and extra parts are ignored. An empty or non-numeric part at
      ' index 2, 4, 5 or 6 makes CType throw InvalidCastException, and fields already set by then
      ' stay changed.
      Dim lvStringSplitPpt As String() = Split(pString, "|@|")
      fldSupplierPointerTable = lvStringSplitPpt(0)
      fldSupplierPointerCd = lvStringSplitPpt(1)
      fldSupplierPointerId = CType(lvStringSplitPpt(2), Long)
      fldDiscountGroup = lvStringSplitPpt(3)
      fldDiscountValue = CType(lvStringSplitPpt(4), Decimal)
      fldStateCd = CType(lvStringSplitPpt(5), Short)
      fldFlagset = CType(lvStringSplitPpt(6), Short)
      fldDummy200 = lvStringSplitPpt(7)
      ' Returns this same object, not a copy. The cast throws if the instance is not a
      ' TARTDCGRPExt.
      Return DirectCast(Me, BriteVex.EXT.TARTDCGRPExt)
    End Function

    Public Function FillStruct() As BriteVex.STRUCT.TARTDCGRPStruct
      Dim lvTARTDCGRPStruct As BriteVex.STRUCT.TARTDCGRPStruct
      ' Copies the eight fields by name into a new struct object. Strings are passed as
      ' references, and .NET strings are immutable.
      lvTARTDCGRPStruct = New BriteVex.STRUCT.TARTDCGRPStruct With {.fldSupplierPointerTable = fldSupplierPointerTable, .fldSupplierPointerCd = fldSupplierPointerCd, .fldSupplierPointerId = fldSupplierPointerId, .fldDiscountGroup = fldDiscountGroup, .fldDiscountValue = fldDiscountValue, .fldStateCd = fldStateCd, .fldFlagset = fldFlagset, .fldDummy200 = fldDummy200}
      Return lvTARTDCGRPStruct
    End Function

    ''' <summary>
    ''' The reverse of FillStruct. Each assignment goes through a setter and raises a notification.
    ''' </summary>
    Public Sub FillType(ByVal pTARTDCGRPStruct As BriteVex.STRUCT.TARTDCGRPStruct)
      fldSupplierPointerTable = pTARTDCGRPStruct.fldSupplierPointerTable
      fldSupplierPointerCd = pTARTDCGRPStruct.fldSupplierPointerCd
      fldSupplierPointerId = pTARTDCGRPStruct.fldSupplierPointerId
      fldDiscountGroup = pTARTDCGRPStruct.fldDiscountGroup
      fldDiscountValue = pTARTDCGRPStruct.fldDiscountValue
      fldStateCd = pTARTDCGRPStruct.fldStateCd
      fldFlagset = pTARTDCGRPStruct.fldFlagset
      fldDummy200 = pTARTDCGRPStruct.fldDummy200
    End Sub

    Public Sub FillStructThrift(ByRef pTARTDCGRPStruct As Object)
      ' The parameter is typed Object, so each member access is late-bound and resolved by name at
      ' run time. It throws MissingMemberException if the target has no such property. ByRef lets
      ' the caller's variable take back the updated object, which matters when it holds a boxed
      ' value.
      pTARTDCGRPStruct.fldSupplierPointerTable = fldSupplierPointerTable
      pTARTDCGRPStruct.fldSupplierPointerCd = fldSupplierPointerCd
      pTARTDCGRPStruct.fldSupplierPointerId = fldSupplierPointerId
      pTARTDCGRPStruct.fldDiscountGroup = fldDiscountGroup
      pTARTDCGRPStruct.fldDiscountValue = fldDiscountValue
      pTARTDCGRPStruct.fldStateCd = fldStateCd
      pTARTDCGRPStruct.fldFlagset = fldFlagset
      pTARTDCGRPStruct.fldDummy200 = fldDummy200
    End Sub

    Public Sub FillTypeThrift(ByVal pTARTDCGRPStruct As Object)
      ' Reads the same eight names late-bound and converts each value to the property's type at
      ' run time, so a value that cannot convert throws here.
      fldSupplierPointerTable = pTARTDCGRPStruct.fldSupplierPointerTable
      fldSupplierPointerCd = pTARTDCGRPStruct.fldSupplierPointerCd
      fldSupplierPointerId = pTARTDCGRPStruct.fldSupplierPointerId
      fldDiscountGroup = pTARTDCGRPStruct.fldDiscountGroup
      fldDiscountValue = pTARTDCGRPStruct.fldDiscountValue
      fldStateCd = pTARTDCGRPStruct.fldStateCd
      fldFlagset = pTARTDCGRPStruct.fldFlagset
      fldDummy200 = pTARTDCGRPStruct.fldDummy200
    End Sub
  End Class

  <Serializable()> _
  Public Class TARTDCGRPCollBase
    Inherits Collection(Of BriteVex.EXT.TARTDCGRPExt)

    Public Overridable Function ShallowClone() As Collection(Of BriteVex.EXT.TARTDCGRPExt)
      Dim lvTARTDCGRPCollExt As New BriteVex.EXT.TARTDCGRPCollExt
      For Each lvTARTDCGRPExtEnum As BriteVex.EXT.TARTDCGRPExt In Me
        lvTARTDCGRPCollExt.Add(lvTARTDCGRPExtEnum)
      Next
      Return lvTARTDCGRPCollExt
    End Function

    Public Overridable Function DeepClone() As Collection(Of BriteVex.EXT.TARTDCGRPExt)
      Dim lvTARTDCGRPCollExt As BriteVex.EXT.TARTDCGRPCollExt = New BriteVex.EXT.TARTDCGRPCollExt()
      Dim lvTARTDCGRPExt As BriteVex.EXT.TARTDCGRPExt
      For Each lvTARTDCGRPExtEnum As BriteVex.EXT.TARTDCGRPExt In Me
        lvTARTDCGRPExt = New BriteVex.EXT.TARTDCGRPExt()
        ' Each item is copied by its own DeepClone, so the result shares no item with this
        ' collection.
        lvTARTDCGRPExt = lvTARTDCGRPExtEnum.DeepClone()
        lvTARTDCGRPCollExt.Add(lvTARTDCGRPExt)
      Next
      Return lvTARTDCGRPCollExt
    End Function

    Public Function Serialize() As String
      Serialize = String.Empty
      Dim lvSingleBOT As String = String.Empty
      For Each lvTARTDCGRPExt As BriteVex.EXT.TARTDCGRPExt In Me
        lvSingleBOT = lvTARTDCGRPExt.Serialize
        Serialize += lvSingleBOT & "|#|"
      Next
      ' Only the final marker is trimmed, and an empty collection gives an empty string.
      If Serialize.Length > 3 Then
        Serialize = Serialize.Remove(Serialize.Length - 3)
      End If
    End Function

    Public Function Deserialize(ByVal pString As String) As BriteVex.EXT.TARTDCGRPCollExt
      ' In VB, string equality treats Nothing as equal to an empty string, so either input returns
      ' this collection unchanged.
      If pString = String.Empty Then Return Me
      Dim lvStringSplitCln As String() = Split(pString, "|#|")
      Dim lvTARTDCGRPExt As BriteVex.EXT.TARTDCGRPExt
      Dim lvclnTARTDCGRPString As String
      For Each lvclnTARTDCGRPString In lvStringSplitCln
        lvTARTDCGRPExt = New BriteVex.EXT.TARTDCGRPExt()
        lvTARTDCGRPExt.Deserialize(lvclnTARTDCGRPString)
        ' Parsed items are added after existing ones instead of replacing them, so clear the
        ' collection first to load fresh data.
        MyBase.Add(lvTARTDCGRPExt)
      Next
      Return Me
    End Function
  End Class

  <Serializable()> _
  Public Class TARTDCGRPCollObsBase
    Inherits ObservableCollection(Of BriteVex.EXT.TARTDCGRPExt)

    Public Overridable Function ShallowClone() As ObservableCollection(Of BriteVex.EXT.TARTDCGRPExt)
      Dim lvTARTDCGRPCollObsExt As New BriteVex.EXT.TARTDCGRPCollObsExt
      For Each lvTARTDCGRPExtEnum As BriteVex.EXT.TARTDCGRPExt In Me
        lvTARTDCGRPCollObsExt.Add(lvTARTDCGRPExtEnum)
      Next
      Return lvTARTDCGRPCollObsExt
    End Function

    Public Overridable Function DeepClone() As ObservableCollection(Of BriteVex.EXT.TARTDCGRPExt)
      ' The result is a new TARTDCGRPCollObsExt, so handlers subscribed to this collection's
      ' events are not carried over.
      Dim lvTARTDCGRPCollObsExt As BriteVex.EXT.TARTDCGRPCollObsExt = New BriteVex.EXT.TARTDCGRPCollObsExt()
      Dim lvTARTDCGRPExt As BriteVex.EXT.TARTDCGRPExt
      For Each lvTARTDCGRPExtEnum As BriteVex.EXT.TARTDCGRPExt In Me
        lvTARTDCGRPExt = New BriteVex.EXT.TARTDCGRPExt()
        lvTARTDCGRPExt = lvTARTDCGRPExtEnum.DeepClone()
        lvTARTDCGRPCollObsExt.Add(lvTARTDCGRPExt)
      Next
      Return lvTARTDCGRPCollObsExt
    End Function

    Public Function Serialize() As String
      Serialize = String.Empty
      Dim lvSingleBOT As String = String.Empty
      For Each lvTARTDCGRPExt As BriteVex.EXT.TARTDCGRPExt In Me
        lvSingleBOT = lvTARTDCGRPExt.Serialize
        Serialize += lvSingleBOT & "|#|"
      Next
      If Serialize.Length > 3 Then
        Serialize = Serialize.Remove(Serialize.Length - 3)
      End If
    End Function

    Public Function Deserialize(ByVal pString As String) As BriteVex.EXT.TARTDCGRPCollObsExt
      If pString = String.Empty Then Return Me
      Dim lvStringSplitCln As String() = Split(pString, "|#|")
      Dim lvTARTDCGRPExt As BriteVex.EXT.TARTDCGRPExt
      Dim lvclnTARTDCGRPString As String
      For Each lvclnTARTDCGRPString In lvStringSplitCln
        lvTARTDCGRPExt = New BriteVex.EXT.TARTDCGRPExt()
        lvTARTDCGRPExt.Deserialize(lvclnTARTDCGRPString)
        ' MyBase.Add still goes through ObservableCollection's InsertItem, so each parsed item
        ' raises its own CollectionChanged event.
        MyBase.Add(lvTARTDCGRPExt)
      Next
      Return Me
    End Function
  End Class
End Namespace
