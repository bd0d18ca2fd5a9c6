' Defines record types for resources, statistics, tags and tag types, with plain and observable
' collections of them. Each record keeps its values in private fields behind properties whose
' setters raise a change notification through the inherited base. Resource and statistic records
' convert to and from flat text, with fields joined by "|@|". Their collections join records with
' "|#|" and call each item's Serialize or Deserialize in turn. Records also copy to and from typed
' structures or late-bound objects. The clone and deserialize methods return the Ext subclasses by
' casting Me, so the casts throw unless they run on Ext instances.
Imports System.Collections.ObjectModel

Namespace BASE
#Region "Relations"
''' <summary>
''' Resource record of five values. Serialize, Deserialize, FillStruct, FillType, Clear and
''' DeepClone all handle them in the order Id, StateCd, Name, Description, Dummy200. A new value has
''' to be added to each of these methods at the same position.
''' </summary>
<Serializable()> Public Class TRELRESOUBase
    Inherits WellaVan.GLBTypeBase
#Region "Properties"
    Private pvId As Int64
    ''' <summary>
    ''' The setter stores the value and then notifies with the property name as a literal string.
    ''' Renaming a property means changing that string as well, or listeners keyed on the name stop
    ''' updating. The setter does not compare with the old value, so assigning the same value still
    ''' calls NotifyPropertyChanged.
    ''' </summary>
    Overridable Property fldId() As Int64
        Get
            Return pvId
        End Get
        Set(ByVal Value As Int64)
            pvId = Value
            MyBase.NotifyPropertyChanged("fldId")
        End Set
    End Property
    Private pvStateCd As String
    Overridable Property fldStateCd() As String
        Get
            Return pvStateCd
        End Get
        Set(ByVal Value As String)
            pvStateCd = Value
            MyBase.NotifyPropertyChanged("fldStateCd")
        End Set
    End Property
    Private pvName As String
    Overridable Property fldName() As String
        Get
            Return pvName
        End Get
        Set(ByVal Value As String)
            pvName = Value
            MyBase.NotifyPropertyChanged("fldName")
        End Set
    End Property
    Private pvDescription As String
    Overridable Property fldDescription() As String
        Get
            Return pvDescription
        End Get
        Set(ByVal Value As String)
            pvDescription = Value
            MyBase.NotifyPropertyChanged("fldDescription")
        End Set
    End Property
    Private pvDummy200 As String
    Overridable Property fldDummy200() As String
        Get
            Return pvDummy200
        End Get
        Set(ByVal Value As String)
            pvDummy200 = Value
            MyBase.NotifyPropertyChanged("fldDummy200")
        End Set
    End Property
#End Region
#Region "Primitive Methods"
    ''' <summary>
    ''' Strings are reset to String.Empty rather than Nothing. Each assignment goes through its
    ''' setter and raises a change notification.
    ''' </summary>
    Overrides Sub Clear()
        ' Id goes to 0, so a cleared record serializes as "0|@||@||@||@|".
        fldId = 0
        fldStateCd = String.Empty
        fldName = String.Empty
        fldDescription = String.Empty
        fldDummy200 = String.Empty
    End Sub
    ''' <summary>
    ''' MemberwiseClone copies every instance field, including those declared in the base class. The
    ''' DirectCast throws InvalidCastException when Me is a plain TRELRESOUBase rather than an
    ''' EXT.TRELResouExt.
    ''' </summary>
    Overridable Function ShallowClone() As EXT.TRELResouExt
        Return DirectCast(Me.MemberwiseClone(), EXT.TRELResouExt)
    End Function
