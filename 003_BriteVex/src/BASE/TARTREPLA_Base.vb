' Defines a record with an id, a replaced-by id, an insert date, a 16-bit flag set and one text
' field, each raising a change notification when set, plus plain and observable collections of its
' extended type. A record becomes text by joining its fields with "|@|", and a collection joins
' records with "|#|", so a collection string is split first on "|#|" and then each piece on "|@|".
' Two struct layouts are mapped: the current one has no flag set and stores the text field under
' fldDummy20, while the _V1 layout carries all five fields under their own names. The Thrift
' variants do the same mappings through late-bound Object members. Clones and deserialized items
' are created as TARTReplaExt and TARTReplaCollExt, and the DirectCast calls require this instance
' to be one of those types.
Imports System.Collections.ObjectModel
Imports WellaVan
Imports BriteVex.EXT

Namespace BASE

    ''' <summary>
    ''' Type Base Object TARTREPLABase 
    ''' </summary>
    <Serializable()> _
    Public Class TARTREPLABase
        Inherits GLBTypeBase

#Region "Fields of the Data Type"


#Region "fldId"

        ''' <summary>
        ''' Backing field for fldId. Every setter in this class stores the value first and then
        ''' calls NotifyPropertyChanged with the property's name, so listeners read the new value.
        ''' </summary>
        Private pvId As Int64

        ''' <summary> get/set fldId </summary>
        Public Overridable Property fldId() As Int64
            Get
                Return pvId
            End Get
            Set(ByVal value As Int64)
                pvId = value
                NotifyPropertyChanged("fldId")
            End Set
        End Property

#End Region

#Region "fldReplacedById"

        Private pvReplacedById As Int64

        ''' <summary> get/set fldReplacedById </summary>
        Public Overridable Property fldReplacedById() As Int64
            Get
                Return pvReplacedById
            End Get
            Set(ByVal value As Int64)
                pvReplacedById = value
                NotifyPropertyChanged("fldReplacedById")
            End Set
        End Property

#End Region

#Region "fldInsertDate"

        ''' <summary>
        ''' Clear sets this to Nothing, which for a Date is Date.MinValue.
        ''' </summary>
        Private pvInsertDate As Date

        ''' <summary> get/set fldInsertDate </summary>
        Public Overridable Property fldInsertDate() As Date
            Get
                Return pvInsertDate
            End Get
            Set(ByVal value As Date)
                pvInsertDate = value
                NotifyPropertyChanged("fldInsertDate")
            End Set
        End Property

#End Region

#Region "fldFlagset1"

        ''' <summary>
        ''' The current struct layout has no member for this field. FillType and FillTypeThrift
        ''' reset it to 0, and only the _V1 methods carry it across.
        ''' </summary>
        Private pvFlagset1 As Int16

        ''' <summary> get/set fldFlagset1 </summary>
        Public Overridable Property fldFlagset1() As Int16
            Get
                Return pvFlagset1
            End Get
            Set(ByVal value As Int16)
                pvFlagset1 = value
                NotifyPropertyChanged("fldFlagset1")
            End Set
        End Property

#End Region

#Region "fldDummy18"

        ''' <summary>
        ''' This starts as Nothing, which Serialize writes as empty text.
        ''' </summary>
        Private pvDummy18 As String

        ''' <summary> get/set fldDummy18 </summary>
        Public Overridable Property fldDummy18() As String
            Get
                Return pvDummy18
            End Get
            Set(ByVal value As String)
                pvDummy18 = value
                NotifyPropertyChanged("fldDummy18")
            End Set
        End Property

#End Region

#End Region

