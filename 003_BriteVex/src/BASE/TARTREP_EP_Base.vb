' Defines an end-point record with a 16-bit state, a 64-bit id and three text fields, each raising
' a change notification when set, plus plain and observable collections of its extended type. A
' record becomes text by joining its fields with "|@|", and a collection joins records with "|#|".
' Deserialize reverses this by splitting on "|#|", then on "|@|", and filling new items in place.
' FillStruct and FillType map one-to-one onto STRUCT.TARTREPEPStruct, and the Thrift variants do
' the same mapping through late-bound Object members. Clones and deserialized items are created as
' TARTREPEPExt and the matching collection types, whose DirectCast calls require this instance to
' be of those types.
Imports System.Collections.ObjectModel
Imports WellaVan
Imports BriteVex.EXT

Namespace BASE

    ''' <summary>
    ''' Type Base Object TARTREPEPBase 
    ''' </summary>
    <Serializable()> _
    Public Class TARTREPEPBase
        Inherits GLBTypeBase

#Region "Fields of the Data Type"


#Region "fldState"

        ''' <summary>
        ''' Backing field for fldState. As with every property in this class, the setter stores the
        ''' value and then raises NotifyPropertyChanged with the property's name.
        ''' </summary>
        Private pvState As Int16

        ''' <summary> get/set fldState </summary>
        Public Overridable Property fldState() As Int16
            Get
                Return pvState
            End Get
            Set(ByVal value As Int16)
                pvState = value
                NotifyPropertyChanged("fldState")
            End Set
        End Property

#End Region

#Region "fldEndPointId"

        Private pvEndPointId As Int64

        ''' <summary> get/set fldEndPointId </summary>
        Public Overridable Property fldEndPointId() As Int64
            Get
                Return pvEndPointId
            End Get
            Set(ByVal value As Int64)
                pvEndPointId = value
                NotifyPropertyChanged("fldEndPointId")
            End Set
        End Property

#End Region

#Region "fldEndPoint"

        ''' <summary>
        ''' String fields start as Nothing, which Serialize writes as empty text. Text containing
        ''' "|@|" or "|#|" would shift the fields when split again.
        ''' </summary>
        Private pvEndPoint As String

        ''' <summary> get/set fldEndPoint </summary>
        Public Overridable Property fldEndPoint() As String
            Get
                Return pvEndPoint
            End Get
            Set(ByVal value As String)
                pvEndPoint = value
                NotifyPropertyChanged("fldEndPoint")
            End Set
        End Property

#End Region

#Region "fldDescription"

        ''' <summary>
        ''' The Nothing and separator rule noted for pvEndPoint also applies to this field and to
        ''' pvDummy_50.
        ''' </summary>
        Private pvDescription As String

        ''' <summary> get/set fldDescription </summary>
        Public Overridable Property fldDescription() As String
            Get
                Return pvDescription
            End Get
            Set(ByVal value As String)
                pvDescription = value
                NotifyPropertyChanged("fldDescription")
            End Set
        End Property

#End Region

#Region "fldDummy_50"

        Private pvDummy_50 As String

        ''' <summary> get/set fldDummy_50 </summary>
        Public Overridable Property fldDummy_50() As String
            Get
                Return pvDummy_50
            End Get
            Set(ByVal value As String)
                pvDummy_50 = value
                NotifyPropertyChanged("fldDummy_50")
            End Set
        End Property

#End Region

#End Region