#End Region
#Region "Ext Methods"
    ''' <summary>
    ''' Builds a fresh EXT.TRELResouExt and copies the five values through its setters, so the copy
    ''' raises its own change notifications before it is returned. Fields held only by the base
    ''' class stay at the new object's defaults, unlike in ShallowClone.
    ''' </summary>
    Overridable Function DeepClone() As EXT.TRELResouExt
        Dim _Obj As New EXT.TRELResouExt
        _Obj.fldId = Me.fldId
        _Obj.fldStateCd = Me.fldStateCd
        _Obj.fldName = Me.fldName
        _Obj.fldDescription = Me.fldDescription
        _Obj.fldDummy200 = Me.fldDummy200
        Return _Obj
    End Function
    ''' <summary>
    ''' Worked example: Id 7, StateCd "A", Name "X", with Description and Dummy200 empty, gives
    ''' "7|@|A|@|X|@||@|". A string field that is Nothing is written as an empty value.
    ''' </summary>
    Overridable Function Serialize() As String
        Dim _Sep As String = "|@|"
        Dim _String As String = String.Empty
        _String &= Me.fldId.ToString & _Sep
        _String &= Me.fldStateCd & _Sep
        _String &= Me.fldName & _Sep
        _String &= Me.fldDescription & _Sep
        ' Every field, the last included, is followed by the three-character separator. The Remove
        ' below drops the final one, and it cannot go negative because the string always holds at
        ' least five separators.
        _String &= Me.fldDummy200 & _Sep
        ' remove last separator
        _String = _String.Remove(_String.Length - 3)
        Return _String
    End Function
    ''' <summary>
    ''' Split uses the whole "|@|" string as the delimiter, and parts are read back by position in
    ''' the order Serialize wrote them. The round trip holds only when no field contains "|@|".
    ''' Input with fewer than five parts throws IndexOutOfRangeException part-way, with earlier
    ''' properties already set. Extra parts are ignored.
    ''' </summary>
    Overridable Function Deserialize(ByVal pString As String) As EXT.TRELResouExt
        Dim _Sep As String = "|@|"
        Dim _Flds() As String = Split(pString, _Sep)
        ' The part is converted to Int64 implicitly, so an empty or non-numeric part throws
        ' InvalidCastException. Example: "7|@|A|@|X|@||@|" splits into "7", "A", "X", "", "" and
        ' Id becomes 7.
        Me.fldId = _Flds(0)
        Me.fldStateCd = _Flds(1)
        Me.fldName = _Flds(2)
        Me.fldDescription = _Flds(3)
        Me.fldDummy200 = _Flds(4)
        Return Me
    End Function
    ''' <summary>
    ''' Copies the five values by name into a new STRUCT.TRELRESOUStruct. FillType reads one back,
    ''' so the pair moves a record to and from that form.
    ''' </summary>
    Function FillStruct() As STRUCT.TRELRESOUStruct
        Dim _Struct As New STRUCT.TRELRESOUStruct
        _Struct.fldId = Me.fldId
        _Struct.fldStateCd = Me.fldStateCd
        _Struct.fldName = Me.fldName
        _Struct.fldDescription = Me.fldDescription
        _Struct.fldDummy200 = Me.fldDummy200
        Return _Struct
    End Function
    ''' <summary>
    ''' Each assignment goes through a setter, so five change notifications fire even when the
    ''' values are unchanged.
    ''' </summary>
    Sub FillType(ByVal pTRELRESOUStruct As STRUCT.TRELRESOUStruct)
        Me.fldId = pTRELRESOUStruct.fldId
        Me.fldStateCd = pTRELRESOUStruct.fldStateCd
        Me.fldName = pTRELRESOUStruct.fldName
        Me.fldDescription = pTRELRESOUStruct.fldDescription
        Me.fldDummy200 = pTRELRESOUStruct.fldDummy200
    End Sub
    ''' <summary>
    ''' The parameter is Object, so member names are resolved at run time. A target lacking one of
    ''' these members throws MissingMemberException when that line is reached, after the earlier
    ''' members were already written.
    ''' </summary>
    Sub FillStructThrift(ByRef pTRELRESOUStruct As Object)
        pTRELRESOUStruct.fldId = Me.fldId
        pTRELRESOUStruct.fldStateCd = Me.fldStateCd
        pTRELRESOUStruct.fldName = Me.fldName
        pTRELRESOUStruct.fldDescription = Me.fldDescription
        pTRELRESOUStruct.fldDummy200 = Me.fldDummy200
    End Sub
    Sub FillTypeThrift(ByVal pTRELRESOUStruct As Object)
        ' Values read late-bound from the source are converted at run time to each property's
        ' type. A source member holding an incompatible value throws InvalidCastException.
        Me.fldId = pTRELRESOUStruct.fldId
        Me.fldStateCd = pTRELRESOUStruct.fldStateCd
        Me.fldName = pTRELRESOUStruct.fldName
        Me.fldDescription = pTRELRESOUStruct.fldDescription
        Me.fldDummy200 = pTRELRESOUStruct.fldDummy200
    End Sub
#End Region
End Class

