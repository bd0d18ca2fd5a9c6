Imports System.Collections.ObjectModel
Imports Newtonsoft.Json
Imports System.Xml.Serialization
Imports EvdeTec
Imports WellaVan

Namespace BASE
'''*BEGIN_GEN_SECTION*! DO NOT DELETE SO NO MANUAL EDIT AFTER THE SECTION
'''<summary>
'''TARTTRANSBase
'''</summary>
<Serializable()>
Public Class TARTTRANSBase
    Inherits GLBTypeBase

    ''' <summary>
    ''' Every setter in this class stores the value first and then calls NotifyPropertyChanged with
    ''' the property's own name, so listeners read the new value. There is no check for an unchanged
    ''' value. If a property is renamed, its name string has to be updated too.
    ''' </summary>
    Private pvType As String
    ''' <summary>
    ''' Entity Type
    ''' Used in columns TARTTRANS.TTRA_TYPE
    ''' </summary>
    Public Overridable Property fldType() As String
        Get
            Return pvType
        End Get
        Set(ByVal value As String)
            pvType = value
            NotifyPropertyChanged("fldType")
        End Set
    End Property
    Private pvStateCd As Int16
    ''' <summary>
    ''' State Code of Entity
    ''' Used in columns TARTTRANS.TTRA_STATE_CD
    ''' </summary>
    Public Overridable Property fldStateCd() As Int16
        Get
            Return pvStateCd
        End Get
        Set(ByVal value As Int16)
            pvStateCd = value
            NotifyPropertyChanged("fldStateCd")
        End Set
    End Property
    Private pvCode As String
    ''' <summary>
    ''' Code of Entity
    ''' Used in columns TARTTRANS.TTRA_CODE
    ''' </summary>
    Public Overridable Property fldCode() As String
        Get
            Return pvCode
        End Get
        Set(ByVal value As String)
            pvCode = value
            NotifyPropertyChanged("fldCode")
        End Set
    End Property
    Private pvShortCode As String
    ''' <summary>
    ''' Short Code
    ''' Used in columns TARTTRANS.TTRA_SHORT_CODE
    ''' </summary>
    Public Overridable Property fldShortCode() As String
        Get
            Return pvShortCode
        End Get
        Set(ByVal value As String)
            pvShortCode = value
            NotifyPropertyChanged("fldShortCode")
        End Set
    End Property
    Private pvIntCompCode As String
    ''' <summary>
    ''' 1:Internal Entity 0:Not internat Used in columns TARTTRANS.TTRA_INT_COMP_CODE
    ''' </summary>
    Public Overridable Property fldIntCompCode() As String
        Get
            Return pvIntCompCode
        End Get
        Set(ByVal value As String)
            pvIntCompCode = value
            NotifyPropertyChanged("fldIntCompCode")
        End Set
    End Property
    Private pvIsAlter As String
    ''' <summary>
    ''' 0-No 1-Yes Is alternative item Used in columns TARTTRANS.TTRA_IS_ALTER
    ''' </summary>
    Public Overridable Property fldIsAlter() As String
        Get
            Return pvIsAlter
        End Get
        Set(ByVal value As String)
            pvIsAlter = value
            NotifyPropertyChanged("fldIsAlter")
        End Set
    End Property
    Private pvFlagSet1 As Int16
    ''' <summary>
    ''' User defined flag set 1 Used in columns TARTTRANS.TTRA_FLAG_SET1
    ''' </summary>
    Public Overridable Property fldFlagSet1() As Int16
        Get
            Return pvFlagSet1
        End Get
        Set(ByVal value As Int16)
            pvFlagSet1 = value
            NotifyPropertyChanged("fldFlagSet1")
        End Set
    End Property
    Private pvDummy8 As String
    ''' <summary>
    ''' Dummy8 Used in columns TARTTRANS.TTRA_DUMMY_8
    ''' </summary>
    Public Overridable Property fldDummy8() As String
        Get
            Return pvDummy8
        End Get
        Set(ByVal value As String)
            pvDummy8 = value
            NotifyPropertyChanged("fldDummy8")
        End Set
    End Property

    Public Overrides Sub Clear()
        ' Clear assigns through the properties, so each field raises a change notification. String
        ' fields get String.Empty rather than Nothing.
        fldType = String.Empty
        fldStateCd = 0
        fldCode = String.Empty
        fldShortCode = String.Empty
        fldIntCompCode = String.Empty
        fldIsAlter = String.Empty
        fldFlagSet1 = 0
        fldDummy8 = String.Empty
    End Sub

    ''' <summary>
    ''' Shallow cloning an instance, just memberwise copy only
    ''' </summary>
    Public Overridable Function ShallowClone() As BriteVex.EXT.TARTTransExt
        ' MemberwiseClone keeps the runtime type of Me. The cast therefore succeeds only when the
        ' instance is a TARTTransExt or derives from it, and throws InvalidCastException
        ' otherwise.
        Return CType(MemberwiseClone(), BriteVex.EXT.TARTTransExt)
    End Function

    ''' <summary>
    ''' Deep clone an instance 
    ''' </summary>
    Public Overridable Function DeepClone() As BriteVex.EXT.TARTTransExt
        ' Only the eight fields below are copied; anything else on the clone keeps whatever the
        ' TARTTransExt constructor sets. Strings are immutable and the other fields are value
        ' types, so the clone shares no mutable state with Me.
        Dim locClone As New BriteVex.EXT.TARTTransExt
        locClone.fldType = Me.fldType
        locClone.fldStateCd = Me.fldStateCd
        locClone.fldCode = Me.fldCode
        locClone.fldShortCode = Me.fldShortCode
        locClone.fldIntCompCode = Me.fldIntCompCode
        locClone.fldIsAlter = Me.fldIsAlter
        locClone.fldFlagSet1 = Me.fldFlagSet1
        locClone.fldDummy8 = Me.fldDummy8
        Return locClone
    End Function

    ''' <summary>
    ''' Method serialize the instance to string 
    ''' </summary>
    Public Overridable Function Serialize() As String
        Dim sRet As String = String.Empty
        ' Each field is written and then followed by "|@|", and the final separator is cut off
        ' below. A cleared record gives "|@|0|@||@||@||@||@|0|@|", which is eight fields with
        ' seven separators. A string field holding Nothing is written as empty text.
        sRet += Me.fldType + "|@|"
        sRet += Me.fldStateCd.ToString + "|@|"
        sRet += Me.fldCode + "|@|"
        sRet += Me.fldShortCode + "|@|"
        sRet += Me.fldIntCompCode + "|@|"
        sRet += Me.fldIsAlter + "|@|"
        sRet += Me.fldFlagSet1.ToString + "|@|"
        sRet += Me.fldDummy8 + "|@|"
        ' The string always ends with "|@|" at this point, so Length - 3 is never negative.
        sRet = sRet.Remove(sRet.Length - 3)
        Return sRet
    End Function

    ''' <summary>
    ''' Method deserialize string to this instance 
    ''' </summary>
    Public Overridable Function Deserialize(ByVal pString As String) As BriteVex.EXT.TARTTransExt
        ' Expects the exact layout Serialize writes: eight fields split on "|@|", in declaration
        ' order. Fewer than eight pieces throws IndexOutOfRangeException, extra pieces are
        ' ignored, and a field value containing "|@|" shifts every later field.
        Dim aryTmp() As String = Split(pString, "|@|")
        Me.fldType = aryTmp(0)
        ' The string is converted to Int16 implicitly. Non-numeric text throws
        ' InvalidCastException, and a value outside -32768..32767 throws OverflowException.
        ' fldFlagSet1 below follows the same rule.
        Me.fldStateCd = aryTmp(1)
        Me.fldCode = aryTmp(2)
        Me.fldShortCode = aryTmp(3)
        Me.fldIntCompCode = aryTmp(4)
        Me.fldIsAlter = aryTmp(5)
        Me.fldFlagSet1 = aryTmp(6)
        Me.fldDummy8 = aryTmp(7)
        Return Me
    End Function

    ''' <summary>
    ''' Method to fill to structure class
    ''' </summary>
    Public Function FillStruct() As BriteVex.STRUCT.TARTTRANSStruct
        Dim locStruct As New BriteVex.STRUCT.TARTTRANSStruct
        locStruct.fldType = Me.fldType
        locStruct.fldStateCd = Me.fldStateCd
        locStruct.fldCode = Me.fldCode
        locStruct.fldShortCode = Me.fldShortCode
        locStruct.fldIntCompCode = Me.fldIntCompCode
        locStruct.fldIsAlter = Me.fldIsAlter
        locStruct.fldDummy10 = Me.fldDummy8
        Return locStruct
    End Function

    ''' <summary>
    ''' Method to fill data from Structure to this class 
    ''' </summary>
    Public Sub FillType(pTARTTRANSStruct As BriteVex.STRUCT.TARTTRANSStruct)
        Me.fldType = pTARTTRANSStruct.fldType
        Me.fldStateCd = pTARTTRANSStruct.fldStateCd
        Me.fldCode = pTARTTRANSStruct.fldCode
        Me.fldShortCode = pTARTTRANSStruct.fldShortCode
        Me.fldIntCompCode = pTARTTRANSStruct.fldIntCompCode
        Me.fldIsAlter = pTARTTRANSStruct.fldIsAlter
        Me.fldDummy8 = pTARTTRANSStruct.fldDummy10
    End Sub
    Public Sub FillStructThrift(ByRef pTARTTRANSStruct As Object)
        pTARTTRANSStruct.fldType = Me.fldType
        pTARTTRANSStruct.fldStateCd = Me.fldStateCd
        pTARTTRANSStruct.fldCode = Me.fldCode
        pTARTTRANSStruct.fldShortCode = Me.fldShortCode
        pTARTTRANSStruct.fldIntCompCode = Me.fldIntCompCode
        pTARTTRANSStruct.fldIsAlter = Me.fldIsAlter
        pTARTTRANSStruct.fldFlagSet1 = Me.fldFlagSet1
        pTARTTRANSStruct.fldDummy8 = Me.fldDummy8
    End Sub
    Public Sub FillTypeThrift(pTARTTRANSStruct As Object)
        ' These are late-bound member reads on Object. The argument must expose each member read
        ' here, and a missing one throws MissingMemberException at run time, not at compile time.
        Me.fldType = pTARTTRANSStruct.fldType
        Me.fldStateCd = pTARTTRANSStruct.fldStateCd
        Me.fldCode = pTARTTRANSStruct.fldCode
        Me.fldShortCode = pTARTTRANSStruct.fldShortCode
        Me.fldIntCompCode = pTARTTRANSStruct.fldIntCompCode
        Me.fldIsAlter = pTARTTRANSStruct.fldIsAlter
        Me.fldDummy8 = pTARTTRANSStruct.fldDummy10
    End Sub
End Class

''' <summary>
'''TARTTRANSCollBase
'''</summary>
<Serializable()>
Public Class TARTTRANSCollBase
    Inherits Collection(Of BriteVex.EXT.TARTTransExt)
    ''' <summary>
    ''' Method shallow clone 
    ''' </summary>
    Public Overridable Function ShallowClone() As Collection(Of BriteVex.EXT.TARTTransExt)
        Dim locClone As New BriteVex.EXT.TARTTransCollExt
        For Each obj As BriteVex.EXT.TARTTransExt In Me
            locClone.Add(obj)
        Next
        Return locClone
    End Function

    ''' <summary>
    ''' Method deep clone 
    ''' </summary>
    Public Overridable Function DeepClone() As Collection(Of BriteVex.EXT.TARTTransExt)
        Dim locClone As New BriteVex.EXT.TARTTransCollExt
        ' Each record is copied through its own DeepClone, so the new list holds no reference to
        ' an original record.
        For Each obj As BriteVex.EXT.TARTTransExt In Me
            Dim objClone As New BriteVex.EXT.TARTTransExt
            objClone = obj.DeepClone
            locClone.Add(objClone)
        Next
        Return locClone
    End Function

    ''' <summary>
    ''' Method serialize collection to string 
    ''' </summary>
    Public Function Serialize() As String
        Dim sRet As String = String.Empty
        Dim objSerialStr As String = String.Empty
        For Each obj As BriteVex.EXT.TARTTransExt In Me
            objSerialStr = obj.Serialize()
            sRet += objSerialStr + "|#|"
        Next
        ' An empty collection leaves sRet empty, and "" is returned. Any record contributes at
        ' least its own field separators, so the test only fails when there were no records.
        ' Records are joined with "|#|", which differs from the field separator "|@|".
        If sRet.Length > 3 Then
            sRet = sRet.Remove(sRet.Length - 3)
        End If
        Return sRet
    End Function

    ''' <summary>
    ''' Method deserialize string to new collection
    ''' </summary>
    Public Function Deserialize(ByVal pString As String) As BriteVex.EXT.TARTTransCollExt
        ' Records are appended to this collection and Me is returned, so existing items stay.
        ' An empty pString, as written by Serialize for an empty collection, adds no record.
        If String.IsNullOrEmpty(pString) Then Return Me
        Dim arrTmp() As String = Split(pString, "|#|")
        Dim objTmp As BriteVex.EXT.TARTTransExt
        For Each strMem As String In arrTmp
            objTmp = New BriteVex.EXT.TARTTransExt
            objTmp.Deserialize(strMem)
            Me.Add(objTmp)
        Next
        Return Me
    End Function

