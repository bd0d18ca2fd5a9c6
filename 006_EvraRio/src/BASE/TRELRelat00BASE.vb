' Holds one relation record of thirteen fields and moves it between forms: each property setter
' raises a change notification through the inherited NotifyPropertyChanged, Serialize and
' Deserialize turn the record into and out of a "|@|"-separated string, and FillStruct, FillType
' and their Thrift variants copy it to and from a struct. Two collection classes hold the EXT
' subtype, one plain and one observable. They clone lists either by sharing items or by copying
' them, and they join or split item strings with "|#|" by calling each item's Serialize or
' Deserialize. The casts to the EXT types only succeed when the running object is that subtype.
Namespace BASE

<Serializable()> _
Public Class TRELRELAT00Base
Inherits WellaVan.GLBTypeBase


        ''' <summary>
        ''' Backing field for fldId. Code that writes pvId directly changes the value without
        ''' raising any notification.
        ''' </summary>
        Private pvId As long
        ''' <summary>
        ''' Every property here follows this pattern. The setter stores the value and then always
        ''' notifies under the property's own name, even when the new value equals the old one,
        ''' because no comparison is made.
        ''' </summary>
        Public Overridable Property fldId() As long

            Get

                Return pvId

            End Get


        Set

        pvId = value

        NotifyPropertyChanged("fldId")

        End Set

        End Property
        Private pvParentId As long
        Public Overridable Property fldParentId() As long

            Get

                Return pvParentId

            End Get


        Set

        pvParentId = value

        NotifyPropertyChanged("fldParentId")

        End Set

        End Property
        Private pvPointerTable As string
        Public Overridable Property fldPointerTable() As string

            Get

                Return pvPointerTable

            End Get


        Set

        pvPointerTable = value

        NotifyPropertyChanged("fldPointerTable")

        End Set

        End Property
        Private pvPointerCd As string
        Public Overridable Property fldPointerCd() As string

            Get

                Return pvPointerCd

            End Get


        Set

        pvPointerCd = value

        NotifyPropertyChanged("fldPointerCd")

        End Set

        End Property
        Private pvPointerId As long
        Public Overridable Property fldPointerId() As long

            Get

                Return pvPointerId

            End Get


        Set

        pvPointerId = value

        NotifyPropertyChanged("fldPointerId")

        End Set

        End Property
        Private pvSortNr As long
        Public Overridable Property fldSortNr() As long

            Get

                Return pvSortNr

            End Get


        Set

        pvSortNr = value

        NotifyPropertyChanged("fldSortNr")

        End Set

        End Property
        Private pvDisplay1 As string
        Public Overridable Property fldDisplay1() As string

            Get

                Return pvDisplay1

            End Get


        Set

        pvDisplay1 = value

        NotifyPropertyChanged("fldDisplay1")

        End Set

        End Property
        Private pvDisplay2 As string
        Public Overridable Property fldDisplay2() As string

            Get

                Return pvDisplay2

            End Get


        Set

        pvDisplay2 = value

        NotifyPropertyChanged("fldDisplay2")

        End Set

        End Property
        Private pvDisplay3 As string
        Public Overridable Property fldDisplay3() As string

            Get

                Return pvDisplay3

            End Get


        Set

        pvDisplay3 = value

        NotifyPropertyChanged("fldDisplay3")

        End Set

        End Property
        Private pvDisplay4 As string
        Public Overridable Property fldDisplay4() As string

            Get

                Return pvDisplay4

            End Get


        Set

        pvDisplay4 = value

        NotifyPropertyChanged("fldDisplay4")

        End Set

        End Property
        Private pvDisplay5 As string
        Public Overridable Property fldDisplay5() As string

            Get

                Return pvDisplay5

            End Get


        Set

        pvDisplay5 = value

        NotifyPropertyChanged("fldDisplay5")

        End Set

        End Property
        Private pvSystemIndicator As string
        Public Overridable Property fldSystemIndicator() As string

            Get

                Return pvSystemIndicator

            End Get


        Set

        pvSystemIndicator = value

        NotifyPropertyChanged("fldSystemIndicator")

        End Set

        End Property
        Private pvDummy20 As string
        Public Overridable Property fldDummy20() As string

            Get

                Return pvDummy20

            End Get


        Set

        pvDummy20 = value

        NotifyPropertyChanged("fldDummy20")

        End Set

        End Property

        ''' <summary>
        ''' Goes through the properties, so each reset raises a notification. Strings become
        ''' String.Empty rather than Nothing.
        ''' </summary>
        Public Overrides Sub Clear()
            fldId = 0
            fldParentId = 0
            fldPointerTable = String.Empty
            fldPointerCd = String.Empty
            fldPointerId = 0
            fldSortNr = 0
            fldDisplay1 = String.Empty
            fldDisplay2 = String.Empty
            fldDisplay3 = String.Empty
            fldDisplay4 = String.Empty
            fldDisplay5 = String.Empty
            fldSystemIndicator = String.Empty
            fldDummy20 = String.Empty
            
        End Sub

        ''' <summary>
        ''' MemberwiseClone copies every field of this object, including fields declared in base
        ''' classes, and keeps the runtime type. The CType succeeds only when this instance is a
        ''' TRELRelat00Ext or derives from it; otherwise it throws InvalidCastException. The copy
        ''' raises no notifications.
        ''' </summary>
        Public Overridable Function ShallowClone() As EvraRio.EXT.TRELRelat00Ext
           Return CType(Me.MemberwiseClone(), EvraRio.EXT.TRELRelat00Ext)
        End Function
    
        ''' <summary>
        ''' Builds a fresh TRELRelat00Ext and copies the thirteen properties through their setters,
        ''' so the new object raises its own notifications. Only these fields carry over. Because
        ''' the object is constructed rather than cast, this works whatever the runtime type of the
        ''' source is.
        ''' </summary>
        Public Overridable Function DeepClone() As EvraRio.EXT.TRELRelat00Ext
            Dim lvType = New EvraRio.EXT.TRELRelat00Ext
            
            lvType.fldId = fldId
            lvType.fldParentId = fldParentId
            lvType.fldPointerTable = fldPointerTable
            lvType.fldPointerCd = fldPointerCd
            lvType.fldPointerId = fldPointerId
            lvType.fldSortNr = fldSortNr
            lvType.fldDisplay1 = fldDisplay1
            lvType.fldDisplay2 = fldDisplay2
            lvType.fldDisplay3 = fldDisplay3
            lvType.fldDisplay4 = fldDisplay4
            lvType.fldDisplay5 = fldDisplay5
            lvType.fldSystemIndicator = fldSystemIndicator
            lvType.fldDummy20 = fldDummy20
            
            Return lvType
        End Function

        ''' <summary>
        ''' Writes the 13 fields in a fixed order, separated by "|@|". That order is the format
        ''' Deserialize reads by index. A Nothing string field is written as empty, and no value may
        ''' contain "|@|" or "|#|", or the fields shift on reading.
        ''' </summary>
        Public Overridable Function Serialize() As string
            Dim lvString As String
            lvString = String.Empty

            ' Worked example: Id 5, ParentId 2, PointerId 0, SortNr 1 and all strings empty give
            ' "5|@|2|@||@||@|0|@|1|@|" followed by seven more "|@|" markers, which is thirteen
            ' markers in all before trimming.
            lvString = lvString & (fldId.ToString) & "|@|"
            lvString = lvString & (fldParentId.ToString) & "|@|"
            lvString = lvString & (fldPointerTable) & "|@|"
            lvString = lvString & (fldPointerCd) & "|@|"
            lvString = lvString & (fldPointerId.ToString) & "|@|"
            lvString = lvString & (fldSortNr.ToString) & "|@|"
            lvString = lvString & (fldDisplay1) & "|@|"
            lvString = lvString & (fldDisplay2) & "|@|"
            lvString = lvString & (fldDisplay3) & "|@|"
            lvString = lvString & (fldDisplay4) & "|@|"
            lvString = lvString & (fldDisplay5) & "|@|"
            lvString = lvString & (fldSystemIndicator) & "|@|"
            lvString = lvString & (fldDummy20) & "|@|"

            ' Drops the final "|@|", leaving 12 separators for 13 fields. The string is at least
            ' 39 characters long at this point, so Remove never gets a negative index.
            lvString = lvString.Remove(lvString.Length - 3)

            Return lvString
           
        End Function

        Public Overridable Function Deserialize(pString as String) As EvraRio.EXT.TRELRelat00Ext
            Dim lvPO() As String

            ' VB Split keeps empty pieces, so empty text fields come back as String.Empty. A field
            ' that was Nothing when written therefore returns as empty, not Nothing.
            lvPO = Split(pString, "|@|")
            ' CLng throws on an empty or non-numeric piece, and fewer than 13 pieces cause
            ' IndexOutOfRangeException. Fields assigned before the failure keep their new values,
            ' so a failed call leaves this object partly overwritten. Pieces past index 12 are
            ' ignored.
            fldId = CLng(lvPO(0))
            fldParentId = CLng(lvPO(1))
            fldPointerTable = lvPO(2)
            fldPointerCd = lvPO(3)
            fldPointerId = CLng(lvPO(4))
            fldSortNr = CLng(lvPO(5))
            fldDisplay1 = lvPO(6)
            fldDisplay2 = lvPO(7)
            fldDisplay3 = lvPO(8)
            fldDisplay4 = lvPO(9)
            fldDisplay5 = lvPO(10)
            fldSystemIndicator = lvPO(11)
            fldDummy20 = lvPO(12)

            ' Fills this instance in place rather than building a new one. The cast needs the
            ' runtime type to be TRELRelat00Ext.
            Return CType(Me, EvraRio.EXT.TRELRelat00Ext)
        End Function

        ''' <summary>
        ''' Copies the fields into a new STRUCT.TRELRELAT00Struct. FillType below does the reverse
        ''' through the setters, which raises one notification per field.
        ''' </summary>
        Public Function FillStruct() As EvraRio.STRUCT.TRELRELAT00Struct
            Dim lvTRELRELAT00Struct As New EvraRio.STRUCT.TRELRELAT00Struct
            lvTRELRELAT00Struct.fldId = fldId
            lvTRELRELAT00Struct.fldParentId = fldParentId
            lvTRELRELAT00Struct.fldPointerTable = fldPointerTable
            lvTRELRELAT00Struct.fldPointerCd = fldPointerCd
            lvTRELRELAT00Struct.fldPointerId = fldPointerId
            lvTRELRELAT00Struct.fldSortNr = fldSortNr
            lvTRELRELAT00Struct.fldDisplay1 = fldDisplay1
            lvTRELRELAT00Struct.fldDisplay2 = fldDisplay2
            lvTRELRELAT00Struct.fldDisplay3 = fldDisplay3
            lvTRELRELAT00Struct.fldDisplay4 = fldDisplay4
            lvTRELRELAT00Struct.fldDisplay5 = fldDisplay5
            lvTRELRELAT00Struct.fldSystemIndicator = fldSystemIndicator
            lvTRELRELAT00Struct.fldDummy20 = fldDummy20
            Return lvTRELRELAT00Struct
        End Function

        Public Sub FillType(pTRELRELAT00Struct As EvraRio.STRUCT.TRELRELAT00Struct)
            fldId = pTRELRELAT00Struct.fldId
            fldParentId = pTRELRELAT00Struct.fldParentId
            fldPointerTable = pTRELRELAT00Struct.fldPointerTable
            fldPointerCd = pTRELRELAT00Struct.fldPointerCd
            fldPointerId = pTRELRELAT00Struct.fldPointerId
            fldSortNr = pTRELRELAT00Struct.fldSortNr
            fldDisplay1 = pTRELRELAT00Struct.fldDisplay1
            fldDisplay2 = pTRELRELAT00Struct.fldDisplay2
            fldDisplay3 = pTRELRELAT00Struct.fldDisplay3
            fldDisplay4 = pTRELRELAT00Struct.fldDisplay4
            fldDisplay5 = pTRELRELAT00Struct.fldDisplay5
            fldSystemIndicator = pTRELRELAT00Struct.fldSystemIndicator
            fldDummy20 = pTRELRELAT00Struct.fldDummy20
        End Sub

        ''' <summary>
        ''' The argument is typed Object, so each member is found by name at run time, and a missing
        ''' member or an unconvertible value fails then rather than at compile time.
        ''' </summary>
        Public Sub FillStructThrift(ByRef pTRELRELAT00Struct As Object)
            pTRELRELAT00Struct.fldId = fldId
            pTRELRELAT00Struct.fldParentId = fldParentId
            pTRELRELAT00Struct.fldPointerTable = fldPointerTable
            pTRELRELAT00Struct.fldPointerCd = fldPointerCd
            pTRELRELAT00Struct.fldPointerId = fldPointerId
            pTRELRELAT00Struct.fldSortNr = fldSortNr
            pTRELRELAT00Struct.fldDisplay1 = fldDisplay1
            pTRELRELAT00Struct.fldDisplay2 = fldDisplay2
            pTRELRELAT00Struct.fldDisplay3 = fldDisplay3
            pTRELRELAT00Struct.fldDisplay4 = fldDisplay4
            pTRELRELAT00Struct.fldDisplay5 = fldDisplay5
            pTRELRELAT00Struct.fldSystemIndicator = fldSystemIndicator
            pTRELRELAT00Struct.fldDummy20 = fldDummy20
        End Sub

        ''' <summary>
        ''' Mirror of FillStructThrift. Each value read from the object is converted to the
        ''' property's type at run time, so a non-numeric value for one of the Long fields throws,
        ''' with the earlier fields already set.
        ''' </summary>
        Public Sub FillTypeThrift(pTRELRELAT00Struct As Object)
            fldId = pTRELRELAT00Struct.fldId
            fldParentId = pTRELRELAT00Struct.fldParentId
            fldPointerTable = pTRELRELAT00Struct.fldPointerTable
            fldPointerCd = pTRELRELAT00Struct.fldPointerCd
            fldPointerId = pTRELRELAT00Struct.fldPointerId
            fldSortNr = pTRELRELAT00Struct.fldSortNr
            fldDisplay1 = pTRELRELAT00Struct.fldDisplay1
            fldDisplay2 = pTRELRELAT00Struct.fldDisplay2
            fldDisplay3 = pTRELRELAT00Struct.fldDisplay3
            fldDisplay4 = pTRELRELAT00Struct.fldDisplay4
            fldDisplay5 = pTRELRELAT00Struct.fldDisplay5
            fldSystemIndicator = pTRELRELAT00Struct.fldSystemIndicator
            fldDummy20 = pTRELRELAT00Struct.fldDummy20
        End Sub

End Class

<Serializable()> _
Public Class TRELRELAT00CollBase
    Inherits ObjectModel.Collection(Of EvraRio.EXT.TRELRelat00Ext)


    ''' <summary>
    ''' The clone is a new list holding the same records, so it does not get copies of the records,
    ''' and adding or removing in either list does not show in the other.
    ''' </summary>
    Public Overridable Function ShallowClone() As ObjectModel.Collection(Of EvraRio.EXT.TRELRelat00Ext)
        Dim lvColl as New EvraRio.EXT.TRELRelat00CollExt
        For Each lvItem As EvraRio.EXT.TRELRelat00Ext In Me
            lvColl.Add(lvItem)
        Next
        Return lvColl
    End Function

    ''' <summary>
    ''' Copies each item with its own DeepClone, in the same order, so neither the new list nor its
    ''' records share anything with this one.
    ''' </summary>
    Public Overridable Function DeepClone() As ObjectModel.Collection(Of EvraRio.EXT.TRELRelat00Ext)
        Dim lvColl as New EvraRio.EXT.TRELRelat00CollExt
        
        For Each lvItem In Me

            Dim lvItemClone As New EvraRio.EXT.TRELRelat00Ext()
            lvItemClone = lvItem.DeepClone()
            lvColl.Add(lvItemClone)
        Next
        Return lvColl
    End Function

    ''' <summary>
    ''' Joins item strings with "|#|". For example, items serialising to "A" and "B" build
    ''' "A|#|B|#|", which is trimmed to "A|#|B".
    ''' </summary>
    Public Function Serialize() As String

        Dim lvString As String
        lvString = String.Empty

        Dim lvStringColl As String
        lvStringColl = String.Empty

        For Each lvItem In Me
            lvString = lvItem.Serialize()
            lvStringColl = lvStringColl + lvString + "|#|"
        Next

        ' An empty list leaves String.Empty here, and without this check Remove would get a
        ' negative index and throw. Any list with at least one item is always longer than 3.
        If lvStringColl.Length > 3 Then
            lvStringColl = lvStringColl.Remove(lvStringColl.Length - 3)
        End If

        Return lvStringColl

    End Function

    ''' <summary>
    ''' Appends the parsed records to the items already held and does not clear first. An empty
    ''' string, an empty list's text, adds no records.
    ''' </summary>
    Public Function Deserialize(pString As String) As EvraRio.EXT.TRELRelat00CollExt
        ' Nothing and empty input both return the list unchanged.
        If String.IsNullOrEmpty(pString) Then Return CType(Me, EvraRio.EXT.TRELRelat00CollExt)
        Dim lvStringColl() As String
        lvStringColl = Split(pString, "|#|")

        Dim lvItem As EvraRio.EXT.TRELRelat00Ext

        ' Each piece goes to a new item's Deserialize. A malformed piece throws partway through,
        ' and the items added before it stay in the list.
        For Each lvString In lvStringColl
            lvItem = New EvraRio.EXT.TRELRelat00Ext
            lvItem.Deserialize(lvString)
            Me.Add(lvItem)
        Next

        Return CType(Me, EvraRio.EXT.TRELRelat00CollExt)
    End Function
End Class

''' <summary>
''' Same clone, Serialize and Deserialize logic as TRELRELAT00CollBase, but on an
''' ObservableCollection, so each Add raises CollectionChanged. Deserialize therefore raises one
''' event per parsed record and appends without clearing.
''' </summary>
<Serializable()> _
Public Class TRELRELAT00CollObsBase
    Inherits ObjectModel.ObservableCollection(Of EvraRio.EXT.TRELRelat00Ext)


    Public Overridable Function ShallowClone() As ObjectModel.ObservableCollection(Of EvraRio.EXT.TRELRelat00Ext)
        Dim lvColl as New EvraRio.EXT.TRELRelat00CollObsExt
        For Each lvItem As EvraRio.EXT.TRELRelat00Ext In Me
            lvColl.Add(lvItem)
        Next
        Return lvColl
    End Function

    Public Overridable Function DeepClone() As ObjectModel.ObservableCollection(Of EvraRio.EXT.TRELRelat00Ext)
        Dim lvColl as New EvraRio.EXT.TRELRelat00CollObsExt
        
        For Each lvItem In Me

            Dim lvItemClone As New EvraRio.EXT.TRELRelat00Ext()
            lvItemClone = lvItem.DeepClone()
            lvColl.Add(lvItemClone)
        Next
        Return lvColl
    End Function

    Public Function Serialize() As String

        Dim lvString As String
        lvString = String.Empty

        Dim lvStringColl As String
        lvStringColl = String.Empty

        For Each lvItem In Me
            lvString = lvItem.Serialize()
            lvStringColl = lvStringColl + lvString + "|#|"
        Next

        ' Guards the empty-list case, where Remove would otherwise be called with a negative
        ' index.
        If lvStringColl.Length > 3 Then
            lvStringColl = lvStringColl.Remove(lvStringColl.Length - 3)
        End If

        Return lvStringColl

    End Function

    Public Function Deserialize(pString As String) As EvraRio.EXT.TRELRelat00CollObsExt
        If String.IsNullOrEmpty(pString) Then Return CType(Me, EvraRio.EXT.TRELRelat00CollObsExt)
        Dim lvStringColl() As String
        lvStringColl = Split(pString, "|#|")

        Dim lvItem As EvraRio.EXT.TRELRelat00Ext

        ' Parsing stops at the first malformed piece, and the records added before it remain.
        For Each lvString In lvStringColl
            lvItem = New EvraRio.EXT.TRELRelat00Ext
            lvItem.Deserialize(lvString)
            Me.Add(lvItem)
        Next

        Return CType(Me, EvraRio.EXT.TRELRelat00CollObsExt)
    End Function
End Class

End Namespace
