' Entity and collection classes for two record types, TARTREPLI and TARTREPVN, each with a plain
' collection and an observable collection. Each entity keeps its columns in private fields behind
' properties whose setters raise NotifyPropertyChanged from WellaVan.GLBTypeBase. Entities offer
' Clear, shallow and deep cloning, a delimited text format, and copying to and from typed structs
' and late-bound objects. Collections clone and serialize by calling the matching entity method
' for each element, joining records with "|#|" while fields inside a record use "|@|". Deserialize
' reads fields by array index, so its index order must match the write order in Serialize.
#Region "Table Type"

#Region "TARTREPL"

Namespace BASE

    ''' <summary>
    ''' Three-column record. Clone and Deserialize return BriteVex.EXT.TARTREPLIExt, so an instance
    ''' is expected to be of that derived type at run time.
    ''' </summary>
    <Serializable()> _
    Public Class TARTREPLIBase
        Inherits WellaVan.GLBTypeBase

#Region "Declarations - Data Members & Properties"
        ''' <summary>
        ''' Backing fields. Clear, DeepClone and the Fill methods write through the properties
        ''' rather than these fields, so each copied column raises its own change notification.
        ''' </summary>
        Dim pvARTName As String
        Dim pvId As Long
        Dim pvDummy20 As String
#Region "Column ARTName - Requirement: optional - Format: CHAR (20)"
        ''' <summary>
        ''' Gets/sets the ARTName column value.
        ''' </summary>
        ''' <value>Datatype: System.String</value>
        ''' <returns>Datatype: System.String</returns>
        Public Overridable Property fldARTName() As String
            Get
                Return Me.pvARTName
            End Get
            Set(value As String)
                Me.pvARTName = value
                ' The notification is raised after the field is stored, so a handler that reads
                ' the property sees the new value. It is raised even when the value did not
                ' change.
                Me.NotifyPropertyChanged("fldARTName")
            End Set
        End Property
#End Region 'Column Format: CHAR (20)
#Region "Column Id - Requirement: optional - Format: FIXED (10)"
        ''' <summary>
        ''' Gets/sets the Id column value.
        ''' </summary>
        ''' <value>Datatype: System.Int64</value>
        ''' <returns>Datatype: System.Int64</returns>
        ''' <remarks>Available Range from -9223372036854775808 up to +9223372036854775807.</remarks>
        Public Overridable Property fldId() As Long
            Get
                Return Me.pvId
            End Get
            Set(value As Long)
                Me.pvId = value
                Me.NotifyPropertyChanged("fldId")
            End Set
        End Property
#End Region 'Column Format: FIXED (10)
#Region "Column Dummy20 - Requirement: optional - Format: CHAR (20)"
        ''' <summary>
        ''' Gets/sets the Dummy20 column value.
        ''' </summary>
        ''' <value>Datatype: System.String</value>
        ''' <returns>Datatype: System.String</returns>
        Public Overridable Property fldDummy20() As String
            Get
                Return Me.pvDummy20
            End Get
            Set(value As String)
                Me.pvDummy20 = value
                Me.NotifyPropertyChanged("fldDummy20")
            End Set
        End Property
#End Region 'Column Format: CHAR (20)
#End Region 'Declarations - Data Members & Properties

