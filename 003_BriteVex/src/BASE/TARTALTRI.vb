' Holds a record made of a name, a Long id and a short text, with the same structure copies,
' clones and "|@|"/"|#|" string formats as the TARTALTER types in this namespace. Property setters
' store the value and raise a change notification through the inherited NotifyPropertyChanged, so
' each clear, fill or parse notifies once per property. The plain and observable collections hold
' TARTALTRIExt items, clone into TARTALTRICollExt or TARTALTRICollObsExt, and serialize records in
' list order. Only the observable collection declares constructors, one of which starts from a
' copy of any sequence of records.
Imports EvdeTec
Imports WellaVan
Imports GarleTo_TYPES
Imports NorvaTo
Imports System.Collections.ObjectModel
Imports System.Xml.Serialization
Imports BriteVex.EXT
Imports BriteVex.STRUCT

Namespace BASE

    ''' -----------------------------------------------------------------------------
    ''' <summary>Class <c>TARTALTRIBase</c> defines Structure for Type TARTALTRIStruct</summary>
    ''' -----------------------------------------------------------------------------
    <Serializable()>
    Public Class TARTALTRIBase
        Inherits GLBTypeBase
#Region "Constructors"

#End Region

#Region "Properties"
        ''' <summary>property fldARTName</summary>
        ''' <value>fldARTName of type String</value>
        ''' <returns>fldARTName from type TARTALTRI</returns>
        Public Overridable Property fldARTName As String
            Get
                Return pvARTName
            End Get
            Set(value As String)
                pvARTName = value
                NotifyPropertyChanged("fldARTName")
            End Set
        End Property

        ''' <summary>property fldId</summary>
        ''' <value>fldId of type long</value>
        ''' <returns>fldId from type TARTALTRI</returns>
        Public Overridable Property fldId As Long
            Get
                Return pvId
            End Get
            Set(value As Long)
                pvId = value
                NotifyPropertyChanged("fldId")
            End Set
        End Property

        ''' <summary>property fldDummy20</summary>
        ''' <value>fldDummy20 of type String</value>
        ''' <returns>fldDummy20 from type TARTALTRI</returns>
        Public Overridable Property fldDummy20 As String
            Get
                Return pvDummy20
            End Get
            Set(value As String)
                pvDummy20 = value
                NotifyPropertyChanged("fldDummy20")
            End Set
        End Property

#End Region

