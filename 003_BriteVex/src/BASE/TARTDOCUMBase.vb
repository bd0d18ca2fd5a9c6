' Holds one document record of thirteen typed values and converts it between several forms: a flat
' text line, a STRUCT value, a late-bound object, and shallow or deep copies. Every property
' setter stores its backing field and then calls the inherited NotifyPropertyChanged with the
' property's own name, so any copy or load made through the properties raises one notification per
' field. The record-level Serialize and Deserialize share a fixed field order separated by "|@|".
' The two collection classes build on them by joining record texts with "|#|". Several methods
' cast or return instances as the EXT subclass, so objects are expected to be of that runtime
' type.
Imports System.Collections.ObjectModel
Imports WellaVan

Namespace BASE
    <Serializable()>
    Public Class TARTDOCUMBase
        Inherits GLBTypeBase
        ''' <summary>
        ''' Every property follows this pattern: the setter writes the private backing field and
        ''' raises the notification even when the new value equals the old one, since there is no
        ''' equality check.
        ''' </summary>
        Public Overridable Property fldId As Long
            Get
                Return pvId
            End Get
            Set(value As Long)
                pvId = value
                NotifyPropertyChanged("fldId")
            End Set
        End Property
        Public Overridable Property fldStateCd As System.Int16
            Get
                Return pvStateCd
            End Get
            Set(value As System.Int16)
                pvStateCd = value
                NotifyPropertyChanged("fldStateCd")
            End Set
        End Property
        Public Overridable Property fldDescription As String
            Get
                Return pvDescription
            End Get
            Set(value As String)
                pvDescription = value
                NotifyPropertyChanged("fldDescription")
            End Set
        End Property
        Public Overridable Property fldPointerTable As String
            Get
                Return pvPointerTable
            End Get
            Set(value As String)
                pvPointerTable = value
                NotifyPropertyChanged("fldPointerTable")
            End Set
        End Property
        Public Overridable Property fldPointerCd As String
            Get
                Return pvPointerCd
            End Get
            Set(value As String)
                pvPointerCd = value
                NotifyPropertyChanged("fldPointerCd")
            End Set
        End Property
        Public Overridable Property fldPointerId As Long
            Get
                Return pvPointerId
            End Get
            Set(value As Long)
                pvPointerId = value
                NotifyPropertyChanged("fldPointerId")
            End Set
        End Property
        Public Overridable Property fldTBL_DOCDOCUM As System.Int16
            Get
                Return pvTBL_DOCDOCUM
            End Get
            Set(value As System.Int16)
                pvTBL_DOCDOCUM = value
                NotifyPropertyChanged("fldTBL_DOCDOCUM")
            End Set
        End Property
        Public Overridable Property fldTBL_LANLANGC As System.Int16
            Get
                Return pvTBL_LANLANGC
            End Get
            Set(value As System.Int16)
                pvTBL_LANLANGC = value
                NotifyPropertyChanged("fldTBL_LANLANGC")
            End Set
        End Property
        Public Overridable Property fldFileName As String
            Get
                Return pvFileName
            End Get
            Set(value As String)
                pvFileName = value
                NotifyPropertyChanged("fldFileName")
            End Set
        End Property
        Public Overridable Property fldFileType As String
            Get
                Return pvFileType
            End Get
            Set(value As String)
                pvFileType = value
                NotifyPropertyChanged("fldFileType")
            End Set
        End Property
        Public Overridable Property fldVersion As String
            Get
                Return pvVersion
            End Get
            Set(value As String)
                pvVersion = value
                NotifyPropertyChanged("fldVersion")
            End Set
        End Property
        Public Overridable Property fldFlagSet1 As System.Int16
            Get
                Return pvFlagSet1
            End Get
            Set(value As System.Int16)
                pvFlagSet1 = value
                NotifyPropertyChanged("fldFlagSet1")
            End Set
        End Property
        Public Overridable Property fldDummy200 As String
            Get
                Return pvDummy200
            End Get
            Set(value As String)
                pvDummy200 = value
                NotifyPropertyChanged("fldDummy200")
            End Set
        End Property

        ''' <summary>
        ''' Strings are reset to String.Empty rather than Nothing.
        ''' </summary>
        Public Overrides Sub Clear()
            fldId = 0
            fldStateCd = 0
            fldDescription = String.Empty
            fldPointerTable = String.Empty
            fldPointerCd = String.Empty
            fldPointerId = 0
            fldTBL_DOCDOCUM = 0
            fldTBL_LANLANGC = 0
            fldFileName = String.Empty
            fldFileType = String.Empty
            fldVersion = String.Empty
            fldFlagSet1 = 0
            fldDummy200 = String.Empty
        End Sub

        ''' <summary>
        ''' MemberwiseClone keeps the runtime type, so the DirectCast succeeds only when this
        ''' instance is an EXT.TARTDocumExt or derives from it. A plain base instance throws
        ''' InvalidCastException. All fields, including any held by the base and subclass, are
        ''' copied bitwise.
        ''' </summary>
        Public Overridable Function ShallowClone() As EXT.TARTDocumExt
            Return DirectCast(Me.MemberwiseClone(), EXT.TARTDocumExt)
        End Function
        Public Overridable Function DeepClone() As EXT.TARTDocumExt
            ' Builds a fresh EXT.TARTDocumExt and copies the thirteen properties through their
            ' setters. The new object therefore raises its own change notifications and receives
            ' nothing beyond these properties.
            Dim WING As New EXT.TARTDocumExt()
            WING.fldId = Me.fldId
            WING.fldStateCd = Me.fldStateCd
            WING.fldDescription = Me.fldDescription
            WING.fldPointerTable = Me.fldPointerTable
            WING.fldPointerCd = Me.fldPointerCd
            WING.fldPointerId = Me.fldPointerId
            WING.fldTBL_DOCDOCUM = Me.fldTBL_DOCDOCUM
            WING.fldTBL_LANLANGC = Me.fldTBL_LANLANGC
            WING.fldFileName = Me.fldFileName
            WING.fldFileType = Me.fldFileType
            WING.fldVersion = Me.fldVersion
            WING.fldFlagSet1 = Me.fldFlagSet1
            WING.fldDummy200 = Me.fldDummy200
            Return WING
        End Function
        ''' <summary>
        ''' Field order here is the text format, since Deserialize reads by position, so both lists
        ''' must change together. A string field that is Nothing is written as empty text. No field
        ''' may contain "|@|". Example: Id 7, StateCd 1, other numbers 0 and all strings empty give
        ''' "7|@|1|@||@||@||@|0|@|0|@|0|@||@||@||@|0|@|".
        ''' </summary>
        Public Overridable Function Serialize() As String
            Dim ret As String = String.Empty
            ret += Me.fldId.ToString() + "|@|"
            ret += Me.fldStateCd.ToString() + "|@|"
            ret += Me.fldDescription + "|@|"
            ret += Me.fldPointerTable + "|@|"
            ret += Me.fldPointerCd + "|@|"
            ret += Me.fldPointerId.ToString() + "|@|"
            ret += Me.fldTBL_DOCDOCUM.ToString() + "|@|"
            ret += Me.fldTBL_LANLANGC.ToString() + "|@|"
            ret += Me.fldFileName + "|@|"
            ret += Me.fldFileType + "|@|"
            ret += Me.fldVersion + "|@|"
            ret += Me.fldFlagSet1.ToString() + "|@|"
            ret += Me.fldDummy200 + "|@|"
            ' Every field appends a trailing separator, so the last three characters are always
            ' the final "|@|". Removing them leaves twelve separators between thirteen fields.
            ret = ret.Remove(ret.Length - 3)
            Return ret
        End Function
        Public Overridable Function Deserialize(ByVal pString As String) As EXT.TARTDocumExt
            ' Split keeps empty parts, so an empty string field comes back as empty text in its
            ' own slot instead of being dropped. A field that itself contained "|@|" would shift
            ' every later slot.
            Dim AGN() As String = Split(pString, "|@|", , CompareMethod.Binary)
            ' Each slot is converted implicitly to the property type. Non-numeric text in a
            ' numeric slot throws InvalidCastException, and fewer than thirteen parts throw
            ' IndexOutOfRangeException. Fields assigned before the throw keep their new values,
            ' and parts after index 12 are ignored.
            Me.fldId = AGN(0)
            Me.fldStateCd = AGN(1)
            Me.fldDescription = AGN(2)
            Me.fldPointerTable = AGN(3)
            Me.fldPointerCd = AGN(4)
            Me.fldPointerId = AGN(5)
            Me.fldTBL_DOCDOCUM = AGN(6)
            Me.fldTBL_LANLANGC = AGN(7)
            Me.fldFileName = AGN(8)
            Me.fldFileType = AGN(9)
            Me.fldVersion = AGN(10)
            Me.fldFlagSet1 = AGN(11)
            Me.fldDummy200 = AGN(12)
            ' Returning Me as EXT.TARTDocumExt is a narrowing conversion that needs this instance
            ' to be of that type at run time.
            Return Me
        End Function

        ''' <summary>
        ''' Returns a new STRUCT.TARTDOCUMStruct filled from the current values. Later changes to
        ''' this object do not reach it.
        ''' </summary>
        Public Function FillStruct() As STRUCT.TARTDOCUMStruct
            Dim sTARTDOCUM As New STRUCT.TARTDOCUMStruct
            sTARTDOCUM.fldId = Me.fldId
            sTARTDOCUM.fldStateCd = Me.fldStateCd
            sTARTDOCUM.fldDescription = Me.fldDescription
            sTARTDOCUM.fldPointerTable = Me.fldPointerTable
            sTARTDOCUM.fldPointerCd = Me.fldPointerCd
            sTARTDOCUM.fldPointerId = Me.fldPointerId
            sTARTDOCUM.fldTBL_DOCDOCUM = Me.fldTBL_DOCDOCUM
            sTARTDOCUM.fldTBL_LANLANGC = Me.fldTBL_LANLANGC
            sTARTDOCUM.fldFileName = Me.fldFileName
            sTARTDOCUM.fldFileType = Me.fldFileType
            sTARTDOCUM.fldVersion = Me.fldVersion
            sTARTDOCUM.fldFlagSet1 = Me.fldFlagSet1
            sTARTDOCUM.fldDummy200 = Me.fldDummy200
            Return sTARTDOCUM
        End Function
        ''' <summary>
        ''' Overwrites every property from the struct through the setters, raising thirteen
        ''' notifications in declaration order. A Nothing string in the struct stays Nothing here;
        ''' it is not turned into empty text.
        ''' </summary>
        Public Sub FillType(ByVal pTARTDOCUMStruct As STRUCT.TARTDOCUMStruct)
            Me.fldId = pTARTDOCUMStruct.fldId
            Me.fldStateCd = pTARTDOCUMStruct.fldStateCd
            Me.fldDescription = pTARTDOCUMStruct.fldDescription
            Me.fldPointerTable = pTARTDOCUMStruct.fldPointerTable
            Me.fldPointerCd = pTARTDOCUMStruct.fldPointerCd
            Me.fldPointerId = pTARTDOCUMStruct.fldPointerId
            Me.fldTBL_DOCDOCUM = pTARTDOCUMStruct.fldTBL_DOCDOCUM
            Me.fldTBL_LANLANGC = pTARTDOCUMStruct.fldTBL_LANLANGC
            Me.fldFileName = pTARTDOCUMStruct.fldFileName
            Me.fldFileType = pTARTDOCUMStruct.fldFileType
            Me.fldVersion = pTARTDOCUMStruct.fldVersion
            Me.fldFlagSet1 = pTARTDOCUMStruct.fldFlagSet1
            Me.fldDummy200 = pTARTDOCUMStruct.fldDummy200
        End Sub

        ''' <summary>
        ''' Performs the same mapping as FillStruct but onto any object. Members are resolved by
        ''' name at run time through late binding, so the target needs writable members with these
        ''' names and compatible types. Otherwise a MissingMemberException or conversion error is
        ''' raised partway through, after earlier members were already written.
        ''' </summary>
        Public Sub FillStructThrift(ByRef pTARTDOCUMStruct As Object)
            pTARTDOCUMStruct.fldId = Me.fldId
            pTARTDOCUMStruct.fldStateCd = Me.fldStateCd
            pTARTDOCUMStruct.fldDescription = Me.fldDescription
            pTARTDOCUMStruct.fldPointerTable = Me.fldPointerTable
            pTARTDOCUMStruct.fldPointerCd = Me.fldPointerCd
            pTARTDOCUMStruct.fldPointerId = Me.fldPointerId
            pTARTDOCUMStruct.fldTBL_DOCDOCUM = Me.fldTBL_DOCDOCUM
            pTARTDOCUMStruct.fldTBL_LANLANGC = Me.fldTBL_LANLANGC
            pTARTDOCUMStruct.fldFileName = Me.fldFileName
            pTARTDOCUMStruct.fldFileType = Me.fldFileType
            pTARTDOCUMStruct.fldVersion = Me.fldVersion
            pTARTDOCUMStruct.fldFlagSet1 = Me.fldFlagSet1
            pTARTDOCUMStruct.fldDummy200 = Me.fldDummy200
        End Sub
        ''' <summary>
        ''' Late-bound reverse of FillStructThrift: each value read by name is converted to the
        ''' property type at run time, with the same partial-update behaviour on failure.
        ''' </summary>
        Public Sub FillTypeThrift(ByVal pTARTDOCUMStruct As Object)
            Me.fldId = pTARTDOCUMStruct.fldId
            Me.fldStateCd = pTARTDOCUMStruct.fldStateCd
            Me.fldDescription = pTARTDOCUMStruct.fldDescription
            Me.fldPointerTable = pTARTDOCUMStruct.fldPointerTable
            Me.fldPointerCd = pTARTDOCUMStruct.fldPointerCd
            Me.fldPointerId = pTARTDOCUMStruct.fldPointerId
            Me.fldTBL_DOCDOCUM = pTARTDOCUMStruct.fldTBL_DOCDOCUM
            Me.fldTBL_LANLANGC = pTARTDOCUMStruct.fldTBL_LANLANGC
            Me.fldFileName = pTARTDOCUMStruct.fldFileName
            Me.fldFileType = pTARTDOCUMStruct.fldFileType
            Me.fldVersion = pTARTDOCUMStruct.fldVersion
            Me.fldFlagSet1 = pTARTDOCUMStruct.fldFlagSet1
            Me.fldDummy200 = pTARTDOCUMStruct.fldDummy200
        End Sub

        ''' <summary>
        ''' These are the backing fields for the properties. The string fields start as Nothing
        ''' until a setter, Clear or a load assigns them.
        ''' </summary>
        Private pvId As Long
        Private pvStateCd As System.Int16
        Private pvDescription As String
        Private pvPointerTable As String
        Private pvPointerCd As String
        Private pvPointerId As Long
        Private pvTBL_DOCDOCUM As System.Int16
        Private pvTBL_LANLANGC As System.Int16
        Private pvFileName As String
        Private pvFileType As String
        Private pvVersion As String
        Private pvFlagSet1 As System.Int16
        Private pvDummy200 As String

    End Class
    ''' <summary>
    ''' Holds a list of EXT.TARTDocumExt records. Its text form is each record's Serialize output
    ''' joined by "|#|".
    ''' </summary>
    <Serializable()>
    Public Class TARTDOCUMCollBase
        Inherits Collection(Of EXT.TARTDocumExt)

        ''' <summary>
        ''' Returns a new EXT.TARTDocumCollExt holding the same item references. Edits to an item
        ''' show in both lists, while adding or removing items affects only one of them. The
        ''' declared return type is the base Collection, so callers must cast to reach the EXT type.
        ''' </summary>
        Public Overridable Function ShallowClone() As Collection(Of EXT.TARTDocumExt)
            Dim WINGS As New EXT.TARTDocumCollExt
            For Each WING As EXT.TARTDocumExt In Me
                WINGS.Add(WING)
            Next
            Return WINGS
        End Function
        ''' <summary>
        ''' Copies each item with its own Overridable DeepClone, so the new list shares no item
        ''' objects with this one.
        ''' </summary>
        Public Overridable Function DeepClone() As Collection(Of EXT.TARTDocumExt)
            Dim WINGS As New EXT.TARTDocumCollExt()
            For Each WING As EXT.TARTDocumExt In Me
                Dim LWING As New EXT.TARTDocumExt()
                LWING = WING.DeepClone()
                WINGS.Add(LWING)
            Next
            Return WINGS
        End Function
        ''' <summary>
        ''' Joins item texts with "|#|": for example, items serializing to A and B give "A|#|B". An
        ''' empty list gives an empty string, which the length check leaves untouched. Item fields
        ''' must not contain "|#|".
        ''' </summary>
        Public Function Serialize() As String
            Dim ret As String = String.Empty
            Dim lRet As String = String.Empty
            For Each WING As EXT.TARTDocumExt In Me
                ret = WING.Serialize()
                lRet += ret + "|#|"
            Next
            If lRet.Length > 3 Then
                lRet = lRet.Remove(lRet.Length - 3)
            End If
            Return lRet
        End Function
        ''' <summary>
        ''' An empty string, as written for an empty list, adds no item.
        ''' </summary>
        Public Function Deserialize(ByVal pString As String) As EXT.TARTDocumCollExt
            If String.IsNullOrEmpty(pString) Then Return Me
            ' Each part between separators becomes a new record appended after the existing items.
            ' An empty part, such as one produced by a trailing separator, makes the record's
            ' Deserialize throw IndexOutOfRangeException.
            Dim WINGS() As String = Split(pString, "|#|", , CompareMethod.Binary)
            Dim vWing As EXT.TARTDocumExt    'Variant Wing
            For Each WING As String In WINGS
                vWing = New EXT.TARTDocumExt()
                vWing.Deserialize(WING)
                Me.Add(vWing)
            Next
            Return Me
        End Function
    End Class
    ''' <summary>
    ''' Behaves the same as TARTDOCUMCollBase but over an ObservableCollection, so each Add in the
    ''' clone and load methods raises its own CollectionChanged event.
    ''' </summary>
    <Serializable()>
    Public Class TARTDOCUMCollObsBase
        Inherits ObservableCollection(Of EXT.TARTDocumExt)
        ''' <summary>
        ''' The returned EXT.TARTDocumCollObsExt shares the item references with this list.
        ''' </summary>
        Public Overridable Function ShallowClone() As ObservableCollection(Of EXT.TARTDocumExt)
            Dim WINGS As New EXT.TARTDocumCollObsExt
            For Each WING As EXT.TARTDocumExt In Me
                WINGS.Add(WING)
            Next
            Return WINGS
        End Function
        Public Overridable Function DeepClone() As ObservableCollection(Of EXT.TARTDocumExt)
            Dim WINGS As New EXT.TARTDocumCollObsExt()
            For Each WING As EXT.TARTDocumExt In Me
                Dim LWING As New EXT.TARTDocumExt()
                LWING = WING.DeepClone()
                WINGS.Add(LWING)
            Next
            Return WINGS
        End Function
        Public Function Serialize() As String
            Dim ret As String = String.Empty
            Dim lRet As String = String.Empty
            For Each WING As EXT.TARTDocumExt In Me
                ret = WING.Serialize()
                lRet += ret + "|#|"
            Next
            If lRet.Length > 3 Then
                lRet = lRet.Remove(lRet.Length - 3)
            End If
            Return lRet
        End Function
        ''' <summary>
        ''' Appends after any existing items, raising one CollectionChanged per record. Empty or
        ''' Nothing input changes nothing.
        ''' </summary>
        Public Function Deserialize(ByVal pString As String) As EXT.TARTDocumCollObsExt
            If String.IsNullOrEmpty(pString) Then Return Me
            Dim WINGS() As String = Split(pString, "|#|", , CompareMethod.Binary)
            Dim vWing As EXT.TARTDocumExt    'Variant Wing
            For Each WING As String In WINGS
                vWing = New EXT.TARTDocumExt()
                vWing.Deserialize(WING)
                Me.Add(vWing)
            Next
            Return Me
        End Function
    End Class
End Namespace