#Region "Declarations - Methods"

        ''' <summary>
        ''' Resets through the properties, raising three notifications. Strings become empty text
        ''' rather than Nothing, so a cleared record serializes as "|@|0|@|": "" &amp; "|@|" &amp;
        ''' "0" &amp; "|@|" &amp; "" &amp; "|@|" with the last three characters removed.
        ''' </summary>
        Public Overrides Sub Clear()

            Me.fldARTName = String.Empty
            Me.fldId = 0
            Me.fldDummy20 = String.Empty

        End Sub
        ''' <summary>
        ''' MemberwiseClone copies every field of the object, including those declared in the base
        ''' class. DirectCast throws InvalidCastException unless the runtime type is TARTREPLIExt or
        ''' derives from it. The clone shares string references with the source, which is harmless
        ''' because strings are immutable.
        ''' </summary>
        Public Overridable Function ShallowClone() As BriteVex.EXT.TARTREPLIExt
            Return DirectCast(MemberwiseClone(), BriteVex.EXT.TARTREPLIExt)
        End Function

        ''' <summary>
        ''' Unlike ShallowClone, this copies only the three columns into a new TARTREPLIExt. Fields
        ''' held by the base class keep whatever the new instance's constructor gives them.
        ''' </summary>
        Public Overridable Function DeepClone() As BriteVex.EXT.TARTREPLIExt
            Dim lvCloneEnt As New BriteVex.EXT.TARTREPLIExt

            lvCloneEnt.fldARTName = Me.fldARTName
            lvCloneEnt.fldId = Me.fldId
            lvCloneEnt.fldDummy20 = Me.fldDummy20

            Return lvCloneEnt
        End Function

        ''' <summary>
        ''' Writes the columns in declaration order, each followed by "|@|". A string column that is
        ''' Nothing is written as empty text. A value that contains "|@|" shifts every later field
        ''' when the text is read back.
        ''' </summary>
        Public Overridable Function Serialize() As String
            Dim lvSerialString As String = String.Empty

            lvSerialString = lvSerialString & Me.fldARTName & "|@|"
            ' Id is written with its default ToString, which Deserialize reads back with CLng at
            ' index 1.
            lvSerialString = lvSerialString & Me.fldId.ToString & "|@|"
            lvSerialString = lvSerialString & Me.fldDummy20 & "|@|"

            ' Drops the final "|@|" so the text has exactly two separators. Example: ARTName "AB",
            ' Id 7, Dummy20 Nothing builds "AB|@|7|@||@|", which becomes "AB|@|7|@|".
            lvSerialString = lvSerialString.Remove(lvSerialString.Length - 3)
            Return lvSerialString
        End Function

        ''' <summary>
        ''' Fills this instance in place and returns it for chaining. The text must split into at
        ''' least three parts, or the index access throws; parts beyond the third are ignored.
        ''' Example: "AB|@|7|@|" splits into "AB", "7" and "", giving ARTName "AB", Id 7 and Dummy20
        ''' "".
        ''' </summary>
        Public Overridable Function Deserialize(ByVal pString As String) As BriteVex.EXT.TARTREPLIExt
            Dim fldArray As String() = Split(pString, "|@|")

            Me.fldARTName = fldArray(0)
            ' CLng throws InvalidCastException on empty or non-numeric text and OverflowException
            ' beyond the Long range. Because fldARTName was assigned on the line above, a failure
            ' here leaves it already changed.
            Me.fldId = CLng(fldArray(1))
            Me.fldDummy20 = fldArray(2)

            Return Me

        End Function

        ''' <summary>
        ''' Assigning to the function name sets the return value. A new struct is filled column by
        ''' column from the properties.
        ''' </summary>
        Public Function FillStruct() As BriteVex.STRUCT.TARTREPLIStruct
            FillStruct = New BriteVex.STRUCT.TARTREPLIStruct
            FillStruct.fldARTName = Me.fldARTName
            FillStruct.fldId = Me.fldId
            FillStruct.fldDummy20 = Me.fldDummy20
        End Function

        ''' <summary>
        ''' Reverse of FillStruct. Each assignment goes through a setter, so three notifications are
        ''' raised.
        ''' </summary>
        Public Sub FillType(ByVal pTARTREPLIStruct As BriteVex.STRUCT.TARTREPLIStruct)
            Me.fldARTName = pTARTREPLIStruct.fldARTName
            Me.fldId = pTARTREPLIStruct.fldId
            Me.fldDummy20 = pTARTREPLIStruct.fldDummy20
        End Sub

        ''' <summary>
        ''' The parameter is Object, so member access is late-bound and resolved at run time. The
        ''' target must expose writable members named fldARTName, fldId and fldDummy20, or the call
        ''' throws a MissingMemberException.
        ''' </summary>
        Public Sub FillStructThrift(ByRef pTARTREPLIStruct As Object)


            pTARTREPLIStruct.fldARTName = Me.fldARTName
            pTARTREPLIStruct.fldId = Me.fldId
            pTARTREPLIStruct.fldDummy20 = Me.fldDummy20
        End Sub

        ''' <summary>
        ''' Late-bound reads. Each value is converted to the property's type at run time, so a
        ''' source member holding non-numeric text makes the fldId assignment throw after fldARTName
        ''' has already been set.
        ''' </summary>
        Public Sub FillTypeThrift(ByVal pTARTREPLIStruct As Object)

            Me.fldARTName = pTARTREPLIStruct.fldARTName
            Me.fldId = pTARTREPLIStruct.fldId
            Me.fldDummy20 = pTARTREPLIStruct.fldDummy20
        End Sub

#End Region 'Declarations - Methods

    End Class

    ''' <summary>
    ''' List of TARTREPLIExt entities. Every method works element by element through the entity
    ''' methods, so a Nothing element makes DeepClone and Serialize throw a NullReferenceException.
    ''' </summary>
    <Serializable()> _
    Public Class TARTREPLICollBase
        Inherits System.Collections.ObjectModel.Collection(Of BriteVex.EXT.TARTREPLIExt)

