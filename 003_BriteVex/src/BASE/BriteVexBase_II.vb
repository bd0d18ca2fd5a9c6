' Defines a collection of TARTBomsTExt items plus the TARTBRLAN and TARTBRSUP records, each record
' with a plain and an observable collection. Records keep values in private fields behind setters
' that call NotifyPropertyChanged, and every copy or load path writes through those setters. A
' record becomes text by joining its fields with "|@|", a collection by joining its records' text
' with "|#|"; Deserialize splits rows first and then fields, so neither delimiter may appear
' inside a value. Option Strict Off lets the Thrift fill methods bind members on Object at run
' time and lets text parts and MemberwiseClone results convert implicitly.
Option Strict Off
Option Explicit On

Imports System.Collections.ObjectModel
Imports WellaVan

Namespace BASE

    ''' ------------------------------------------------------------------
    ''' <summary>
    ''' Base Class for Collection of all the boms related
    ''' </summary>
    ''' <remarks></remarks>
    ''' --------------------------------------------------------------------
    <Serializable()> Public Class TARTBOMSTCollObsBase
        Inherits ObservableCollection(Of EXT.TARTBomsTExt)

        ''' <summary>
        ''' Builds a new collection holding the same item references in the same order, so editing
        ''' an item is seen through both collections, while adding or removing items in one leaves
        ''' the other alone.
        ''' </summary>
        Public Overridable Function ShallowClone() As ObservableCollection(Of EXT.TARTBomsTExt)
            Dim lrTARTBomsCollObs As New EXT.TARTBomsTCollObsExt
            For Each lrTARTBomsType As EXT.TARTBomsTExt In Me
                lrTARTBomsCollObs.Add(lrTARTBomsType)
            Next
            Return lrTARTBomsCollObs
        End Function

        ''' <summary>
        ''' This method only builds a new collection in the original order; how deep each element is
        ''' copied is decided by TARTBomsTExt.DeepClone.
        ''' </summary>
        Public Overridable Function DeepClone() As ObservableCollection(Of EXT.TARTBomsTExt)
            Dim lrTARTBomsType As EXT.TARTBomsTExt
            Dim lrTARTBomsCollObs As New EXT.TARTBomsTCollObsExt
            For Each lrTARTBomsType In Me
                Dim lrTARTBomsType_cloned As New EXT.TARTBomsTExt
                lrTARTBomsType_cloned = lrTARTBomsType.DeepClone
                lrTARTBomsCollObs.Add(lrTARTBomsType_cloned)
            Next
            Return lrTARTBomsCollObs
        End Function

        ''' ----------------------------------------------------------------------------
        ''' <summary>
        ''' To Serialize the object to string
        ''' </summary>
        ''' <remarks>Format Item 1 + "|#|" + Item 2 + "|#|" ... Item n</remarks>
        ''' ----------------------------------------------------------------------------
        Public Function Serialize() As String

            Dim lvString As String = String.Empty
            Dim lvAllString As String = String.Empty

            ' Each item writes its own text, and "|#|" follows every item, including the last.
            For Each Item As EXT.TARTBomsTExt In Me
                lvString = Item.Serialize
                lvAllString = lvAllString & lvString & "|#|"
            Next

            ' Drops the trailing "|#|". Example: items serializing to "A" and "B" give "A|#|B|#|",
            ' trimmed to "A|#|B". An empty collection returns an empty string.
            If lvAllString.Length > 3 Then lvAllString = lvAllString.Remove(lvAllString.Length - 3)

            Return lvAllString
        End Function

        ''' ----------------------------------------------------------------------------
        ''' <summary>
        ''' To deserialize the string to the collection
        ''' </summary>
        ''' <paramref name="pString"></paramref>
        ''' <returns>TARTBomsTCollObsExt</returns>
        ''' <remarks>Format Item 1 + "|#|" + Item 2 + "|#|" ... Item n</remarks>
        ''' ----------------------------------------------------------------------------
        Public Function Deserialize(ByVal pString As String) As EXT.TARTBomsTCollObsExt

            Dim lvSplitArr As String()
            ' Items are appended to the current contents. An empty pString adds no item.
            If String.IsNullOrEmpty(pString) Then Return Me
            ' Split keeps empty pieces, so "A|#||#|B" yields three rows, the middle one built from
            ' an empty string. Text with no "|#|" becomes a single row.
            lvSplitArr = Split(pString, "|#|")

            Dim lrTARTBomsType As EXT.TARTBomsTExt

            ' Rows are added in the order they appear in the text, so Serialize followed by
            ' Deserialize into an empty collection keeps the original order.
            For Each lvString As String In lvSplitArr
                lrTARTBomsType = New EXT.TARTBomsTExt
                lrTARTBomsType.Deserialize(lvString)
                Add(lrTARTBomsType)
            Next

            ' Me is returned as EXT.TARTBomsTCollObsExt; under Option Strict Off this narrowing is
            ' checked at run time and succeeds only when the instance is that type or derives from
            ' it.
            Return Me

        End Function


    End Class

    ''' <summary>
    ''' Record of four values (brand, sequence number, language and a spare text field) that can be
    ''' copied by clone, turned into "|@|" text, and moved to and from STRUCT.TARTBRLANStruct or a
    ''' late-bound object.
    ''' </summary>
    <Serializable()> Public Class TARTBRLANBase
        Inherits GLBTypeBase

