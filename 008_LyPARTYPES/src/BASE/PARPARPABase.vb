' Holds one record of thirteen values and converts it to several other forms, with each value kept
' behind a setter that reports the change. TPARPARPABase can copy itself shallowly or deeply,
' write itself to a |@|-separated string and read one back, and move its values to and from a
' TPARPARPAStruct or a late-bound Thrift object. The two collection classes hold TPARPARPAExt
' items and build on these item methods. Their copies call the item's DeepClone, and their text
' joins the output of each item's Serialize with |#|. Deserialize, on the item and therefore on
' the lists, writes into the existing instance rather than making a new one.
Imports System.Collections.ObjectModel
Imports WellaVan
Imports LyPAR_TYPES.STRUCT
Imports LyPAR_TYPES.EXT

Namespace BASE

#Region "LyAuditingParGroupParameter Base Type"

<Serializable()> _
Public Class TPARPARPACollBase
    Inherits Collection(Of TPARPARPAExt)

    ''' <summary>
    ''' A new list holding the same items, so adding or removing on either does not show in the
    ''' other. Use DeepClone for independent items.
    ''' </summary>
    Public Overridable Function ShallowClone() As Collection(Of TPARPARPAExt)

        Dim aRes As New TPARPARPACollExt
        For Each aData As TPARPARPAExt In Me
            aRes.Add(aData)
        Next
        Return aRes

    End Function

    Public Overridable Function DeepClone() As Collection(Of TPARPARPAExt)

        Dim aRes As New TPARPARPACollExt

        For Each aData As TPARPARPAExt In Me

            Dim aItem As New TPARPARPAExt
            ' The item's DeepClone gives a fresh object with its own byte array, so edits to a
            ' copied item never reach the items of this list.
            aItem = aData.DeepClone
            aRes.Add(aItem)

        Next
        Return aRes

    End Function

    Public Function Serialize() As String

        Dim aRes As String = String.Empty
        Dim aStepData As String = String.Empty
        For Each aData As TPARPARPAExt In Me

            aStepData = aData.Serialize()
            ' Items are joined with |#|, which differs from the |@| used between fields inside
            ' each item, so the two levels can be split apart. Items x and y give x|#|y once the
            ' trailing marker is cut.
            aRes = aRes & aStepData & "|#|"

        Next
        If aRes.Length > 3 Then
            aRes = aRes.Remove(aRes.Length - 3)
        End If
        Return aRes

    End Function

    Public Function Deserialize(ByVal pString As String) As TPARPARPACollExt

        Dim aRes As TPARPARPACollExt
        Dim aResItem As TPARPARPAExt
        Dim aCol As String()
        ' A Nothing or empty string returns the list untouched. Otherwise pieces are appended to
        ' what the list already holds.
        If String.IsNullOrEmpty(pString) Then Return Me
        aCol = Split(pString, "|#|")

        For Each aStr As String In aCol

            aResItem = New TPARPARPAExt
            aResItem.Deserialize(aStr)
            Add(aResItem)

        Next

        ' Me is returned as TPARPARPACollExt, which succeeds only when this object is that type at
        ' run time.
        aRes = Me
        Return aRes

    End Function

End Class

<Serializable()> _
Public Class TPARPARPACollObsBase
    Inherits ObservableCollection(Of TPARPARPAExt)

    ''' <summary>
    ''' A new list holding the same items, so adding or removing on either does not show in the
    ''' other. Use DeepClone for independent items.
    ''' </summary>
    Public Overridable Function ShallowClone() As ObservableCollection(Of TPARPARPAExt)

        Dim aRes As New TPARPARPACollObsExt
        For Each aData As TPARPARPAExt In Me
            aRes.Add(aData)
        Next
        Return aRes

    End Function

    Public Overridable Function DeepClone() As ObservableCollection(Of TPARPARPAExt)

        ' The copy is a new observable list, so handlers attached to this list are not told about
        ' additions to the copy.
        Dim aRes As New TPARPARPACollObsExt

        For Each aData As TPARPARPAExt In Me

            Dim aItem As New TPARPARPAExt
            aItem = aData.DeepClone
            aRes.Add(aItem)

        Next
        Return aRes

    End Function

    Public Function Serialize() As String

        Dim aRes As String = String.Empty
        Dim aStepData As String = String.Empty
        For Each aData As TPARPARPAExt In Me

            aStepData = aData.Serialize()
            aRes = aRes & aStepData & "|#|"

        Next
        If aRes.Length > 3 Then
            aRes = aRes.Remove(aRes.Length - 3)
        End If
        Return aRes

    End Function

    Public Function Deserialize(ByVal pString As String) As TPARPARPACollObsExt

        Dim aRes As TPARPARPACollObsExt
        Dim aResItem As TPARPARPAExt
        Dim aCol As String()
        If String.IsNullOrEmpty(pString) Then Return Me
        aCol = Split(pString, "|#|")

        For Each aStr As String In aCol

            aResItem = New TPARPARPAExt
            aResItem.Deserialize(aStr)
            ' Each Add on this observable list raises CollectionChanged for one item.
            Add(aResItem)

        Next

        aRes = Me
        Return aRes

    End Function