#Region "Declarations - Methods"

        ''' <summary>
        ''' The clone is a new collection holding the same entities, so an Add or Remove on either
        ''' does not show in the other.
        ''' </summary>
        Public Overridable Function ShallowClone() As Collections.ObjectModel.Collection(Of BriteVex.EXT.TARTREPLIExt)
            Dim lvClonedColl As New BriteVex.EXT.TARTREPLICollExt
            For Each lvEntity As BriteVex.EXT.TARTREPLIExt In Me
                lvClonedColl.Add(lvEntity)
            Next lvEntity
            Return lvClonedColl
        End Function

        Public Overridable Function DeepClone() As Collections.ObjectModel.Collection(Of BriteVex.EXT.TARTREPLIExt)

            Dim lvClonedColl As New BriteVex.EXT.TARTREPLICollExt
            Dim lvClonedEnt As BriteVex.EXT.TARTREPLIExt

            ' Each element is copied with the entity's DeepClone, so changing a column on a cloned
            ' entity does not change the original.
            For Each lvEntity As BriteVex.EXT.TARTREPLIExt In Me
                lvClonedEnt = New BriteVex.EXT.TARTREPLIExt
                lvClonedEnt = lvEntity.DeepClone
                lvClonedColl.Add(lvClonedEnt)
            Next lvEntity
            Return lvClonedColl

        End Function

        ''' <summary>
        ''' Joins each record with "|#|". Example: records "AB|@|7|@|" and "C|@|8|@|X" give
        ''' "AB|@|7|@||#|C|@|8|@|X".
        ''' </summary>
        Public Function Serialize() As String
            Dim lvSerialString As String = String.Empty
            Dim fldString As String = String.Empty

            For Each lvEntity As BriteVex.EXT.TARTREPLIExt In Me
                lvSerialString = lvEntity.Serialize
                fldString = fldString & lvSerialString & "|#|"
            Next lvEntity
            ' An empty collection leaves "", and Remove(-3) on it would throw
            ' ArgumentOutOfRangeException. Any single record has at least its own separators, so a
            ' non-empty result is always longer than three characters.
            If fldString.Length > 3 Then fldString = fldString.Remove(fldString.Length - 3)
            Return fldString
        End Function

        ''' <summary>
        ''' Appends to the existing items and does not clear first. Empty input, the "" produced for
        ''' an empty collection, adds no record. Records added before a failing one remain in the
        ''' collection.
        ''' </summary>
        Public Function Deserialize(ByVal pString As String) As BriteVex.EXT.TARTREPLICollExt
            If String.IsNullOrEmpty(pString) Then Return Me
            ' A field value containing "|#|" would split one record into two here, and each part
            ' would then fail or misread in the entity's Deserialize.
            Dim lvArray As String() = Split(pString, "|#|")

            Dim lvEntity As BriteVex.EXT.TARTREPLIExt
            For Each lvString As String In lvArray
                ' A fresh entity for each record, so no two added items share an instance.
                lvEntity = New BriteVex.EXT.TARTREPLIExt
                lvEntity.Deserialize(lvString)
                Me.Add(lvEntity)
            Next lvString

            Return Me
        End Function

#End Region 'Declarations - Methods

    End Class

    ''' <summary>
    ''' Observable counterpart of TARTREPLICollBase with the same text format. Each Add raises
    ''' CollectionChanged on the collection it is called on.
    ''' </summary>
    <Serializable()> _
    Public Class TARTREPLICollObsBase
        Inherits System.Collections.ObjectModel.ObservableCollection(Of BriteVex.EXT.TARTREPLIExt)

#Region "Declarations - Methods"

        ''' <summary>
        ''' The clone has its own item list and no event handlers, so changes made through the clone
        ''' do not reach this collection or its handlers.
        ''' </summary>
        Public Overridable Function ShallowClone() As System.Collections.ObjectModel.ObservableCollection(Of BriteVex.EXT.TARTREPLIExt)
            Dim lvClonedColl As New BriteVex.EXT.TARTREPLICollObsExt
            For Each lvEntity As BriteVex.EXT.TARTREPLIExt In Me
                lvClonedColl.Add(lvEntity)
            Next lvEntity
            Return lvClonedColl
        End Function

        Public Overridable Function DeepClone() As System.Collections.ObjectModel.ObservableCollection(Of BriteVex.EXT.TARTREPLIExt)

            Dim lvClonedColl As New BriteVex.EXT.TARTREPLICollObsExt
            Dim lvClonedEnt As BriteVex.EXT.TARTREPLIExt

            ' Each element is cloned with the entity's DeepClone, so edits to cloned entities stay
            ' separate from the source.
            For Each lvEntity As BriteVex.EXT.TARTREPLIExt In Me
                lvClonedEnt = New BriteVex.EXT.TARTREPLIExt
                lvClonedEnt = lvEntity.DeepClone
                lvClonedColl.Add(lvClonedEnt)
            Next lvEntity
            Return lvClonedColl

        End Function

        ''' <summary>
        ''' Output is identical to TARTREPLICollBase.Serialize for the same items, so either
        ''' collection kind can read text written by the other.
        ''' </summary>
        Public Function Serialize() As String
            Dim lvSerialString As String = String.Empty
            Dim fldString As String = String.Empty

            For Each lvEntity As BriteVex.EXT.TARTREPLIExt In Me
                lvSerialString = lvEntity.Serialize
                fldString = fldString & lvSerialString & "|#|"
            Next lvEntity
            ' Skips the trim for an empty collection, where Remove on "" would throw.
            If fldString.Length > 3 Then fldString = fldString.Remove(fldString.Length - 3)
            Return fldString
        End Function

        ''' <summary>
        ''' Appends without clearing, and raises one CollectionChanged per record. Empty input adds
        ''' no record, as described for TARTREPLICollBase.Deserialize.
        ''' </summary>
        Public Function Deserialize(ByVal pString As String) As BriteVex.EXT.TARTREPLICollObsExt
            If String.IsNullOrEmpty(pString) Then Return Me
            ' Records are split on "|#|" before each one is split on "|@|" by the entity, so the
            ' two separators must differ.
            Dim lvArray As String() = Split(pString, "|#|")

            Dim lvEntity As BriteVex.EXT.TARTREPLIExt
            For Each lvString As String In lvArray
                lvEntity = New BriteVex.EXT.TARTREPLIExt
                ' An exception here stops the loop; records added on earlier passes remain and
                ' have already raised their events.
                lvEntity.Deserialize(lvString)
                Me.Add(lvEntity)
            Next lvString

            Return Me
        End Function

#End Region 'Declarations - Methods

    End Class

End Namespace

#End Region 'TARTREPL

#Region "TARTREPVN"

Namespace BASE

    ''' <summary>
    ''' Ten-column record with text, integer and date columns. ShallowClone and Deserialize return
    ''' BriteVex.EXT.TARTREPVNExt, so an instance is expected to be of that type at run time.
    ''' </summary>
    <Serializable()> _
    Public Class TARTREPVNBase
        Inherits WellaVan.GLBTypeBase

#Region "Declarations - Data Members & Properties"
        Dim pvBrand As String
        Dim pvType As Short
        Dim pvRegion As String
        Dim pvVersionNr As Integer
        Dim pvStateCd As Short
        ''' <summary>
        ''' An unset DateTime holds DateTime.MinValue, which is also what Clear assigns when it sets
        ''' Nothing.
        ''' </summary>
        Dim pvCreationDt As DateTime
        Dim pvActualDeltaNumber As Long
        Dim pvActiveDeltaNumber As Long
        Dim pvCurrencyCd As String
        Dim pvDummy1 As String
#Region "Column Brand - Requirement: optional - Format: CHAR (20)"
        ''' <summary>
        ''' Gets/sets the Brand column value.
        ''' </summary>
        ''' <value>Datatype: System.String</value>
        ''' <returns>Datatype: System.String</returns>
        Public Overridable Property fldBrand() As String
            Get
                Return Me.pvBrand
            End Get
            Set(value As String)
                Me.pvBrand = value
                Me.NotifyPropertyChanged("fldBrand")
            End Set
        End Property
