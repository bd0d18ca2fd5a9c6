Imports BrinoDex.EXT
Imports BrinoDex.STRUCT
Imports WellaVan
Imports System.Collections.ObjectModel
Namespace BASE
''' <summary>
''' Class: TORDWEBHKBase
''' </summary>
<Serializable()>
Public Class TORDWEBHKBase

    Inherits GLBTypeBase

#Region "Fields"
    Private pvCategoryId As Long
    Private pvOrderId As Long
    Private pvExternalSupplierCd As String
    Private pvExternalOrderId As String
    Private pvTBL_ORDSTATE As Long
    Private pvWebHook As String
    Private pvDummy89 As String

#End Region

#Region "Properties"
    ''' <summary>
    ''' Type, Field Name: fldCategoryId , Caption: CategoryId
    ''' </summary>
    ''' <value>CategoryId</value>
    ''' <returns>CategoryId</returns>
    Public Overridable Property fldCategoryId() As Long
        Get
            Return pvCategoryId
        End Get
        Set(ByVal value As Long)
            pvCategoryId = value
            NotifyPropertyChanged("fldCategoryId")
        End Set
    End Property
    ''' <summary>
    ''' Type, Field Name: fldOrderId , Caption: OrderId
    ''' </summary>
    ''' <value>OrderId</value>
    ''' <returns>OrderId</returns>
    Public Overridable Property fldOrderId() As Long
        Get
            Return pvOrderId
        End Get
        Set(ByVal value As Long)
            pvOrderId = value
            NotifyPropertyChanged("fldOrderId")
        End Set
    End Property
    ''' <summary>
    ''' Type, Field Name: fldExternalSupplierCd , Caption: ExternalSupplierCd
    ''' </summary>
    ''' <value>ExternalSupplierCd</value>
    ''' <returns>ExternalSupplierCd</returns>
    Public Overridable Property fldExternalSupplierCd() As String
        Get
            Return pvExternalSupplierCd
        End Get
        Set(ByVal value As String)
            pvExternalSupplierCd = value
            NotifyPropertyChanged("fldExternalSupplierCd")
        End Set
    End Property
    ''' <summary>
    ''' Type, Field Name: fldExternalOrderId , Caption: ExternalOrderId
    ''' </summary>
    ''' <value>ExternalOrderId</value>
    ''' <returns>ExternalOrderId</returns>
    Public Overridable Property fldExternalOrderId() As String
        Get
            Return pvExternalOrderId
        End Get
        Set(ByVal value As String)
            pvExternalOrderId = value
            NotifyPropertyChanged("fldExternalOrderId")
        End Set
    End Property
    ''' <summary>
    ''' Type, Field Name: fldTBL_ORDSTATE , Caption: TBL_ORDSTATE
    ''' </summary>
    ''' <value>TBL_ORDSTATE</value>
    ''' <returns>TBL_ORDSTATE</returns>
    Public Overridable Property fldTBL_ORDSTATE() As Long
        Get
            Return pvTBL_ORDSTATE
        End Get
        Set(ByVal value As Long)
            pvTBL_ORDSTATE = value
            NotifyPropertyChanged("fldTBL_ORDSTATE")
        End Set
    End Property
    ''' <summary>
    ''' Type, Field Name: fldWebHook , Caption: WebHook
    ''' </summary>
    ''' <value>WebHook</value>
    ''' <returns>WebHook</returns>
    Public Overridable Property fldWebHook() As String
        Get
            Return pvWebHook
        End Get
        Set(ByVal value As String)
            pvWebHook = value
            NotifyPropertyChanged("fldWebHook")
        End Set
    End Property
    ''' <summary>
    ''' Type, Field Name: fldDummy89 , Caption: Dummy89
    ''' </summary>
    ''' <value>Dummy89</value>
    ''' <returns>Dummy89</returns>
    Public Overridable Property fldDummy89() As String
        Get
            Return pvDummy89
        End Get
        Set(ByVal value As String)
            pvDummy89 = value
            NotifyPropertyChanged("fldDummy89")
        End Set
    End Property

