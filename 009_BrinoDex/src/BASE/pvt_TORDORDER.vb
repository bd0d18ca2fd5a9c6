' Defines an order record and the list types that hold such records. Each type can copy itself and
' can turn itself into delimited text and back. A record writes its fields joined by "|@|" and
' reads them back by position. Each list joins its records' texts with "|#|". When reading, a list
' splits on "|#|" and hands each part to a fresh record's Deserialize, so a record's Serialize,
' Deserialize and DeepClone must agree on one field set. Several methods cast Me to an EXT type,
' so they succeed only when the instance is that type or derives from it.
Imports WellaVan

Namespace BASE

    ''' <summary>
    ''' Observable list of EXT.TORDORDEDExt items, built on the same pattern as the order lists
    ''' below. Per-item copying and text handling are delegated to the item's own DeepClone,
    ''' Serialize and Deserialize.
    ''' </summary>
    <Serializable()>
    Public Class TORDORDEDCollObsBase
        Inherits Collections.ObjectModel.ObservableCollection(Of EXT.TORDORDEDExt)

        Public Sub New()
        End Sub

        ''' <summary>
        ''' Builds a new EXT list holding the same item references, so a change made to an item
        ''' through either list shows in both; only adding or removing items stays separate. Each
        ''' Add on the observable copy raises its own CollectionChanged event.
        ''' </summary>
        Public Overridable Function ShallowClone() As Collections.ObjectModel.ObservableCollection(Of EXT.TORDORDEDExt)
            Dim tmp As New EXT.TORDORDEDCollObsExt
            For Each thisItem As EXT.TORDORDEDExt In Me
                tmp.Add(thisItem)
            Next
            Return tmp
        End Function

        ''' <summary>
        ''' Each slot in the new list holds the object that the item's own DeepClone returns, so the
        ''' new list's items are independent of this list's as far as that DeepClone copies.
        ''' </summary>
        Public Overridable Function DeepClone() As Collections.ObjectModel.ObservableCollection(Of EXT.TORDORDEDExt)
            Dim tmp As New EXT.TORDORDEDCollObsExt
            Dim tmpItem As EXT.TORDORDEDExt
            For Each thisItem As EXT.TORDORDEDExt In Me
                tmpItem = New EXT.TORDORDEDExt()
                tmpItem = thisItem.DeepClone()
                tmp.Add(tmpItem)
            Next
            Return tmp
        End Function

        ''' <summary>Class Collection to String</summary>
        Public Function Serialize() As String
            Dim strTmp As String = String.Empty
            Dim strFIN As String = String.Empty
            ' Example: two items whose texts are "A" and "B" build "A|#|B|#|", and the trim below
            ' leaves "A|#|B".
            For Each item As EXT.TORDORDEDExt In Me
                strTmp = item.Serialize()
                strFIN &= strTmp & "|#|"
            Next
            ' An empty list leaves strFIN empty, so this check keeps Remove from being given a
            ' negative index.
            If strFIN.Length > 3 Then  'remove the last delimiter '|#|'
                strFIN = strFIN.Remove(strFIN.Length - 3)
            End If
            Return strFIN
        End Function

        ''' <summary>String to Class Collection</summary>
        Public Function Deserialize(ByVal pString As String) As EXT.TORDORDEDCollObsExt
            ' Parsed records are appended, and items already in this list stay. An empty string
            ' yields no parts, so an empty list's text reads back as no records.
            Dim arrStrg() As String = If(String.IsNullOrEmpty(pString), New String() {}, Split(pString, "|#|"))
            Dim tmp As EXT.TORDORDEDExt

            ' Each part becomes its own new item. If a part's Deserialize throws, the items added
            ' before it remain in this list.
            For Each thisitem As String In arrStrg
                tmp = New EXT.TORDORDEDExt
                tmp.Deserialize(thisitem)
                Me.Add(tmp)
            Next
            ' The caller receives this same list rather than a copy, and the cast throws unless
            ' this object is an EXT.TORDORDEDCollObsExt.
            Return CType(Me, EXT.TORDORDEDCollObsExt)
        End Function
    End Class

    ''' <summary>
    ''' Order record with 22 properties. Each setter stores the value and then calls
    ''' NotifyPropertyChanged with the property's own name. The setters do not compare against the
    ''' old value, so every assignment is reported, including one that repeats the current value.
    ''' </summary>
    <Serializable()>
    Public Class TORDORDERBase
        Inherits GLBTypeBase

#Region " Constructors "

        ''' <summary>
        ''' Initializes a new instance of the  class. 
        ''' </summary>
        Public Sub New()

        End Sub