#End Region 'Column Format: CHAR (20)
#Region "Column Type - Requirement: optional - Format: FIXED (4)"
        ''' <summary>
        ''' Gets/sets the Type column value.
        ''' </summary>
        ''' <value>Datatype: System.Int16</value>
        ''' <returns>Datatype: System.Int16</returns>
        ''' <remarks>Available Range from -32768 up to +32767.</remarks>
        Public Overridable Property fldType() As Short
            Get
                Return Me.pvType
            End Get
            Set(value As Short)
                Me.pvType = value
                Me.NotifyPropertyChanged("fldType")
            End Set
        End Property
#End Region 'Column Format: FIXED (4)
#Region "Column Region - Requirement: optional - Format: CHAR (10)"
        ''' <summary>
        ''' Gets/sets the Region column value.
        ''' </summary>
        ''' <value>Datatype: System.String</value>
        ''' <returns>Datatype: System.String</returns>
        Public Overridable Property fldRegion() As String
            Get
                Return Me.pvRegion
            End Get
            Set(value As String)
                Me.pvRegion = value
                Me.NotifyPropertyChanged("fldRegion")
            End Set
        End Property
#End Region 'Column Format: CHAR (10)
#Region "Column VersionNr - Requirement: optional - Format: FIXED (9)"
        ''' <summary>
        ''' Gets/sets the VersionNr column value.
        ''' </summary>
        ''' <value>Datatype: System.Int32</value>
        ''' <returns>Datatype: System.Int32</returns>
        ''' <remarks>Available Range from -2147483648 up to +2147483647.</remarks>
        Public Overridable Property fldVersionNr() As Integer
            Get
                Return Me.pvVersionNr
            End Get
            Set(value As Integer)
                Me.pvVersionNr = value
                Me.NotifyPropertyChanged("fldVersionNr")
            End Set
        End Property
#End Region 'Column Format: FIXED (9)
#Region "Column StateCd - Requirement: optional - Format: FIXED (2)"
        ''' <summary>
        ''' Gets/sets the StateCd column value.
        ''' </summary>
        ''' <value>Datatype: System.Int16</value>
        ''' <returns>Datatype: System.Int16</returns>
        ''' <remarks>Available Range from -32768 up to +32767.</remarks>
        Public Overridable Property fldStateCd() As Short
            Get
                Return Me.pvStateCd
            End Get
            Set(value As Short)
                Me.pvStateCd = value
                Me.NotifyPropertyChanged("fldStateCd")
            End Set
        End Property
#End Region 'Column Format: FIXED (2)
#Region "Column CreationDt - Requirement: optional - Format: DATE (21)"
        ''' <summary>
        ''' Gets/sets the CreationDt column value.
        ''' </summary>
        ''' <value>Datatype: System.DateTime</value>
        ''' <returns>Datatype: System.DateTime</returns>
        Public Overridable Property fldCreationDt() As DateTime
            Get
                Return Me.pvCreationDt
            End Get
            Set(value As DateTime)
                Me.pvCreationDt = value
                Me.NotifyPropertyChanged("fldCreationDt")
            End Set
        End Property