''' <summary>
''' Plain collection of resource records. Its text form serializes each item with the item's own
''' Serialize and joins the results with "|#|".
''' </summary>
<Serializable()> Public Class TRELRESOUCollBase
    Inherits Collection(Of EXT.TRELResouExt)
    ''' <summary>
    ''' The clone is a new collection holding the same items. Adding or removing through either
    ''' does not show in the other.
    ''' </summary>
    Overridable Function ShallowClone() As Collection(Of EXT.TRELResouExt)
        Dim _ObjColl As New EXT.TRELResouCollExt
        For Each _Itm As EXT.TRELResouExt In Me
            _ObjColl.Add(_Itm)
        Next
        Return _ObjColl
    End Function
    ''' <summary>
    ''' Each item is replaced by its own DeepClone, so editing an item in the copy leaves the source
    ''' collection's items untouched. The result is built as EXT.TRELResouCollExt although it is
    ''' typed as the base collection.
    ''' </summary>
    Overridable Function DeepClone() As Collection(Of EXT.TRELResouExt)
        Dim _ObjColl As New EXT.TRELResouCollExt
        Dim _Obj As EXT.TRELResouExt
        For Each _Itm As EXT.TRELResouExt In Me
            _Obj = New EXT.TRELResouExt
            _Obj = _Itm.DeepClone
            _ObjColl.Add(_Obj)
        Next
        Return _ObjColl
    End Function
    ''' <summary>
    ''' Example: records "1|@|A|@|N|@|D|@|" and "2|@|B|@|M|@||@|" give
    ''' "1|@|A|@|N|@|D|@||#|2|@|B|@|M|@||@|". An empty collection gives an empty string.
    ''' </summary>
    Function Serialize() As String
        Dim _RecordSep As String = "|#|"
        Dim _Record As String = String.Empty
        Dim _RecordsString As String = String.Empty
        For Each _Itm As EXT.TRELResouExt In Me
            _Record = _Itm.Serialize
            _RecordsString &= _Record & _RecordSep
        Next
        ' Every record adds at least its Id and four separators, so only an empty collection fails
        ' this check. The check keeps Remove from being called with a count of minus three, which
        ' would throw.
        If _RecordsString.Length > 3 Then
            _RecordsString = _RecordsString.Remove(_RecordsString.Length - 3)
        End If
        Return _RecordsString
    End Function
    ''' <summary>
    ''' Appends to the items already held rather than replacing them. The empty string from an
    ''' empty collection's Serialize adds no items.
    ''' </summary>
    Function Deserialize(ByVal pString As String) As EXT.TRELResouCollExt
        ' Nothing is treated like the empty string. The cast throws InvalidCastException if this
        ' instance is not an EXT.TRELResouCollExt.
        If String.IsNullOrEmpty(pString) Then Return DirectCast(Me, EXT.TRELResouCollExt)
        Dim _RecordSep As String = "|#|"
        ' Each part becomes one item. If a record has too few fields, the item's Deserialize
        ' throws after the earlier records were already added to this collection.
        Dim _Records() As String = Split(pString, _RecordSep)
        Dim _Item As EXT.TRELResouExt
        For Each _Rcd As String In _Records
            _Item = New EXT.TRELResouExt
            _Item.Deserialize(_Rcd)
            MyBase.Add(_Item)
        Next
        Return DirectCast(Me, EXT.TRELResouCollExt)
    End Function
End Class

''' <summary>
''' Observable version of the resource collection. Each Add raises CollectionChanged, so clones and
''' deserializing notify once per item rather than once for the batch.
''' </summary>
<Serializable()> Public Class TRELRESOUCollObsBase
    Inherits ObservableCollection(Of EXT.TRELResouExt)
    ''' <summary>
    ''' As with the plain collection, the clone is a new collection holding the same items. It
    ''' starts with no subscribers.
    ''' </summary>
    Overridable Function ShallowClone() As ObservableCollection(Of EXT.TRELResouExt)
        Dim _ObjColl As New EXT.TRELResouCollObsExt
        For Each _Itm As EXT.TRELResouExt In Me
            _ObjColl.Add(_Itm)
        Next
        Return _ObjColl
    End Function
    ''' <summary>
    ''' Same item-by-item DeepClone as the plain collection. The copy is a separate observable list
    ''' of fresh records.
    ''' </summary>
    Overridable Function DeepClone() As ObservableCollection(Of EXT.TRELResouExt)
        Dim _ObjColl As New EXT.TRELResouCollObsExt
        Dim _Obj As EXT.TRELResouExt
        For Each _Itm As EXT.TRELResouExt In Me
            _Obj = New EXT.TRELResouExt
            _Obj = _Itm.DeepClone
            _ObjColl.Add(_Obj)
        Next
        Return _ObjColl
    End Function
    ''' <summary>
    ''' Produces the same text as the plain collection for the same items, so the two collection
    ''' types can read each other's output.
    ''' </summary>
    Function Serialize() As String
        Dim _RecordSep As String = "|#|"
        Dim _Record As String = String.Empty
        Dim _RecordsString As String = String.Empty
        For Each _Itm As EXT.TRELResouExt In Me
            _Record = _Itm.Serialize
            _RecordsString &= _Record & _RecordSep
        Next
        If _RecordsString.Length > 3 Then
            _RecordsString = _RecordsString.Remove(_RecordsString.Length - 3)
        End If
        Return _RecordsString
    End Function
    Function Deserialize(ByVal pString As String) As EXT.TRELResouCollObsExt
        If String.IsNullOrEmpty(pString) Then Return DirectCast(Me, EXT.TRELResouCollObsExt)
        Dim _RecordSep As String = "|#|"
        Dim _Records() As String = Split(pString, _RecordSep)
        Dim _Item As EXT.TRELResouExt
        For Each _Rcd As String In _Records
            _Item = New EXT.TRELResouExt
            _Item.Deserialize(_Rcd)
            ' Each MyBase.Add raises CollectionChanged on this list, so subscribers see one Add
            ' per record while the rest of the text is still being read.
            MyBase.Add(_Item)
        Next
        Return DirectCast(Me, EXT.TRELResouCollObsExt)
    End Function
End Class

''' <summary>
''' Statistic record of eight values. Serialize, Deserialize, Clear, DeepClone and the Fill methods
''' handle them in the order RelPointerTable, RelPointerCd, RelPointerId, Period, Type, Value,
''' FlagSet1, Dummy50.
''' </summary>
<Serializable()> Public Class TRELSTATSBase
    Inherits WellaVan.GLBTypeBase