#End Region

    ''' <summary>
    ''' Initialize all the fields of the class
    ''' </summary>
    Public Overrides Sub Clear()
        'Control Properties
        fldCategoryId = 0
        fldOrderId = 0
        fldExternalSupplierCd = String.Empty
        fldExternalOrderId = String.Empty
        fldTBL_ORDSTATE = 0
        fldWebHook = String.Empty
        fldDummy89 = String.Empty
    End Sub

    ''' <summary>
    ''' Performs a shallow copy of TORDWEBHKBase and returns a TORDWEBHKExt
    ''' </summary>
    Public Overridable Function ShallowClone() As TORDWEBHKExt
        ' MemberwiseClone keeps the runtime type, so the cast succeeds only when this instance is
        ' a TORDWEBHKExt or derived from it.
        Return CType(MyBase.MemberwiseClone(), TORDWEBHKExt)
    End Function

    ''' <summary>
    ''' Performs a deep copy of TORDWEBHKBase and returns a TORDWEBHKExt
    ''' </summary>
    Public Overridable Function DeepClone() As TORDWEBHKExt
        ' Each value is copied through its setter, so the copy raises its own PropertyChanged
        ' events. Strings and Longs leave it independent of the source.
        Dim tmpObj As New TORDWEBHKExt
        tmpObj.fldCategoryId = Me.fldCategoryId
        tmpObj.fldOrderId = Me.fldOrderId
        tmpObj.fldExternalSupplierCd = Me.fldExternalSupplierCd
        tmpObj.fldExternalOrderId = Me.fldExternalOrderId
        tmpObj.fldTBL_ORDSTATE = Me.fldTBL_ORDSTATE
        tmpObj.fldWebHook = Me.fldWebHook
        tmpObj.fldDummy89 = Me.fldDummy89
        Return tmpObj
    End Function

    ''' <summary>
    ''' Return TORDWEBHK with fields separated by (|@|)
    ''' </summary>
    Public Overridable Function Serialize() As String
        ' The field order is the text format and must match the indexes in Deserialize. Seven
        ' fields give six "|@|" separators after trimming.
        Dim result = String.Empty
        result &= fldCategoryId.ToString & "|@|"
        result &= fldOrderId.ToString & "|@|"
        ' A string field that is Nothing is written as empty text.
        result &= fldExternalSupplierCd & "|@|"
        result &= fldExternalOrderId & "|@|"
        result &= fldTBL_ORDSTATE.ToString & "|@|"
        result &= fldWebHook & "|@|"
        result &= fldDummy89 & "|@|"
        'Remove last Delimiter
        result = result.Remove(result.Length - 3)
        'Return TORDWEBHK
        Serialize = result
    End Function
    ''' <summary>
    ''' Recibe un String con |@| y llena el objeto con esos datos
    ''' String con este formato 
    ''' pString = fld1|@|fld2|@|fld3|@|fld4|@|...
    ''' </summary>
    ''' <param name="pString">pString = fld1|@|fld2|@|fld3|@|fld4|@|...</param>
    Public Overridable Function Deserialize(ByVal pString As String) As TORDWEBHKExt
        'Split string (get properties)
        Dim propertiesData As String()
        ' Values must not contain "|@|" or "|#|". Fewer than 7 parts throws
        ' IndexOutOfRangeException, and extra parts are ignored.
        propertiesData = Split(pString, "|@|")

        'Fill all the properties
        fldCategoryId = propertiesData(0)
        ' The Long fields convert implicitly from text and throw InvalidCastException on text that
        ' does not parse, such as an empty part.
        fldOrderId = propertiesData(1)
        fldExternalSupplierCd = propertiesData(2)
        fldExternalOrderId = propertiesData(3)
        fldTBL_ORDSTATE = propertiesData(4)
        fldWebHook = propertiesData(5)
        fldDummy89 = propertiesData(6)
        ' This cast needs the instance to be a TORDWEBHKExt.
        Return CType(Me, TORDWEBHKExt)

    End Function

    ''' <summary>
    ''' This copies all seven fields into a new TORDWEBHKStruct and leaves this object unchanged.
    ''' </summary>
    Public Function FillStruct() As TORDWEBHKStruct
        'Create TORDWEBHKStruct
        Dim tmpStruct As TORDWEBHKStruct
        tmpStruct = New TORDWEBHKStruct
        'Fill all the properties
        tmpStruct.fldCategoryId = Me.fldCategoryId
        tmpStruct.fldOrderId = Me.fldOrderId
        tmpStruct.fldExternalSupplierCd = Me.fldExternalSupplierCd
        tmpStruct.fldExternalOrderId = Me.fldExternalOrderId
        tmpStruct.fldTBL_ORDSTATE = Me.fldTBL_ORDSTATE
        tmpStruct.fldWebHook = Me.fldWebHook
        tmpStruct.fldDummy89 = Me.fldDummy89
        'Return the struct
        Return tmpStruct
    End Function

    ''' <summary>
    ''' This overwrites all seven fields from the struct. Each setter raises PropertyChanged.
    ''' </summary>
    Public Sub FillType(ByVal pTORDWEBHKStruct As TORDWEBHKStruct)
        Me.fldCategoryId = pTORDWEBHKStruct.fldCategoryId
        Me.fldOrderId = pTORDWEBHKStruct.fldOrderId
        Me.fldExternalSupplierCd = pTORDWEBHKStruct.fldExternalSupplierCd
        Me.fldExternalOrderId = pTORDWEBHKStruct.fldExternalOrderId
        Me.fldTBL_ORDSTATE = pTORDWEBHKStruct.fldTBL_ORDSTATE
        Me.fldWebHook = pTORDWEBHKStruct.fldWebHook
        Me.fldDummy89 = pTORDWEBHKStruct.fldDummy89
    End Sub

    Public Sub FillStructThrift(ByRef pTORDWEBHKStruct As Object)
        pTORDWEBHKStruct.fldCategoryId = Me.fldCategoryId
        pTORDWEBHKStruct.fldOrderId = Me.fldOrderId
        pTORDWEBHKStruct.fldExternalSupplierCd = Me.fldExternalSupplierCd
        pTORDWEBHKStruct.fldExternalOrderId = Me.fldExternalOrderId
        pTORDWEBHKStruct.fldTBL_ORDSTATE = Me.fldTBL_ORDSTATE
        pTORDWEBHKStruct.fldWebHook = Me.fldWebHook
        pTORDWEBHKStruct.fldDummy89 = Me.fldDummy89
    End Sub

    ''' <summary>
    ''' The parameter is late-bound, so the object must expose all seven fld members, or a
    ''' MissingMemberException is thrown.
    ''' </summary>
    Public Sub FillTypeThrift(ByVal pTORDWEBHKStruct As Object)
        Me.fldCategoryId = pTORDWEBHKStruct.fldCategoryId
        Me.fldOrderId = pTORDWEBHKStruct.fldOrderId
        Me.fldExternalSupplierCd = pTORDWEBHKStruct.fldExternalSupplierCd
        Me.fldExternalOrderId = pTORDWEBHKStruct.fldExternalOrderId
        Me.fldTBL_ORDSTATE = pTORDWEBHKStruct.fldTBL_ORDSTATE
        Me.fldWebHook = pTORDWEBHKStruct.fldWebHook
        Me.fldDummy89 = pTORDWEBHKStruct.fldDummy89
    End Sub


