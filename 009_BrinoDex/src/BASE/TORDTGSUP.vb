Imports WellaVan
Imports BrinoDex.EXT
Imports System.Collections.ObjectModel
Namespace BASE
''' <summary>
''' Class: TORDTGSUPBase
''' </summary>
<Serializable()>
Public Class TORDTGSUPBase

    Inherits GLBTypeBase

#Region "Fields"
    Private pvBrand As String
    Private pvPointerTable As String
    Private pvPointerCd As String
    Private pvPointerId As Long
    Private pvTarget As Decimal
    Private pvFirstDay As Date
    Private pvLastDay As Date
    Private pvState As Short
    Private pvOrigLastDay As Date
    Private pvCurrencyCd As String
    Private pvSupplierGroupId As Long
    Private pvDummy85 As String

#End Region

#Region "Properties"
    ''' <summary>
    ''' Type, Field Name: fldBrand , Caption: Brand
    ''' </summary>
    ''' <value>Brand</value>
    ''' <returns>Brand</returns>
    Public Overridable Property fldBrand() As String
        Get
            Return pvBrand
        End Get
        Set(ByVal value As String)
            pvBrand = value
            NotifyPropertyChanged("fldBrand")
        End Set
    End Property
    ''' <summary>
    ''' Type, Field Name: fldPointerTable , Caption: PointerTable
    ''' </summary>
    ''' <value>PointerTable</value>
    ''' <returns>PointerTable</returns>
    Public Overridable Property fldPointerTable() As String
        Get
            Return pvPointerTable
        End Get
        Set(ByVal value As String)
            pvPointerTable = value
            NotifyPropertyChanged("fldPointerTable")
        End Set
    End Property
    ''' <summary>
    ''' Type, Field Name: fldPointerCd , Caption: PointerCd
    ''' </summary>
    ''' <value>PointerCd</value>
    ''' <returns>PointerCd</returns>
    Public Overridable Property fldPointerCd() As String
        Get
            Return pvPointerCd
        End Get
        Set(ByVal value As String)
            pvPointerCd = value
            NotifyPropertyChanged("fldPointerCd")
        End Set
    End Property
    ''' <summary>
    ''' Type, Field Name: fldPointerId , Caption: PointerId
    ''' </summary>
    ''' <value>PointerId</value>
    ''' <returns>PointerId</returns>
    Public Overridable Property fldPointerId() As Long
        Get
            Return pvPointerId
        End Get
        Set(ByVal value As Long)
            pvPointerId = value
            NotifyPropertyChanged("fldPointerId")
        End Set
    End Property
    ''' <summary>
    ''' Type, Field Name: fldTarget , Caption: Target
    ''' </summary>
    ''' <value>Target</value>
    ''' <returns>Target</returns>
    Public Overridable Property fldTarget() As Decimal
        Get
            Return pvTarget
        End Get
        Set(ByVal value As Decimal)
            pvTarget = value
            NotifyPropertyChanged("fldTarget")
        End Set
    End Property
    ''' <summary>
    ''' Type, Field Name: fldFirstDay , Caption: FirstDay
    ''' </summary>
    ''' <value>FirstDay</value>
    ''' <returns>FirstDay</returns>
    Public Overridable Property fldFirstDay() As Date
        Get
            Return pvFirstDay
        End Get
        Set(ByVal value As Date)
            pvFirstDay = value
            NotifyPropertyChanged("fldFirstDay")
        End Set
    End Property
    ''' <summary>
    ''' Type, Field Name: fldLastDay , Caption: LastDay
    ''' </summary>
    ''' <value>LastDay</value>
    ''' <returns>LastDay</returns>
    Public Overridable Property fldLastDay() As Date
        Get
            Return pvLastDay
        End Get
        Set(ByVal value As Date)
            pvLastDay = value
            NotifyPropertyChanged("fldLastDay")
        End Set
    End Property
    ''' <summary>
    ''' Type, Field Name: fldState , Caption: State
    ''' </summary>
    ''' <value>State</value>
    ''' <returns>State</returns>
    Public Overridable Property fldState() As Short
        Get
            Return pvState
        End Get
        Set(ByVal value As Short)
            pvState = value
            NotifyPropertyChanged("fldState")
        End Set
    End Property
    ''' <summary>
    ''' Type, Field Name: fldOrigLastDay , Caption: OrigLastDay
    ''' </summary>
    ''' <value>OrigLastDay</value>
    ''' <returns>OrigLastDay</returns>
    Public Overridable Property fldOrigLastDay() As Date
        Get
            Return pvOrigLastDay
        End Get
        Set(ByVal value As Date)
            pvOrigLastDay = value
            NotifyPropertyChanged("fldOrigLastDay")
        End Set
    End Property
    ''' <summary>
    ''' Type, Field Name: fldCurrencyCd , Caption: Currency code
    ''' </summary>
    ''' <value>Currency code</value>
    ''' <returns>Currency code</returns>
    Public Overridable Property fldCurrencyCd() As String
        Get
            Return pvCurrencyCd
        End Get
        Set(ByVal value As String)
            pvCurrencyCd = value
            NotifyPropertyChanged("fldCurrencyCd")
        End Set
    End Property
    ''' <summary>
    ''' Type, Field Name: fldSupplierGroupId , Caption: SupplierGroupId
    ''' </summary>
    ''' <value>SupplierGroupId</value>
    ''' <returns>SupplierGroupId</returns>
    Public Overridable Property fldSupplierGroupId() As Long
        Get
            Return pvSupplierGroupId
        End Get
        Set(ByVal value As Long)
            pvSupplierGroupId = value
            NotifyPropertyChanged("fldSupplierGroupId")
        End Set
    End Property
    ''' <summary>
    ''' Type, Field Name: fldDummy85 , Caption: Dummy85
    ''' </summary>
    ''' <value>Dummy85</value>
    ''' <returns>Dummy85</returns>
    Public Overridable Property fldDummy85() As String
        Get
            Return pvDummy85
        End Get
        Set(ByVal value As String)
            pvDummy85 = value
            NotifyPropertyChanged("fldDummy85")
        End Set
    End Property

#End Region

    ''' <summary>
    ''' Initialize all the fields of the class
    ''' </summary>
    Public Overrides Sub Clear()
        'Control Properties
        fldBrand = String.Empty
        fldPointerTable = String.Empty
        fldPointerCd = String.Empty
        fldPointerId = 0
        fldTarget = 0
        fldFirstDay = Date.MinValue
        fldLastDay = Date.MinValue
        fldState = 0
        fldOrigLastDay = Date.MinValue
        fldCurrencyCd = String.Empty
        fldSupplierGroupId = 0
        fldDummy85 = String.Empty
    End Sub

    ''' <summary>
    ''' Performs a shallow copy of TORDTGSUPBase and returns a TORDTGSUPExt
    ''' </summary>
    Public Overridable Function ShallowClone() As TORDTGSUPExt
        ' MemberwiseClone keeps the runtime type, so this cast succeeds only when the instance is
        ' a TORDTGSUPExt or derived from it; otherwise it throws InvalidCastException.
        Return CType(MyBase.MemberwiseClone(), TORDTGSUPExt)
    End Function

    ''' <summary>
    ''' Performs a deep copy of TORDTGSUPBase and returns a TORDTGSUPExt
    ''' </summary>
    Public Overridable Function DeepClone() As TORDTGSUPExt
        ' Each value goes through its setter, so the copy raises its own PropertyChanged events.
        ' All fields are strings or value types, so later edits to either object do not reach the
        ' other.
        Dim tmpObj As New TORDTGSUPExt
        tmpObj.fldBrand = Me.fldBrand
        tmpObj.fldPointerTable = Me.fldPointerTable
        tmpObj.fldPointerCd = Me.fldPointerCd
        tmpObj.fldPointerId = Me.fldPointerId
        tmpObj.fldTarget = Me.fldTarget
        tmpObj.fldFirstDay = Me.fldFirstDay
        tmpObj.fldLastDay = Me.fldLastDay
        tmpObj.fldState = Me.fldState
        tmpObj.fldOrigLastDay = Me.fldOrigLastDay
        tmpObj.fldCurrencyCd = Me.fldCurrencyCd
        tmpObj.fldSupplierGroupId = Me.fldSupplierGroupId
        tmpObj.fldDummy85 = Me.fldDummy85
        Return tmpObj
    End Function

    ''' <summary>
    ''' Return TORDTGSUP with fields separated by (|@|)
    ''' </summary>
    Public Overridable Function Serialize() As String
        ' The field order here is the text format and must match the indexes in Deserialize. With
        ' 12 fields, the result holds 11 "|@|" separators once the trailing one is removed.
        Dim result = String.Empty
        ' A string field that is Nothing is written as empty text.
        result &= fldBrand & "|@|"
        result &= fldPointerTable & "|@|"
        result &= fldPointerCd & "|@|"
        result &= fldPointerId.ToString & "|@|"
        ' Decimal and Date values are written with the current culture's ToString, so the text
        ' reads back correctly only under the same culture settings.
        result &= fldTarget.ToString & "|@|"
        result &= fldFirstDay.ToString & "|@|"
        result &= fldLastDay.ToString & "|@|"
        result &= fldState.ToString & "|@|"
        result &= fldOrigLastDay.ToString & "|@|"
        result &= fldCurrencyCd & "|@|"
        result &= fldSupplierGroupId.ToString & "|@|"
        result &= fldDummy85 & "|@|"
        'Remove last Delimiter
        result = result.Remove(result.Length - 3)
        'Return TORDTGSUP
        Serialize = result
    End Function
    ''' <summary>
    ''' Recibe un String con |@| y llena el objeto con esos datos
    ''' String con este formato 
    ''' pString = fld1|@|fld2|@|fld3|@|fld4|@|...
    ''' </summary>
    ''' <param name="pString">pString = fld1|@|fld2|@|fld3|@|fld4|@|...</param>
    Public Overridable Function Deserialize(ByVal pString As String) As TORDTGSUPExt
        'Split string (get properties)
        Dim propertiesData As String()
        ' Field values must not contain "|@|" or "|#|", or the split shifts every later field.
        ' Fewer than 12 parts throws IndexOutOfRangeException, and extra parts are ignored.
        propertiesData = Split(pString, "|@|")

        'Fill all the properties
        fldBrand = propertiesData(0)
        fldPointerTable = propertiesData(1)
        fldPointerCd = propertiesData(2)
        ' The implicit conversions from String to Long, Decimal, Date and Short throw
        ' InvalidCastException on text that does not parse, such as an empty part.
        fldPointerId = propertiesData(3)
        fldTarget = propertiesData(4)
        fldFirstDay = propertiesData(5)
        fldLastDay = propertiesData(6)
        fldState = propertiesData(7)
        fldOrigLastDay = propertiesData(8)
        fldCurrencyCd = propertiesData(9)
        fldSupplierGroupId = propertiesData(10)
        fldDummy85 = propertiesData(11)
        ' This cast needs the instance to be a TORDTGSUPExt.
        Return CType(Me, TORDTGSUPExt)

    End Function

End Class

<Serializable()>
Public Class TORDTGSUPCollBase
    Inherits Collection(Of TORDTGSUPExt)

    ''' <summary>
    ''' Performs a shallow copy of TORDTGSUPCollBase and returns a TORDTGSUPCollExt
    ''' </summary>
    Public Overridable Function ShallowClone() As Collection(Of TORDTGSUPExt)
        Dim tmpColl As New TORDTGSUPCollExt
        For Each tmp As TORDTGSUPExt In Me
            tmpColl.Add(tmp)
        Next
        Return tmpColl
    End Function

    ''' <summary>
    ''' Performs a deep copy of TORDTGSUPCollBase and returns a TORDTGSUPCollExt
    ''' </summary>
    Public Overridable Function DeepClone() As Collection(Of TORDTGSUPExt)
        ' Each record is copied with its own DeepClone, so edits to the copied records do not
        ' reach the source.
        Dim tmpColl As New TORDTGSUPCollExt
        Dim tmpExt As TORDTGSUPExt
        For Each tmp As TORDTGSUPExt In Me
            tmpExt = New TORDTGSUPExt
            tmpExt = tmp.DeepClone
            tmpColl.Add(tmpExt)
        Next
        Return tmpColl
    End Function

    ''' <summary>
    ''' Return TORDTGSUP collection serialized
    ''' </summary>
    Public Function Serialize() As String
        ' Records are joined with "|#|". Only an empty collection skips the trim, because every
        ' record adds at least 11 separators. For example, records R1 and R2 give "R1|#|R2".
        Dim tmpStr As String = String.Empty
        Dim tmpStrResult As String = String.Empty
        For Each tord As TORDTGSUPExt In Me
            tmpStr = tord.Serialize()
            tmpStrResult &= tmpStr & "|#|"
        Next
        If tmpStrResult.Length > 3 Then
            tmpStrResult = tmpStrResult.Remove(tmpStrResult.Length - 3) 'Remove last Delimiter
        End If
        Serialize = tmpStrResult
    End Function
    ''' <summary>
    ''' Receive a string of TORDTGSUP objects with fields separated by {|@|}
    ''' and objects separated by one {|#|}
    ''' {fld1|@|fld2|@|fld3|@|fld4|@|...|#|fld1|@|fld2|@|fld3|@|fld4|@|...|#|}
    ''' </summary>
    ''' <param name="pString">(fld1|@|fld2|@|fld3|@|fld4|@|...|#| fld1|@|fld2|@|fld3|@|fld4|@|...)</param>
    Public Function Deserialize(pString As String) As TORDTGSUPCollExt
        ' An empty string, as Serialize gives for an empty collection, adds no record.
        If String.IsNullOrEmpty(pString) Then Return Me
        Dim arrayString As String()
        'Split by {|#|}
        arrayString = Split(pString, "|#|")
        'Split by {|@|}
        Dim tORDTGSUPExt As TORDTGSUPExt
        ' Records are appended to the existing items. Call Clear first to load a fresh list.
        For Each obj As String In arrayString
            tORDTGSUPExt = New TORDTGSUPExt
            tORDTGSUPExt.Deserialize(obj)
            Me.Add(tORDTGSUPExt)
        Next
        ' This cast needs the instance to be a TORDTGSUPCollExt.
        Return CType(Me, TORDTGSUPCollExt)
    End Function

End Class

<Serializable()>
Public Class TORDTGSUPCollObsBase
    Inherits ObservableCollection(Of TORDTGSUPExt)

    ''' <summary>
    ''' Performs a shallow copy of TORDTGSUPCollObsBase
    ''' </summary>
    Public Overridable Function ShallowClone() As ObservableCollection(Of TORDTGSUPExt)
        Dim tmpColl As New TORDTGSUPCollObsExt
        For Each tmp As TORDTGSUPExt In Me
            tmpColl.Add(tmp)
        Next
        Return tmpColl
    End Function

    ''' <summary>
    ''' Performs a deep copy of TORDTGSUPCollObsBase and returns a TORDTGSUPCollObsExt
    ''' </summary>
    Public Overridable Function DeepClone() As ObservableCollection(Of TORDTGSUPExt)
        ' The records are deep-copied into a new TORDTGSUPCollObsExt.
        Dim tmpColl As New TORDTGSUPCollObsExt
        Dim tmpExt As TORDTGSUPExt
        For Each tmp As TORDTGSUPExt In Me
            tmpExt = New TORDTGSUPExt
            tmpExt = tmp.DeepClone
            tmpColl.Add(tmpExt)
        Next
        Return tmpColl
    End Function

    ''' <summary>
    ''' Return TORDTGSUP collection serialized
    ''' </summary>
    Public Function Serialize() As String
        ' This uses the same "|#|" joining as TORDTGSUPCollBase, and an empty collection gives an
        ' empty string.
        Dim tmpStr As String = String.Empty
        Dim tmpStrResult As String = String.Empty
        For Each tord As TORDTGSUPExt In Me
            tmpStr = tord.Serialize()
            tmpStrResult &= tmpStr & "|#|"
        Next
        If tmpStrResult.Length > 3 Then
            tmpStrResult = tmpStrResult.Remove(tmpStrResult.Length - 3) 'Remove last Delimiter
        End If
        Serialize = tmpStrResult
    End Function
    ''' <summary>
    ''' Receive a string of TORDTGSUP objects with fields separated by {|@|}
    ''' and objects separated by one {|#|}
    ''' {fld1|@|fld2|@|fld3|@|fld4|@|...|#|fld1|@|fld2|@|fld3|@|fld4|@|...|#|}
    ''' </summary>
    ''' <param name="pString">(fld1|@|fld2|@|fld3|@|fld4|@|...|#| fld1|@|fld2|@|fld3|@|fld4|@|...)</param>
    Public Function Deserialize(pString As String) As TORDTGSUPCollObsExt
        ' An empty string, as Serialize gives for an empty collection, adds no record.
        If String.IsNullOrEmpty(pString) Then Return Me
        Dim arrayString As String()
        'Split by {|#|}
        arrayString = Split(pString, "|#|")
        'Split by {|@|}
        Dim tORDTGSUPExt As TORDTGSUPExt
        ' Records are appended without clearing first, and each Add raises CollectionChanged, so
        ' bound views update once per record.
        For Each obj As String In arrayString
            tORDTGSUPExt = New TORDTGSUPExt
            tORDTGSUPExt.Deserialize(obj)
            Me.Add(tORDTGSUPExt)
        Next
        ' This cast needs the instance to be a TORDTGSUPCollObsExt.
        Return CType(Me, TORDTGSUPCollObsExt)
    End Function

End Class
End Namespace
