Imports WellaVan
Imports LyPAR_TYPES.STRUCT
Imports LyPAR_TYPES.EXT

Namespace BASE

#Region "LyAuditingParGroup Base Type"

''' <summary>
''' A single parameter group record, built like TPARPARPABase. The struct carries fldStateCd as
''' text, the record as Int16.
''' </summary>
<Serializable()> _
Public Class TPARPARGRBase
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
    Private pvDummy_200 As String

    Public Overridable Property fldDummy_200() As String
        Get
            Return pvDummy_200
        End Get
        Set(value As String)
            pvDummy_200 = value
            NotifyPropertyChanged("fldDummy_200")
        End Set
    End Property

#End Region

    Public Overrides Sub Clear()

        fldDomainUid = New Guid
        fldGroupId = 0
        fldName = String.Empty
        fldDescription = String.Empty
        fldStateCd = 0
        fldFlagset1 = 0
        fldDummy_200 = String.Empty

    End Sub

    Public Overridable Function ShallowClone() As TPARPARGRExt

        Return MemberwiseClone()

    End Function

    Public Overridable Function DeepClone() As TPARPARGRExt

        Dim aRes As New TPARPARGRExt

        aRes.fldDomainUid = fldDomainUid
        aRes.fldGroupId = fldGroupId
        aRes.fldName = fldName
        aRes.fldDescription = fldDescription
        aRes.fldStateCd = fldStateCd
        aRes.fldFlagset1 = fldFlagset1
        aRes.fldDummy_200 = fldDummy_200

        Return aRes

    End Function

    ''' <summary>
    ''' Seven fields joined by "|@|", in the order Deserialize reads them.
    ''' </summary>
    Public Overridable Function Serialize() As String

        Dim aRes As String = String.Empty

        aRes = aRes & Me.fldDomainUid.ToString & "|@|"
        aRes = aRes & Me.fldGroupId.ToString & "|@|"
        aRes = aRes & Me.fldName.ToString & "|@|"
        aRes = aRes & Me.fldDescription.ToString & "|@|"
        aRes = aRes & Me.fldStateCd.ToString & "|@|"
        aRes = aRes & Me.fldFlagset1.ToString & "|@|"
        aRes = aRes & Me.fldDummy_200.ToString & "|@|"
        aRes = aRes.Remove(aRes.Length - 3)

        Return aRes

    End Function

    Public Overridable Function Deserialize(ByVal pString As String) As TPARPARGRExt

        Dim aRes As TPARPARGRExt
        Dim aCol As String()
        aCol = Split(pString, "|@|")

        Me.fldDomainUid = New Guid(aCol(0))
        Me.fldGroupId = CType(aCol(1), Int64)
        Me.fldName = aCol(2)
        Me.fldDescription = aCol(3)
        Me.fldStateCd = CType(aCol(4), Int16)
        Me.fldFlagset1 = CType(aCol(5), Int16)
        Me.fldDummy_200 = aCol(6)

        aRes = Me
        Return aRes

    End Function

    Public Function FillStruct() As TPARPARGRStruct

        Dim aRes As New TPARPARGRStruct

        aRes.fldDomainUid = Me.fldDomainUid
        aRes.fldGroupId = Me.fldGroupId
        aRes.fldName = Me.fldName
        aRes.fldDescription = Me.fldDescription
        aRes.fldStateCd = Me.fldStateCd.ToString
        aRes.fldFlagset1 = Me.fldFlagset1
        aRes.fldDummy_200 = Me.fldDummy_200

        Return aRes

    End Function

    ''' <summary>
    ''' The struct's state text is read as a number; empty text gives 0.
    ''' </summary>
    Public Sub FillType(ByVal pTPARPARGRStruct As TPARPARGRStruct)

        Me.fldDomainUid = pTPARPARGRStruct.fldDomainUid
        Me.fldGroupId = pTPARPARGRStruct.fldGroupId
        Me.fldName = pTPARPARGRStruct.fldName
        Me.fldDescription = pTPARPARGRStruct.fldDescription
        Me.fldStateCd = Val(pTPARPARGRStruct.fldStateCd)
        Me.fldFlagset1 = pTPARPARGRStruct.fldFlagset1
        Me.fldDummy_200 = pTPARPARGRStruct.fldDummy_200

    End Sub

    ''' <summary>
    ''' Fills the Thrift struct the caller hands in; members are resolved by name at run time.
    ''' </summary>
    Public Sub FillStructThrift(ByRef pTPARPARGRStruct As Object)

        pTPARPARGRStruct.fldDomainUid = Me.fldDomainUid
        pTPARPARGRStruct.fldGroupId = Me.fldGroupId
        pTPARPARGRStruct.fldName = Me.fldName
        pTPARPARGRStruct.fldDescription = Me.fldDescription
        pTPARPARGRStruct.fldStateCd = Me.fldStateCd
        pTPARPARGRStruct.fldFlagset1 = Me.fldFlagset1
        pTPARPARGRStruct.fldDummy_200 = Me.fldDummy_200

    End Sub

    Public Sub FillTypeThrift(ByVal pTPARPARGRStruct As Object)

        Me.fldDomainUid = pTPARPARGRStruct.fldDomainUid
        Me.fldGroupId = pTPARPARGRStruct.fldGroupId
        Me.fldName = pTPARPARGRStruct.fldName
        Me.fldDescription = pTPARPARGRStruct.fldDescription
        Me.fldStateCd = pTPARPARGRStruct.fldStateCd
        Me.fldFlagset1 = pTPARPARGRStruct.fldFlagset1
        Me.fldDummy_200 = pTPARPARGRStruct.fldDummy_200

    End Sub

End Class

#End Region

End Namespace