#Region "Clear/DeepClone/ShallowClone Function"

        ''' <summary> Clear the Type </summary>
        Public Overrides Sub [Clear]()
            ' Assigning Nothing to a value-typed property stores its default, which is 0 for the
            ' integers and Date.MinValue for the date. Each setter still runs, so Clear raises
            ' five change notifications.
            Me.fldId = Nothing
            Me.fldReplacedById = Nothing
            Me.fldInsertDate = Nothing
            Me.fldFlagset1 = Nothing
            Me.fldDummy18 = String.Empty

        End Sub

        ''' <summary> Get a ShallowClone </summary>
        Public Overridable Function ShallowClone() As TARTReplaExt
            ' MemberwiseClone copies every field into a new object of the same runtime type.
            ' DirectCast then needs that type to be TARTReplaExt or a type derived from it, or it
            ' throws InvalidCastException.
            Return DirectCast(Me.MemberwiseClone(), TARTReplaExt)
        End Function

        ''' <summary> Get a DeepClone </summary>
        Public Overridable Function DeepClone() As TARTReplaExt
            ' The copy is always a plain TARTReplaExt, whatever the runtime type of this instance.
            ' Values go through the setters, so the copy raises one notification per field.
            Dim TARTRELPLACopy As New TARTReplaExt
            TARTRELPLACopy.fldId = Me.fldId
            TARTRELPLACopy.fldReplacedById = Me.fldReplacedById
            TARTRELPLACopy.fldInsertDate = Me.fldInsertDate
            TARTRELPLACopy.fldFlagset1 = Me.fldFlagset1
            TARTRELPLACopy.fldDummy18 = Me.fldDummy18
            Return TARTRELPLACopy
        End Function

#End Region

#Region "Serialize & Deserialize"

        ''' <summary> Serialize the Object </summary>
        Public Overridable Function Serialize() As String

            Dim TARTReplaString As String = String.Empty

            ' Each field is written followed by "|@|". For example, fldId 7, fldReplacedById 3,
            ' fldFlagset1 1 and fldDummy18 Nothing give "7|@|3|@|<date>|@|1|@|" before the trim,
            ' because Nothing concatenates as empty text.
            TARTReplaString &= Me.fldId.ToString() & "|@|"
            TARTReplaString &= Me.fldReplacedById.ToString() & "|@|"
            ' The date is written with the current culture's ToString, and Deserialize reads it
            ' back with VB's implicit string-to-Date conversion. The value round-trips only when
            ' both sides use matching culture settings.
            TARTReplaString &= Me.fldInsertDate.ToString() & "|@|"
            TARTReplaString &= Me.fldFlagset1.ToString() & "|@|"
            TARTReplaString &= Me.fldDummy18 & "|@|"
            ' This drops the final "|@|". Five separators were appended, so the length is always
            ' above 3 and Remove cannot fail.
            TARTReplaString = TARTReplaString.Remove(TARTReplaString.Length - 3)


            Return TARTReplaString

        End Function

        ''' <summary> Deserialize the Object </summary>
        Public Overridable Function Deserialize(ByVal pString As String) As TARTReplaExt


            ' This expects the five-part layout written by Serialize. Fewer parts make the
            ' indexing below throw IndexOutOfRangeException. Because fldDummy18 is last, any text
            ' after a "|@|" inside it is dropped.
            Dim TARTReplaStrings As String() = Split(pString, "|@|")

            ' Each part is converted implicitly to the property's type. An empty or non-numeric
            ' part throws InvalidCastException.
            Me.fldId = TARTReplaStrings(0)
            Me.fldReplacedById = TARTReplaStrings(1)
            Me.fldInsertDate = TARTReplaStrings(2)
            Me.fldFlagset1 = TARTReplaStrings(3)
            ' An empty part sets String.Empty, so a field that was Nothing when serialized comes
            ' back as empty text.
            Me.fldDummy18 = TARTReplaStrings(4)

            ' Returns this same instance, now filled in place, so a call can be chained on a new
            ' object.
            Return DirectCast(Me, TARTReplaExt)

        End Function

#End Region

#Region "FillStruct/Type Function"

#Region "Struct Version 4"

#Region "FillStruct/Type Function"

        ''' <summary> Fill the Struct </summary>> 
        Public Function FillStruct() As STRUCT.TARTREPLAStruct

            ' The current layout has no flag-set member, so fldFlagset1 is not written, and the
            ' text field goes into the struct's fldDummy20.
            Dim pTARTREPLALoadIBStruct As New STRUCT.TARTREPLAStruct
            pTARTREPLALoadIBStruct.fldId = Me.fldId
            pTARTREPLALoadIBStruct.fldReplacedById = Me.fldReplacedById
            pTARTREPLALoadIBStruct.fldInsertDate = Me.fldInsertDate
            pTARTREPLALoadIBStruct.fldDummy20 = Me.fldDummy18

            Return pTARTREPLALoadIBStruct

        End Function

        ''' <summary> Fill the Type with a Struct </summary>> 
        Public Sub FillType(ByVal pTARTREPLAStruct As STRUCT.TARTREPLAStruct)

            Me.fldId = pTARTREPLAStruct.fldId
            Me.fldReplacedById = pTARTREPLAStruct.fldReplacedById
            Me.fldInsertDate = pTARTREPLAStruct.fldInsertDate
            ' The flag set is reset to 0 because this layout does not carry it; without this, a
            ' value set earlier on this object would survive the load.
            Me.fldFlagset1 = 0
            Me.fldDummy18 = pTARTREPLAStruct.fldDummy20

        End Sub

#End Region


#Region "Using a Structure to Interchange with Thrift"

        ''' <summary> Fill using a Struct a Type to be used with Thrift </summary>> 
        Public Sub FillStructThrift(ByRef pTARTREPLAStruct As Object)

            ' The parameter is typed Object, so these members are resolved by name at run time. An
            ' object lacking fldId, fldReplacedById, fldInsertDate or fldDummy20 raises
            ' MissingMemberException.
            pTARTREPLAStruct.fldId = Me.fldId
            pTARTREPLAStruct.fldReplacedById = Me.fldReplacedById
            pTARTREPLAStruct.fldInsertDate = Me.fldInsertDate
            pTARTREPLAStruct.fldDummy20 = Me.fldDummy18

        End Sub

        ''' <summary> Fill a Type with a Struct coming from Thrift </summary>> 
        Public Sub FillTypeThrift(ByVal pTARTREPLAStruct As Object)

            ' This reads late-bound members by name and converts each value to the property type.
            ' It uses the same mapping as FillType, including forcing fldFlagset1 to 0.
            Me.fldId = pTARTREPLAStruct.fldId
            Me.fldReplacedById = pTARTREPLAStruct.fldReplacedById
            Me.fldInsertDate = pTARTREPLAStruct.fldInsertDate
            Me.fldFlagset1 = 0
            Me.fldDummy18 = pTARTREPLAStruct.fldDummy20

        End Sub

#End Region

#End Region

#Region "Struct Version 3"

#Region "FillStruct/Type Function"

        ''' <summary> Fill the Struct </summary>> 
        Public Function FillStruct_V1() As STRUCT.TARTREPLAStruct_V1

            ' The _V1 layout carries all five fields under matching names, so FillStruct_V1
            ' followed by FillType_V1 keeps fldFlagset1, which the current layout loses.
            Dim pTARTREPLALoadIBStruct As New STRUCT.TARTREPLAStruct_V1
            pTARTREPLALoadIBStruct.fldId = Me.fldId
            pTARTREPLALoadIBStruct.fldReplacedById = Me.fldReplacedById
            pTARTREPLALoadIBStruct.fldInsertDate = Me.fldInsertDate
            pTARTREPLALoadIBStruct.fldFlagset1 = Me.fldFlagset1
            pTARTREPLALoadIBStruct.fldDummy18 = Me.fldDummy18

            Return pTARTREPLALoadIBStruct

        End Function

        ''' <summary> Fill the Type with a Struct </summary>> 
        Public Sub FillType_V1(ByVal pTARTREPLAStruct As STRUCT.TARTREPLAStruct_V1)

            Me.fldId = pTARTREPLAStruct.fldId
            Me.fldReplacedById = pTARTREPLAStruct.fldReplacedById
            Me.fldInsertDate = pTARTREPLAStruct.fldInsertDate
            Me.fldFlagset1 = pTARTREPLAStruct.fldFlagset1
            Me.fldDummy18 = pTARTREPLAStruct.fldDummy18

        End Sub

#End Region


#Region "Using a Structure to Interchange with Thrift"

        ''' <summary> Fill using a Struct a Type to be used with Thrift </summary>> 
        Public Sub FillStructThrift_V1(ByRef pTARTREPLAStruct As Object)

            ' Late-bound like FillStructThrift, but the target needs the _V1 member names,
            ' including fldFlagset1 and fldDummy18.
            pTARTREPLAStruct.fldId = Me.fldId
            pTARTREPLAStruct.fldReplacedById = Me.fldReplacedById
            pTARTREPLAStruct.fldInsertDate = Me.fldInsertDate
            pTARTREPLAStruct.fldFlagset1 = Me.fldFlagset1
            pTARTREPLAStruct.fldDummy18 = Me.fldDummy18

        End Sub

        ''' <summary> Fill a Type with a Struct coming from Thrift </summary>> 
        Public Sub FillTypeThrift_V1(ByVal pTARTREPLAStruct As Object)

            Me.fldId = pTARTREPLAStruct.fldId
            Me.fldReplacedById = pTARTREPLAStruct.fldReplacedById
            Me.fldInsertDate = pTARTREPLAStruct.fldInsertDate
            Me.fldFlagset1 = pTARTREPLAStruct.fldFlagset1
            Me.fldDummy18 = pTARTREPLAStruct.fldDummy18

        End Sub

#End Region

#End Region

#End Region

    End Class

    ''' <summary>
    ''' Collection Type Base Object TARTREPLACollBase 
    ''' </summary>
    <Serializable()> _
    Public Class TARTREPLACollBase
        Inherits Collection(Of TARTReplaExt)