#Region "Properties"

    Private pvRelPointerTable As String
    Overridable Property fldRelPointerTable() As String
        Get
            Return pvRelPointerTable
        End Get
        Set(ByVal Value As String)
            pvRelPointerTable = Value
            MyBase.NotifyPropertyChanged("fldRelPointerTable")
        End Set
    End Property

    Private pvRelPointerCd As String
    Overridable Property fldRelPointerCd() As String
        Get
            Return pvRelPointerCd
        End Get
        Set(ByVal Value As String)
            pvRelPointerCd = Value
            MyBase.NotifyPropertyChanged("fldRelPointerCd")
        End Set
    End Property

    Private pvRelPointerId As Int64
    Overridable Property fldRelPointerId() As Int64
        Get
            Return pvRelPointerId
        End Get
        Set(ByVal Value As Int64)
            pvRelPointerId = Value
            MyBase.NotifyPropertyChanged("fldRelPointerId")
        End Set
    End Property

    Private pvPeriod As String
    Overridable Property fldPeriod() As String
        Get
            Return pvPeriod
        End Get
        Set(ByVal Value As String)
            pvPeriod = Value
            MyBase.NotifyPropertyChanged("fldPeriod")
        End Set
    End Property

    Private pvType As Int32
    Overridable Property fldType() As Int32
        Get
            Return pvType
        End Get
        Set(ByVal Value As Int32)
            pvType = Value
            MyBase.NotifyPropertyChanged("fldType")
        End Set
    End Property

    Private pvValue As Decimal
    ''' <summary>
    ''' In the text form this Decimal is written with ToString and read back by implicit conversion
    ''' from String. A round trip holds only when both sides use the same number format for the
    ''' decimal separator.
    ''' </summary>
    Overridable Property fldValue() As Decimal
        Get
            Return pvValue
        End Get
        Set(ByVal Value As Decimal)
            pvValue = Value
            MyBase.NotifyPropertyChanged("fldValue")
        End Set
    End Property

    Private pvFlagSet1 As Int64
    Overridable Property fldFlagSet1() As Int64
        Get
            Return pvFlagSet1
        End Get
        Set(ByVal Value As Int64)
            pvFlagSet1 = Value
            MyBase.NotifyPropertyChanged("fldFlagSet1")
        End Set
    End Property

    Private pvDummy50 As String
    Overridable Property fldDummy50() As String
        Get
            Return pvDummy50
        End Get
        Set(ByVal Value As String)
            pvDummy50 = Value
            MyBase.NotifyPropertyChanged("fldDummy50")
        End Set
    End Property

#End Region
#Region "Primitive Methods"
    ''' <summary>
    ''' Numbers go to 0 and text to String.Empty, so a cleared record serializes as
    ''' "|@||@|0|@||@|0|@|0|@|0|@|".
    ''' </summary>
    Overrides Sub Clear()
        fldRelPointerTable = String.Empty
        fldRelPointerCd = String.Empty
        fldRelPointerId = 0
        fldPeriod = String.Empty
        fldType = 0
        fldValue = 0
        fldFlagSet1 = 0
        fldDummy50 = String.Empty
    End Sub
    ''' <summary>
    ''' The DirectCast throws InvalidCastException unless Me is an EXT.TRELSTATSExt.
    ''' </summary>
    Overridable Function ShallowClone() As EXT.TRELSTATSExt
        Return DirectCast(Me.MemberwiseClone(), EXT.TRELSTATSExt)
    End Function