#End Region 'Column Format: DATE (21)
#Region "Column ActualDeltaNumber - Requirement: optional - Format: FIXED (9)"
        ''' <summary>
        ''' Gets/sets the ActualDeltaNumber column value.
        ''' </summary>
        ''' <value>Datatype: System.Int64</value>
        ''' <returns>Datatype: System.Int64</returns>
        ''' <remarks>Available Range from -2147483648 up to +2147483647.</remarks>
        Public Overridable Property fldActualDeltaNumber() As Long
            Get
                Return Me.pvActualDeltaNumber
            End Get
            Set(value As Long)
                Me.pvActualDeltaNumber = value
                Me.NotifyPropertyChanged("fldActualDeltaNumber")
            End Set
        End Property
#End Region 'Column Format: FIXED (9)
#Region "Column ActiveDeltaNumber - Requirement: optional - Format: FIXED (9)"
        ''' <summary>
        ''' Gets/sets the ActiveDeltaNumber column value.
        ''' </summary>
        ''' <value>Datatype: System.Int64</value>
        ''' <returns>Datatype: System.Int64</returns>
        ''' <remarks>Available Range from -2147483648 up to +2147483647.</remarks>
        Public Overridable Property fldActiveDeltaNumber() As Long
            Get
                Return Me.pvActiveDeltaNumber
            End Get
            Set(value As Long)
                Me.pvActiveDeltaNumber = value
                Me.NotifyPropertyChanged("fldActiveDeltaNumber")
            End Set
        End Property
#End Region 'Column Format: FIXED (9)
#Region "Column CurrencyCd - Requirement: optional - Format: CHAR (20)"
        ''' <summary>
        ''' Gets/sets the CurrencyCd column value.
        ''' </summary>
        ''' <value>Datatype: System.String</value>
        ''' <returns>Datatype: System.String</returns>
        Public Overridable Property fldCurrencyCd() As String
            Get
                Return Me.pvCurrencyCd
            End Get
            Set(value As String)
                Me.pvCurrencyCd = value
                Me.NotifyPropertyChanged("fldCurrencyCd")
            End Set
        End Property
#End Region 'Column Format: CHAR (20)
#Region "Column Dummy1 - Requirement: optional - Format: CHAR (20)"
        ''' <summary>
        ''' Gets/sets the Dummy1 column value.
        ''' </summary>
        ''' <value>Datatype: System.String</value>
        ''' <returns>Datatype: System.String</returns>
        Public Overridable Property fldDummy1() As String
            Get
                Return Me.pvDummy1
            End Get
            Set(value As String)
                Me.pvDummy1 = value
                Me.NotifyPropertyChanged("fldDummy1")
            End Set
        End Property
#End Region 'Column Format: CHAR (20)
#End Region 'Declarations - Data Members & Properties