#Region "Methods"

        ''' <summary>
        ''' <para>Procedure Name: Clear</para>
        ''' All properties will be set to the corresponding NULL or default values
        ''' </summary>
        ''' <remarks>it is called before the filling of a type to make sure that all the properties have default values.
        ''' (e.g. to avoid sending old values in some webservice calls)
        ''' </remarks>
        Public Overrides Sub Clear()

            ' Clear goes through the setters, so each property raises a notification. Text fields
            ' become empty strings.
            fldARTName = String.Empty
            ' With the id at 0 and both text fields empty, a cleared record serializes as
            ' "|@|0|@|".
            fldId = 0
            fldDummy20 = String.Empty

        End Sub

        ''' <summary>
        ''' <para>Procedure Name: ShallowClone</para>
        ''' </summary>
        ''' <returns>TARTALTRIExt</returns>
        Public Overridable Function ShallowClone() As TARTALTRIExt
            ' MemberwiseClone bypasses the setters, so the copy raises no notifications and shares
            ' the string references. The conversion to TARTALTRIExt succeeds only when this
            ' instance is of that type or derives from it.
            Return Me.MemberwiseClone()
        End Function

        ''' <summary>
        ''' <para>Procedure Name: DeepClone</para>
        ''' </summary>
        ''' <returns>TARTALTRIExt</returns>
        Public Overridable Function DeepClone() As TARTALTRIExt
            ' The copy is a new TARTALTRIExt filled through its setters, whatever this instance's
            ' runtime type is.
            Dim lvTARTAlterExt As New TARTALTRIExt

            lvTARTAlterExt.fldARTName = fldARTName
            lvTARTAlterExt.fldId = fldId
            lvTARTAlterExt.fldDummy20 = fldDummy20

            Return lvTARTAlterExt
        End Function

        ''' <summary>
        ''' <para>Procedure Name: Serialize</para>
        ''' </summary>
        ''' <returns>String</returns>
        Public Overridable Function Serialize() As String
            Dim lvSerialised As String = String.Empty

            ' Fields are written in the order name, id, text, and Deserialize reads them by the
            ' same positions. Example: the name "a|@|b" with id 3 splits into "a", "b", "3", so
            ' "b" lands in the id slot and its conversion fails.
            lvSerialised &= fldARTName + "|@|"
            lvSerialised &= fldId.ToString + "|@|"
            lvSerialised &= fldDummy20 + "|@|"

            ' Each field carries a trailing delimiter, so removing three characters drops only the
            ' last one. Example: name "N", id 12 and text "t" give "N|@|12|@|t".
            lvSerialised = lvSerialised.Remove(lvSerialised.Length - 3)

            Return lvSerialised
        End Function


        ''' <summary>
        ''' <para>Procedure Name: Deserialize</para>
        ''' </summary>
        ''' <returns>TARTALTRIExt</returns>
        Public Overridable Function Deserialize(ByVal pString As String) As TARTALTRIExt
            Dim lvSerialised() As String

            ' At least three pieces are needed. The id piece is converted to Long implicitly, so
            ' an empty or non-numeric id throws, and pieces after the third are ignored.
            lvSerialised = Split(pString, "|@|")

            fldARTName = lvSerialised(0)
            fldId = lvSerialised(1)
            fldDummy20 = lvSerialised(2)

            ' The parsed values stay in this instance, which is returned rather than a new object.
            Return Me

        End Function

        ''' <summary>
        ''' Copies the three properties into a new TARTALTRIStruct. FillType performs the reverse
        ''' copy and notifies per property.
        ''' </summary>
        Public Function FillStruct() As TARTALTRIStruct
            Dim lvTARTALTRIStruct As New TARTALTRIStruct

            lvTARTALTRIStruct.fldARTName = fldARTName
            lvTARTALTRIStruct.fldId = fldId
            lvTARTALTRIStruct.fldDummy20 = fldDummy20

            Return lvTARTALTRIStruct
        End Function

        Public Sub FillType(ByVal pTARTALTRIStruct As TARTALTRIStruct)
            fldARTName = pTARTALTRIStruct.fldARTName
            fldId = pTARTALTRIStruct.fldId
            fldDummy20 = pTARTALTRIStruct.fldDummy20

        End Sub
        ''' <summary>
        ''' The target is an Object, so member names are resolved by late binding at run time. An
        ''' object lacking one of these members fails only when the call runs.
        ''' </summary>
        Public Sub FillStructThrift(ByRef pTARTALTRIStruct As Object)
            pTARTALTRIStruct.fldARTName = fldARTName
            pTARTALTRIStruct.fldId = fldId
            pTARTALTRIStruct.fldDummy20 = fldDummy20

        End Sub

        ''' <summary>
        ''' Reads the members by late binding and converts them to the property types. Any object
        ''' with matching names and convertible values can be used as the source.
        ''' </summary>
        Public Sub FillTypeThrift(ByVal pTARTALTRIStruct As Object)
            fldARTName = pTARTALTRIStruct.fldARTName
            fldId = pTARTALTRIStruct.fldId
            fldDummy20 = pTARTALTRIStruct.fldDummy20

        End Sub
#End Region

#Region "Data members"

        ''' <summary>
        ''' These fields change silently only through MemberwiseClone. All other writes use the
        ''' setters and notify.
        ''' </summary>
        Private pvARTName As String
        Private pvId As Long
        Private pvDummy20 As String

#End Region

    End Class
    ''' -----------------------------------------------------------------------------
    ''' <summary>Class TARTALTRICollBase</summary>
    ''' -----------------------------------------------------------------------------
    <Serializable()>
    Public Class TARTALTRICollBase
        Inherits Collection(Of TARTALTRIExt)

#Region "Constructors"

#End Region

#Region "Properties"

#End Region

#Region "Methods"

        ''' <summary>
        ''' <para>Procedure Name: ShallowClone</para>
        ''' </summary>
        ''' <returns>TARTALTRICollBase</returns>
        Public Overridable Function ShallowClone() As Collection(Of TARTALTRIExt)
            ' Only the list is new: both collections hold the same item objects.
            Dim lvStudyAlterCollExt As New TARTALTRICollExt
            For Each lvTartAlterExtItem As TARTALTRIExt In Me
                lvStudyAlterCollExt.Add(lvTartAlterExtItem)
            Next
            Return lvStudyAlterCollExt
        End Function

        ''' <summary>
        ''' <para>Procedure Name: DeepClone</para>
        ''' </summary>
        ''' <returns>TARTALTRICollBase</returns>
        Public Overridable Function DeepClone() As Collection(Of TARTALTRIExt)
            ' Every item is replaced by its own DeepClone, so edits to the copy's records do not
            ' reach this collection.
            Dim lvStudyAlterCollExt As New TARTALTRICollExt
            Dim lvStudyAlterExt As TARTALTRIExt

            For Each lvTartAlterExtItem As TARTALTRIExt In Me
                lvStudyAlterExt = New TARTALTRIExt
                lvStudyAlterExt = lvTartAlterExtItem.DeepClone
                lvStudyAlterCollExt.Add(lvStudyAlterExt)
            Next

            Return lvStudyAlterCollExt

        End Function

        Public Function Serialize() As String
            Dim lvSerialised As String = String.Empty
            Dim lvStudyAlterSerialized As String = String.Empty

            ' Records are joined with "|#|", which does not clash with the "|@|" used inside a
            ' record.
            For Each lvStudyAlterExt As TARTALTRIExt In Me
                lvStudyAlterSerialized = lvStudyAlterExt.Serialize
                lvSerialised &= lvStudyAlterSerialized + "|#|"
            Next

            ' An empty collection gives an empty string, and the check keeps Remove from a
            ' negative index. Any record is at least seven characters long, so a non-empty result
            ' always passes and loses its final "|#|".
            If lvSerialised.Length > 3 Then
                lvSerialised = lvSerialised.Remove(lvSerialised.Length - 3)
            End If

            Return lvSerialised
        End Function

        Public Function Deserialize(ByVal pString As String) As TARTALTRICollExt
            ' Null or empty input leaves the collection as it is. Otherwise the parsed records are
            ' added after the existing items, and a malformed record throws after the earlier ones
            ' have been added.
            If String.IsNullOrEmpty(pString) Then Return Me
            Dim lvSerialised() As String
            Dim lvTARTALTRIExt As TARTALTRIExt

            lvSerialised = Split(pString, "|#|")

            For Each lvSerialisedItem As String In lvSerialised
                lvTARTALTRIExt = New TARTALTRIExt
                lvTARTALTRIExt.Deserialize(lvSerialisedItem)

                Add(lvTARTALTRIExt)
            Next

            Return Me

        End Function