#Region "Private Variables"
        ''' <summary>
        ''' Backing fields. Every write in this class goes through the matching property, so each
        ''' change raises NotifyPropertyChanged with that property's name.
        ''' </summary>
        Private pvBrand As String
        Private pvSeqNr As Short
        Private pvLanguage As String
        Private pvDummy20 As String
#End Region

        Public Overridable Property fldBrand() As String
            Get
                Return pvBrand
            End Get
            Set(ByVal Value As String)
                pvBrand = Value
                ' The notification fires on every assignment, even when the new value equals the
                ' old one.
                NotifyPropertyChanged("fldBrand")
            End Set
        End Property

        Public Overridable Property fldSeqNr() As Short
            Get
                Return pvSeqNr
            End Get
            Set(ByVal Value As Short)
                pvSeqNr = Value
                NotifyPropertyChanged("fldSeqNr")
            End Set
        End Property

        Public Overridable Property fldLanguage() As String
            Get
                Return pvLanguage
            End Get
            Set(ByVal Value As String)
                pvLanguage = Value
                NotifyPropertyChanged("fldLanguage")
            End Set
        End Property

        Public Overridable Property fldDummy20() As String
            Get
                Return pvDummy20
            End Get
            Set(ByVal Value As String)
                pvDummy20 = Value
                NotifyPropertyChanged("fldDummy20")
            End Set
        End Property

        ''' <summary>
        ''' Overrides GLBTypeBase.Clear, so code that calls Clear through the base type resets these
        ''' four fields.
        ''' </summary>
        Public Overrides Sub Clear()

            ' Clear goes through the setters, so each field raises its change notification.
            ' Afterwards every string is empty rather than Nothing.
            fldBrand = String.Empty
            fldSeqNr = 0
            fldLanguage = String.Empty
            fldDummy20 = String.Empty

        End Sub

        Public Overridable Function ShallowClone() As EXT.TARTBrlanExt
            ' MemberwiseClone returns Object; the implicit narrowing to EXT.TARTBrlanExt works
            ' only when this instance really is that type or a subclass. The copy raises no change
            ' notifications because no setter runs.
            Return MemberwiseClone()
        End Function

        ''' Copy to another
        Public Overridable Function DeepClone() As EXT.TARTBrlanExt
            ' Copies only the four fields declared here, through the new object's setters; state
            ' held by GLBTypeBase stays at the new object's defaults. Strings are immutable, so
            ' sharing their references does not tie the copies together.
            Dim lrTARTBrlan As New EXT.TARTBrlanExt
            With lrTARTBrlan
                .fldBrand = fldBrand
                .fldSeqNr = fldSeqNr
                .fldLanguage = fldLanguage
                .fldDummy20 = fldDummy20
            End With
            Return lrTARTBrlan
        End Function

        ''' Used by GUI to Serialise the Business object
        Public Overridable Function Serialize() As String
            Dim strResult As String = String.Empty
            ' A string field that is Nothing is written as empty text. Field text must not contain
            ' "|@|" or "|#|", or reading it back splits the value apart.
            strResult = strResult & fldBrand & "|@|"
            strResult = strResult & fldSeqNr.ToString & "|@|"
            strResult = strResult & fldLanguage & "|@|"
            strResult = strResult & fldDummy20 & "|@|"
            ' Removes the last "|@|". Example: "AB", 3, "EN" and an empty fldDummy20 give
            ' "AB|@|3|@|EN|@||@|", trimmed to "AB|@|3|@|EN|@|", which Deserialize later splits
            ' into four parts, the last one empty.
            strResult = strResult.Remove(strResult.Length - 3)
            Return strResult
        End Function

        ''' Used by GUI to Deserialise the Business object
        Public Overridable Function Deserialize(ByVal pString As String) As EXT.TARTBrlanExt

            Dim lvStrArr() As String
            ' The split must yield at least four parts. An empty or Nothing pString becomes one
            ' empty part, so reading lvStrArr(1) throws; parts past the fourth are ignored.
            lvStrArr = Split(pString, "|@|")

            fldBrand = lvStrArr(0)
            ' CType throws on empty or non-numeric text or a value outside the Short range;
            ' fldBrand has already been overwritten by then, so a failed call leaves the record
            ' partly changed.
            fldSeqNr = CType(lvStrArr(1), Short)
            fldLanguage = lvStrArr(2)
            fldDummy20 = lvStrArr(3)

            ' Returns this same instance rather than a copy; the collection Deserialize methods
            ' ignore the value and add the object they created.
            Return Me

        End Function

        ''' Fill in TARTBRLANStruct
        Public Function FillStruct() As STRUCT.TARTBRLANStruct
            ' Copies the four values into a fresh STRUCT.TARTBRLANStruct; the record itself is not
            ' changed.
            With Me
                Dim lrTARTBRLANStruct As New STRUCT.TARTBRLANStruct
                lrTARTBRLANStruct.fldBrand = .fldBrand
                lrTARTBRLANStruct.fldSeqNr = .fldSeqNr
                lrTARTBRLANStruct.fldLanguage = .fldLanguage
                lrTARTBRLANStruct.fldDummy20 = .fldDummy20
                Return lrTARTBRLANStruct
            End With
        End Function

        ''' Fill from TARTBRLANStruct
        Public Sub FillType(ByVal pTARTBRLANStruct As STRUCT.TARTBRLANStruct)
            ' Values pass through the setters, so loading from the struct raises four change
            ' notifications.
            With pTARTBRLANStruct
                Me.fldBrand = .fldBrand
                Me.fldSeqNr = .fldSeqNr
                Me.fldLanguage = .fldLanguage
                Me.fldDummy20 = .fldDummy20
            End With
        End Sub

        ''' Fill in Thrift struct
        Public Sub FillStructThrift(ByRef pTARTBRLANStruct As Object)
            ' The argument is typed Object, so each member is looked up by name at run time; a
            ' target without a writable fldBrand, fldSeqNr, fldLanguage or fldDummy20 raises a
            ' run-time error.
            pTARTBRLANStruct.fldBrand = fldBrand
            pTARTBRLANStruct.fldSeqNr = fldSeqNr
            pTARTBRLANStruct.fldLanguage = fldLanguage
            pTARTBRLANStruct.fldDummy20 = fldDummy20
        End Sub

        ''' Fill from Thrift struct
        Public Sub FillTypeThrift(ByVal pTARTBRLANStruct As Object)
            ' Values read from the late-bound object are converted to each property's type at run
            ' time; a fldSeqNr value that does not fit a Short throws after fldBrand is already
            ' set.
            Me.fldBrand = pTARTBRLANStruct.fldBrand
            Me.fldSeqNr = pTARTBRLANStruct.fldSeqNr
            Me.fldLanguage = pTARTBRLANStruct.fldLanguage
            Me.fldDummy20 = pTARTBRLANStruct.fldDummy20
        End Sub


    End Class


    ''' <summary>
    ''' Plain Collection of TARTBrlanExt records; unlike TARTBRLANCollObsBase, adding or removing
    ''' items raises no change events.
    ''' </summary>
    <Serializable()> Public Class TARTBRLANCollBase

        Inherits Collection(Of EXT.TARTBrlanExt)

        ''' <summary>
        ''' The clone holds the same items in an item list of its own.
        ''' </summary>
        Public Overridable Function ShallowClone() As Collection(Of EXT.TARTBrlanExt)
            Dim lrTARTBRLANColl As New EXT.TARTBrlanCollExt
            For Each lrTARTBRLAN As EXT.TARTBrlanExt In Me
                lrTARTBRLANColl.Add(lrTARTBRLAN)
            Next
            Return lrTARTBRLANColl
        End Function

        ''' <summary>
        ''' Each item is copied by its DeepClone, which in TARTBRLANBase builds a new record from
        ''' the four field values unless TARTBrlanExt overrides it, so editing a cloned item leaves
        ''' the original alone.
        ''' </summary>
        Public Overridable Function DeepClone() As Collection(Of EXT.TARTBrlanExt)
            Dim lrTARTBRLAN As EXT.TARTBrlanExt
            Dim lrTARTBRLANColl As New EXT.TARTBrlanCollExt
            For Each lrTARTBRLAN In Me
                Dim lrTARTBRLAN_cloned As New EXT.TARTBrlanExt
                lrTARTBRLAN_cloned = lrTARTBRLAN.DeepClone
                lrTARTBRLANColl.Add(lrTARTBRLAN_cloned)
            Next
            Return lrTARTBRLANColl
        End Function

        ''' <summary>
        ''' Used by GUI to Serialise the Business object
        ''' </summary>
        ''' <returns>String with Delimiter</returns>
        ''' <remarks></remarks>
        Public Function Serialize() As String
            Dim lrTARTBRLAN As EXT.TARTBrlanExt
            Dim lvResultStr, lvStrAllRows As String
            lvStrAllRows = String.Empty
            lvResultStr = String.Empty
            For Each lrTARTBRLAN In Me
                lvResultStr = lrTARTBRLAN.Serialize()
                lvStrAllRows = lvStrAllRows & lvResultStr & "|#|"
            Next
            ' Drops the "|#|" after the last row. Example: records "AB|@|3|@|EN|@|" and
            ' "CD|@|4|@|FR|@|" join into "AB|@|3|@|EN|@||#|CD|@|4|@|FR|@|".
            If lvStrAllRows.Length > 3 Then lvStrAllRows = lvStrAllRows.Remove(lvStrAllRows.Length - 3)
            Return lvStrAllRows
        End Function

        ''' <summary>
        ''' Used by GUI to Deserialise the Business object
        ''' </summary>
        ''' <returns>TARTBRLANCollExt</returns>
        ''' <remarks></remarks>
        Public Function Deserialize(ByVal pString As String) As EXT.TARTBrlanCollExt
            '-- Split String into String Array --
            Dim lvStrArrAllRows() As String
            ' Items are appended to whatever the collection already holds; nothing is cleared
            ' first. An empty pString adds no item.
            If String.IsNullOrEmpty(pString) Then Return Me
            ' Rows are split on "|#|" before each row is split on "|@|", so the two delimiters
            ' never mix.
            lvStrArrAllRows = Split(pString, "|#|")
            Dim lrTARTBRLAN As EXT.TARTBrlanExt
            '-- For Each Object in Collection..
            For Each lvString As String In lvStrArrAllRows
                lrTARTBRLAN = New EXT.TARTBrlanExt()
                ' A malformed row throws from the item's Deserialize; rows already added stay in
                ' the collection.
                lrTARTBRLAN.Deserialize(lvString)
                Me.Add(lrTARTBRLAN)
            Next
            ' Returned as EXT.TARTBrlanCollExt through a run-time narrowing that works only when
            ' this instance is that type.
            Return Me
        End Function

    End Class

    ''' <summary>
    ''' Observable variant of TARTBRLANCollBase with the same text format; each Add raises
    ''' CollectionChanged, so bound views see every change.
    ''' </summary>
    <Serializable()> Public Class TARTBRLANCollObsBase
        Inherits ObservableCollection(Of EXT.TARTBrlanExt)

        ''' <summary>
        ''' The clone holds the same items in an item list of its own.
        ''' </summary>
        Public Overridable Function ShallowClone() As ObservableCollection(Of EXT.TARTBrlanExt)
            ' The clone is built before any handler can attach to it, so its Add calls reach no
            ' listeners.
            Dim lrTARTBRLANCollObs As New EXT.TARTBrlanCollObsExt
            For Each lrTARTBrlan As EXT.TARTBrlanExt In Me
                lrTARTBRLANCollObs.Add(lrTARTBrlan)
            Next
            Return lrTARTBRLANCollObs
        End Function

        ''' <summary>
        ''' Element copies come from TARTBrlanExt.DeepClone; the resulting collection holds no
        ''' reference to the original records.
        ''' </summary>
        Public Overridable Function DeepClone() As ObservableCollection(Of EXT.TARTBrlanExt)
            Dim lrTARTBrlan As EXT.TARTBrlanExt
            Dim lrTARTBRLANCollObs As New EXT.TARTBrlanCollObsExt
            For Each lrTARTBrlan In Me
                Dim lrTARTBrlan_cloned As New EXT.TARTBrlanExt
                lrTARTBrlan_cloned = lrTARTBrlan.DeepClone
                lrTARTBRLANCollObs.Add(lrTARTBrlan_cloned)
            Next
            Return lrTARTBRLANCollObs
        End Function

        ''' <summary>
        ''' Used by GUI to Serialise the Business object
        ''' </summary>
        ''' <returns>String with Delimiter</returns>
        ''' <remarks></remarks>
        Public Function Serialize() As String
            Dim lrTARTBRLAN As EXT.TARTBrlanExt
            Dim lvResultStr, lvStrAllRows As String
            lvStrAllRows = String.Empty
            lvResultStr = String.Empty
            For Each lrTARTBRLAN In Me
                lvResultStr = lrTARTBRLAN.Serialize()
                lvStrAllRows = lvStrAllRows & lvResultStr & "|#|"
            Next
            ' Same row joining as the plain collection; an empty collection gives an empty string.
            If lvStrAllRows.Length > 3 Then lvStrAllRows = lvStrAllRows.Remove(lvStrAllRows.Length - 3)
            Return lvStrAllRows
        End Function

        ''' <summary>
        ''' Used by GUI to Deserialise the Business object
        ''' </summary>
        ''' <returns>TARTBrlanCollObsExt</returns>
        ''' <remarks></remarks>
        Public Function Deserialize(ByVal pString As String) As EXT.TARTBrlanCollObsExt
            '-- Split String into String Array --
            Dim lvStrArrAllRows() As String
            ' Items are appended to the current contents. An empty pString adds no item.
            If String.IsNullOrEmpty(pString) Then Return Me
            ' Every "|#|" piece becomes one record, including empty pieces, which make the
            ' record's Deserialize throw.
            lvStrArrAllRows = Split(pString, "|#|")
            Dim lrTARTBRLANCollObs As EXT.TARTBrlanExt
            '-- For Each Object in Collection..
            For Each lvString As String In lvStrArrAllRows
                lrTARTBRLANCollObs = New EXT.TARTBrlanExt()
                lrTARTBRLANCollObs.Deserialize(lvString)
                ' Each Add here raises a separate CollectionChanged event, one per row loaded.
                Me.Add(lrTARTBRLANCollObs)
            Next
            Return Me
        End Function
    End Class

    ''' <summary>
    ''' Record of ten values tied to a supplier pointer and brand short code, with the same clone,
    ''' "|@|" text, STRUCT and late-bound fill paths as TARTBRLANBase.
    ''' </summary>
    <Serializable()> Public Class TARTBRSUPBase
        Inherits GLBTypeBase