#Region "Declarations - Methods"

        ''' <summary>
        ''' Resets through the properties, raising ten notifications. Strings become empty text,
        ''' numbers become 0, and fldCreationDt = Nothing gives DateTime.MinValue.
        ''' </summary>
        Public Overrides Sub Clear()

            Me.fldBrand = String.Empty
            Me.fldType = 0
            Me.fldRegion = String.Empty
            Me.fldVersionNr = 0
            Me.fldStateCd = 0
            Me.fldCreationDt = Nothing
            Me.fldActualDeltaNumber = 0
            Me.fldActiveDeltaNumber = 0
            Me.fldCurrencyCd = String.Empty
            Me.fldDummy1 = String.Empty

        End Sub
        ''' <summary>
        ''' DirectCast throws InvalidCastException unless the runtime type is TARTREPVNExt or
        ''' derives from it. MemberwiseClone copies every field, including those in the base class.
        ''' </summary>
        Public Overridable Function ShallowClone() As BriteVex.EXT.TARTREPVNExt
            Return DirectCast(MemberwiseClone(), BriteVex.EXT.TARTREPVNExt)
        End Function

        ''' <summary>
        ''' Copies only the ten columns into a new TARTREPVNExt. DateTime is a value type and
        ''' strings are immutable, so nothing mutable is shared with the source.
        ''' </summary>
        Public Overridable Function DeepClone() As BriteVex.EXT.TARTREPVNExt
            Dim lvCloneEnt As New BriteVex.EXT.TARTREPVNExt

            lvCloneEnt.fldBrand = Me.fldBrand
            lvCloneEnt.fldType = Me.fldType
            lvCloneEnt.fldRegion = Me.fldRegion
            lvCloneEnt.fldVersionNr = Me.fldVersionNr
            lvCloneEnt.fldStateCd = Me.fldStateCd
            lvCloneEnt.fldCreationDt = Me.fldCreationDt
            lvCloneEnt.fldActualDeltaNumber = Me.fldActualDeltaNumber
            lvCloneEnt.fldActiveDeltaNumber = Me.fldActiveDeltaNumber
            lvCloneEnt.fldCurrencyCd = Me.fldCurrencyCd
            lvCloneEnt.fldDummy1 = Me.fldDummy1

            Return lvCloneEnt
        End Function

        ''' <summary>
        ''' Ten columns separated by "|@|", with the trailing separator removed. A string column that
        ''' is Nothing is written as empty text.
        ''' </summary>
        Public Overridable Function Serialize() As String
            Dim lvSerialString As String = String.Empty

            lvSerialString = lvSerialString & Me.fldBrand & "|@|"
            lvSerialString = lvSerialString & Me.fldType.ToString & "|@|"
            lvSerialString = lvSerialString & Me.fldRegion & "|@|"
            lvSerialString = lvSerialString & Me.fldVersionNr.ToString & "|@|"
            lvSerialString = lvSerialString & Me.fldStateCd.ToString & "|@|"
            ' DateTime.ToString uses the current culture's general format, which has no sub-second
            ' part. A value read back by CDate therefore loses its milliseconds, and the reader
            ' must use a culture that parses the writer's format.
            lvSerialString = lvSerialString & Me.fldCreationDt.ToString & "|@|"
            lvSerialString = lvSerialString & Me.fldActualDeltaNumber.ToString & "|@|"
            lvSerialString = lvSerialString & Me.fldActiveDeltaNumber.ToString & "|@|"
            lvSerialString = lvSerialString & Me.fldCurrencyCd & "|@|"
            lvSerialString = lvSerialString & Me.fldDummy1 & "|@|"

            ' Removes the final "|@|", leaving nine separators between the ten columns.
            lvSerialString = lvSerialString.Remove(lvSerialString.Length - 3)
            Return lvSerialString
        End Function

        ''' <summary>
        ''' Parts map by index: 0 Brand, 1 Type, 2 Region, 3 VersionNr, 4 StateCd, 5 CreationDt, 6
        ''' ActualDeltaNumber, 7 ActiveDeltaNumber, 8 CurrencyCd, 9 Dummy1. Fewer than ten parts
        ''' throws at the first missing index, after the earlier columns are already set.
        ''' </summary>
        Public Overridable Function Deserialize(ByVal pString As String) As BriteVex.EXT.TARTREPVNExt
            Dim fldArray As String() = Split(pString, "|@|")

            Me.fldBrand = fldArray(0)
            ' CShort throws OverflowException outside -32768 to 32767, for example on "40000", and
            ' InvalidCastException on empty text.
            Me.fldType = CShort(fldArray(1))
            Me.fldRegion = fldArray(2)
            Me.fldVersionNr = CInt(fldArray(3))
            Me.fldStateCd = CShort(fldArray(4))
            ' CDate parses with the current culture, matching the ToString in Serialize only when
            ' both run under the same culture settings.
            Me.fldCreationDt = CDate(fldArray(5))
            Me.fldActualDeltaNumber = CLng(fldArray(6))
            Me.fldActiveDeltaNumber = CLng(fldArray(7))
            Me.fldCurrencyCd = fldArray(8)
            Me.fldDummy1 = fldArray(9)

            Return Me

        End Function

        ''' <summary>
        ''' Builds a new struct from the ten properties, using the function name as the return
        ''' variable.
        ''' </summary>
        Public Function FillStruct() As BriteVex.STRUCT.TARTREPVNStruct
            FillStruct = New BriteVex.STRUCT.TARTREPVNStruct
            FillStruct.fldBrand = Me.fldBrand
            FillStruct.fldType = Me.fldType
            FillStruct.fldRegion = Me.fldRegion
            FillStruct.fldVersionNr = Me.fldVersionNr
            FillStruct.fldStateCd = Me.fldStateCd
            FillStruct.fldCreationDt = Me.fldCreationDt
            FillStruct.fldActualDeltaNumber = Me.fldActualDeltaNumber
            FillStruct.fldActiveDeltaNumber = Me.fldActiveDeltaNumber
            FillStruct.fldCurrencyCd = Me.fldCurrencyCd
            FillStruct.fldDummy1 = Me.fldDummy1
        End Function

        ''' <summary>
        ''' Copies the ten struct members into the properties, raising one notification per column.
        ''' </summary>
        Public Sub FillType(ByVal pTARTREPVNStruct As BriteVex.STRUCT.TARTREPVNStruct)
            Me.fldBrand = pTARTREPVNStruct.fldBrand
            Me.fldType = pTARTREPVNStruct.fldType
            Me.fldRegion = pTARTREPVNStruct.fldRegion
            Me.fldVersionNr = pTARTREPVNStruct.fldVersionNr
            Me.fldStateCd = pTARTREPVNStruct.fldStateCd
            Me.fldCreationDt = pTARTREPVNStruct.fldCreationDt
            Me.fldActualDeltaNumber = pTARTREPVNStruct.fldActualDeltaNumber
            Me.fldActiveDeltaNumber = pTARTREPVNStruct.fldActiveDeltaNumber
            Me.fldCurrencyCd = pTARTREPVNStruct.fldCurrencyCd
            Me.fldDummy1 = pTARTREPVNStruct.fldDummy1
        End Sub

        ''' <summary>
        ''' Late-bound writes. The target needs all ten members by these exact names; a missing one
        ''' throws at run time and leaves earlier members already written.
        ''' </summary>
        Public Sub FillStructThrift(ByRef pTARTREPVNStruct As Object)


            pTARTREPVNStruct.fldBrand = Me.fldBrand
            pTARTREPVNStruct.fldType = Me.fldType
            pTARTREPVNStruct.fldRegion = Me.fldRegion
            pTARTREPVNStruct.fldVersionNr = Me.fldVersionNr
            pTARTREPVNStruct.fldStateCd = Me.fldStateCd
            pTARTREPVNStruct.fldCreationDt = Me.fldCreationDt
            pTARTREPVNStruct.fldActualDeltaNumber = Me.fldActualDeltaNumber
            pTARTREPVNStruct.fldActiveDeltaNumber = Me.fldActiveDeltaNumber
            pTARTREPVNStruct.fldCurrencyCd = Me.fldCurrencyCd
            pTARTREPVNStruct.fldDummy1 = Me.fldDummy1
        End Sub

        ''' <summary>
        ''' Late-bound reads converted at run time to each property's type. A value that cannot
        ''' convert, such as text in fldType, throws after the columns above it are set.
        ''' </summary>
        Public Sub FillTypeThrift(ByVal pTARTREPVNStruct As Object)

            Me.fldBrand = pTARTREPVNStruct.fldBrand
            Me.fldType = pTARTREPVNStruct.fldType
            Me.fldRegion = pTARTREPVNStruct.fldRegion
            Me.fldVersionNr = pTARTREPVNStruct.fldVersionNr
            Me.fldStateCd = pTARTREPVNStruct.fldStateCd
            Me.fldCreationDt = pTARTREPVNStruct.fldCreationDt
            Me.fldActualDeltaNumber = pTARTREPVNStruct.fldActualDeltaNumber
            Me.fldActiveDeltaNumber = pTARTREPVNStruct.fldActiveDeltaNumber
            Me.fldCurrencyCd = pTARTREPVNStruct.fldCurrencyCd
            Me.fldDummy1 = pTARTREPVNStruct.fldDummy1
        End Sub