#Region "Get Shallow & DeepCopy"

        ''' <summary> Get a ShallowClone </summary>
        Public Overridable Function ShallowClone() As Collection(Of TARTReplaExt)
            ' Builds a new list holding the same item instances in the same order. Editing an item
            ' shows through both collections, while adding or removing items affects only one.
            Dim TARTRELPLACollClone As New TARTReplaCollExt
            For Each TARTRELPLA As TARTReplaExt In Me
                TARTRELPLACollClone.Add(TARTRELPLA)
            Next
            Return TARTRELPLACollClone
        End Function

        ''' <summary> Get a DeepClone </summary>
        Public Overridable Function DeepClone() As Collection(Of TARTReplaExt)
            Dim TARTRELPLACollClone As New TARTReplaCollExt
            Dim TARTRELPLAExt As TARTReplaExt

            For Each TARTRELPLA As TARTReplaExt In Me
                TARTRELPLAExt = New TARTReplaExt
                ' Each item comes from that item's own DeepClone, so the clone shares no item
                ' objects with this collection.
                TARTRELPLAExt = TARTRELPLA.DeepClone
                TARTRELPLACollClone.Add(TARTRELPLAExt)
            Next

            Return TARTRELPLACollClone
        End Function

#End Region

#Region "Serialize & Deserialize"

        ''' <summary> Serialize the Object </summary>
        Public Function Serialize() As String
            Dim TARTRELPLAString As String = String.Empty
            Dim TARTRELPLACollString As String = String.Empty

            For Each TARTRELPLA As TARTReplaExt In Me
                TARTRELPLAString = TARTRELPLA.Serialize()
                ' Records are joined with "|#|". For example, records "A" and "B" give "A|#|B|#|",
                ' which the next step trims to "A|#|B".
                TARTRELPLACollString &= TARTRELPLAString & "|#|"
            Next
            ' The length check leaves an empty collection as an empty string instead of calling
            ' Remove on a string that is too short.
            If TARTRELPLACollString.Length > 3 Then TARTRELPLACollString = TARTRELPLACollString.Remove(TARTRELPLACollString.Length - 3)

            Return TARTRELPLACollString
        End Function

        ''' <summary> Deserialize the Object </summary>
        Public Function Deserialize(ByVal pString As String) As TARTReplaCollExt

            Dim TARTRELPLAExt As TARTReplaExt
            ' Items are appended to existing contents. An empty string adds no item.
            If String.IsNullOrEmpty(pString) Then Return Me
            ' Splitting on "|#|" first keeps each record's "|@|" separators intact for the item
            ' Deserialize. A text field containing "|#|" would split one record into two pieces.
            Dim TARTRELPLACollStrings As String() = Split(pString, "|#|")

            For Each TARTRELPLA As String In TARTRELPLACollStrings
                TARTRELPLAExt = New TARTReplaExt
                TARTRELPLAExt.Deserialize(TARTRELPLA)
                Me.Add(TARTRELPLAExt)
            Next

            Return DirectCast(Me, TARTReplaCollExt)
        End Function

