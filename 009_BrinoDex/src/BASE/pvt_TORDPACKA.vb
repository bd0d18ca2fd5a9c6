' Defines a record of eleven fields and two lists of that record, with copy and text round-trip
' methods built like those of the order record. The fields are four Long ids, a Short state, two
' Integer numbers, a pointer table name, and two Decimal amounts, plus a trailing string. A record
' writes its fields joined by "|@|" and reads them back by position. The lists join record texts
' with "|#|", split on it when reading, and delegate each item to the record's own DeepClone,
' Serialize and Deserialize. Methods that cast Me to an EXT type succeed only when the instance is
' that type.
Imports WellaVan

Namespace BASE

    ''' <summary>
    ''' Each of the 11 setters stores the value and then calls NotifyPropertyChanged with its own
    ''' property name. No setter checks whether the value actually changed.
    ''' </summary>
    <Serializable()>
    Public Class TORDPACKABase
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
        ''' Backing fields start at 0 or Nothing, while Clear sets the strings to String.Empty
        ''' instead.
        ''' </summary>
        Private pvId As Long
        Public Overridable Property fldId() As Long
            Get
                Return pvId
            End Get
            Set(value As Long)
                pvId = value
                NotifyPropertyChanged("fldId")
            End Set
        End Property

        ''' <summary>
        ''' Read back by CShort, so stored text outside -32768 to 32767 raises OverflowException.
        ''' </summary>
        Private pvState As Short
        Public Overridable Property fldState() As Short
            Get
                Return pvState
            End Get
            Set(value As Short)
                pvState = value
                NotifyPropertyChanged("fldState")
            End Set
        End Property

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

        ''' <summary>
        ''' Integer fields are read with CInt, so text beyond the Integer range overflows on read.
        ''' </summary>
        Private pvOrderLine As Integer
        Public Overridable Property fldOrderLine() As Integer
            Get
                Return pvOrderLine
            End Get
            Set(value As Integer)
                pvOrderLine = value
                NotifyPropertyChanged("fldOrderLine")
            End Set
        End Property

        Private pvSeqId As Integer
        Public Overridable Property fldSeqId() As Integer
            Get
                Return pvSeqId
            End Get
            Set(value As Integer)
                pvSeqId = value
                NotifyPropertyChanged("fldSeqId")
            End Set
        End Property

        Private pvPointerTable As String
        Public Overridable Property fldPointerTable() As String
            Get
                Return pvPointerTable
            End Get
            Set(value As String)
                pvPointerTable = value
                NotifyPropertyChanged("fldPointerTable")
            End Set
        End Property

        Private pvPointerId As Long
        Public Overridable Property fldPointerId() As Long
            Get
                Return pvPointerId
            End Get
            Set(value As Long)
                pvPointerId = value
                NotifyPropertyChanged("fldPointerId")
            End Set
        End Property

        ''' <summary>
        ''' Decimal keeps its scale through ToString and CDec, so 2.50 is written as "2.50" and read
        ''' back as 2.50. This holds when both sides use the same culture; a culture with a comma
        ''' decimal separator writes "2,50".
        ''' </summary>
        Private pvQuantity As Decimal
        Public Overridable Property fldQuantity() As Decimal
            Get
                Return pvQuantity
            End Get
            Set(value As Decimal)
                pvQuantity = value
                NotifyPropertyChanged("fldQuantity")
            End Set
        End Property

        Private pvDelivered As Decimal
        Public Overridable Property fldDelivered() As Decimal
            Get
                Return pvDelivered
            End Get
            Set(value As Decimal)
                pvDelivered = value
                NotifyPropertyChanged("fldDelivered")
            End Set
        End Property

        Private pvDummy_50 As String
        Public Overridable Property fldDummy_50() As String
            Get
                Return pvDummy_50
            End Get
            Set(value As String)
                pvDummy_50 = value
                NotifyPropertyChanged("fldDummy_50")
            End Set
        End Property

#End Region