#End Region 'Declarations - Methods

    End Class

    ''' <summary>
    ''' List of TARTREPVNExt entities. Cloning and serialization call the entity methods for each
    ''' element, so a Nothing element makes them throw a NullReferenceException.
    ''' </summary>
    <Serializable()> _
    Public Class TARTREPVNCollBase
        Inherits System.Collections.ObjectModel.Collection(Of BriteVex.EXT.TARTREPVNExt)

#Region "Declarations - Methods"

        ''' <summary>
        ''' The clone has its own item list holding the same entities.
        ''' </summary>
        Public Overridable Function ShallowClone() As Collections.ObjectModel.Collection(Of BriteVex.EXT.TARTREPVNExt)
            ' Items are added by reference, so a column change on an entity shows in both
            ' collections.
            Dim lvClonedColl As New BriteVex.EXT.TARTREPVNCollExt
            For Each lvEntity As BriteVex.EXT.TARTREPVNExt In Me
                lvClonedColl.Add(lvEntity)
            Next lvEntity
            Return lvClonedColl
        End Function

        Public Overridable Function DeepClone() As Collections.ObjectModel.Collection(Of BriteVex.EXT.TARTREPVNExt)

            Dim lvClonedColl As New BriteVex.EXT.TARTREPVNCollExt
            Dim lvClonedEnt As BriteVex.EXT.TARTREPVNExt

            ' Each element is copied with the entity's DeepClone, which gives the clone its own
            ' entity objects.
            For Each lvEntity As BriteVex.EXT.TARTREPVNExt In Me
                lvClonedEnt = New BriteVex.EXT.TARTREPVNExt
                lvClonedEnt = lvEntity.DeepClone
                lvClonedColl.Add(lvClonedEnt)
            Next lvEntity
            Return lvClonedColl

        End Function

        ''' <summary>
        ''' Records are joined with "|#|" in collection order, which Deserialize preserves when it
        ''' adds them back.
        ''' </summary>
        Public Function Serialize() As String
            Dim lvSerialString As String = String.Empty
            Dim fldString As String = String.Empty

            For Each lvEntity As BriteVex.EXT.TARTREPVNExt In Me
                lvSerialString = lvEntity.Serialize
                fldString = fldString & lvSerialString & "|#|"
            Next lvEntity
            ' Guards the trim so an empty collection returns "" instead of throwing on Remove(-3).
            If fldString.Length > 3 Then fldString = fldString.Remove(fldString.Length - 3)
            Return fldString
        End Function

        ''' <summary>
        ''' Appends without clearing. Empty input, an empty collection's "", adds no record.
        ''' </summary>
        Public Function Deserialize(ByVal pString As String) As BriteVex.EXT.TARTREPVNCollExt
            If String.IsNullOrEmpty(pString) Then Return Me
            ' Each part becomes one record. A field containing "|#|" or "|@|" breaks this split
            ' and the entity's own split.
            Dim lvArray As String() = Split(pString, "|#|")

            Dim lvEntity As BriteVex.EXT.TARTREPVNExt
            For Each lvString As String In lvArray
                lvEntity = New BriteVex.EXT.TARTREPVNExt
                ' An entity whose text fails to parse is not added, but the exception ends the
                ' loop and leaves earlier records in place.
                lvEntity.Deserialize(lvString)
                Me.Add(lvEntity)
            Next lvString

            Return Me
        End Function