#End Region
#Region "Ext Methods"
    ''' <summary>
    ''' Copies the eight values through the setters of a fresh EXT.TRELSTATSExt. State held only by
    ''' the base class is left at the new object's defaults.
    ''' </summary>
    Overridable Function DeepClone() As EXT.TRELSTATSExt
        Dim _Obj As New EXT.TRELSTATSExt
        _Obj.fldRelPointerTable = Me.fldRelPointerTable
        _Obj.fldRelPointerCd = Me.fldRelPointerCd
        _Obj.fldRelPointerId = Me.fldRelPointerId
        _Obj.fldPeriod = Me.fldPeriod
        _Obj.fldType = Me.fldType
        _Obj.fldValue = Me.fldValue
        _Obj.fldFlagSet1 = Me.fldFlagSet1
        _Obj.fldDummy50 = Me.fldDummy50
        Return _Obj
    End Function
    ''' <summary>
    ''' Example: Table "T", Cd "C", Id 3, Period "P", Type 1, Value 2.5, FlagSet1 4 and Dummy50
    ''' empty give "T|@|C|@|3|@|P|@|1|@|2.5|@|4|@|" under a culture that writes a dot as the decimal
    ''' separator.
    ''' </summary>
    Overridable Function Serialize() As String
        Dim _Sep As String = "|@|"
        Dim _String As String = String.Empty
        _String &= Me.fldRelPointerTable & _Sep
        _String &= Me.fldRelPointerCd & _Sep
        _String &= Me.fldRelPointerId.ToString & _Sep
        _String &= Me.fldPeriod & _Sep
        _String &= Me.fldType.ToString & _Sep
        _String &= Me.fldValue.ToString & _Sep
        _String &= Me.fldFlagSet1.ToString & _Sep
        _String &= Me.fldDummy50 & _Sep
        ' remove last separator
        _String = _String.Remove(_String.Length - 3)
        Return _String
    End Function
    ''' <summary>
    ''' Needs at least eight parts. Parts 2, 4, 5 and 6 are converted implicitly to Int64, Int32,
    ''' Decimal and Int64. A part that is not a number throws InvalidCastException, and a part 4
    ''' outside the Int32 range throws OverflowException, with earlier properties already set.
    ''' </summary>
    Overridable Function Deserialize(ByVal pString As String) As EXT.TRELSTATSExt
        Dim _Sep As String = "|@|"
        Dim _Flds() As String = Split(pString, _Sep)
        Me.fldRelPointerTable = _Flds(0)
        Me.fldRelPointerCd = _Flds(1)
        Me.fldRelPointerId = _Flds(2)
        Me.fldPeriod = _Flds(3)
        Me.fldType = _Flds(4)
        Me.fldValue = _Flds(5)
        Me.fldFlagSet1 = _Flds(6)
        Me.fldDummy50 = _Flds(7)
        Return Me
    End Function
    ''' <summary>
    ''' Works like the resource record's pair: FillStruct writes a new STRUCT.TRELSTATSStruct and
    ''' FillType reads one back.
    ''' </summary>
    Function FillStruct() As STRUCT.TRELSTATSStruct
        Dim _Struct As New STRUCT.TRELSTATSStruct
        _Struct.fldRelPointerTable = Me.fldRelPointerTable
        _Struct.fldRelPointerCd = Me.fldRelPointerCd
        _Struct.fldRelPointerId = Me.fldRelPointerId
        _Struct.fldPeriod = Me.fldPeriod
        _Struct.fldType = Me.fldType
        _Struct.fldValue = Me.fldValue
        _Struct.fldFlagSet1 = Me.fldFlagSet1
        _Struct.fldDummy50 = Me.fldDummy50
        Return _Struct
    End Function
    Sub FillType(ByVal pTRELSTATSStruct As STRUCT.TRELSTATSStruct)
        Me.fldRelPointerTable = pTRELSTATSStruct.fldRelPointerTable
        Me.fldRelPointerCd = pTRELSTATSStruct.fldRelPointerCd
        Me.fldRelPointerId = pTRELSTATSStruct.fldRelPointerId
        Me.fldPeriod = pTRELSTATSStruct.fldPeriod
        Me.fldType = pTRELSTATSStruct.fldType
        Me.fldValue = pTRELSTATSStruct.fldValue
        Me.fldFlagSet1 = pTRELSTATSStruct.fldFlagSet1
        Me.fldDummy50 = pTRELSTATSStruct.fldDummy50
    End Sub
    ''' <summary>
    ''' Late-bound like the resource version, so each of the eight member names must exist on the
    ''' target at run time.
    ''' </summary>
    Sub FillStructThrift(ByRef pTRELSTATSStruct As Object)
        pTRELSTATSStruct.fldRelPointerTable = Me.fldRelPointerTable
        pTRELSTATSStruct.fldRelPointerCd = Me.fldRelPointerCd
        pTRELSTATSStruct.fldRelPointerId = Me.fldRelPointerId
        pTRELSTATSStruct.fldPeriod = Me.fldPeriod
        pTRELSTATSStruct.fldType = Me.fldType
        pTRELSTATSStruct.fldValue = Me.fldValue
        pTRELSTATSStruct.fldFlagSet1 = Me.fldFlagSet1
        pTRELSTATSStruct.fldDummy50 = Me.fldDummy50
    End Sub
    Sub FillTypeThrift(ByVal pTRELSTATSStruct As Object)
        Me.fldRelPointerTable = pTRELSTATSStruct.fldRelPointerTable
        Me.fldRelPointerCd = pTRELSTATSStruct.fldRelPointerCd
        Me.fldRelPointerId = pTRELSTATSStruct.fldRelPointerId
        Me.fldPeriod = pTRELSTATSStruct.fldPeriod
        Me.fldType = pTRELSTATSStruct.fldType
        Me.fldValue = pTRELSTATSStruct.fldValue
        Me.fldFlagSet1 = pTRELSTATSStruct.fldFlagSet1
        Me.fldDummy50 = pTRELSTATSStruct.fldDummy50
    End Sub