#Region "Clear/DeepClone/ShallowClone Function"

        ''' <summary> Clear the Type </summary>
        Public Overrides Sub [Clear]()
            ' Assigning Nothing to Int16 or Int64 stores 0. Strings get String.Empty rather than
            ' Nothing.
            Me.fldState = Nothing
            Me.fldEndPointId = Nothing
            Me.fldEndPoint = String.Empty
            Me.fldDescription = String.Empty
            Me.fldDummy_50 = String.Empty

        End Sub

        ''' <summary> Get a ShallowClone </summary>
        Public Overridable Function ShallowClone() As TARTREPEPExt
            ' MemberwiseClone copies every field into a new object of the same runtime type.
            ' DirectCast throws InvalidCastException unless that type is TARTREPEPExt or derived
            ' from it.
            Return DirectCast(Me.MemberwiseClone(), TARTREPEPExt)
        End Function

        ''' <summary> Get a DeepClone </summary>
        Public Overridable Function DeepClone() As TARTREPEPExt
            ' The copy is always a plain TARTREPEPExt. Values pass through the setters, so the
            ' copy raises one notification per field.
            Dim TARTREPEPCopy As New TARTREPEPExt
            TARTREPEPCopy.fldState = Me.fldState
            TARTREPEPCopy.fldEndPointId = Me.fldEndPointId
            TARTREPEPCopy.fldEndPoint = Me.fldEndPoint
            TARTREPEPCopy.fldDescription = Me.fldDescription
            TARTREPEPCopy.fldDummy_50 = Me.fldDummy_50
            Return TARTREPEPCopy
        End Function

#End Region

#Region "Serialize & Deserialize"

        ''' <summary> Serialize the Object </summary>
        Public Overridable Function Serialize() As String

            Dim TARTREPEPString As String = String.Empty

            ' Fields are written in a fixed order, each followed by "|@|". For example, state 2,
            ' id 15, end point "a", description Nothing and dummy "x" give "2|@|15|@|a|@||@|x|@|",
            ' which is trimmed to "2|@|15|@|a|@||@|x".
            TARTREPEPString &= Me.fldState.ToString() & "|@|"
            TARTREPEPString &= Me.fldEndPointId.ToString() & "|@|"
            TARTREPEPString &= Me.fldEndPoint & "|@|"
            TARTREPEPString &= Me.fldDescription & "|@|"
            TARTREPEPString &= Me.fldDummy_50 & "|@|"
            ' Five separators were appended, so the length always exceeds 3 and removing the last
            ' "|@|" cannot fail.
            TARTREPEPString = TARTREPEPString.Remove(TARTREPEPString.Length - 3)


            Return TARTREPEPString

        End Function

        ''' <summary> Deserialize the Object </summary>
        Public Overridable Function Deserialize(ByVal pString As String) As TARTREPEPExt


            ' The order must match Serialize: index 0 is the state, 1 the id, 2 the end point, 3
            ' the description and 4 the dummy. Fewer than five parts throw
            ' IndexOutOfRangeException, and parts beyond index 4 are ignored.
            Dim TARTREPEPStrings As String() = Split(pString, "|@|")

            ' This is an implicit string conversion. An empty or non-numeric part throws
            ' InvalidCastException, and a number outside the Int16 range throws OverflowException.
            Me.fldState = TARTREPEPStrings(0)
            Me.fldEndPointId = TARTREPEPStrings(1)
            ' Empty parts become String.Empty, so text fields that were Nothing come back as empty
            ' strings.
            Me.fldEndPoint = TARTREPEPStrings(2)
            Me.fldDescription = TARTREPEPStrings(3)
            Me.fldDummy_50 = TARTREPEPStrings(4)

            ' Returns this same instance, now filled in place and cast to the derived type.
            Return DirectCast(Me, TARTREPEPExt)

        End Function

#End Region

#Region "FillStruct/Type Function"

        ''' <summary> Fill the Struct </summary>
        Public Function FillStruct() As STRUCT.TARTREPEPStruct

            ' All five fields map to struct members of the same name, so FillStruct followed by
            ' FillType restores every value.
            Dim pTARTREPEPStruct As New STRUCT.TARTREPEPStruct
            pTARTREPEPStruct.fldState = Me.fldState
            pTARTREPEPStruct.fldEndPointId = Me.fldEndPointId
            pTARTREPEPStruct.fldEndPoint = Me.fldEndPoint
            pTARTREPEPStruct.fldDescription = Me.fldDescription
            pTARTREPEPStruct.fldDummy_50 = Me.fldDummy_50

            Return pTARTREPEPStruct

        End Function

        ''' <summary> Fill the Type with a Struct </summary>
        Public Sub FillType(ByVal pTARTREPEPStruct As STRUCT.TARTREPEPStruct)

            Me.fldState = pTARTREPEPStruct.fldState
            Me.fldEndPointId = pTARTREPEPStruct.fldEndPointId
            Me.fldEndPoint = pTARTREPEPStruct.fldEndPoint
            Me.fldDescription = pTARTREPEPStruct.fldDescription
            Me.fldDummy_50 = pTARTREPEPStruct.fldDummy_50

        End Sub

#End Region

#Region "Using a Structure to Interchange with Thrift"

        ''' <summary> Fill using a Struct a Type to be used with Thrift </summary>
        Public Sub FillStructThrift(ByRef pTARTREPEPStruct As Object)

            ' The parameter is typed Object, so each member is resolved by name at run time. A
            ' target lacking any of the five names raises MissingMemberException.
            pTARTREPEPStruct.fldState = Me.fldState
            pTARTREPEPStruct.fldEndPointId = Me.fldEndPointId
            pTARTREPEPStruct.fldEndPoint = Me.fldEndPoint
            pTARTREPEPStruct.fldDescription = Me.fldDescription
            pTARTREPEPStruct.fldDummy_50 = Me.fldDummy_50

        End Sub

        ''' <summary> Fill a Type with a Struct coming from Thrift </summary>
        Public Sub FillTypeThrift(ByVal pTARTREPEPStruct As Object)

            ' This reads late-bound members by name and converts each value to the property's
            ' type. A value that cannot be converted throws InvalidCastException.
            Me.fldState = pTARTREPEPStruct.fldState
            Me.fldEndPointId = pTARTREPEPStruct.fldEndPointId
            Me.fldEndPoint = pTARTREPEPStruct.fldEndPoint
            Me.fldDescription = pTARTREPEPStruct.fldDescription
            Me.fldDummy_50 = pTARTREPEPStruct.fldDummy_50

        End Sub

#End Region

    End Class

    ''' <summary>
    ''' Collection Base Object TARTREPEPCollBase 
    ''' </summary>
    <Serializable()> _
    Public Class TARTREPEPCollBase
        Inherits Collection(Of TARTREPEPExt)