#End Region 'Declarations - Methods

    End Class

    ''' <summary>
    ''' Observable counterpart of TARTREPVNCollBase. The text format is the same, and Add raises
    ''' CollectionChanged on the instance it is called on.
    ''' </summary>
    <Serializable()> _
    Public Class TARTREPVNCollObsBase
        Inherits System.Collections.ObjectModel.ObservableCollection(Of BriteVex.EXT.TARTREPVNExt)

#Region "Declarations - Methods"

        ''' <summary>
        ''' The clone has its own item list and no subscribed handlers.
        ''' </summary>
        Public Overridable Function ShallowClone() As System.Collections.ObjectModel.ObservableCollection(Of BriteVex.EXT.TARTREPVNExt)
            ' The clone holds the same entity objects, so a property change on one of them raises
            ' PropertyChanged seen through both collections.
            Dim lvClonedColl As New BriteVex.EXT.TARTREPVNCollObsExt
            For Each lvEntity As BriteVex.EXT.TARTREPVNExt In Me
                lvClonedColl.Add(lvEntity)
            Next lvEntity
            Return lvClonedColl
        End Function

        Public Overridable Function DeepClone() As System.Collections.ObjectModel.ObservableCollection(Of BriteVex.EXT.TARTREPVNExt)

            Dim lvClonedColl As New BriteVex.EXT.TARTREPVNCollObsExt
            Dim lvClonedEnt As BriteVex.EXT.TARTREPVNExt

            ' Each element is copied with the entity's DeepClone, so the clone has its own entity
            ' objects.
            For Each lvEntity As BriteVex.EXT.TARTREPVNExt In Me
                lvClonedEnt = New BriteVex.EXT.TARTREPVNExt
                lvClonedEnt = lvEntity.DeepClone
                lvClonedColl.Add(lvClonedEnt)
            Next lvEntity
            Return lvClonedColl

        End Function

        ''' <summary>
        ''' Produces the same text as TARTREPVNCollBase.Serialize for the same items.
        ''' </summary>
        Public Function Serialize() As String
            Dim lvSerialString As String = String.Empty
            Dim fldString As String = String.Empty

            For Each lvEntity As BriteVex.EXT.TARTREPVNExt In Me
                lvSerialString = lvEntity.Serialize
                fldString = fldString & lvSerialString & "|#|"
            Next lvEntity
            ' An empty collection keeps "", since Remove(-3) would throw.
            If fldString.Length > 3 Then fldString = fldString.Remove(fldString.Length - 3)
            Return fldString
        End Function

        ''' <summary>
        ''' Appends without clearing. Each added record raises its own CollectionChanged, and an
        ''' empty string adds nothing.
        ''' </summary>
        Public Function Deserialize(ByVal pString As String) As BriteVex.EXT.TARTREPVNCollObsExt
            If String.IsNullOrEmpty(pString) Then Return Me
            Dim lvArray As String() = Split(pString, "|#|")

            Dim lvEntity As BriteVex.EXT.TARTREPVNExt
            For Each lvString As String In lvArray
                ' A new entity for each record, so the added items are independent of each other.
                lvEntity = New BriteVex.EXT.TARTREPVNExt
                lvEntity.Deserialize(lvString)
                Me.Add(lvEntity)
            Next lvString

            Return Me
        End Function

#End Region 'Declarations - Methods

    End Class

End Namespace

#End Region 'TARTREPVN

#End Region 'Table Type