#End Region
End Class

''' <summary>
''' Same behaviour as the resource collection: new list on ShallowClone, "|#|" between records,
''' and appending on Deserialize.
''' </summary>
<Serializable()> Public Class TRELSTATSCollBase
    Inherits Collection(Of EXT.TRELSTATSExt)
    Overridable Function ShallowClone() As Collection(Of EXT.TRELSTATSExt)
        Dim _ObjColl As New EXT.TRELSTATSCollExt
        For Each _Itm As EXT.TRELSTATSExt In Me
            _ObjColl.Add(_Itm)
        Next
        Return _ObjColl
    End Function
    ''' <summary>
    ''' Each item is replaced by its own DeepClone, so the copy holds fresh records.
    ''' </summary>
    Overridable Function DeepClone() As Collection(Of EXT.TRELSTATSExt)
        Dim _ObjColl As New EXT.TRELSTATSCollExt
        Dim _Obj As EXT.TRELSTATSExt
        For Each _Itm As EXT.TRELSTATSExt In Me
            _Obj = New EXT.TRELSTATSExt
            _Obj = _Itm.DeepClone
            _ObjColl.Add(_Obj)
        Next
        Return _ObjColl
    End Function
    Function Serialize() As String
        Dim _RecordSep As String = "|#|"
        Dim _Record As String = String.Empty
        Dim _RecordsString As String = String.Empty
        For Each _Itm As EXT.TRELSTATSExt In Me
            _Record = _Itm.Serialize
            _RecordsString &= _Record & _RecordSep
        Next
        ' Every statistic record contributes at least seven separators, so this check only skips
        ' the empty collection.
        If _RecordsString.Length > 3 Then
            _RecordsString = _RecordsString.Remove(_RecordsString.Length - 3)
        End If
        Return _RecordsString
    End Function
    Function Deserialize(ByVal pString As String) As EXT.TRELSTATSCollExt
        If String.IsNullOrEmpty(pString) Then Return DirectCast(Me, EXT.TRELSTATSCollExt)
        Dim _RecordSep As String = "|#|"
        ' Each part becomes one item. A record with fewer than eight fields throws after the
        ' earlier records were already added.
        Dim _Records() As String = Split(pString, _RecordSep)
        Dim _Item As EXT.TRELSTATSExt
        For Each _Rcd As String In _Records
            _Item = New EXT.TRELSTATSExt
            _Item.Deserialize(_Rcd)
            MyBase.Add(_Item)
        Next
        Return DirectCast(Me, EXT.TRELSTATSCollExt)
    End Function
End Class

''' <summary>
''' Same behaviour as the observable resource collection, including a clone without handlers on
''' ShallowClone.
''' </summary>
<Serializable()> Public Class TRELSTATSCollObsBase
    Inherits ObservableCollection(Of EXT.TRELSTATSExt)
    Overridable Function ShallowClone() As ObservableCollection(Of EXT.TRELSTATSExt)
        Dim _ObjColl As New EXT.TRELSTATSCollObsExt
        For Each _Itm As EXT.TRELSTATSExt In Me
            _ObjColl.Add(_Itm)
        Next
        Return _ObjColl
    End Function
    ''' <summary>
    ''' Each item is replaced by its own DeepClone, and the copy is a separate observable list.
    ''' </summary>
    Overridable Function DeepClone() As ObservableCollection(Of EXT.TRELSTATSExt)
        Dim _ObjColl As New EXT.TRELSTATSCollObsExt
        Dim _Obj As EXT.TRELSTATSExt
        For Each _Itm As EXT.TRELSTATSExt In Me
            _Obj = New EXT.TRELSTATSExt
            _Obj = _Itm.DeepClone
            _ObjColl.Add(_Obj)
        Next
        Return _ObjColl
    End Function
    Function Serialize() As String
        Dim _RecordSep As String = "|#|"
        Dim _Record As String = String.Empty
        Dim _RecordsString As String = String.Empty
        For Each _Itm As EXT.TRELSTATSExt In Me
            _Record = _Itm.Serialize
            _RecordsString &= _Record & _RecordSep
        Next
        If _RecordsString.Length > 3 Then
            _RecordsString = _RecordsString.Remove(_RecordsString.Length - 3)
        End If
        Return _RecordsString
    End Function
    Function Deserialize(ByVal pString As String) As EXT.TRELSTATSCollObsExt
        ' Null or empty input returns this collection unchanged. Otherwise each MyBase.Add below
        ' raises CollectionChanged once per record.
        If String.IsNullOrEmpty(pString) Then Return DirectCast(Me, EXT.TRELSTATSCollObsExt)
        Dim _RecordSep As String = "|#|"
        Dim _Records() As String = Split(pString, _RecordSep)
        Dim _Item As EXT.TRELSTATSExt
        For Each _Rcd As String In _Records
            _Item = New EXT.TRELSTATSExt
            _Item.Deserialize(_Rcd)
            MyBase.Add(_Item)
        Next
        Return DirectCast(Me, EXT.TRELSTATSCollObsExt)
    End Function