#End Region

    End Class

    ''' <summary>
    ''' Collection Base Object TARTREPLACollObsBase
    ''' </summary>
    <Serializable()> _
    Public Class TARTREPLACollObsBase
        Inherits ObservableCollection(Of TARTReplaExt)

#Region "Get Shallow & DeepCopy"

        ''' <summary> Get a ShallowClone </summary>
        Public Overridable Function ShallowClone() As ObservableCollection(Of TARTReplaExt)
            ' Uses the same shared-item rule as TARTREPLACollBase.ShallowClone, but the result is
            ' a TARTReplaCollobsExt.
            Dim TARTReplaCollobsClone As New TARTReplaCollobsExt
            For Each TARTREP As TARTReplaExt In Me
                TARTReplaCollobsClone.Add(TARTREP)
            Next
            Return TARTReplaCollobsClone
        End Function

        ''' <summary> Get a DeepClone </summary>
        Public Overridable Function DeepClone() As ObservableCollection(Of TARTReplaExt)
            Dim TARTReplaCollobsClone As New TARTReplaCollobsExt
            Dim TARTReplaClone As TARTReplaExt

            For Each TARTREP As TARTReplaExt In Me
                TARTReplaClone = New TARTReplaExt
                TARTReplaClone = TARTREP.DeepClone
                TARTReplaCollobsClone.Add(TARTReplaClone)
            Next

            Return TARTReplaCollobsClone
        End Function

#End Region

#Region "Serialize & Deserialize"

        ''' <summary> Serialize the Object </summary>
        Public Function Serialize() As String
            Dim TARTReplaCollString As String = String.Empty
            Dim TARTReplaCollObsString As String = String.Empty

            For Each TARTREP As TARTReplaExt In Me
                TARTReplaCollString = TARTREP.Serialize()
                TARTReplaCollObsString &= TARTReplaCollString & "|#|"
            Next
            If TARTReplaCollObsString.Length > 3 Then TARTReplaCollObsString = TARTReplaCollObsString.Remove(TARTReplaCollObsString.Length - 3)

            Return TARTReplaCollObsString
        End Function

        ''' <summary> Deserialize the Object </summary>
        Public Function Deserialize(ByVal pString As String) As TARTReplaCollobsExt
            Dim TARTReplaItem As TARTReplaExt
            ' Items are appended to existing contents, and each Add raises CollectionChanged. An
            ' empty string adds no item.
            If String.IsNullOrEmpty(pString) Then Return Me
            ' Uses the same split as TARTREPLACollBase.Deserialize, and one CollectionChanged is
            ' raised per record added below.
            Dim TARTReplaCollStrings As String() = Split(pString, "|#|")

            For Each TARTREP As String In TARTReplaCollStrings
                TARTReplaItem = New TARTReplaExt
                TARTReplaItem.Deserialize(TARTREP)
                Me.Add(TARTReplaItem)
            Next

            ' DirectCast requires this instance to be a TARTReplaCollobsExt. The same collection
            ' is returned after the new items are appended.
            Return DirectCast(Me, TARTReplaCollobsExt)
        End Function

#End Region

    End Class

End Namespace