#Region "Get Shallow & DeepCopy"

        ''' <summary> Get a ShallowClone </summary>
        Public Overridable Function ShallowClone() As Collection(Of TARTREPEPExt)
            ' Builds a new list holding the same item instances. Item edits show through both
            ' collections, while adds and removes affect only one.
            Dim TARTREPEpColl As New TARTREPEPCollExt
            For Each TARTREPEp As TARTREPEPExt In Me
                TARTREPEpColl.Add(TARTREPEp)
            Next
            Return TARTREPEpColl
        End Function

        ''' <summary> Get a DeepClone </summary>
        Public Overridable Function DeepClone() As Collection(Of TARTREPEPExt)
            Dim TARTREPEpColl As New TARTREPEPCollExt
            Dim TARTREPEpClone As TARTREPEPExt

            For Each TARTREPEp As TARTREPEPExt In Me
                TARTREPEpClone = New TARTREPEPExt
                ' Each item is copied by its own DeepClone, so the new collection shares no item
                ' objects with this one.
                TARTREPEpClone = TARTREPEp.DeepClone
                TARTREPEpColl.Add(TARTREPEpClone)
            Next

            Return TARTREPEpColl
        End Function

#End Region

#Region "Serialize & Deserialize"

        ''' <summary> Serialize the Object </summary>
        Public Function Serialize() As String
            Dim TARTREPEpString As String = String.Empty
            Dim TARTREPEpCollString As String = String.Empty

            For Each TARTREPEp As TARTREPEPExt In Me
                TARTREPEpString = TARTREPEp.Serialize()
                ' Records are joined with "|#|". For example, "A" and "B" give "A|#|B|#|", which
                ' is trimmed below to "A|#|B".
                TARTREPEpCollString &= TARTREPEpString & "|#|"
            Next
            ' The length check keeps an empty collection as an empty string instead of calling
            ' Remove on a string that is too short.
            If TARTREPEpCollString.Length > 3 Then TARTREPEpCollString = TARTREPEpCollString.Remove(TARTREPEpCollString.Length - 3)

            Return TARTREPEpCollString
        End Function

        ''' <summary> Deserialize the Object </summary>
        Public Function Deserialize(ByVal pString As String) As TARTREPEPCollExt
            Dim TARTREPEpItem As TARTREPEPExt
            ' Items are appended to existing contents. An empty string adds no item.
            If String.IsNullOrEmpty(pString) Then Return Me
            ' Splitting on "|#|" first leaves each record's "|@|" separators for the item
            ' Deserialize. A text field containing "|#|" would break one record into two.
            Dim TARTREPEpCollStrings As String() = Split(pString, "|#|")

            For Each TARTREPEp As String In TARTREPEpCollStrings
                TARTREPEpItem = New TARTREPEPExt
                TARTREPEpItem.Deserialize(TARTREPEp)
                Me.Add(TARTREPEpItem)
            Next

            Return DirectCast(Me, TARTREPEPCollExt)
        End Function