End Class
#End Region

''' <summary>
''' Tag record of ten values. Unlike the resource and statistic records, it has no text form,
''' DeepClone or Fill methods, only Clear and ShallowClone.
''' </summary>
<Serializable()> Public Class TRELTagBase
    Inherits WellaVan.GLBTypeBase
#Region "Properties"

    Private pvDomainUid As String
    Overridable Property fldDomainUid() As String
        Get
            Return pvDomainUid
        End Get
        Set(ByVal Value As String)
            pvDomainUid = Value
            MyBase.NotifyPropertyChanged("fldDomainUid")
        End Set
    End Property

    Private pvTagType As String
    Overridable Property fldTagType() As String
        Get
            Return pvTagType
        End Get
        Set(ByVal Value As String)
            pvTagType = Value
            MyBase.NotifyPropertyChanged("fldTagType")
        End Set
    End Property

    Private pvTagCode As String
    Overridable Property fldTagCode() As String
        Get
            Return pvTagCode
        End Get
        Set(ByVal Value As String)
            pvTagCode = Value
            MyBase.NotifyPropertyChanged("fldTagCode")
        End Set
    End Property

    Private pvPointerCd As String
    Overridable Property fldPointerCd() As String
        Get
            Return pvPointerCd
        End Get
        Set(ByVal Value As String)
            pvPointerCd = Value
            MyBase.NotifyPropertyChanged("fldPointerCd")
        End Set
    End Property

    Private pvPointerId As Int64
    Overridable Property fldPointerId() As Int64
        Get
            Return pvPointerId
        End Get
        Set(ByVal Value As Int64)
            pvPointerId = Value
            MyBase.NotifyPropertyChanged("fldPointerId")
        End Set
    End Property

    Private pvDomainPointerCd As String
    Overridable Property fldDomainPointerCd() As String
        Get
            Return pvDomainPointerCd
        End Get
        Set(ByVal Value As String)
            pvDomainPointerCd = Value
            MyBase.NotifyPropertyChanged("fldDomainPointerCd")
        End Set
    End Property

    Private pvDomainPointerId As Int64
    Overridable Property fldDomainPointerId() As Int64
        Get
            Return pvDomainPointerId
        End Get
        Set(ByVal Value As Int64)
            pvDomainPointerId = Value
            MyBase.NotifyPropertyChanged("fldDomainPointerId")
        End Set
    End Property

    Private pvTagStatecd As String
    Overridable Property fldTagStatecd() As String
        Get
            Return pvTagStatecd
        End Get
        Set(ByVal Value As String)
            pvTagStatecd = Value
            MyBase.NotifyPropertyChanged("fldTagStatecd")
        End Set
    End Property

    Private pvSystemIndicator As String
    Overridable Property fldSystemIndicator() As String
        Get
            Return pvSystemIndicator
        End Get
        Set(ByVal Value As String)
            pvSystemIndicator = Value
            MyBase.NotifyPropertyChanged("fldSystemIndicator")
        End Set
    End Property

    Private pvDummy200 As String
    Overridable Property fldDummy200() As String
        Get
            Return pvDummy200
        End Get
        Set(ByVal Value As String)
            pvDummy200 = Value
            MyBase.NotifyPropertyChanged("fldDummy200")
        End Set
    End Property