#Region " Methods "

        ''' <summary>
        ''' Clear Values in Class
        ''' </summary>
        Public Overrides Sub Clear()
            ' Resets through the setters, so a notification fires for each property unless a
            ' subclass overrides a setter. Strings become String.Empty rather than Nothing.
            fldId = 0
            fldState = 0
            fldCategoryId = 0
            fldOrderId = 0
            fldOrderLine = 0
            fldSeqId = 0
            fldPointerTable = String.Empty
            fldPointerId = 0
            fldQuantity = 0
            fldDelivered = 0
            fldDummy_50 = String.Empty
        End Sub

        ''' <summary>
        ''' Shallow copy of current Object
        ''' </summary>
        Public Overridable Function ShallowClone() As EXT.TORDPACKAExt
            ' Copies all fields without running setters, so no notification is raised. The cast
            ' throws unless this object is an EXT.TORDPACKAExt.
            Return CType(MemberwiseClone(), EXT.TORDPACKAExt)
        End Function

        ''' <summary>
        ''' Deep copy of current Object
        ''' </summary>
        Public Overridable Function DeepClone() As EXT.TORDPACKAExt
            ' Copies through the setters into a fresh EXT object, so the copy raises its own
            ' notifications. A property added to the class must be added here or the copy keeps
            ' its default.
            Dim tmp As New EXT.TORDPACKAExt
            tmp.fldId = fldId
            tmp.fldState = fldState
            tmp.fldCategoryId = fldCategoryId
            tmp.fldOrderId = fldOrderId
            tmp.fldOrderLine = fldOrderLine
            tmp.fldSeqId = fldSeqId
            tmp.fldPointerTable = fldPointerTable
            tmp.fldPointerId = fldPointerId
            tmp.fldQuantity = fldQuantity
            tmp.fldDelivered = fldDelivered
            tmp.fldDummy_50 = fldDummy_50
            Return tmp
        End Function

        ''' <summary>
        ''' Class to String
        ''' </summary>
        Public Overridable Function Serialize() As String
            ' Field order and count must match the indexes in Deserialize. A Nothing string is
            ' written as empty text, and text containing "|@|" or "|#|" breaks the record when read
            ' back.
            Dim strTMP As String = String.Empty
            ' Example: Id 1, State 0, CategoryId 3, OrderId 40, OrderLine 2 and SeqId 1 open the
            ' text as "1|@|0|@|3|@|40|@|2|@|1|@|".
            strTMP &= fldId.ToString() & "|@|"
            strTMP &= fldState.ToString() & "|@|"
            strTMP &= fldCategoryId.ToString() & "|@|"
            strTMP &= fldOrderId.ToString() & "|@|"
            strTMP &= fldOrderLine.ToString() & "|@|"
            strTMP &= fldSeqId.ToString() & "|@|"
            strTMP &= fldPointerTable & "|@|"
            strTMP &= fldPointerId.ToString() & "|@|"
            ' Decimal text follows the current culture, which CDec in Deserialize must match.
            strTMP &= fldQuantity.ToString() & "|@|"
            strTMP &= fldDelivered.ToString() & "|@|"
            strTMP &= fldDummy_50 & "|@|"
            ' Each field adds a trailing "|@|", so this Remove always has room. It leaves 10
            ' separators between 11 fields.
            strTMP = strTMP.Remove(strTMP.Length - 3)
            Return strTMP
        End Function

        ''' <summary>
        ''' String to Class
        ''' </summary>
        Public Overridable Function Deserialize(ByVal pString As String) As EXT.TORDPACKAExt
            Dim strTMP() As String
            ' Split keeps empty parts. Fewer than 11 parts throws IndexOutOfRangeException after
            ' the earlier fields are already set, and extra parts are ignored.
            strTMP = Split(pString, "|@|")
            ' Numeric slots reject empty or non-numeric text with InvalidCastException.
            fldId = CLng(strTMP(0))
            fldState = CShort(strTMP(1))
            fldCategoryId = CLng(strTMP(2))
            fldOrderId = CLng(strTMP(3))
            fldOrderLine = CInt(strTMP(4))
            fldSeqId = CInt(strTMP(5))
            fldPointerTable = strTMP(6)
            fldPointerId = CLng(strTMP(7))
            ' CDec parses with the current culture, so "2.50" written under a culture that uses
            ' "," as separator may fail or read as a different number.
            fldQuantity = CDec(strTMP(8))
            fldDelivered = CDec(strTMP(9))
            fldDummy_50 = strTMP(10)
            ' Fills this object in place and returns it; the cast throws unless it is an
            ' EXT.TORDPACKAExt.
            Return CType(Me, EXT.TORDPACKAExt)
        End Function

#End Region

    End Class

    ''' <summary>
    ''' Plain list of these records with the same copy and text methods as the observable list
    ''' below, but without change events.
    ''' </summary>
    <Serializable()>
    Public Class TORDPACKACollBase
        Inherits Collections.ObjectModel.Collection(Of EXT.TORDPACKAExt)

        Public Sub New()
        End Sub

        ''' <summary>
        ''' The new list shares its record objects with this one.
        ''' </summary>
        Public Overridable Function ShallowClone() As Collections.ObjectModel.Collection(Of EXT.TORDPACKAExt)
            Dim tmp As New EXT.TORDPACKACollExt
            For Each thisItem As EXT.TORDPACKAExt In Me
                tmp.Add(thisItem)
            Next
            Return tmp
        End Function

        ''' <summary>
        ''' Records in the copy come from each record's DeepClone, so they can be edited without
        ''' affecting this list.
        ''' </summary>
        Public Overridable Function DeepClone() As Collections.ObjectModel.Collection(Of EXT.TORDPACKAExt)
            Dim tmp As New EXT.TORDPACKACollExt
            Dim tmpItem As EXT.TORDPACKAExt
            For Each thisItem As EXT.TORDPACKAExt In Me
                tmpItem = New EXT.TORDPACKAExt()
                tmpItem = thisItem.DeepClone()
                tmp.Add(tmpItem)
            Next
            Return tmp
        End Function

        ''' <summary>Class Collection to String</summary>
        Public Function Serialize() As String
            Dim strTmp As String = String.Empty
            Dim strFIN As String = String.Empty
            ' Example: records with texts "a" and "b" join to "a|#|b|#|", trimmed below to
            ' "a|#|b".
            For Each item As EXT.TORDPACKAExt In Me
                strTmp = item.Serialize()
                strFIN &= strTmp & "|#|"
            Next
            ' An empty list returns empty text, which Deserialize turns back into no records.
            If strFIN.Length > 3 Then  'remove the last delimiter
                strFIN = strFIN.Remove(strFIN.Length - 3)
            End If
            Return strFIN
        End Function

        ''' <summary>String to Class Collection</summary>
        Public Function Deserialize(ByVal pString As String) As EXT.TORDPACKACollExt
            ' Records are appended to existing items. An empty string yields no parts, so an empty
            ' list's text reads back as no records.
            Dim arrStrg() As String = If(String.IsNullOrEmpty(pString), New String() {}, Split(pString, "|#|"))
            Dim tmp As EXT.TORDPACKAExt

            ' Without the empty check above, Split would give one empty part, and that record's
            ' first CLng would throw.
            For Each thisitem As String In arrStrg
                tmp = New EXT.TORDPACKAExt
                tmp.Deserialize(thisitem)
                Me.Add(tmp)
            Next
            ' Returns this same list; the cast throws unless the instance is an
            ' EXT.TORDPACKACollExt.
            Return CType(Me, EXT.TORDPACKACollExt)
        End Function

    End Class

    ''' <summary>
    ''' Observable variant. Each Add, including those made by ShallowClone, DeepClone and
    ''' Deserialize, raises one CollectionChanged event.
    ''' </summary>
    <Serializable()>
    Public Class TORDPACKACollObsBase
        Inherits Collections.ObjectModel.ObservableCollection(Of EXT.TORDPACKAExt)

        Public Sub New()
        End Sub

        ''' <summary>
        ''' References are copied, so both lists point at the same records.
        ''' </summary>
        Public Overridable Function ShallowClone() As Collections.ObjectModel.ObservableCollection(Of EXT.TORDPACKAExt)
            Dim tmp As New EXT.TORDPACKACollObsExt
            For Each thisItem As EXT.TORDPACKAExt In Me
                tmp.Add(thisItem)
            Next
            Return tmp
        End Function

        ''' <summary>
        ''' Independent records come from each record's DeepClone.
        ''' </summary>
        Public Overridable Function DeepClone() As Collections.ObjectModel.ObservableCollection(Of EXT.TORDPACKAExt)
            Dim tmp As New EXT.TORDPACKACollObsExt
            Dim tmpItem As EXT.TORDPACKAExt
            For Each thisItem As EXT.TORDPACKAExt In Me
                tmpItem = New EXT.TORDPACKAExt()
                tmpItem = thisItem.DeepClone()
                tmp.Add(tmpItem)
            Next
            Return tmp
        End Function

        ''' <summary>Class Collection to String</summary>
        Public Function Serialize() As String
            Dim strTmp As String = String.Empty
            Dim strFIN As String = String.Empty
            ' Records are separated by "|#|", so no record's text may contain it.
            For Each item As EXT.TORDPACKAExt In Me
                strTmp = item.Serialize()
                strFIN &= strTmp & "|#|"
            Next
            If strFIN.Length > 3 Then  'remove the last delimiter
                strFIN = strFIN.Remove(strFIN.Length - 3)
            End If
            Return strFIN
        End Function

        ''' <summary>String to Class Collection</summary>
        Public Function Deserialize(ByVal pString As String) As EXT.TORDPACKACollObsExt
            ' Records are appended. An empty string yields no parts, so an empty list's text reads
            ' back as no records.
            Dim arrStrg() As String = If(String.IsNullOrEmpty(pString), New String() {}, Split(pString, "|#|"))
            Dim tmp As EXT.TORDPACKAExt

            ' A part that fails to parse throws, leaving the earlier records added and their
            ' events raised.
            For Each thisitem As String In arrStrg
                tmp = New EXT.TORDPACKAExt
                tmp.Deserialize(thisitem)
                Me.Add(tmp)
            Next
            ' The cast throws unless this instance is an EXT.TORDPACKACollObsExt.
            Return CType(Me, EXT.TORDPACKACollObsExt)
        End Function

    End Class

End Namespace