#Region "Private Variables"
        ''' <summary>
        ''' Backing fields; each is written only through its property, so every change raises
        ''' NotifyPropertyChanged.
        ''' </summary>
        Private pvType As Short
        Private pvShortcodeBrand As String
        Private pvSupplierPointerTable As String
        Private pvSupplierPointerCd As String
        Private pvSupplierPointerId As Long
        Private pvRegionCode As String
        Private pvNumberOfSeqId As Integer
        Private pvStatus As Short
        Private pvBlackBoxId As Short
        Private pvDummy2 As String
#End Region

        Public Overridable Property fldType() As Short
            Get
                Return pvType
            End Get
            Set(ByVal Value As Short)
                pvType = Value
                NotifyPropertyChanged("fldType")
            End Set
        End Property

        Public Overridable Property fldShortcodeBrand() As String
            Get
                Return pvShortcodeBrand
            End Get
            Set(ByVal Value As String)
                pvShortcodeBrand = Value
                NotifyPropertyChanged("fldShortcodeBrand")
            End Set
        End Property

        Public Overridable Property fldSupplierPointerTable() As String
            Get
                Return pvSupplierPointerTable
            End Get
            Set(ByVal Value As String)
                pvSupplierPointerTable = Value
                NotifyPropertyChanged("fldSupplierPointerTable")
            End Set
        End Property

        Public Overridable Property fldSupplierPointerCd() As String
            Get
                Return pvSupplierPointerCd
            End Get
            Set(ByVal Value As String)
                pvSupplierPointerCd = Value
                NotifyPropertyChanged("fldSupplierPointerCd")
            End Set
        End Property

        ''' <summary>
        ''' fldSupplierPointerId is a Long, unlike the Short and Integer numeric fields, so it is
        ''' converted to Long on every load path.
        ''' </summary>
        Public Overridable Property fldSupplierPointerId() As Long
            Get
                Return pvSupplierPointerId
            End Get
            Set(ByVal Value As Long)
                pvSupplierPointerId = Value
                NotifyPropertyChanged("fldSupplierPointerId")
            End Set
        End Property

        Public Overridable Property fldRegionCode() As String
            Get
                Return pvRegionCode
            End Get
            Set(ByVal Value As String)
                pvRegionCode = Value
                NotifyPropertyChanged("fldRegionCode")
            End Set
        End Property

        Public Overridable Property fldNumberOfSeqId() As Integer
            Get
                Return pvNumberOfSeqId
            End Get
            Set(ByVal Value As Integer)
                pvNumberOfSeqId = Value
                NotifyPropertyChanged("fldNumberOfSeqId")
            End Set
        End Property

        Public Overridable Property fldStatus() As Short
            Get
                Return pvStatus
            End Get
            Set(ByVal Value As Short)
                pvStatus = Value
                NotifyPropertyChanged("fldStatus")
            End Set
        End Property

        Public Overridable Property fldBlackBoxId() As Short
            Get
                Return pvBlackBoxId
            End Get
            Set(ByVal Value As Short)
                pvBlackBoxId = Value
                NotifyPropertyChanged("fldBlackBoxId")
            End Set
        End Property

        Public Overridable Property fldDummy2() As String
            Get
                Return pvDummy2
            End Get
            Set(ByVal Value As String)
                pvDummy2 = Value
                NotifyPropertyChanged("fldDummy2")
            End Set
        End Property

        ''' <summary>
        ''' Resets all ten fields through their setters, numbers to 0 and strings to empty text,
        ''' raising ten notifications.
        ''' </summary>
        Public Overrides Sub Clear()

            fldType = 0
            fldShortcodeBrand = String.Empty
            fldSupplierPointerTable = String.Empty
            fldSupplierPointerCd = String.Empty
            fldSupplierPointerId = 0
            fldRegionCode = String.Empty
            fldNumberOfSeqId = 0
            fldStatus = 0
            fldBlackBoxId = 0
            fldDummy2 = String.Empty

        End Sub

        Public Overridable Function ShallowClone() As EXT.TARTBRSUPExt
            ' The Object result of MemberwiseClone is narrowed to EXT.TARTBRSUPExt at run time,
            ' which fails unless this instance is that type or a subclass.
            Return MemberwiseClone()
        End Function

        ''' Copy to another
        Public Overridable Function DeepClone() As EXT.TARTBRSUPExt
            ' Copies only the ten fields declared here into a new record; GLBTypeBase state is not
            ' carried over.
            Dim lrTARTBrsup As New EXT.TARTBRSUPExt
            With lrTARTBrsup
                .fldType = fldType
                .fldShortcodeBrand = fldShortcodeBrand
                .fldSupplierPointerTable = fldSupplierPointerTable
                .fldSupplierPointerCd = fldSupplierPointerCd
                .fldSupplierPointerId = fldSupplierPointerId
                .fldRegionCode = fldRegionCode
                .fldNumberOfSeqId = fldNumberOfSeqId
                .fldStatus = fldStatus
                .fldBlackBoxId = fldBlackBoxId
                .fldDummy2 = fldDummy2
            End With
            Return lrTARTBrsup
        End Function

        ''' Used by GUI to Serialise the Business object
        Public Overridable Function Serialize() As String
            Dim strResult As String = String.Empty
            ' Numeric fields are written with ToString so that Deserialize can parse them back
            ' from text.
            strResult = strResult & fldType.ToString & "|@|"
            ' A string field that is Nothing is written as empty text. No field may contain "|@|"
            ' or "|#|".
            strResult = strResult & fldShortcodeBrand & "|@|"
            strResult = strResult & fldSupplierPointerTable & "|@|"
            strResult = strResult & fldSupplierPointerCd & "|@|"
            strResult = strResult & fldSupplierPointerId.ToString & "|@|"
            strResult = strResult & fldRegionCode & "|@|"
            strResult = strResult & fldNumberOfSeqId.ToString & "|@|"
            strResult = strResult & fldStatus.ToString & "|@|"
            strResult = strResult & fldBlackBoxId.ToString & "|@|"
            strResult = strResult & fldDummy2 & "|@|"
            ' Removes the last "|@|". Example: 1, "X", "T", "C", 42, "R", 5, 0, 7 and an empty
            ' fldDummy2 give "1|@|X|@|T|@|C|@|42|@|R|@|5|@|0|@|7|@|", which splits back into ten
            ' parts.
            strResult = strResult.Remove(strResult.Length - 3)
            Return strResult
        End Function

        ''' Used by GUI to Deserialise the Business object
        Public Overridable Function Deserialize(ByVal pString As String) As EXT.TARTBRSUPExt

            Dim lvStrArr() As String
            ' The split must yield at least ten parts; fewer, including an empty or Nothing
            ' pString, throws when the first missing index is read, after earlier fields were
            ' already set.
            lvStrArr = Split(pString, "|@|")

            ' Option Strict Off lets each string part be assigned to a Short, Long or Integer
            ' property directly; empty, non-numeric or out-of-range text throws during that
            ' conversion.
            fldType = lvStrArr(0)
            fldShortcodeBrand = lvStrArr(1)
            fldSupplierPointerTable = lvStrArr(2)
            fldSupplierPointerCd = lvStrArr(3)
            fldSupplierPointerId = lvStrArr(4)
            fldRegionCode = lvStrArr(5)
            fldNumberOfSeqId = lvStrArr(6)
            fldStatus = lvStrArr(7)
            fldBlackBoxId = lvStrArr(8)
            fldDummy2 = lvStrArr(9)

            ' Returns this same instance; the collection Deserialize methods ignore the value.
            Return Me

        End Function

        ''' Fill in TARTBRSUPStruct
        Public Function FillStruct() As STRUCT.TARTBRSUPStruct
            ' Copies all ten values into a fresh STRUCT.TARTBRSUPStruct without changing the
            ' record.
            With Me
                Dim lrTARTBRSUPStruct As New STRUCT.TARTBRSUPStruct
                lrTARTBRSUPStruct.fldType = .fldType
                lrTARTBRSUPStruct.fldShortcodeBrand = .fldShortcodeBrand
                lrTARTBRSUPStruct.fldSupplierPointerTable = .fldSupplierPointerTable
                lrTARTBRSUPStruct.fldSupplierPointerCd = .fldSupplierPointerCd
                lrTARTBRSUPStruct.fldSupplierPointerId = .fldSupplierPointerId
                lrTARTBRSUPStruct.fldRegionCode = .fldRegionCode
                lrTARTBRSUPStruct.fldNumberOfSeqId = .fldNumberOfSeqId
                lrTARTBRSUPStruct.fldStatus = .fldStatus
                lrTARTBRSUPStruct.fldBlackBoxId = .fldBlackBoxId
                lrTARTBRSUPStruct.fldDummy2 = .fldDummy2
                Return lrTARTBRSUPStruct
            End With
        End Function

        ''' Fill from TARTBRSUPStruct
        Public Sub FillType(ByVal pTARTBRSUPStruct As STRUCT.TARTBRSUPStruct)
            ' Loads the ten values through the setters, so each one raises a change notification.
            With pTARTBRSUPStruct
                Me.fldType = .fldType
                Me.fldShortcodeBrand = .fldShortcodeBrand
                Me.fldSupplierPointerTable = .fldSupplierPointerTable
                Me.fldSupplierPointerCd = .fldSupplierPointerCd
                Me.fldSupplierPointerId = .fldSupplierPointerId
                Me.fldRegionCode = .fldRegionCode
                Me.fldNumberOfSeqId = .fldNumberOfSeqId
                Me.fldStatus = .fldStatus
                Me.fldBlackBoxId = .fldBlackBoxId
                Me.fldDummy2 = .fldDummy2
            End With
        End Sub

        ''' Fill in Thrift struct
        Public Sub FillStructThrift(ByRef pTARTBRSUPStruct As Object)
            ' Late-bound: every member is resolved by name on the Object at run time, and a
            ' missing or read-only member raises a run-time error.
            pTARTBRSUPStruct.fldType = fldType
            pTARTBRSUPStruct.fldShortcodeBrand = fldShortcodeBrand
            pTARTBRSUPStruct.fldSupplierPointerTable = fldSupplierPointerTable
            pTARTBRSUPStruct.fldSupplierPointerCd = fldSupplierPointerCd
            pTARTBRSUPStruct.fldSupplierPointerId = fldSupplierPointerId
            pTARTBRSUPStruct.fldRegionCode = fldRegionCode
            pTARTBRSUPStruct.fldNumberOfSeqId = fldNumberOfSeqId
            pTARTBRSUPStruct.fldStatus = fldStatus
            pTARTBRSUPStruct.fldBlackBoxId = fldBlackBoxId
            pTARTBRSUPStruct.fldDummy2 = fldDummy2
        End Sub

        ''' Fill from Thrift struct
        Public Sub FillTypeThrift(ByVal pTARTBRSUPStruct As Object)
            ' Values from the late-bound object are converted at run time to each property's type;
            ' a conversion failure leaves earlier fields already overwritten.
            Me.fldType = pTARTBRSUPStruct.fldType
            Me.fldShortcodeBrand = pTARTBRSUPStruct.fldShortcodeBrand
            Me.fldSupplierPointerTable = pTARTBRSUPStruct.fldSupplierPointerTable
            Me.fldSupplierPointerCd = pTARTBRSUPStruct.fldSupplierPointerCd
            Me.fldSupplierPointerId = pTARTBRSUPStruct.fldSupplierPointerId
            Me.fldRegionCode = pTARTBRSUPStruct.fldRegionCode
            Me.fldNumberOfSeqId = pTARTBRSUPStruct.fldNumberOfSeqId
            Me.fldStatus = pTARTBRSUPStruct.fldStatus
            Me.fldBlackBoxId = pTARTBRSUPStruct.fldBlackBoxId
            Me.fldDummy2 = pTARTBRSUPStruct.fldDummy2
        End Sub

    End Class


    ''' <summary>
    ''' Plain Collection of TARTBRSUPExt records with no change events; it shares its text format
    ''' with TARTBRSUPCollObsBase.
    ''' </summary>
    <Serializable()> Public Class TARTBRSUPCollBase

        Inherits Collection(Of EXT.TARTBRSUPExt)

        ''' <summary>
        ''' The clone holds the same items in an item list of its own.
        ''' </summary>
        Public Overridable Function ShallowClone() As Collection(Of EXT.TARTBRSUPExt)
            Dim lrTARTBRSUPColl As New EXT.TARTBRSUPCollExt
            For Each lrTARTBRSUP As EXT.TARTBRSUPExt In Me
                lrTARTBRSUPColl.Add(lrTARTBRSUP)
            Next
            Return lrTARTBRSUPColl
        End Function


        ''' <summary>
        ''' Each element is replaced by its own DeepClone, so the new collection holds separate
        ''' record objects in the same order.
        ''' </summary>
        Public Overridable Function DeepClone() As Collection(Of EXT.TARTBRSUPExt)
            Dim lrTARTBRSUP As EXT.TARTBRSUPExt
            Dim lrTARTBRSUPColl As New EXT.TARTBRSUPCollExt
            For Each lrTARTBRSUP In Me
                Dim lrTARTBrsup_cloned As New EXT.TARTBRSUPExt
                lrTARTBrsup_cloned = lrTARTBRSUP.DeepClone
                lrTARTBRSUPColl.Add(lrTARTBrsup_cloned)
            Next
            Return lrTARTBRSUPColl
        End Function

        ''' <summary>
        ''' Used by GUI to Serialise the Business object
        ''' </summary>
        ''' <returns>String with Delimiter</returns>
        ''' <remarks></remarks>
        Public Function Serialize() As String
            Dim lrTARTBrsup As EXT.TARTBRSUPExt
            Dim lvResultStr, lvStrAllRows As String
            lvStrAllRows = String.Empty
            lvResultStr = String.Empty
            For Each lrTARTBrsup In Me
                lvResultStr = lrTARTBrsup.Serialize()
                lvStrAllRows = lvStrAllRows & lvResultStr & "|#|"
            Next
            ' Trims the trailing "|#|"; with two records the result is first row, "|#|", second
            ' row.
            If lvStrAllRows.Length > 3 Then lvStrAllRows = lvStrAllRows.Remove(lvStrAllRows.Length - 3)
            Return lvStrAllRows
        End Function

        ''' <summary>
        ''' Used by GUI to Deserialise the Business object
        ''' </summary>
        ''' <returns>TARTBRSUPCollExt</returns>
        ''' <remarks></remarks>
        Public Function Deserialize(ByVal pString As String) As EXT.TARTBRSUPCollExt
            '-- Split String into String Array --
            Dim lvStrArrAllRows() As String
            ' Items are appended to the current contents. An empty pString adds no item.
            If String.IsNullOrEmpty(pString) Then Return Me
            ' A string without "|#|" becomes one row, and empty pieces between delimiters still
            ' become rows.
            lvStrArrAllRows = Split(pString, "|#|")
            Dim lrTARTBrsup As EXT.TARTBRSUPExt
            '-- For Each Object in Collection..
            For Each lvString As String In lvStrArrAllRows
                lrTARTBrsup = New EXT.TARTBRSUPExt()
                ' A row with too few parts or bad numbers throws here, leaving the rows added so
                ' far in the collection.
                lrTARTBrsup.Deserialize(lvString)
                Me.Add(lrTARTBrsup)
            Next
            Return Me
        End Function
    End Class

    ''' <summary>
    ''' Observable variant of TARTBRSUPCollBase; each Add raises CollectionChanged for bound views.
    ''' </summary>
    <Serializable()> Public Class TARTBRSUPCollObsBase

        Inherits ObservableCollection(Of EXT.TARTBRSUPExt)

        ''' <summary>
        ''' The clone holds the same items in an item list of its own.
        ''' </summary>
        Public Overridable Function ShallowClone() As ObservableCollection(Of EXT.TARTBRSUPExt)
            ' Shares the record objects with the original; only the item list is new.
            Dim lrTARTBRSUPCollObs As New EXT.TARTBRSUPCollObsExt
            For Each lrTARTBRSUP As EXT.TARTBRSUPExt In Me
                lrTARTBRSUPCollObs.Add(lrTARTBRSUP)
            Next
            Return lrTARTBRSUPCollObs
        End Function


        ''' <summary>
        ''' Builds a new observable collection of copied records; no handlers are attached to it
        ''' yet, so its Add events go unheard.
        ''' </summary>
        Public Overridable Function DeepClone() As ObservableCollection(Of EXT.TARTBRSUPExt)
            Dim lrTARTBRSUP As EXT.TARTBRSUPExt
            Dim lrTARTBRSUPCollObs As New EXT.TARTBRSUPCollObsExt
            For Each lrTARTBRSUP In Me
                Dim lrTARTBrsup_cloned As New EXT.TARTBRSUPExt
                lrTARTBrsup_cloned = lrTARTBRSUP.DeepClone
                lrTARTBRSUPCollObs.Add(lrTARTBrsup_cloned)
            Next
            Return lrTARTBRSUPCollObs
        End Function

        ''' <summary>
        ''' Used by GUI to Serialise the Business object
        ''' </summary>
        ''' <returns>String with Delimiter</returns>
        ''' <remarks></remarks>
        Public Function Serialize() As String
            Dim lrTARTBrsup As EXT.TARTBRSUPExt
            Dim lvResultStr, lvStrAllRows As String
            lvStrAllRows = String.Empty
            lvResultStr = String.Empty
            For Each lrTARTBrsup In Me
                lvResultStr = lrTARTBrsup.Serialize()
                lvStrAllRows = lvStrAllRows & lvResultStr & "|#|"
            Next
            ' An empty collection leaves lvStrAllRows empty, and the length check skips the trim.
            If lvStrAllRows.Length > 3 Then lvStrAllRows = lvStrAllRows.Remove(lvStrAllRows.Length - 3)
            Return lvStrAllRows
        End Function

        ''' <summary>
        ''' Used by GUI to Deserialise the Business object
        ''' </summary>
        ''' <returns>TARTBRSUPCollObsExt</returns>
        ''' <remarks></remarks>
        Public Function Deserialize(ByVal pString As String) As EXT.TARTBRSUPCollObsExt
            '-- Split String into String Array --
            Dim lvStrArrAllRows() As String
            ' Items are appended to the current contents. An empty pString adds no item.
            If String.IsNullOrEmpty(pString) Then Return Me
            ' Rows are split on "|#|" first; each row's own "|@|" fields are split later by
            ' TARTBRSUPExt.Deserialize.
            lvStrArrAllRows = Split(pString, "|#|")
            Dim lrTARTBrsup As EXT.TARTBRSUPExt
            '-- For Each Object in Collection..
            For Each lvString As String In lvStrArrAllRows
                lrTARTBrsup = New EXT.TARTBRSUPExt()
                lrTARTBrsup.Deserialize(lvString)
                ' One CollectionChanged event is raised per record added.
                Me.Add(lrTARTBrsup)
            Next
            Return Me
        End Function
    End Class

End Namespace
