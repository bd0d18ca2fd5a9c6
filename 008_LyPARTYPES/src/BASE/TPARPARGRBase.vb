Imports WellaVan
Imports LyPAR_TYPES.EXT

Namespace BASE

#Region "LyAuditingParGroup Base Type"

''' <summary>
''' A single parameter group record, built like TPARPARPABase.
''' </summary>
<Serializable()> _
Public Class TPARPARGRBase
    Inherits GLBTypeBase

    ''' <summary>
    ''' Sets nothing, so until Clear runs the strings are Nothing and fldDomainUid holds the Guid
    ''' that New Guid gives.
    ''' </summary>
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

        ' Clear goes through the seven properties, making one NotifyPropertyChanged call for each.
        fldDomainUid = New Guid
        fldGroupId = 0
        fldName = String.Empty
        fldDescription = String.Empty
        fldStateCd = 0
        fldFlagset1 = 0
        fldDummy_200 = String.Empty

    End Sub

    ''' <summary>
    ''' Copies the seven fields into a new TPARPARGRExt; all are value types or immutable strings,
    ''' so field-by-field assignment makes a full copy. Members that a subclass adds are not copied,
    ''' and a field added here must also go into Clear, Serialize and Deserialize.
    ''' </summary>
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

        ' Each field is followed by the separator, and then the last three characters are cut off,
        ' so seven fields give six separators. With an empty fldDummy_200 the text ends in "|@|",
        ' and Split in Deserialize still yields seven parts, the last one empty. A Nothing string
        ' joins as empty text, so it comes back as String.Empty.
        Dim aRes As String = String.Empty

        aRes = aRes & Me.fldDomainUid.ToString & "|@|"
        aRes = aRes & Me.fldGroupId.ToString & "|@|"
        aRes = aRes & Me.fldName & "|@|"
        aRes = aRes & Me.fldDescription & "|@|"
        aRes = aRes & Me.fldStateCd.ToString & "|@|"
        aRes = aRes & Me.fldFlagset1.ToString & "|@|"
        aRes = aRes & Me.fldDummy_200 & "|@|"
        aRes = aRes.Remove(aRes.Length - 3)

        Return aRes

    End Function

    ''' <summary>
    ''' Writes the parsed values into this instance and returns that same instance, not a copy; Me
    ''' must be a TPARPARGRExt at run time for the assignment to aRes to succeed.
    ''' </summary>
    Public Overridable Function Deserialize(ByVal pString As String) As TPARPARGRExt

        Dim aRes As TPARPARGRExt
        Dim aCol As String()
        ' Fewer than seven parts raise IndexOutOfRangeException, and text that is not a Guid or a
        ' number makes the conversions throw; fields set before the failing one keep their new
        ' values.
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

End Class

#End Region

End Namespace
