' Holds one record of ten typed fields and moves it between several forms: change-notifying
' properties, '|@|'-delimited text, a strongly typed structure, and any late-bound object with
' matching member names. Each property setter stores the value and then raises a change
' notification named after the property, so every routine that copies through the setters fires
' one notification per field. The two collection classes join the record strings with '|#|' and
' split them back, creating one record per piece. ShallowClone and both kinds of Deserialize cast
' the current instance to the Ext type, so they succeed only when the runtime object is that type
' or derives from it.
Imports BriteVex.STRUCT
Imports BriteVex.EXT
Imports System.Collections.ObjectModel
Imports WellaVan

Namespace BASE
    <Serializable> _
    Public Class TARTPTLOGBase
        Inherits GLBTypeBase

        Public sub New()
        End Sub

        Private pvBrand As String
        ''' <summary>
        ''' Every setter stores first and then notifies, so a listener reading the property sees the
        ''' new value. There is no equality check, so assigning the same value still raises the
        ''' notification.
        ''' </summary>
        Public Overridable Property fldBrand() As String
            Get
                Return pvBrand
            End Get
            Set(ByVal Value As String)
                pvBrand = Value
                NotifyPropertyChanged("fldBrand")
            End Set
        End Property

        Private pvARTCatId As Long
        Public Overridable Property fldARTCatId() As Long
            Get
                Return pvARTCatId
            End Get
            Set(ByVal Value As Long)
                pvARTCatId = Value
                NotifyPropertyChanged("fldARTCatId")
            End Set
        End Property

        Private pvSupplPointerTable As String
        Public Overridable Property fldSupplPointerTable() As String
            Get
                Return pvSupplPointerTable
            End Get
            Set(ByVal Value As String)
                pvSupplPointerTable = Value
                NotifyPropertyChanged("fldSupplPointerTable")
            End Set
        End Property

        Private pvSupplPointerCd As String
        Public Overridable Property fldSupplPointerCd() As String
            Get
                Return pvSupplPointerCd
            End Get
            Set(ByVal Value As String)
                pvSupplPointerCd = Value
                NotifyPropertyChanged("fldSupplPointerCd")
            End Set
        End Property

        Private pvSupplPointerId As Long
        Public Overridable Property fldSupplPointerId() As Long
            Get
                Return pvSupplPointerId
            End Get
            Set(ByVal Value As Long)
                pvSupplPointerId = Value
                NotifyPropertyChanged("fldSupplPointerId")
            End Set
        End Property

        Private pvWeekDay As Short
        Public Overridable Property fldWeekDay() As Short
            Get
                Return pvWeekDay
            End Get
            Set(ByVal Value As Short)
                pvWeekDay = Value
                NotifyPropertyChanged("fldWeekDay")
            End Set
        End Property

        Private pvTime As TimeSpan
        Public Overridable Property fldTime() As TimeSpan
            Get
                Return pvTime
            End Get
            Set(ByVal Value As TimeSpan)
                pvTime = Value
                NotifyPropertyChanged("fldTime")
            End Set
        End Property

        Private pvExecutedTime As Date
        Public Overridable Property fldExecutedTime() As Date
            Get
                Return pvExecutedTime
            End Get
            Set(ByVal Value As Date)
                pvExecutedTime = Value
                NotifyPropertyChanged("fldExecutedTime")
            End Set
        End Property

        Private pvStatus As Short
        Public Overridable Property fldStatus() As Short
            Get
                Return pvStatus
            End Get
            Set(ByVal Value As Short)
                pvStatus = Value
                NotifyPropertyChanged("fldStatus")
            End Set
        End Property

        Private pvDummy_100 As String
        Public Overridable Property fldDummy_100() As String
            Get
                Return pvDummy_100
            End Get
            Set(ByVal Value As String)
                pvDummy_100 = Value
                NotifyPropertyChanged("fldDummy_100")
            End Set
        End Property

        ''' <summary>
        ''' Strings are reset to String.Empty rather than Nothing. The time resets to zero and the
        ''' executed time to Date.MinValue.
        ''' </summary>
        Public Overrides Sub Clear()
            fldBrand = String.Empty
            fldARTCatId = 0
            fldSupplPointerTable = String.Empty
            fldSupplPointerCd = String.Empty
            fldSupplPointerId = 0
            fldWeekDay = 0
            fldTime = New TimeSpan
            fldExecutedTime = New Date
            fldStatus = 0
            fldDummy_100 = String.Empty
        End Sub

        ''' <summary>
        ''' MemberwiseClone copies every field of the object, including state held by base and
        ''' derived classes, and shares any referenced objects with the original. DirectCast throws
        ''' InvalidCastException if this instance is not a TARTPTLOGExt.
        ''' </summary>
        Public Overridable Function ShallowClone() As TARTPTLOGExt
            Return DirectCast(MyBase.MemberwiseClone, TARTPTLOGExt)
        End Function

        ''' <summary>
        ''' Builds a fresh TARTPTLOGExt and copies only these ten properties through their setters,
        ''' so the copy raises ten change notifications as it is filled.
        ''' </summary>
        Public Overridable Function DeepClone() As TARTPTLOGExt
            Dim vNewObj As New TARTPTLOGExt
            vNewObj.fldBrand = Me.fldBrand
            vNewObj.fldARTCatId = Me.fldARTCatId
            vNewObj.fldSupplPointerTable = Me.fldSupplPointerTable
            vNewObj.fldSupplPointerCd = Me.fldSupplPointerCd
            vNewObj.fldSupplPointerId = Me.fldSupplPointerId
            vNewObj.fldWeekDay = Me.fldWeekDay
            vNewObj.fldTime = Me.fldTime
            vNewObj.fldExecutedTime = Me.fldExecutedTime
            vNewObj.fldStatus = Me.fldStatus
            vNewObj.fldDummy_100 = Me.fldDummy_100

            Return vNewObj
        End Function

        ''' <summary>
        ''' Fields are joined in declaration order with "|@|", and Deserialize reads them back by
        ''' position. A value containing "|@|" would shift every later field. A string field that is
        ''' Nothing is written as empty text.
        ''' </summary>
        Public Overridable Function Serialize() As String
            Dim vNewString As String = String.Empty
            vNewString = vNewString & Me.fldBrand & "|@|"
            vNewString = vNewString & Me.fldARTCatId.ToString & "|@|"
            vNewString = vNewString & Me.fldSupplPointerTable & "|@|"
            vNewString = vNewString & Me.fldSupplPointerCd & "|@|"
            vNewString = vNewString & Me.fldSupplPointerId.ToString & "|@|"
            vNewString = vNewString & Me.fldWeekDay.ToString & "|@|"
            ' TimeSpan.ToString writes the invariant [-][d.]hh:mm:ss[.fffffff] form, which
            ' TimeSpan.Parse in Deserialize reads back. The Date on the next line is written in
            ' the current culture's format instead.
            vNewString = vNewString & Me.fldTime.ToString & "|@|"
            vNewString = vNewString & Me.fldExecutedTime.ToString & "|@|"
            vNewString = vNewString & Me.fldStatus.ToString & "|@|"
            vNewString = vNewString & Me.fldDummy_100 & "|@|"
            ' Each of the ten appends ends with the three-character delimiter, so removing the
            ' last three characters drops only the trailing '|@|'. The string holds at least 30
            ' delimiter characters, so Length - 3 never goes negative.
            vNewString = vNewString.Remove(vNewString.Length - 3)
            Return vNewString
        End Function

        ''' <summary>
        ''' Overwrites this instance in place and returns it rather than building a new object. The
        ''' input needs at least ten pieces: fewer raise IndexOutOfRangeException, and extra pieces
        ''' are ignored. For example, 'A|@|5|@|T|@|C|@|7|@|2|@|08:30:00|@|...' gives fldBrand 'A',
        ''' fldARTCatId 5 and fldTime 8 h 30 min.
        ''' </summary>
        Public Overridable Function Deserialize(ByVal pString As String) As TARTPTLOGExt
            Dim arFields() As String

            arFields = Split(pString, "|@|")
            Me.fldBrand = arFields(0)
            ' Numeric and date fields are assigned from strings by Visual Basic's implicit
            ' conversion. An empty or non-numeric piece throws InvalidCastException, and the date
            ' at index 7 is parsed with the current culture, which must match the culture
            ' Serialize used.
            Me.fldARTCatId = arFields(1)
            Me.fldSupplPointerTable = arFields(2)
            Me.fldSupplPointerCd = arFields(3)
            Me.fldSupplPointerId = arFields(4)
            Me.fldWeekDay = arFields(5)
            ' TimeSpan.Parse throws FormatException on text it cannot read, including an empty
            ' piece.
            Me.fldTime = TimeSpan.Parse(arFields(6))
            Me.fldExecutedTime = arFields(7)
            Me.fldStatus = arFields(8)
            Me.fldDummy_100 = arFields(9)

            Return DirectCast(Me, TARTPTLOGExt)
        End Function

        ''' <summary>
        ''' Copies the ten values into a new TARTPTLOGStruct and leaves this instance untouched.
        ''' </summary>
        Public Function FillStruct() As TARTPTLOGStruct
            Dim vStruct As New TARTPTLOGStruct

            vStruct.fldBrand = Me.fldBrand
            vStruct.fldARTCatId = Me.fldARTCatId
            vStruct.fldSupplPointerTable = Me.fldSupplPointerTable
            vStruct.fldSupplPointerCd = Me.fldSupplPointerCd
            vStruct.fldSupplPointerId = Me.fldSupplPointerId
            vStruct.fldWeekDay = Me.fldWeekDay
            vStruct.fldTime = Me.fldTime
            vStruct.fldExecutedTime = Me.fldExecutedTime
            vStruct.fldStatus = Me.fldStatus
            vStruct.fldDummy_100 = Me.fldDummy_100

            Return vStruct
        End Function

        ''' <summary>
        ''' Goes through the property setters, so loading a structure raises ten change
        ''' notifications on this object.
        ''' </summary>
        Public Sub FillType(ByVal pTARTPTLOGStruct As TARTPTLOGStruct)
            Me.fldBrand = pTARTPTLOGStruct.fldBrand
            Me.fldARTCatId = pTARTPTLOGStruct.fldARTCatId
            Me.fldSupplPointerTable = pTARTPTLOGStruct.fldSupplPointerTable
            Me.fldSupplPointerCd = pTARTPTLOGStruct.fldSupplPointerCd
            Me.fldSupplPointerId = pTARTPTLOGStruct.fldSupplPointerId
            Me.fldWeekDay = pTARTPTLOGStruct.fldWeekDay
            Me.fldTime = pTARTPTLOGStruct.fldTime
            Me.fldExecutedTime = pTARTPTLOGStruct.fldExecutedTime
            Me.fldStatus = pTARTPTLOGStruct.fldStatus
            Me.fldDummy_100 = pTARTPTLOGStruct.fldDummy_100
        End Sub

        ''' <summary>
        ''' Every member access here is late-bound and resolved by name at run time, so the target
        ''' can be any object with properties named like these. A missing member raises
        ''' MissingMemberException, and fields assigned before it stay assigned.
        ''' </summary>
        Public Sub FillStructThrift(ByRef pTARTPTLOGStruct As Object)

            pTARTPTLOGStruct.fldBrand = Me.fldBrand
            pTARTPTLOGStruct.fldARTCatId = Me.fldARTCatId
            pTARTPTLOGStruct.fldSupplPointerTable = Me.fldSupplPointerTable
            pTARTPTLOGStruct.fldSupplPointerCd = Me.fldSupplPointerCd
            pTARTPTLOGStruct.fldSupplPointerId = Me.fldSupplPointerId
            pTARTPTLOGStruct.fldWeekDay = Me.fldWeekDay
            pTARTPTLOGStruct.fldTime = Me.fldTime
            pTARTPTLOGStruct.fldExecutedTime = Me.fldExecutedTime
            pTARTPTLOGStruct.fldStatus = Me.fldStatus
            pTARTPTLOGStruct.fldDummy_100 = Me.fldDummy_100
        End Sub

        ''' <summary>
        ''' Reads the same ten late-bound members in the opposite direction, converting each value
        ''' to the property's type at run time.
        ''' </summary>
        Public Sub FillTypeThrift(ByVal pTARTPTLOGStruct As Object)
            Me.fldBrand = pTARTPTLOGStruct.fldBrand
            Me.fldARTCatId = pTARTPTLOGStruct.fldARTCatId
            Me.fldSupplPointerTable = pTARTPTLOGStruct.fldSupplPointerTable
            Me.fldSupplPointerCd = pTARTPTLOGStruct.fldSupplPointerCd
            Me.fldSupplPointerId = pTARTPTLOGStruct.fldSupplPointerId
            Me.fldWeekDay = pTARTPTLOGStruct.fldWeekDay
            ' The two-argument If returns its first argument unless that is Nothing, so a missing
            ' time on the source becomes a zero TimeSpan. No other field gets such a default.
            Me.fldTime = If(pTARTPTLOGStruct.fldTime, New TimeSpan)
            Me.fldExecutedTime = pTARTPTLOGStruct.fldExecutedTime
            Me.fldStatus = pTARTPTLOGStruct.fldStatus
            Me.fldDummy_100 = pTARTPTLOGStruct.fldDummy_100
        End Sub

    End Class

    ''' <summary>
    ''' Plain collection of records whose text form joins each record's Serialize output with '|#|'.
    ''' </summary>
    <Serializable> _
    Public Class TARTPTLOGCollBase
        Inherits Collection(Of TARTPTLOGExt)

        ''' <summary>
        ''' The new collection holds the same record references, so editing a record through one
        ''' collection changes it in the other.
        ''' </summary>
        Public Overridable Function ShallowClone() As Collection(Of TARTPTLOGExt)
            Dim vNewObj As New TARTPTLOGCollExt
            For Each vItem As TARTPTLOGExt In Me
                vNewObj.Add(vItem)
            Next
            Return vNewObj
        End Function

        ''' <summary>
        ''' Each record is copied with its own DeepClone, which gives independent records in the
        ''' same order.
        ''' </summary>
        Public Overridable Function DeepClone() As Collection(Of TARTPTLOGExt)
            Dim vNewObj As New TARTPTLOGCollExt
            Dim vObj As TARTPTLOGExt
            For Each vItem As TARTPTLOGExt In Me
                vObj = New TARTPTLOGExt
                vObj = vItem.DeepClone
                vNewObj.Add(vObj)
            Next
            Return vNewObj
        End Function

        Public Function Serialize() As String
            Dim vNodeStr As String = String.Empty
            Dim vDataList As String = String.Empty
            For Each vItem In Me
                vNodeStr = vItem.Serialize
                vDataList &= vNodeStr & "|#|"
            Next
            ' The guard makes an empty collection return an empty string. A single record yields
            ' its own string with no separator.
            If vDataList.Length > 3 Then vDataList = vDataList.Remove(vDataList.Length - 3)
            Return vDataList
        End Function

        ''' <summary>
        ''' Appends the parsed records to whatever the collection already holds rather than
        ''' replacing its contents. A '|#|' inside any field value would split that record in two.
        ''' </summary>
        Public Function Deserialize(ByVal pString As String) As TARTPTLOGCollExt
            Dim arItems() As String
            Dim vItem As TARTPTLOGExt

            ' Split on an empty string returns one empty element, and record Deserialize would
            ' reject that for having fewer than ten pieces. Empty input is therefore mapped to no
            ' records.
            arItems = If(pString = "", New String() {}, Split(pString, "|#|"))
            For Each vItemString As String In arItems
                vItem = New TARTPTLOGExt
                vItem.Deserialize(vItemString)
                Me.Add(vItem)
            Next

            Return DirectCast(Me, TARTPTLOGCollExt)
        End Function

    End Class

    ''' <summary>
    ''' Same logic as TARTPTLOGCollBase, but built on ObservableCollection, so each Add in the clone
    ''' and deserialize loops raises a CollectionChanged event.
    ''' </summary>
    <Serializable> _
    Public Class TARTPTLOGCollObsBase
        Inherits ObservableCollection(Of TARTPTLOGExt)

        ''' <summary>
        ''' Shares record references with this collection, so an edit to a record shows in both.
        ''' </summary>
        Public Overridable Function ShallowClone() As ObservableCollection(Of TARTPTLOGExt)
            Dim vNewObj As New TARTPTLOGCollObsExt
            For Each vItem As TARTPTLOGExt In Me
                vNewObj.Add(vItem)
            Next
            Return vNewObj
        End Function

        Public Overridable Function DeepClone() As ObservableCollection(Of TARTPTLOGExt)
            Dim vNewObj As New TARTPTLOGCollObsExt
            Dim vObj As TARTPTLOGExt
            For Each vItem As TARTPTLOGExt In Me
                vObj = New TARTPTLOGExt
                vObj = vItem.DeepClone
                vNewObj.Add(vObj)
            Next
            Return vNewObj
        End Function

        Public Function Serialize() As String
            Dim vNodeStr As String = String.Empty
            Dim vDataList As String = String.Empty
            For Each vItem In Me
                vNodeStr = vItem.Serialize
                vDataList &= vNodeStr & "|#|"
            Next
            If vDataList.Length > 3 Then vDataList = vDataList.Remove(vDataList.Length - 3)
            Return vDataList
        End Function

        ''' <summary>
        ''' Adds to the existing contents. Empty input produces no records and raises no
        ''' CollectionChanged event.
        ''' </summary>
        Public Function Deserialize(ByVal pString As String) As TARTPTLOGCollObsExt
            Dim arItems() As String
            Dim vItem As TARTPTLOGExt

            arItems = If(pString = "", New String() {}, Split(pString, "|#|"))
            For Each vItemString As String In arItems
                vItem = New TARTPTLOGExt
                vItem.Deserialize(vItemString)
                Me.Add(vItem)
            Next

            Return DirectCast(Me, TARTPTLOGCollObsExt)
        End Function

    End Class

End Namespace