#End Region

#Region " Properties "

        ''' <summary>
        ''' Backing fields keep the .NET defaults until set: 0 for numbers, DateTime.MinValue for
        ''' the date and Nothing for strings. This differs from the String.Empty that Clear writes
        ''' into string fields.
        ''' </summary>
        Private pvCategoryId As Long
        Public Overridable Property fldCategoryId() As Long
            Get
                Return pvCategoryId
            End Get
            Set(value As Long)
                pvCategoryId = value
                NotifyPropertyChanged("fldCategoryId")
            End Set
        End Property

        Private pvOrderId As Long
        Public Overridable Property fldOrderId() As Long
            Get
                Return pvOrderId
            End Get
            Set(value As Long)
                pvOrderId = value
                NotifyPropertyChanged("fldOrderId")
            End Set
        End Property

        Private pvOriginalOrderId As Long
        Public Overridable Property fldOriginalOrderId() As Long
            Get
                Return pvOriginalOrderId
            End Get
            Set(value As Long)
                pvOriginalOrderId = value
                NotifyPropertyChanged("fldOriginalOrderId")
            End Set
        End Property

        Private pvUniqueId As Long
        Public Overridable Property fldUniqueId() As Long
            Get
                Return pvUniqueId
            End Get
            Set(value As Long)
                pvUniqueId = value
                NotifyPropertyChanged("fldUniqueId")
            End Set
        End Property

        ''' <summary>
        ''' A Nothing held here comes back as String.Empty after a Serialize and Deserialize round
        ''' trip, because Split yields an empty part for it.
        ''' </summary>
        Private pvTag As String
        Public Overridable Property fldTag() As String
            Get
                Return pvTag
            End Get
            Set(value As String)
                pvTag = value
                NotifyPropertyChanged("fldTag")
            End Set
        End Property

        Private pvTBL_ORDSTATE As Long
        Public Overridable Property fldTBL_ORDSTATE() As Long
            Get
                Return pvTBL_ORDSTATE
            End Get
            Set(value As Long)
                pvTBL_ORDSTATE = value
                NotifyPropertyChanged("fldTBL_ORDSTATE")
            End Set
        End Property

        ''' <summary>
        ''' Serialize writes this value with DateTime.ToString and Deserialize reads it with CDate,
        ''' and both use the current culture. Text written under one culture may fail or read
        ''' wrongly under another, and the default format keeps only whole seconds, so milliseconds
        ''' are lost on a round trip.
        ''' </summary>
        Private pvCreatedDt As DateTime
        Public Overridable Property fldCreatedDt() As DateTime
            Get
                Return pvCreatedDt
            End Get
            Set(value As DateTime)
                pvCreatedDt = value
                NotifyPropertyChanged("fldCreatedDt")
            End Set
        End Property

        Private pvCustRELPointerTable As String
        Public Overridable Property fldCustRELPointerTable() As String
            Get
                Return pvCustRELPointerTable
            End Get
            Set(value As String)
                pvCustRELPointerTable = value
                NotifyPropertyChanged("fldCustRELPointerTable")
            End Set
        End Property

        Private pvCustRELPointerCd As String
        Public Overridable Property fldCustRELPointerCd() As String
            Get
                Return pvCustRELPointerCd
            End Get
            Set(value As String)
                pvCustRELPointerCd = value
                NotifyPropertyChanged("fldCustRELPointerCd")
            End Set
        End Property

        Private pvCustRELPointerId As Long
        Public Overridable Property fldCustRELPointerId() As Long
            Get
                Return pvCustRELPointerId
            End Get
            Set(value As Long)
                pvCustRELPointerId = value
                NotifyPropertyChanged("fldCustRELPointerId")
            End Set
        End Property

        Private pvDelvRELPointerTable As String
        Public Overridable Property fldDelvRELPointerTable() As String
            Get
                Return pvDelvRELPointerTable
            End Get
            Set(value As String)
                pvDelvRELPointerTable = value
                NotifyPropertyChanged("fldDelvRELPointerTable")
            End Set
        End Property

        Private pvDelvRELPointerCd As String
        Public Overridable Property fldDelvRELPointerCd() As String
            Get
                Return pvDelvRELPointerCd
            End Get
            Set(value As String)
                pvDelvRELPointerCd = value
                NotifyPropertyChanged("fldDelvRELPointerCd")
            End Set
        End Property

        Private pvDelvRELPointerId As Long
        Public Overridable Property fldDelvRELPointerId() As Long
            Get
                Return pvDelvRELPointerId
            End Get
            Set(value As Long)
                pvDelvRELPointerId = value
                NotifyPropertyChanged("fldDelvRELPointerId")
            End Set
        End Property

        Private pvSupplRELPointerTable As String
        Public Overridable Property fldSupplRELPointerTable() As String
            Get
                Return pvSupplRELPointerTable
            End Get
            Set(value As String)
                pvSupplRELPointerTable = value
                NotifyPropertyChanged("fldSupplRELPointerTable")
            End Set
        End Property

        Private pvSupplRELPointerCd As String
        Public Overridable Property fldSupplRELPointerCd() As String
            Get
                Return pvSupplRELPointerCd
            End Get
            Set(value As String)
                pvSupplRELPointerCd = value
                NotifyPropertyChanged("fldSupplRELPointerCd")
            End Set
        End Property

        Private pvSupplRELPointerId As Long
        Public Overridable Property fldSupplRELPointerId() As Long
            Get
                Return pvSupplRELPointerId
            End Get
            Set(value As Long)
                pvSupplRELPointerId = value
                NotifyPropertyChanged("fldSupplRELPointerId")
            End Set
        End Property

        Private pvCurrencyCd As String
        Public Overridable Property fldCurrencyCd() As String
            Get
                Return pvCurrencyCd
            End Get
            Set(value As String)
                pvCurrencyCd = value
                NotifyPropertyChanged("fldCurrencyCd")
            End Set
        End Property

        Private pvRemark As String
        Public Overridable Property fldRemark() As String
            Get
                Return pvRemark
            End Get
            Set(value As String)
                pvRemark = value
                NotifyPropertyChanged("fldRemark")
            End Set
        End Property

        Private pvExternalOrderId As Long
        Public Overridable Property fldExternalOrderId() As Long
            Get
                Return pvExternalOrderId
            End Get
            Set(value As Long)
                pvExternalOrderId = value
                NotifyPropertyChanged("fldExternalOrderId")
            End Set
        End Property

        ''' <summary>
        ''' Read back with CShort, so text above 32767 or below -32768 raises an OverflowException.
        ''' </summary>
        Private pvFlagSet1 As Short
        Public Overridable Property fldFlagSet1() As Short
            Get
                Return pvFlagSet1
            End Get
            Set(value As Short)
                pvFlagSet1 = value
                NotifyPropertyChanged("fldFlagSet1")
            End Set
        End Property

        Private pvTag2 As String
        Public Overridable Property fldTag2() As String
            Get
                Return pvTag2
            End Get
            Set(value As String)
                pvTag2 = value
                NotifyPropertyChanged("fldTag2")
            End Set
        End Property

        Private pvDummy57 As String
        Public Overridable Property fldDummy57() As String
            Get
                Return pvDummy57
            End Get
            Set(value As String)
                pvDummy57 = value
                NotifyPropertyChanged("fldDummy57")
            End Set
        End Property