#End Region


    End Class

    ''' <summary>
    ''' Collection Base Object TARTREPEPCollObsBase
    ''' </summary>
    <Serializable()> _
    Public Class TARTREPEPCollObsBase
        Inherits ObservableCollection(Of TARTREPEPExt)

#Region "Get Shallow & DeepCopy"

        ''' <summary> Get a ShallowClone </summary>
        Public Overridable Function ShallowClone() As ObservableCollection(Of TARTREPEPExt)
            ' Uses the same shared-item rule as TARTREPEPCollBase.ShallowClone, returned as a
            ' TARTREPEPCollObsExt.
            Dim TARTREPEpCollObs As New TARTREPEPCollObsExt
            For Each TARTREPEp As TARTREPEPExt In Me
                TARTREPEpCollObs.Add(TARTREPEp)
            Next
            Return TARTREPEpCollObs
        End Function

        ''' <summary> Get a DeepClone </summary>
        Public Overridable Function DeepClone() As ObservableCollection(Of TARTREPEPExt)
            Dim TARTREPEpCollObs As New TARTREPEPCollObsExt
            Dim TARTREPEpClone As TARTREPEPExt

            For Each TARTREPEp As TARTREPEPExt In Me
                TARTREPEpClone = New TARTREPEPExt
                ' Each item is copied by its own DeepClone, so no item objects are shared with the
                ' source.
                TARTREPEpClone = TARTREPEp.DeepClone
                TARTREPEpCollObs.Add(TARTREPEpClone)
            Next

            Return TARTREPEpCollObs
        End Function

#End Region

#Region "Serialize & Deserialize"

        ''' <summary> Serialize the Object </summary>
        Public Function Serialize() As String
            Dim TARTREPEpString As String = String.Empty
            Dim TARTREPEpCollObsString As String = String.Empty

            For Each TARTREPEp As TARTREPEPExt In Me
                TARTREPEpString = TARTREPEp.Serialize()
                TARTREPEpCollObsString &= TARTREPEpString & "|#|"
            Next
            If TARTREPEpCollObsString.Length > 3 Then TARTREPEpCollObsString = TARTREPEpCollObsString.Remove(TARTREPEpCollObsString.Length - 3)

            Return TARTREPEpCollObsString
        End Function

        ''' <summary> Deserialize the Object </summary>
        Public Function Deserialize(ByVal pString As String) As TARTREPEPCollObsExt
            Dim TARTREPEpItem As TARTREPEPExt
            ' Items are appended to existing contents, and each Add raises CollectionChanged. An
            ' empty string adds no item.
            If String.IsNullOrEmpty(pString) Then Return Me
            Dim TARTREPEpCollStrings As String() = Split(pString, "|#|")

            For Each TARTREPEp As String In TARTREPEpCollStrings
                TARTREPEpItem = New TARTREPEPExt
                TARTREPEpItem.Deserialize(TARTREPEp)
                Me.Add(TARTREPEpItem)
            Next

            ' DirectCast requires this instance to be a TARTREPEPCollObsExt. The same collection
            ' is returned with the parsed items appended.
            Return DirectCast(Me, TARTREPEPCollObsExt)
        End Function

#End Region


    End Class

End Namespace