End Class
''' <summary>
'''TARTTRANSCollObsBase
'''</summary>
<Serializable()>
Public Class TARTTRANSCollObsBase
    Inherits ObservableCollection(Of BriteVex.EXT.TARTTransExt)
    ''' <summary>
    ''' Method shallow clone 
    ''' </summary>
    Public Overridable Function ShallowClone() As ObservableCollection(Of BriteVex.EXT.TARTTransExt)
        Dim locClone As New BriteVex.EXT.TARTTransCollobsExt
        For Each obj As BriteVex.EXT.TARTTransExt In Me
            locClone.Add(obj)
        Next
        Return locClone
    End Function

    ''' <summary>
    ''' Method deep clone 
    ''' </summary>
    Public Overridable Function DeepClone() As ObservableCollection(Of BriteVex.EXT.TARTTransExt)
        Dim locClone As New BriteVex.EXT.TARTTransCollobsExt
        For Each obj As BriteVex.EXT.TARTTransExt In Me
            Dim objClone As New BriteVex.EXT.TARTTransExt
            objClone = obj.DeepClone
            locClone.Add(objClone)
        Next
        Return locClone
    End Function

    ''' <summary>
    ''' Method serialize collection to string 
    ''' </summary>
    Public Function Serialize() As String
        Dim sRet As String = String.Empty
        Dim objSerialStr As String = String.Empty
        For Each obj As BriteVex.EXT.TARTTransExt In Me
            objSerialStr = obj.Serialize()
            sRet += objSerialStr + "|#|"
        Next
        If sRet.Length > 3 Then
            sRet = sRet.Remove(sRet.Length - 3)
        End If
        Return sRet
    End Function

    ''' <summary>
    ''' Method deserialize string to new collection
    ''' </summary>
    Public Function Deserialize(ByVal pString As String) As BriteVex.EXT.TARTTransCollobsExt
        ' Same rule as TARTTRANSCollBase.Deserialize: items are appended to Me, and an empty
        ' pString adds no record.
        If String.IsNullOrEmpty(pString) Then Return Me
        Dim arrTmp() As String = Split(pString, "|#|")
        Dim objTmp As BriteVex.EXT.TARTTransExt
        For Each strMem As String In arrTmp
            objTmp = New BriteVex.EXT.TARTTransExt
            objTmp.Deserialize(strMem)
            Me.Add(objTmp)
        Next
        Return Me
    End Function

End Class

''' <summary>
'''TARTVALDHBase
'''</summary>
<Serializable()>
Public Class TARTVALDHBase
    Inherits GLBTypeBase

    ''' <summary>
    ''' Same setter pattern as TARTTRANSBase. The serialized field order is SectionGuid,
    ''' BrandShortCode, VersionNr, LastActionId, Dummy_20.
    ''' </summary>
    Private pvSectionGuid As System.Guid
    ''' <summary>
    ''' section del area_dr guid
    ''' Used in columns TARTVALDH.TVDH_SECTION_GUID
    ''' </summary>
    Public Overridable Property fldSectionGuid() As System.Guid
        Get
            Return pvSectionGuid
        End Get
        Set(ByVal value As System.Guid)
            pvSectionGuid = value
            NotifyPropertyChanged("fldSectionGuid")
        End Set
    End Property
    Private pvBrandShortCode As String
    ''' <summary>
    ''' qui inseriamo l&apos;id dei dettagli che non abbiamo
    ''' incluso nel tvdh_section_guid
    ''' Used in columns TARTVALDH.TVDH_BRAND_SHORT_CODE
    ''' </summary>
    Public Overridable Property fldBrandShortCode() As String
        Get
            Return pvBrandShortCode
        End Get
        Set(ByVal value As String)
            pvBrandShortCode = value
            NotifyPropertyChanged("fldBrandShortCode")
        End Set
    End Property
    Private pvVersionNr As Integer
    ''' <summary>
    ''' version
    ''' Used in columns TARTVALDH.TVDH_VERSION_NR
    ''' </summary>
    Public Overridable Property fldVersionNr() As Integer
        Get
            Return pvVersionNr
        End Get
        Set(ByVal value As Integer)
            pvVersionNr = value
            NotifyPropertyChanged("fldVersionNr")
        End Set
    End Property
    Private pvLastActionId As Long
    ''' <summary>
    ''' OFF - Used in columns TARTVALDH.TVDH_LAST_ACTION_ID
    ''' </summary>
    Public Overridable Property fldLastActionId() As Long
        Get
            Return pvLastActionId
        End Get
        Set(ByVal value As Long)
            pvLastActionId = value
            NotifyPropertyChanged("fldLastActionId")
        End Set
    End Property
    Private pvDummy_20 As String
    ''' <summary>
    ''' Dummy_20 Used in columns TARTVALDH.TVDH_DUMMY_20
    ''' </summary>
    Public Overridable Property fldDummy_20() As String
        Get
            Return pvDummy_20
        End Get
        Set(ByVal value As String)
            pvDummy_20 = value
            NotifyPropertyChanged("fldDummy_20")
        End Set
    End Property

    Public Overrides Sub Clear()
        fldSectionGuid = New System.Guid
        fldBrandShortCode = String.Empty
        fldVersionNr = 0
        fldLastActionId = 0
        fldDummy_20 = String.Empty
    End Sub

    ''' <summary>
    ''' Shallow cloning an instance, just memberwise copy only
    ''' </summary>
    Public Overridable Function ShallowClone() As BriteVex.EXT.TARTVALDHExt
        ' The cast succeeds only when Me is a TARTVALDHExt or derives from it; otherwise it throws
        ' InvalidCastException.
        Return CType(MemberwiseClone(), BriteVex.EXT.TARTVALDHExt)
    End Function

    ''' <summary>
    ''' Deep clone an instance 
    ''' </summary>
    Public Overridable Function DeepClone() As BriteVex.EXT.TARTVALDHExt
        Dim locClone As New BriteVex.EXT.TARTVALDHExt
        locClone.fldSectionGuid = Me.fldSectionGuid
        locClone.fldBrandShortCode = Me.fldBrandShortCode
        locClone.fldVersionNr = Me.fldVersionNr
        locClone.fldLastActionId = Me.fldLastActionId
        locClone.fldDummy_20 = Me.fldDummy_20
        Return locClone
    End Function

    ''' <summary>
    ''' Method serialize the instance to string 
    ''' </summary>
    Public Overridable Function Serialize() As String
        Dim sRet As String = String.Empty
        ' The Guid is written in its default hyphenated form. A record with version 3, action 42
        ' and empty strings gives "<guid>|@||@|3|@|42|@|".
        sRet += Me.fldSectionGuid.ToString + "|@|"
        sRet += Me.fldBrandShortCode + "|@|"
        sRet += Me.fldVersionNr.ToString + "|@|"
        sRet += Me.fldLastActionId.ToString + "|@|"
        sRet += Me.fldDummy_20 + "|@|"
        sRet = sRet.Remove(sRet.Length - 3)
        Return sRet
    End Function

    ''' <summary>
    ''' Method deserialize string to this instance 
    ''' </summary>
    Public Overridable Function Deserialize(ByVal pString As String) As BriteVex.EXT.TARTVALDHExt
        Dim aryTmp() As String = Split(pString, "|@|")
        ' New Guid(string) accepts the default format written by Serialize; any other text throws
        ' FormatException. Fewer than five pieces throws IndexOutOfRangeException.
        Me.fldSectionGuid = New System.Guid(aryTmp(0))
        Me.fldBrandShortCode = aryTmp(1)
        ' The conversion is implicit: non-numeric text throws InvalidCastException, and values
        ' outside the Integer range throw OverflowException. fldLastActionId below is bounded by
        ' the Long range.
        Me.fldVersionNr = aryTmp(2)
        Me.fldLastActionId = aryTmp(3)
        Me.fldDummy_20 = aryTmp(4)
        Return Me
    End Function

    ''' <summary>
    ''' Method to fill to structure class
    ''' </summary>
    Public Function FillStruct() As BriteVex.STRUCT.TARTVALDHStruct
        Dim locStruct As New BriteVex.STRUCT.TARTVALDHStruct
        locStruct.fldSectionGuid = Me.fldSectionGuid
        locStruct.fldBrandShortCode = Me.fldBrandShortCode
        locStruct.fldVersionNr = Me.fldVersionNr
        locStruct.fldLastActionId = Me.fldLastActionId
        locStruct.fldDummy_20 = Me.fldDummy_20
        Return locStruct
    End Function

    ''' <summary>
    ''' Method to fill data from Structure to this class 
    ''' </summary>
    Public Sub FillType(pTARTVALDHStruct As BriteVex.STRUCT.TARTVALDHStruct)
        Me.fldSectionGuid = pTARTVALDHStruct.fldSectionGuid
        Me.fldBrandShortCode = pTARTVALDHStruct.fldBrandShortCode
        Me.fldVersionNr = pTARTVALDHStruct.fldVersionNr
        Me.fldLastActionId = pTARTVALDHStruct.fldLastActionId
        Me.fldDummy_20 = pTARTVALDHStruct.fldDummy_20
    End Sub
    Public Sub FillStructThrift(ByRef pTARTVALDHStruct As Object)
        pTARTVALDHStruct.fldSectionGuid = Me.fldSectionGuid
        pTARTVALDHStruct.fldBrandShortCode = Me.fldBrandShortCode
        pTARTVALDHStruct.fldVersionNr = Me.fldVersionNr
        pTARTVALDHStruct.fldLastActionId = Me.fldLastActionId
        pTARTVALDHStruct.fldDummy_20 = Me.fldDummy_20
    End Sub
    Public Sub FillTypeThrift(pTARTVALDHStruct As Object)
        ' These are late-bound reads. The argument must expose each of the five members, and a
        ' missing one fails only at run time.
        Me.fldSectionGuid = pTARTVALDHStruct.fldSectionGuid
        Me.fldBrandShortCode = pTARTVALDHStruct.fldBrandShortCode
        Me.fldVersionNr = pTARTVALDHStruct.fldVersionNr
        Me.fldLastActionId = pTARTVALDHStruct.fldLastActionId
        Me.fldDummy_20 = pTARTVALDHStruct.fldDummy_20
    End Sub
End Class

''' <summary>
'''TARTVALDHCollBase
'''</summary>
<Serializable()>
Public Class TARTVALDHCollBase
    Inherits Collection(Of BriteVex.EXT.TARTVALDHExt)
    ''' <summary>
    ''' Method shallow clone 
    ''' </summary>
    Public Overridable Function ShallowClone() As Collection(Of BriteVex.EXT.TARTVALDHExt)
        Dim locClone As New BriteVex.EXT.TARTVALDHCollExt
        For Each obj As BriteVex.EXT.TARTVALDHExt In Me
            locClone.Add(obj)
        Next
        Return locClone
    End Function

    ''' <summary>
    ''' Method deep clone 
    ''' </summary>
    Public Overridable Function DeepClone() As Collection(Of BriteVex.EXT.TARTVALDHExt)
        Dim locClone As New BriteVex.EXT.TARTVALDHCollExt
        For Each obj As BriteVex.EXT.TARTVALDHExt In Me
            Dim objClone As New BriteVex.EXT.TARTVALDHExt
            objClone = obj.DeepClone
            locClone.Add(objClone)
        Next
        Return locClone
    End Function

    ''' <summary>
    ''' Method serialize collection to string 
    ''' </summary>
    Public Function Serialize() As String
        Dim sRet As String = String.Empty
        Dim objSerialStr As String = String.Empty
        For Each obj As BriteVex.EXT.TARTVALDHExt In Me
            objSerialStr = obj.Serialize()
            sRet += objSerialStr + "|#|"
        Next
        If sRet.Length > 3 Then
            sRet = sRet.Remove(sRet.Length - 3)
        End If
        Return sRet
    End Function

    ''' <summary>
    ''' Method deserialize string to new collection
    ''' </summary>
    Public Function Deserialize(ByVal pString As String) As BriteVex.EXT.TARTVALDHCollExt
        ' Same rule as TARTTRANSCollBase.Deserialize: items are appended to Me, and an empty
        ' pString adds no record.
        If String.IsNullOrEmpty(pString) Then Return Me
        Dim arrTmp() As String = Split(pString, "|#|")
        Dim objTmp As BriteVex.EXT.TARTVALDHExt
        For Each strMem As String In arrTmp
            objTmp = New BriteVex.EXT.TARTVALDHExt
            objTmp.Deserialize(strMem)
            Me.Add(objTmp)
        Next
        Return Me
    End Function

