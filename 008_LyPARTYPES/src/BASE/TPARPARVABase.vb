' Holds five values, one of them raw bytes, and reports each change through its setters. The item
' copies itself, writes itself to a |@|-separated string and reads one back, and exchanges its
' values with a TPARPARVAStruct or a late-bound Thrift object. In the string the byte value
' travels as UTF-16 text and is turned back into bytes on reading.
Imports WellaVan
Imports LyPAR_TYPES.STRUCT
Imports LyPAR_TYPES.EXT

Namespace BASE

#Region "LyAuditingParParameterValue Base Type"

<Serializable()> _
Public Class TPARPARVABase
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
    Private pvVariableValue As String

    Public Overridable Property fldVariableValue() As String
        Get

            Return pvVariableValue

        End Get
        Set(value As String)

            pvVariableValue = value
            NotifyPropertyChanged("fldVariableValue")

        End Set
    End Property
    Private pvValue As Byte()

    Public Overridable Property fldValue() As Byte()
        Get

            Return pvValue

        End Get
        Set(value As Byte())

            pvValue = value
            NotifyPropertyChanged("fldValue")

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
    ''' fldValue gets an empty array rather than Nothing, because Serialize passes it to
    ''' Encoding.GetString, which throws on Nothing. The strings are set to String.Empty.
    ''' </summary>
    Public Overrides Sub Clear()

        fldDomainUid = New Guid
        fldParameterId = 0
        fldVariableValue = String.Empty
        fldValue = New Byte() {}
        fldDummy200 = String.Empty

    End Sub

    Public Overridable Function ShallowClone() As TPARPARVAExt

        ' The copy shares the fldValue array with this object, so writing into the bytes of one
        ' shows in the other. Use DeepClone to separate them.
        Return MemberwiseClone()

    End Function

    Public Overridable Function DeepClone() As TPARPARVAExt

        Dim aRes As New TPARPARVAExt

        aRes.fldDomainUid = fldDomainUid
        aRes.fldParameterId = fldParameterId
        aRes.fldVariableValue = fldVariableValue
        ' Cloning the array gives the copy its own bytes. Nothing stays Nothing.
        aRes.fldValue = If(fldValue Is Nothing, Nothing, CType(fldValue.Clone(), Byte()))
        aRes.fldDummy200 = fldDummy200

        Return aRes

    End Function

    Public Overridable Function Serialize() As String

        Dim aRes As String = String.Empty

        aRes = aRes & Me.fldDomainUid.ToString & "|@|"
        aRes = aRes & Me.fldParameterId.ToString & "|@|"
        aRes = aRes & Me.fldVariableValue & "|@|"
        ' Bytes become text through UTF-16 little-endian decoding: {65, 0} gives "A", and
        ' Deserialize turns "A" back into {65, 0}. Bytes that are not valid UTF-16, such as an odd
        ' count, may not come back unchanged.
        aRes = aRes & Text.Encoding.Unicode.GetString(Me.fldValue) & "|@|"
        aRes = aRes & Me.fldDummy200 & "|@|"
        aRes = aRes.Remove(aRes.Length - 3)

        Return aRes

    End Function

    Public Overridable Function Deserialize(ByVal pString As String) As TPARPARVAExt

        Dim aRes As TPARPARVAExt
        Dim aCol As String()
        ' At least five pieces are needed, or aCol(4) throws IndexOutOfRangeException. A |@|
        ' inside the text value or inside the decoded bytes shifts the later columns.
        aCol = Split(pString, "|@|")

        Me.fldDomainUid = New Guid(aCol(0))
        Me.fldParameterId = CType(aCol(1), Int64)
        Me.fldVariableValue = aCol(2)
        Me.fldValue = Text.Encoding.Unicode.GetBytes(aCol(3))
        Me.fldDummy200 = aCol(4)

        ' Returning Me as TPARPARVAExt requires this instance to be that type at run time.
        aRes = Me
        Return aRes

    End Function

    Public Function FillStruct() As TPARPARVAStruct

        Dim aRes As New TPARPARVAStruct

        aRes.fldDomainUid = Me.fldDomainUid
        aRes.fldParameterId = Me.fldParameterId
        aRes.fldVariableValue = Me.fldVariableValue
        aRes.fldValue = Me.fldValue
        aRes.fldDummy200 = Me.fldDummy200

        Return aRes

    End Function

    Public Sub FillType(ByVal pTPARPARVAStruct As TPARPARVAStruct)

        Me.fldDomainUid = pTPARPARVAStruct.fldDomainUid
        Me.fldParameterId = pTPARPARVAStruct.fldParameterId
        Me.fldVariableValue = pTPARPARVAStruct.fldVariableValue
        Me.fldValue = pTPARPARVAStruct.fldValue
        Me.fldDummy200 = pTPARPARVAStruct.fldDummy200

    End Sub

    ''' <summary>
    ''' Fills the Thrift struct the caller hands in. Members are resolved by name through late
    ''' binding.
    ''' </summary>
    Public Sub FillStructThrift(ByRef pTPARPARVAStruct As Object)

        pTPARPARVAStruct.fldDomainUid = Me.fldDomainUid
        pTPARPARVAStruct.fldParameterId = Me.fldParameterId
        pTPARPARVAStruct.fldVariableValue = Me.fldVariableValue
        pTPARPARVAStruct.fldValue = Me.fldValue
        pTPARPARVAStruct.fldDummy200 = Me.fldDummy200

    End Sub

    ''' <summary>
    ''' Works in the reverse direction to FillStructThrift. Each member is read by name at run time
    ''' and converted to the property's type on assignment, so a source lacking any of the five
    ''' names throws MissingMemberException.
    ''' </summary>
    Public Sub FillTypeThrift(ByVal pTPARPARVAStruct As Object)

        Me.fldDomainUid = pTPARPARVAStruct.fldDomainUid
        Me.fldParameterId = pTPARPARVAStruct.fldParameterId
        Me.fldVariableValue = pTPARPARVAStruct.fldVariableValue
        Me.fldValue = pTPARPARVAStruct.fldValue
        Me.fldDummy200 = pTPARPARVAStruct.fldDummy200

    End Sub

End Class

#End Region

End Namespace