#End Region
#Region "Primitive Methods"
    ''' <summary>
    ''' Sets the two Int64 pointer ids to 0 and the eight strings to String.Empty, each through its
    ''' setter, so ten change notifications fire.
    ''' </summary>
    Overrides Sub Clear()
        fldDomainUid = String.Empty
        fldTagType = String.Empty
        fldTagCode = String.Empty
        fldPointerCd = String.Empty
        fldPointerId = 0
        fldDomainPointerCd = String.Empty
        fldDomainPointerId = 0
        fldTagStatecd = String.Empty
        fldSystemIndicator = String.Empty
        fldDummy200 = String.Empty
    End Sub
    ''' <summary>
    ''' The DirectCast throws InvalidCastException unless Me is an EXT.TRELTagExt.
    ''' </summary>
    Overridable Function ShallowClone() As EXT.TRELTagExt
        Return DirectCast(Me.MemberwiseClone(), EXT.TRELTagExt)
    End Function
#End Region
#Region "Ext Methods"

#End Region
End Class

''' <summary>
''' Holds only ShallowClone, which returns a new EXT.TRELTagCollExt with the same item references.
''' It is not marked Serializable, unlike the resource and statistic collections.
''' </summary>
Public Class TRELTagCollBase
    Inherits Collection(Of EXT.TRELTagExt)
    Overridable Function ShallowClone() As Collection(Of EXT.TRELTagExt)
        Dim _ObjColl As New EXT.TRELTagCollExt
        For Each _Itm As EXT.TRELTagExt In Me
            _ObjColl.Add(_Itm)
        Next
        Return _ObjColl
    End Function
End Class

''' <summary>
''' Not marked Serializable; ShallowClone gives a new list of the same items without the handlers,
''' as in the other observable collections.
''' </summary>
Public Class TRELTagCollObsBase
    Inherits ObservableCollection(Of EXT.TRELTagExt)
    Overridable Function ShallowClone() As ObservableCollection(Of EXT.TRELTagExt)
        ' Builds a TRELTagCollObsBase rather than an Ext subclass, so the result is of this base
        ' type even when Me is a subclass.
        Dim _ObjColl As New TRELTagCollObsBase
        For Each _Itm As EXT.TRELTagExt In Me
            _ObjColl.Add(_Itm)
        Next
        Return _ObjColl
    End Function
End Class

''' <summary>
''' Tag type record of four strings. Its properties are not Overridable, and besides Clear it has no
''' clone, text or Fill methods.
''' </summary>
Public Class TRELTagtyBase
    Inherits WellaVan.GLBTypeBase
#Region "Properties"
    Private pvDomainUid As String
    Property fldDomainUid() As String
        Get
            Return pvDomainUid
        End Get
        Set(ByVal Value As String)
            pvDomainUid = Value
            MyBase.NotifyPropertyChanged("fldDomainUid")
        End Set
    End Property
    Private pvTagType As String
    Property fldTagType() As String
        Get
            Return pvTagType
        End Get
        Set(ByVal Value As String)
            pvTagType = Value
            MyBase.NotifyPropertyChanged("fldTagType")
        End Set
    End Property
    Private pvTagCode As String
    Property fldTagCode() As String
        Get
            Return pvTagCode
        End Get
        Set(ByVal Value As String)
            pvTagCode = Value
            MyBase.NotifyPropertyChanged("fldTagCode")
        End Set
    End Property
    Private pvDummy200 As String
    Property fldDummy200() As String
        Get
            Return pvDummy200
        End Get
        Set(ByVal Value As String)
            pvDummy200 = Value
            MyBase.NotifyPropertyChanged("fldDummy200")
        End Set
    End Property

#End Region
#Region "Primitive Methods"
    ''' <summary>
    ''' Resets all four strings to String.Empty, with one change notification each.
    ''' </summary>
    Overrides Sub Clear()
        fldDomainUid = String.Empty
        fldTagType = String.Empty
        fldTagCode = String.Empty
        fldDummy200 = String.Empty
    End Sub
#End Region
#Region "Ext Methods"

#End Region
End Class
''' <summary>
''' Adds nothing to Collection(Of EXT.TRELTagtyExt): it has no clone or text conversion and no
''' Serializable attribute.
''' </summary>
Public Class TRELTagtyCollBase
    Inherits Collection(Of EXT.TRELTagtyExt)
End Class
End Namespace