End Class

<Serializable()> _
Public Class TPARPARPABase
    Inherits GLBTypeBase

    Public Sub New()
        '
        'Default Constructor
        '
    End Sub

#Region "Property Declarations"

    Private pvDomainUid As Guid

    Public Overridable Property fldDomainUid() As Guid
        Get

            Return pvDomainUid

        End Get
        Set(value As Guid)

            pvDomainUid = value
            ' Every setter here stores the value and then notifies with the property's name as
            ' text, so the string must match the property name exactly. The notification fires
            ' even when the new value equals the old one.
            NotifyPropertyChanged("fldDomainUid")

        End Set
    End Property
    Private pvParameterId As Int64

    Public Overridable Property fldParameterId() As Int64
        Get

            Return pvParameterId

        End Get
        Set(value As Int64)

            pvParameterId = value
            NotifyPropertyChanged("fldParameterId")

        End Set
    End Property
    Private pvVariableName As String

    Public Overridable Property fldVariableName() As String
        Get

            Return pvVariableName

        End Get
        Set(value As String)

            pvVariableName = value
            NotifyPropertyChanged("fldVariableName")

        End Set
    End Property
    Private pvName As String

    Public Overridable Property fldName() As String
        Get

            Return pvName

        End Get
        Set(value As String)

            pvName = value
            NotifyPropertyChanged("fldName")

        End Set
    End Property
    Private pvDescription As String

    Public Overridable Property fldDescription() As String
        Get

            Return pvDescription

        End Get
        Set(value As String)

            pvDescription = value
            NotifyPropertyChanged("fldDescription")

        End Set
    End Property
    Private pvDataType As Int16

    Public Overridable Property fldDataType() As Int16
        Get

            Return pvDataType

        End Get
        Set(value As Int16)

            pvDataType = value
            NotifyPropertyChanged("fldDataType")

        End Set
    End Property
    Private pvDisplayDataType As Int16

    Public Overridable Property fldDisplayDataType() As Int16
        Get

            Return pvDisplayDataType

        End Get
        Set(value As Int16)

            pvDisplayDataType = value
            NotifyPropertyChanged("fldDisplayDataType")

        End Set
    End Property
    Private pvFlagset1 As Int16

    Public Overridable Property fldFlagset1() As Int16
        Get

            Return pvFlagset1

        End Get
        Set(value As Int16)

            pvFlagset1 = value
            NotifyPropertyChanged("fldFlagset1")

        End Set
    End Property
    Private pvGroupId As Int64

    Public Overridable Property fldGroupId() As Int64
        Get

            Return pvGroupId

        End Get
        Set(value As Int64)

            pvGroupId = value
            NotifyPropertyChanged("fldGroupId")

        End Set
    End Property
    Private pvSequence As Int64

    Public Overridable Property fldSequence() As Int64
        Get

            Return pvSequence

        End Get
        Set(value As Int64)

            pvSequence = value
            NotifyPropertyChanged("fldSequence")

        End Set
    End Property
    Private pvStateCd As Int16

    Public Overridable Property fldStateCd() As Int16
        Get

            Return pvStateCd

        End Get
        Set(value As Int16)

            pvStateCd = value
            NotifyPropertyChanged("fldStateCd")

        End Set
    End Property
    ''' <summary>
    ''' Serialize and Deserialize leave this field out. DeepClone, FillStruct, FillType and the
    ''' Thrift methods do carry it.
    ''' </summary>
    Private pvDefaultValue As Byte()

    ''' <summary>
    ''' Default value in binary, as the struct carries it.
    ''' </summary>
    Public Overridable Property fldDefaultValue() As Byte()
        Get

            Return pvDefaultValue

        End Get
        Set(value As Byte())

            pvDefaultValue = value
            NotifyPropertyChanged("fldDefaultValue")

        End Set
    End Property
    Private pvDummy200 As String

    Public Overridable Property fldDummy200() As String
        Get

            Return pvDummy200

        End Get
        Set(value As String)

            pvDummy200 = value
            NotifyPropertyChanged("fldDummy200")

        End Set
    End Property

#End Region

    ''' <summary>
    ''' Resets the strings to String.Empty rather than Nothing. Every assignment goes through a
    ''' setter, so this raises 13 change notifications.
    ''' </summary>
    Public Overrides Sub Clear()

        ' After Clear, code reading the strings or the array finds empty values rather than
        ' Nothing, and the numbers are back to 0.
        fldDomainUid = New Guid
        fldParameterId = 0
        fldVariableName = String.Empty
        fldName = String.Empty
        fldDescription = String.Empty
        fldDataType = 0
        fldDisplayDataType = 0
        fldFlagset1 = 0
        fldGroupId = 0
        fldSequence = 0
        fldStateCd = 0
        fldDefaultValue = New Byte() {}
        fldDummy200 = String.Empty

    End Sub

    Public Overridable Function ShallowClone() As TPARPARPAExt

        ' MemberwiseClone copies every field as it stands, so the copy shares the fldDefaultValue
        ' array and no notifications are raised. The returned Object is converted to TPARPARPAExt,
        ' which needs this instance to be that type.
        Return MemberwiseClone()

    End Function

    Public Overridable Function DeepClone() As TPARPARPAExt

        ' The new item is filled through its setters, so each of the 13 assignments raises its own
        ' notification on the new object.
        Dim aRes As New TPARPARPAExt

        aRes.fldDomainUid = fldDomainUid
        aRes.fldParameterId = fldParameterId
        aRes.fldVariableName = fldVariableName
        aRes.fldName = fldName
        aRes.fldDescription = fldDescription
        aRes.fldDataType = fldDataType
        aRes.fldDisplayDataType = fldDisplayDataType
        aRes.fldFlagset1 = fldFlagset1
        aRes.fldGroupId = fldGroupId
        aRes.fldSequence = fldSequence
        aRes.fldStateCd = fldStateCd
        ' Only the byte array needs a clone, since strings are immutable and the other fields are
        ' value types. Nothing stays Nothing.
        aRes.fldDefaultValue = If(fldDefaultValue Is Nothing, Nothing, CType(fldDefaultValue.Clone(), Byte()))
        aRes.fldDummy200 = fldDummy200

        Return aRes

    End Function

    Public Overridable Function Serialize() As String

        Dim aRes As String = String.Empty

        ' Fields are written in a fixed order that Deserialize reads back by index, 0 to 11, so
        ' adding or moving a field means changing both methods together.
        aRes = aRes & Me.fldDomainUid.ToString & "|@|"
        aRes = aRes & Me.fldParameterId.ToString & "|@|"
        aRes = aRes & Me.fldVariableName & "|@|"
        aRes = aRes & Me.fldName & "|@|"
        aRes = aRes & Me.fldDescription & "|@|"
        aRes = aRes & Me.fldDataType.ToString & "|@|"
        aRes = aRes & Me.fldDisplayDataType.ToString & "|@|"
        aRes = aRes & Me.fldFlagset1.ToString & "|@|"
        aRes = aRes & Me.fldGroupId.ToString & "|@|"
        aRes = aRes & Me.fldSequence.ToString & "|@|"
        aRes = aRes & Me.fldStateCd.ToString & "|@|"
        aRes = aRes & Me.fldDummy200 & "|@|"
        ' Each field is followed by |@|, so the last three characters are that extra marker. The
        ' Guid text alone is 36 characters, so the string is always long enough to cut.
        aRes = aRes.Remove(aRes.Length - 3)

        Return aRes

    End Function

    Public Overridable Function Deserialize(ByVal pString As String) As TPARPARPAExt

        Dim aRes As TPARPARPAExt
        Dim aCol As String()
        ' The input must split into at least 12 pieces, or aCol(11) throws
        ' IndexOutOfRangeException. A text field that itself contains |@| adds a piece and shifts
        ' every later index.
        aCol = Split(pString, "|@|")

        ' New Guid parses the 36-character form that Serialize wrote. The numeric columns go
        ' through CType, which throws InvalidCastException on text that is not a number and
        ' OverflowException on values out of range.
        Me.fldDomainUid = New Guid(aCol(0))
        Me.fldParameterId = CType(aCol(1), Int64)
        Me.fldVariableName = aCol(2)
        Me.fldName = aCol(3)
        Me.fldDescription = aCol(4)
        Me.fldDataType = CType(aCol(5), Int16)
        Me.fldDisplayDataType = CType(aCol(6), Int16)
        Me.fldFlagset1 = CType(aCol(7), Int16)
        Me.fldGroupId = CType(aCol(8), Int64)
        Me.fldSequence = CType(aCol(9), Int64)
        Me.fldStateCd = CType(aCol(10), Int16)
        Me.fldDummy200 = aCol(11)

        ' Each value is set through its setter, so reading a string raises 12 notifications.
        ' Returning Me as TPARPARPAExt requires that runtime type.
        aRes = Me
        Return aRes

    End Function

    Public Function FillStruct() As TPARPARPAStruct

        Dim aRes As New TPARPARPAStruct

        aRes.fldDomainUid = Me.fldDomainUid
        aRes.fldParameterId = Me.fldParameterId
        aRes.fldVariableName = Me.fldVariableName
        aRes.fldName = Me.fldName
        aRes.fldDescription = Me.fldDescription
        aRes.fldDataType = Me.fldDataType
        aRes.fldDisplayDataType = Me.fldDisplayDataType
        aRes.fldDefaultValue = Me.fldDefaultValue
        aRes.fldFlagset1 = Me.fldFlagset1
        aRes.fldGroupId = Me.fldGroupId
        aRes.fldSequence = Me.fldSequence
        aRes.fldStateCd = Me.fldStateCd
        aRes.fldDummy200 = Me.fldDummy200

        Return aRes

    End Function

    Public Sub FillType(ByVal pTPARPARPAStruct As TPARPARPAStruct)

        Me.fldDomainUid = pTPARPARPAStruct.fldDomainUid
        Me.fldParameterId = pTPARPARPAStruct.fldParameterId
        Me.fldVariableName = pTPARPARPAStruct.fldVariableName
        Me.fldName = pTPARPARPAStruct.fldName
        Me.fldDescription = pTPARPARPAStruct.fldDescription
        ' Val yields a Double, and the assignment narrows it to Int16. A value outside -32768 to
        ' 32767 throws OverflowException.
        Me.fldDataType = Val(pTPARPARPAStruct.fldDataType)
        Me.fldDisplayDataType = Val(pTPARPARPAStruct.fldDisplayDataType)
        Me.fldDefaultValue = pTPARPARPAStruct.fldDefaultValue
        Me.fldFlagset1 = pTPARPARPAStruct.fldFlagset1
        Me.fldGroupId = pTPARPARPAStruct.fldGroupId
        Me.fldSequence = pTPARPARPAStruct.fldSequence
        Me.fldStateCd = Val(pTPARPARPAStruct.fldStateCd)
        Me.fldDummy200 = pTPARPARPAStruct.fldDummy200

    End Sub

    ''' <summary>
    ''' Fills the Thrift struct the caller hands in. Property names are resolved at run time through
    ''' late binding.
    ''' </summary>
    Public Sub FillStructThrift(ByRef pTPARPARPAStruct As Object)

        ' Each assignment is resolved by name at run time, so the target object must expose all 13
        ' members or a MissingMemberException is thrown.
        pTPARPARPAStruct.fldDomainUid = Me.fldDomainUid
        pTPARPARPAStruct.fldParameterId = Me.fldParameterId
        pTPARPARPAStruct.fldVariableName = Me.fldVariableName
        pTPARPARPAStruct.fldName = Me.fldName
        pTPARPARPAStruct.fldDescription = Me.fldDescription
        pTPARPARPAStruct.fldDataType = Me.fldDataType
        pTPARPARPAStruct.fldDisplayDataType = Me.fldDisplayDataType
        pTPARPARPAStruct.fldDefaultValue = Me.fldDefaultValue
        pTPARPARPAStruct.fldFlagset1 = Me.fldFlagset1
        pTPARPARPAStruct.fldGroupId = Me.fldGroupId
        pTPARPARPAStruct.fldSequence = Me.fldSequence
        pTPARPARPAStruct.fldStateCd = Me.fldStateCd
        pTPARPARPAStruct.fldDummy200 = Me.fldDummy200

    End Sub

    ''' <summary>
    ''' Members are looked up by name at run time. The source must expose all 13 names, or a
    ''' MissingMemberException is thrown. Each value is converted to the property's type when it is
    ''' assigned.
    ''' </summary>
    Public Sub FillTypeThrift(ByVal pTPARPARPAStruct As Object)

        Me.fldDomainUid = pTPARPARPAStruct.fldDomainUid
        Me.fldParameterId = pTPARPARPAStruct.fldParameterId
        Me.fldVariableName = pTPARPARPAStruct.fldVariableName
        Me.fldName = pTPARPARPAStruct.fldName
        Me.fldDescription = pTPARPARPAStruct.fldDescription
        ' Unlike FillType, these Int16 values are not passed through Val. Late binding converts
        ' them directly, and a source value that does not fit an Int16 throws.
        Me.fldDataType = pTPARPARPAStruct.fldDataType
        Me.fldDisplayDataType = pTPARPARPAStruct.fldDisplayDataType
        Me.fldDefaultValue = pTPARPARPAStruct.fldDefaultValue
        Me.fldFlagset1 = pTPARPARPAStruct.fldFlagset1
        Me.fldGroupId = pTPARPARPAStruct.fldGroupId
        Me.fldSequence = pTPARPARPAStruct.fldSequence
        Me.fldStateCd = pTPARPARPAStruct.fldStateCd
        Me.fldDummy200 = pTPARPARPAStruct.fldDummy200

    End Sub

End Class

#End Region

End Namespace