#End Region

    End Class


    ''' <summary>
    ''' Same formats as TARTALTRICollBase. Because each Add raises CollectionChanged, Deserialize
    ''' and the clone loops notify once per record.
    ''' </summary>
    <Serializable()>
    Public Class TARTALTRICollObsBase
        Inherits ObservableCollection(Of TARTALTRIExt)

#Region "Constructors"


        ''' <summary>
        ''' <para>Procedure Name: TARTALTRICollObsBase</para>
        ''' <para>Constructor for TARTALTRICollObsBase</para>
        ''' </summary>
        Sub New()
            ' Starts with no items.
            MyBase.New()
        End Sub

        ''' <summary>
        ''' <para>Procedure Name: TARTALTRICollObsBase</para>
        ''' <para>Constructor for TARTALTRICollObsBase with another Collection</para>
        ''' </summary>
        Sub New(ByVal collection As IEnumerable(Of TARTALTRIExt))
            ' The elements of the given sequence are copied into this collection when it is built.
            ' The records themselves are shared, not cloned.
            MyBase.New(collection)
        End Sub
#End Region

#Region "Properties"

#End Region

#Region "Methods"


        ''' <summary>
        ''' <para>Procedure Name: ShallowClone</para>
        ''' </summary>
        ''' <returns>TARTALTRICollObsBase</returns>
        Public Overridable Function ShallowClone() As ObservableCollection(Of TARTALTRIExt)
            ' The new observable collection holds the same record objects as this one.
            Dim lvTARTAlterCollExt As New TARTALTRICollObsExt
            For Each lvTARTAlterExtItem As TARTALTRIExt In Me
                lvTARTAlterCollExt.Add(lvTARTAlterExtItem)
            Next
            Return lvTARTAlterCollExt
        End Function

        ''' <summary>
        ''' <para>Procedure Name: DeepClone</para>
        ''' </summary>
        ''' <returns>TARTALTRICollObsBase</returns>
        Public Overridable Function DeepClone() As ObservableCollection(Of TARTALTRIExt)
            ' Each record is copied through its DeepClone before being added, so the two
            ' collections are independent.
            Dim lvTARTAlterCollExt As New TARTALTRICollObsExt
            Dim lvTartAlterExt As TARTALTRIExt

            For Each lvTARTAlterExtItem As TARTALTRIExt In Me
                lvTartAlterExt = New TARTALTRIExt
                lvTartAlterExt = lvTARTAlterExtItem.DeepClone
                lvTARTAlterCollExt.Add(lvTartAlterExt)
            Next

            Return lvTARTAlterCollExt
        End Function

        Public Function Serialize() As String
            Dim lvSerialised As String = String.Empty
            Dim lvTARTAlterSerialized As String = String.Empty

            For Each lvTARTAlterExt As TARTALTRIExt In Me
                lvTARTAlterSerialized = lvTARTAlterExt.Serialize
                lvSerialised &= lvTARTAlterSerialized + "|#|"
            Next

            ' An empty collection returns an empty string. Otherwise only the trailing "|#|" is
            ' removed.
            If lvSerialised.Length > 3 Then
                lvSerialised = lvSerialised.Remove(lvSerialised.Length - 3)
            End If

            Return lvSerialised
        End Function

        Public Function Deserialize(ByVal pString As String) As TARTALTRICollObsExt
            ' Records are appended to the existing items rather than replacing them.
            If String.IsNullOrEmpty(pString) Then Return Me
            Dim lvSerialised() As String
            Dim lvTARTALTRIExt As TARTALTRIExt

            lvSerialised = Split(pString, "|#|")

            For Each lvSerialisedItem As String In lvSerialised
                lvTARTALTRIExt = New TARTALTRIExt
                lvTARTALTRIExt.Deserialize(lvSerialisedItem)

                Add(lvTARTALTRIExt)
            Next

            Return Me

        End Function

#End Region

    End Class

End Namespace