End Class

<Serializable()>
Public Class TORDWEBHKCollBase
    Inherits Collection(Of TORDWEBHKExt)

    ''' <summary>
    ''' Performs a shallow copy of TORDWEBHKCollBase and returns a TORDWEBHKCollExt
    ''' </summary>
    Public Overridable Function ShallowClone() As Collection(Of TORDWEBHKExt)
        Dim tmpColl As New TORDWEBHKCollExt
        For Each tmp As TORDWEBHKExt In Me
            tmpColl.Add(tmp)
        Next
        Return tmpColl
    End Function

    ''' <summary>
    ''' Performs a deep copy of TORDWEBHKCollBase and returns a TORDWEBHKCollExt
    ''' </summary>
    Public Overridable Function DeepClone() As Collection(Of TORDWEBHKExt)
        ' Each record is copied with its own DeepClone into a new TORDWEBHKCollExt.
        Dim tmpColl As New TORDWEBHKCollExt
        Dim tmpExt As TORDWEBHKExt
        For Each tmp As TORDWEBHKExt In Me
            tmpExt = New TORDWEBHKExt
            tmpExt = tmp.DeepClone
            tmpColl.Add(tmpExt)
        Next
        Return tmpColl
    End Function

    ''' <summary>
    ''' Return TORDWEBHK collection serialized
    ''' </summary>
    Public Function Serialize() As String
        ' Records are joined with "|#|". Only an empty collection skips the trim, because each
        ' record adds six separators.
        Dim tmpStr As String = String.Empty
        Dim tmpStrResult As String = String.Empty
        For Each tord As TORDWEBHKExt In Me
            tmpStr = tord.Serialize()
            tmpStrResult &= tmpStr & "|#|"
        Next
        If tmpStrResult.Length > 3 Then
            tmpStrResult = tmpStrResult.Remove(tmpStrResult.Length - 3) 'Remove last Delimiter
        End If
        Serialize = tmpStrResult
    End Function
    ''' <summary>
    ''' Receive a string of TORDWEBHK objects with fields separated by {|@|}
    ''' and objects separated by one {|#|}
    ''' {fld1|@|fld2|@|fld3|@|fld4|@|...|#|fld1|@|fld2|@|fld3|@|fld4|@|...|#|}
    ''' </summary>
    ''' <param name="pString">(fld1|@|fld2|@|fld3|@|fld4|@|...|#| fld1|@|fld2|@|fld3|@|fld4|@|...)</param>
    Public Function Deserialize(pString As String) As TORDWEBHKCollExt
        ' An empty string, as Serialize gives for an empty collection, adds no record.
        If String.IsNullOrEmpty(pString) Then Return Me
        Dim arrayString As String()
        'Split by {|#|}
        arrayString = Split(pString, "|#|")
        'Split by {|@|}
        Dim tORDWEBHKExt As TORDWEBHKExt
        ' Records are appended to the existing items. Call Clear first for a fresh list.
        For Each obj As String In arrayString
            tORDWEBHKExt = New TORDWEBHKExt
            tORDWEBHKExt.Deserialize(obj)
            Me.Add(tORDWEBHKExt)
        Next
        ' This cast needs the instance to be a TORDWEBHKCollExt.
        Return CType(Me, TORDWEBHKCollExt)
    End Function

End Class

<Serializable()>
Public Class TORDWEBHKCollObsBase
    Inherits ObservableCollection(Of TORDWEBHKExt)

    ''' <summary>
    ''' Performs a shallow copy of TORDWEBHKCollObsBase
    ''' </summary>
    Public Overridable Function ShallowClone() As ObservableCollection(Of TORDWEBHKExt)
        Dim tmpColl As New TORDWEBHKCollObsExt
        For Each tmp As TORDWEBHKExt In Me
            tmpColl.Add(tmp)
        Next
        Return tmpColl
    End Function

    ''' <summary>
    ''' Performs a deep copy of TORDWEBHKCollObsBase and returns a TORDWEBHKCollObsExt
    ''' </summary>
    Public Overridable Function DeepClone() As ObservableCollection(Of TORDWEBHKExt)
        ' The records are deep-copied into a new TORDWEBHKCollObsExt.
        Dim tmpColl As New TORDWEBHKCollObsExt
        Dim tmpExt As TORDWEBHKExt
        For Each tmp As TORDWEBHKExt In Me
            tmpExt = New TORDWEBHKExt
            tmpExt = tmp.DeepClone
            tmpColl.Add(tmpExt)
        Next
        Return tmpColl
    End Function

    ''' <summary>
    ''' Return TORDWEBHK collection serialized
    ''' </summary>
    Public Function Serialize() As String
        ' This uses the same joining as TORDWEBHKCollBase, and an empty collection gives an empty
        ' string.
        Dim tmpStr As String = String.Empty
        Dim tmpStrResult As String = String.Empty
        For Each tord As TORDWEBHKExt In Me
            tmpStr = tord.Serialize()
            tmpStrResult &= tmpStr & "|#|"
        Next
        If tmpStrResult.Length > 3 Then
            tmpStrResult = tmpStrResult.Remove(tmpStrResult.Length - 3) 'Remove last Delimiter
        End If
        Serialize = tmpStrResult
    End Function
    ''' <summary>
    ''' Receive a string of TORDWEBHK objects with fields separated by {|@|}
    ''' and objects separated by one {|#|}
    ''' {fld1|@|fld2|@|fld3|@|fld4|@|...|#|fld1|@|fld2|@|fld3|@|fld4|@|...|#|}
    ''' </summary>
    ''' <param name="pString">(fld1|@|fld2|@|fld3|@|fld4|@|...|#| fld1|@|fld2|@|fld3|@|fld4|@|...)</param>
    Public Function Deserialize(pString As String) As TORDWEBHKCollObsExt
        ' An empty string, as Serialize gives for an empty collection, adds no record.
        If String.IsNullOrEmpty(pString) Then Return Me
        Dim arrayString As String()
        'Split by {|#|}
        arrayString = Split(pString, "|#|")
        'Split by {|@|}
        Dim tORDWEBHKExt As TORDWEBHKExt
        ' Records are appended without clearing, and each Add raises CollectionChanged.
        For Each obj As String In arrayString
            tORDWEBHKExt = New TORDWEBHKExt
            tORDWEBHKExt.Deserialize(obj)
            Me.Add(tORDWEBHKExt)
        Next
        ' This cast needs the instance to be a TORDWEBHKCollObsExt.
        Return CType(Me, TORDWEBHKCollObsExt)
    End Function

End Class
End Namespace