End Class
''' <summary>
'''TARTVALDHCollObsBase
'''</summary>
<Serializable()>
Public Class TARTVALDHCollObsBase
    Inherits ObservableCollection(Of BriteVex.EXT.TARTVALDHExt)
    ''' <summary>
    ''' Method shallow clone 
    ''' </summary>
    Public Overridable Function ShallowClone() As ObservableCollection(Of BriteVex.EXT.TARTVALDHExt)
        Dim locClone As New BriteVex.EXT.TARTVALDHCollObsExt
        For Each obj As BriteVex.EXT.TARTVALDHExt In Me
            locClone.Add(obj)
        Next
        Return locClone
    End Function

    ''' <summary>
    ''' Method deep clone 
    ''' </summary>
    Public Overridable Function DeepClone() As ObservableCollection(Of BriteVex.EXT.TARTVALDHExt)
        Dim locClone As New BriteVex.EXT.TARTVALDHCollObsExt
        For Each obj As BriteVex.EXT.TARTVALDHExt In Me
            Dim objClone As New BriteVex.EXT.TARTVALDHExt
            objClone = obj.DeepClone
            locClone.Add(objClone)
        Next
        Return locClone
    End Function

    ''' <summary>
    ''' Method serialize collection to string 
    ''' </summary>
    Public Function Serialize() As String
        Dim sRet As String = String.Empty
        Dim objSerialStr As String = String.Empty
        For Each obj As BriteVex.EXT.TARTVALDHExt In Me
            objSerialStr = obj.Serialize()
            sRet += objSerialStr + "|#|"
        Next
        If sRet.Length > 3 Then
            sRet = sRet.Remove(sRet.Length - 3)
        End If
        Return sRet
    End Function

    ''' <summary>
    ''' Method deserialize string to new collection
    ''' </summary>
    Public Function Deserialize(ByVal pString As String) As BriteVex.EXT.TARTVALDHCollObsExt
        ' Same rule as TARTTRANSCollBase.Deserialize: items are appended to Me, and an empty
        ' pString adds no record.
        If String.IsNullOrEmpty(pString) Then Return Me
        Dim arrTmp() As String = Split(pString, "|#|")
        Dim objTmp As BriteVex.EXT.TARTVALDHExt
        For Each strMem As String In arrTmp
            objTmp = New BriteVex.EXT.TARTVALDHExt
            objTmp.Deserialize(strMem)
            Me.Add(objTmp)
        Next
        Return Me
    End Function

End Class

    '''*END_GEN_SECTION*! DO NOT DELETE THE LINE SO NO MANUAL EDIT AFTER THE SECTION
End Namespace