#End Region

#Region " Methods "

        ''' <summary>
        ''' Clear Values in Class
        ''' </summary>
        Public Overrides Sub Clear()
            ' Resets through the property setters rather than the backing fields, so a
            ' notification is raised for each property unless a subclass overrides its setter.
            ' Strings become String.Empty and the date becomes DateTime.MinValue.
            fldCategoryId = 0
            fldOrderId = 0
            fldOriginalOrderId = 0
            fldUniqueId = 0
            fldTag = String.Empty
            fldTBL_ORDSTATE = 0
            fldCreatedDt = DateTime.MinValue
            fldCustRELPointerTable = String.Empty
            fldCustRELPointerCd = String.Empty
            fldCustRELPointerId = 0
            fldDelvRELPointerTable = String.Empty
            fldDelvRELPointerCd = String.Empty
            fldDelvRELPointerId = 0
            fldSupplRELPointerTable = String.Empty
            fldSupplRELPointerCd = String.Empty
            fldSupplRELPointerId = 0
            fldCurrencyCd = String.Empty
            fldRemark = String.Empty
            fldExternalOrderId = 0
            fldFlagSet1 = 0
            fldTag2 = String.Empty
            fldDummy57 = String.Empty
        End Sub

        ''' <summary>
        ''' Shallow copy of current Object
        ''' </summary>
        Public Overridable Function ShallowClone() As EXT.TORDORDERExt
            ' MemberwiseClone copies every instance field, base class fields included, without
            ' running any setter, so the copy raises no notifications. The cast throws
            ' InvalidCastException unless this object is an EXT.TORDORDERExt.
            Return CType(MemberwiseClone(), EXT.TORDORDERExt)
        End Function

        ''' <summary>
        ''' Deep copy of current Object
        ''' </summary>
        Public Overridable Function DeepClone() As EXT.TORDORDERExt
            ' Builds a fresh EXT object and assigns each property through its setter, so the copy
            ' raises one notification per property on itself. Strings are shared between the two
            ' objects, which is harmless because .NET strings are immutable. A property added to
            ' the class has to be added here too, or the copy keeps its default.
            Dim tmp As New EXT.TORDORDERExt
            tmp.fldCategoryId = fldCategoryId
            tmp.fldOrderId = fldOrderId
            tmp.fldOriginalOrderId = fldOriginalOrderId
            tmp.fldUniqueId = fldUniqueId
            tmp.fldTag = fldTag
            tmp.fldTBL_ORDSTATE = fldTBL_ORDSTATE
            tmp.fldCreatedDt = fldCreatedDt
            tmp.fldCustRELPointerTable = fldCustRELPointerTable
            tmp.fldCustRELPointerCd = fldCustRELPointerCd
            tmp.fldCustRELPointerId = fldCustRELPointerId
            tmp.fldDelvRELPointerTable = fldDelvRELPointerTable
            tmp.fldDelvRELPointerCd = fldDelvRELPointerCd
            tmp.fldDelvRELPointerId = fldDelvRELPointerId
            tmp.fldSupplRELPointerTable = fldSupplRELPointerTable
            tmp.fldSupplRELPointerCd = fldSupplRELPointerCd
            tmp.fldSupplRELPointerId = fldSupplRELPointerId
            tmp.fldCurrencyCd = fldCurrencyCd
            tmp.fldRemark = fldRemark
            tmp.fldExternalOrderId = fldExternalOrderId
            tmp.fldFlagSet1 = fldFlagSet1
            tmp.fldTag2 = fldTag2
            tmp.fldDummy57 = fldDummy57
            Return tmp
        End Function

        ''' <summary>
        ''' Class to String
        ''' </summary>
        Public Overridable Function Serialize() As String
            ' Field order and count here must match the indexes in Deserialize. A String field
            ' holding Nothing is written as empty text. Text containing "|@|" shifts later fields,
            ' and text containing "|#|" splits the record inside a collection.
            Dim strTMP As String = String.Empty
            ' Example: CategoryId 5, OrderId 12, OriginalOrderId 0 and UniqueId 7 start the text
            ' as "5|@|12|@|0|@|7|@|". String fields follow as their raw text.
            strTMP &= fldCategoryId.ToString() & "|@|"
            strTMP &= fldOrderId.ToString() & "|@|"
            strTMP &= fldOriginalOrderId.ToString() & "|@|"
            strTMP &= fldUniqueId.ToString() & "|@|"
            strTMP &= fldTag & "|@|"
            strTMP &= fldTBL_ORDSTATE.ToString() & "|@|"
            strTMP &= fldCreatedDt.ToString() & "|@|"
            strTMP &= fldCustRELPointerTable & "|@|"
            strTMP &= fldCustRELPointerCd & "|@|"
            strTMP &= fldCustRELPointerId.ToString() & "|@|"
            strTMP &= fldDelvRELPointerTable & "|@|"
            strTMP &= fldDelvRELPointerCd & "|@|"
            strTMP &= fldDelvRELPointerId.ToString() & "|@|"
            strTMP &= fldSupplRELPointerTable & "|@|"
            strTMP &= fldSupplRELPointerCd & "|@|"
            strTMP &= fldSupplRELPointerId.ToString() & "|@|"
            strTMP &= fldCurrencyCd & "|@|"
            strTMP &= fldRemark & "|@|"
            strTMP &= fldExternalOrderId.ToString() & "|@|"
            strTMP &= fldFlagSet1.ToString() & "|@|"
            strTMP &= fldTag2 & "|@|"
            strTMP &= fldDummy57 & "|@|"
            ' Every field appends a trailing "|@|", so the text is always long enough for this
            ' Remove. It drops only the last delimiter, leaving 21 separators between 22 fields.
            strTMP = strTMP.Remove(strTMP.Length - 3)
            Return strTMP
        End Function

        ''' <summary>
        ''' String to Class
        ''' </summary>
        Public Overridable Function Deserialize(ByVal pString As String) As EXT.TORDORDERExt
            Dim strTMP() As String
            ' Split keeps empty parts, so a blank string field still takes its slot. Any parts
            ' past index 21 are ignored. A record with fewer than 22 parts throws
            ' IndexOutOfRangeException at the first missing index, after the earlier fields have
            ' already been overwritten.
            strTMP = Split(pString, "|@|")
            ' CLng throws InvalidCastException on empty or non-numeric text, so a numeric slot
            ' must never be blank in the input.
            fldCategoryId = CLng(strTMP(0))
            fldOrderId = CLng(strTMP(1))
            fldOriginalOrderId = CLng(strTMP(2))
            fldUniqueId = CLng(strTMP(3))
            fldTag = strTMP(4)
            fldTBL_ORDSTATE = CLng(strTMP(5))
            ' CDate parses with the current culture, so the text must have been written by
            ' Serialize under the same culture settings.
            fldCreatedDt = CDate(strTMP(6))
            fldCustRELPointerTable = strTMP(7)
            fldCustRELPointerCd = strTMP(8)
            fldCustRELPointerId = CLng(strTMP(9))
            fldDelvRELPointerTable = strTMP(10)
            fldDelvRELPointerCd = strTMP(11)
            fldDelvRELPointerId = CLng(strTMP(12))
            fldSupplRELPointerTable = strTMP(13)
            fldSupplRELPointerCd = strTMP(14)
            fldSupplRELPointerId = CLng(strTMP(15))
            fldCurrencyCd = strTMP(16)
            fldRemark = strTMP(17)
            fldExternalOrderId = CLng(strTMP(18))
            fldFlagSet1 = CShort(strTMP(19))
            fldTag2 = strTMP(20)
            fldDummy57 = strTMP(21)
            ' Fills this object in place and returns it rather than a new record. The cast throws
            ' unless the object is an EXT.TORDORDERExt.
            Return CType(Me, EXT.TORDORDERExt)
        End Function

#End Region

    End Class

    ''' <summary>
    ''' Plain list of order records with the same copy and text methods as the observable list
    ''' below. Adding items to this list raises no collection change events.
    ''' </summary>
    <Serializable()>
    Public Class TORDORDERCollBase
        Inherits Collections.ObjectModel.Collection(Of EXT.TORDORDERExt)

        Public Sub New()
        End Sub

        ''' <summary>
        ''' Copies references only, so both lists share the same record objects.
        ''' </summary>
        Public Overridable Function ShallowClone() As Collections.ObjectModel.Collection(Of EXT.TORDORDERExt)
            Dim tmp As New EXT.TORDORDERCollExt
            For Each thisItem As EXT.TORDORDERExt In Me
                tmp.Add(thisItem)
            Next
            Return tmp
        End Function

        ''' <summary>
        ''' Each record is copied through its DeepClone, so editing a copied record leaves the
        ''' original untouched.
        ''' </summary>
        Public Overridable Function DeepClone() As Collections.ObjectModel.Collection(Of EXT.TORDORDERExt)
            Dim tmp As New EXT.TORDORDERCollExt
            Dim tmpItem As EXT.TORDORDERExt
            For Each thisItem As EXT.TORDORDERExt In Me
                tmpItem = New EXT.TORDORDERExt()
                tmpItem = thisItem.DeepClone()
                tmp.Add(tmpItem)
            Next
            Return tmp
        End Function

        ''' <summary>Class Collection to String</summary>
        Public Function Serialize() As String
            Dim strTmp As String = String.Empty
            Dim strFIN As String = String.Empty
            ' Example: three records give "t1|#|t2|#|t3" after the trim, and a single record gives
            ' its own text unchanged.
            For Each item As EXT.TORDORDERExt In Me
                strTmp = item.Serialize()
                strFIN &= strTmp & "|#|"
            Next
            ' For an empty list strFIN stays empty and is returned as such; Deserialize maps that
            ' empty text back to no records.
            If strFIN.Length > 3 Then  'remove the last delimiter
                strFIN = strFIN.Remove(strFIN.Length - 3)
            End If
            Return strFIN
        End Function

        ''' <summary>String to Class Collection</summary>
        Public Function Deserialize(ByVal pString As String) As EXT.TORDORDERCollExt
            ' Records are appended to existing items. An empty string yields no parts, so an empty
            ' list's text reads back as no records.
            Dim arrStrg() As String = If(String.IsNullOrEmpty(pString), New String() {}, Split(pString, "|#|"))
            Dim tmp As EXT.TORDORDERExt

            ' Without the empty check above, Split would return one empty part, and the record's
            ' Deserialize would fail on its first CLng.
            For Each thisitem As String In arrStrg
                tmp = New EXT.TORDORDERExt
                tmp.Deserialize(thisitem)
                Me.Add(tmp)
            Next
            ' Returns this same list cast to its EXT type. The cast throws unless the instance is
            ' an EXT.TORDORDERCollExt.
            Return CType(Me, EXT.TORDORDERCollExt)
        End Function

    End Class

    ''' <summary>
    ''' Observable variant of the order list. Every Add raises CollectionChanged for that item,
    ''' whether it comes from a caller, ShallowClone, DeepClone or Deserialize.
    ''' </summary>
    <Serializable()>
    Public Class TORDORDERCollObsBase
        Inherits Collections.ObjectModel.ObservableCollection(Of EXT.TORDORDERExt)

        Public Sub New()
        End Sub

        ''' <summary>
        ''' The copy shares record objects with this list, and only its membership is separate.
        ''' </summary>
        Public Overridable Function ShallowClone() As Collections.ObjectModel.ObservableCollection(Of EXT.TORDORDERExt)
            Dim tmp As New EXT.TORDORDERCollObsExt
            For Each thisItem As EXT.TORDORDERExt In Me
                tmp.Add(thisItem)
            Next
            Return tmp
        End Function

        ''' <summary>
        ''' Gives independent records by way of each record's DeepClone, and raises one
        ''' CollectionChanged event on the new list per item added.
        ''' </summary>
        Public Overridable Function DeepClone() As Collections.ObjectModel.ObservableCollection(Of EXT.TORDORDERExt)
            Dim tmp As New EXT.TORDORDERCollObsExt
            Dim tmpItem As EXT.TORDORDERExt
            For Each thisItem As EXT.TORDORDERExt In Me
                tmpItem = New EXT.TORDORDERExt()
                tmpItem = thisItem.DeepClone()
                tmp.Add(tmpItem)
            Next
            Return tmp
        End Function

        ''' <summary>Class Collection to String</summary>
        Public Function Serialize() As String
            Dim strTmp As String = String.Empty
            Dim strFIN As String = String.Empty
            ' Same joining as the plain list: records are separated by "|#|", and the trailing
            ' separator is trimmed below.
            For Each item As EXT.TORDORDERExt In Me
                strTmp = item.Serialize()
                strFIN &= strTmp & "|#|"
            Next
            If strFIN.Length > 3 Then  'remove the last delimiter
                strFIN = strFIN.Remove(strFIN.Length - 3)
            End If
            Return strFIN
        End Function

        ''' <summary>String to Class Collection</summary>
        Public Function Deserialize(ByVal pString As String) As EXT.TORDORDERCollObsExt
            ' Records are appended to existing items. An empty string yields no parts, so an empty
            ' list's text reads back as no records.
            Dim arrStrg() As String = If(String.IsNullOrEmpty(pString), New String() {}, Split(pString, "|#|"))
            Dim tmp As EXT.TORDORDERExt

            ' A part that fails to parse throws here, and the records added before it stay in the
            ' list with their change events already raised.
            For Each thisitem As String In arrStrg
                tmp = New EXT.TORDORDERExt
                tmp.Deserialize(thisitem)
                Me.Add(tmp)
            Next
            ' The cast throws unless this instance is an EXT.TORDORDERCollObsExt.
            Return CType(Me, EXT.TORDORDERCollObsExt)
        End Function

    End Class

End Namespace
