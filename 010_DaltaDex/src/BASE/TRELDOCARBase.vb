' Holds a record of 15 fields (ids, pointer values, type, key, timestamp, file type, state, text
' and version) and converts it to and from a pipe-delimited string and a TRELDOCARStruct. Two list
' classes apply the same string format to many records. Each setter stores its value and then
' raises NotifyPropertyChanged, and Clear, DeepClone, Deserialize and FillType all go through
' those setters. A single record joins its values with |@|, and the lists join whole records with
' |#|, so a list string splits first on |#| and then on |@|. The observable list shares the plain
' list's code and also raises CollectionChanged on each Add.
Option Compare Text
Imports DaltaDex.EXT
Imports DaltaDex.BASE
Imports LyScdN_PELRILIO
Imports System.ComponentModel 'Interface INotifyPropertyChanged
Imports System.ComponentModel.DataAnnotations
Imports System.Xml.Serialization

Namespace BASE
<Serializable()> _
Partial Public Class TRELDOCARBase
    Inherits TBaseType

    ''' <summary>
    ''' Backing fields for the properties below; writing them directly skips the change
    ''' notification. The Short fields cannot hold values outside -32768 to 32767.
    ''' </summary>
    Private pvId As Long
    Private pvDocGUID As String
    Private pvPointerTable As String
    Private pvPointerCd As String
    Private pvPointerId As Long
    Private pvDocType As Short
    Private pvDocumentKey As String
    Private pvDateTimeDocument As Date
    Private pvFileType As String
    Private pvStateCd As Short
    Private pvDescription As String
    Private pvLanguageCd As String
    Private pvVersion As Integer
    Private pvFlagSet1 As Short
    Private pvDummy200 As String

    ''' <summary>
    ''' Every property follows this pattern: store the value, then notify under the property's own
    ''' name, with no check for an unchanged value.
    ''' </summary>
    Public Overridable Property fldId As Long
        Get
            Return pvId
        End Get
        Set(ByVal value As Long)
            pvId = value
            NotifyPropertyChanged("fldId")
        End Set
    End Property

    Public Overridable Property fldDocGUID As String
        Get
            Return pvDocGUID
        End Get
        Set(ByVal value As String)
            pvDocGUID = value
            NotifyPropertyChanged("fldDocGUID")
        End Set
    End Property

    Public Overridable Property fldPointerTable As String
        Get
            Return pvPointerTable
        End Get
        Set(ByVal value As String)
            pvPointerTable = value
            NotifyPropertyChanged("fldPointerTable")
        End Set
    End Property

    Public Overridable Property fldPointerCd As String
        Get
            Return pvPointerCd
        End Get
        Set(ByVal value As String)
            pvPointerCd = value
            NotifyPropertyChanged("fldPointerCd")
        End Set
    End Property

    Public Overridable Property fldPointerId As Long
        Get
            Return pvPointerId
        End Get
        Set(ByVal value As Long)
            pvPointerId = value
            NotifyPropertyChanged("fldPointerId")
        End Set
    End Property

    Public Overridable Property fldDocType As Short
        Get
            Return pvDocType
        End Get
        Set(ByVal value As Short)
            pvDocType = value
            NotifyPropertyChanged("fldDocType")
        End Set
    End Property

    Public Overridable Property fldDocumentKey As String
        Get
            Return pvDocumentKey
        End Get
        Set(ByVal value As String)
            pvDocumentKey = value
            NotifyPropertyChanged("fldDocumentKey")
        End Set
    End Property

    Public Overridable Property fldDateTimeDocument As Date
        Get
            Return pvDateTimeDocument
        End Get
        Set(ByVal value As Date)
            pvDateTimeDocument = value
            NotifyPropertyChanged("fldDateTimeDocument")
        End Set
    End Property

    Public Overridable Property fldFileType As String
        Get
            Return pvFileType
        End Get
        Set(ByVal value As String)
            pvFileType = value
            NotifyPropertyChanged("fldFileType")
        End Set
    End Property

    Public Overridable Property fldStateCd As Short
        Get
            Return pvStateCd
        End Get
        Set(ByVal value As Short)
            pvStateCd = value
            NotifyPropertyChanged("fldStateCd")
        End Set
    End Property

    Public Overridable Property fldDescription As String
        Get
            Return pvDescription
        End Get
        Set(ByVal value As String)
            pvDescription = value
            NotifyPropertyChanged("fldDescription")
        End Set
    End Property

    Public Overridable Property fldLanguageCd As String
        Get
            Return pvLanguageCd
        End Get
        Set(ByVal value As String)
            pvLanguageCd = value
            NotifyPropertyChanged("fldLanguageCd")
        End Set
    End Property

    Public Overridable Property fldVersion As Integer
        Get
            Return pvVersion
        End Get
        Set(ByVal value As Integer)
            pvVersion = value
            NotifyPropertyChanged("fldVersion")
        End Set
    End Property

    Public Overridable Property fldFlagSet1 As Short
        Get
            Return pvFlagSet1
        End Get
        Set(ByVal value As Short)
            pvFlagSet1 = value
            NotifyPropertyChanged("fldFlagSet1")
        End Set
    End Property

    Public Overridable Property fldDummy200 As String
        Get
            Return pvDummy200
        End Get
        Set(ByVal value As String)
            pvDummy200 = value
            NotifyPropertyChanged("fldDummy200")
        End Set
    End Property

    ''' <summary>
    ''' Resets through the setters, so every field raises its notification. Strings become
    ''' String.Empty rather than Nothing.
    ''' </summary>
    Public Overrides Sub Clear()

        fldId = 0
        fldDocGUID = String.Empty
        fldPointerTable = String.Empty
        fldPointerCd = String.Empty
        fldPointerId = 0
        fldDocType = 0
        fldDocumentKey = String.Empty
        ' Nothing gives Date.MinValue. FillStruct sends that as OADate 0, which FillType turns
        ' into the OLE Automation epoch instead.
        fldDateTimeDocument = Nothing
        fldFileType = String.Empty
        fldStateCd = 0
        fldDescription = String.Empty
        fldLanguageCd = String.Empty
        fldVersion = 0
        fldFlagSet1 = 0
        fldDummy200 = String.Empty
    End Sub

    ''' <summary>
    ''' MemberwiseClone copies all fields without running the setters. The cast fails with
    ''' InvalidCastException unless this instance is a TRELDOCARExt or derives from it.
    ''' </summary>
    Public Overridable Function ShallowClone() As TRELDOCARExt
        Return CType(Me.MemberwiseClone(), TRELDOCARExt)
    End Function

    ''' <summary>
    ''' Creates a fresh TRELDOCARExt and copies each field declared here through its setters. The
    ''' values are only strings, numbers and a Date, so the copy shares nothing mutable with this
    ''' object.
    ''' </summary>
    Public Overridable Function DeepClone() As TRELDOCARExt
        Dim retTRELDOCARExt As New TRELDOCARExt
        retTRELDOCARExt.fldId = Me.fldId
        retTRELDOCARExt.fldDocGUID = Me.fldDocGUID
        retTRELDOCARExt.fldPointerTable = Me.fldPointerTable
        retTRELDOCARExt.fldPointerCd = Me.fldPointerCd
        retTRELDOCARExt.fldPointerId = Me.fldPointerId
        retTRELDOCARExt.fldDocType = Me.fldDocType
        retTRELDOCARExt.fldDocumentKey = Me.fldDocumentKey
        retTRELDOCARExt.fldDateTimeDocument = Me.fldDateTimeDocument
        retTRELDOCARExt.fldFileType = Me.fldFileType
        retTRELDOCARExt.fldStateCd = Me.fldStateCd
        retTRELDOCARExt.fldDescription = Me.fldDescription
        retTRELDOCARExt.fldLanguageCd = Me.fldLanguageCd
        retTRELDOCARExt.fldVersion = Me.fldVersion
        retTRELDOCARExt.fldFlagSet1 = Me.fldFlagSet1
        retTRELDOCARExt.fldDummy200 = Me.fldDummy200
        Return retTRELDOCARExt
    End Function

    ''' <summary>
    ''' Writes the 15 values in the order Deserialize reads them, each followed by |@|, then trims
    ''' the trailing separator, leaving 14. Numbers use ToString and the date uses the current
    ''' culture's format. A value containing |@| or |#| splits differently when read back, at record
    ''' level or at list level.
    ''' </summary>
    Public Overridable Function Serialize() As String

        Serialize = String.Empty

        Serialize &= fldId.ToString & "|@|"
        Serialize &= fldDocGUID & "|@|"
        Serialize &= fldPointerTable & "|@|"
        Serialize &= fldPointerCd & "|@|"
        Serialize &= fldPointerId.ToString & "|@|"
        Serialize &= fldDocType.ToString & "|@|"
        Serialize &= fldDocumentKey & "|@|"
        Serialize &= fldDateTimeDocument.ToString & "|@|"
        Serialize &= fldFileType & "|@|"
        Serialize &= fldStateCd.ToString & "|@|"
        Serialize &= fldDescription & "|@|"
        Serialize &= fldLanguageCd & "|@|"
        Serialize &= fldVersion.ToString & "|@|"
        Serialize &= fldFlagSet1.ToString & "|@|"
        Serialize &= fldDummy200 & "|@|"

        Serialize = Serialize.Remove(Serialize.Length - 3)

    End Function

    ''' <summary>
    ''' Overwrites this instance from a string of at least 15 |@| segments; fewer raises
    ''' IndexOutOfRangeException. Each segment converts implicitly to the property type, so 40000
    ''' for fldDocType overflows a Short and throws OverflowException, and an empty numeric segment
    ''' throws InvalidCastException.
    ''' </summary>
    Public Overridable Function Deserialize(ByVal pString As String) As TRELDOCARExt

        Dim retW() As String

        retW = Split(pString, "|@|")

        fldId = retW(0)
        fldDocGUID = retW(1)
        fldPointerTable = retW(2)
        fldPointerCd = retW(3)
        fldPointerId = retW(4)
        fldDocType = retW(5)
        fldDocumentKey = retW(6)
        fldDateTimeDocument = retW(7)
        fldFileType = retW(8)
        fldStateCd = retW(9)
        fldDescription = retW(10)
        fldLanguageCd = retW(11)
        fldVersion = retW(12)
        fldFlagSet1 = retW(13)
        fldDummy200 = retW(14)

        Return CType(Me, TRELDOCARExt)

    End Function

    ''' <summary>
    ''' Copies into a new TRELDOCARStruct. Only the document date changes form, becoming an OLE
    ''' Automation double via ToOADate.
    ''' </summary>
    Public Function FillStruct() As TRELDOCARStruct

        Dim pTRELDOCARStruct As New TRELDOCARStruct

        pTRELDOCARStruct.FldId = fldId
        pTRELDOCARStruct.FldDocGUID = fldDocGUID
        pTRELDOCARStruct.FldPointerTable = fldPointerTable
        pTRELDOCARStruct.FldPointerCd = fldPointerCd
        pTRELDOCARStruct.FldPointerId = fldPointerId
        pTRELDOCARStruct.FldDocType = fldDocType
        pTRELDOCARStruct.FldDocumentKey = fldDocumentKey
        pTRELDOCARStruct.FldDateTimeDocument = fldDateTimeDocument.ToOADate
        pTRELDOCARStruct.FldFileType = fldFileType
        pTRELDOCARStruct.FldStateCd = fldStateCd
        pTRELDOCARStruct.FldDescription = fldDescription
        pTRELDOCARStruct.FldLanguageCd = fldLanguageCd
        pTRELDOCARStruct.FldVersion = fldVersion
        pTRELDOCARStruct.FldFlagSet1 = fldFlagSet1
        pTRELDOCARStruct.FldDummy200 = fldDummy200

        Return pTRELDOCARStruct
    End Function


    ''' <summary>
    ''' Copies every struct field through the setters. Strings are stored as given.
    ''' </summary>
    Public Sub FillType(ByVal pTRELDOCARStruct As TRELDOCARStruct)

        fldId = pTRELDOCARStruct.FldId
        fldDocGUID = pTRELDOCARStruct.FldDocGUID
        fldPointerTable = pTRELDOCARStruct.FldPointerTable
        fldPointerCd = pTRELDOCARStruct.FldPointerCd
        fldPointerId = pTRELDOCARStruct.FldPointerId
        fldDocType = pTRELDOCARStruct.FldDocType
        fldDocumentKey = pTRELDOCARStruct.FldDocumentKey
        fldDateTimeDocument = Date.FromOADate(pTRELDOCARStruct.FldDateTimeDocument)
        fldFileType = pTRELDOCARStruct.FldFileType
        fldStateCd = pTRELDOCARStruct.FldStateCd
        fldDescription = pTRELDOCARStruct.FldDescription
        fldLanguageCd = pTRELDOCARStruct.FldLanguageCd
        fldVersion = pTRELDOCARStruct.FldVersion
        fldFlagSet1 = pTRELDOCARStruct.FldFlagSet1
        fldDummy200 = pTRELDOCARStruct.FldDummy200

    End Sub

End Class

''' <summary>
''' Plain list of TRELDOCARExt records with cloning and string conversion. Its string form is each
''' record's Serialize output joined with |#|.
''' </summary>
<Serializable()> _
Public Class TRELDOCARCollBase
    Inherits ObjectModel.Collection(Of TRELDOCARExt)

    ''' <summary>
    ''' Copies references only. The new list holds the same item objects, so editing an item through
    ''' either list shows in both, while adding or removing items does not.
    ''' </summary>
    Public Overridable Function ShallowClone() As ObjectModel.Collection(Of TRELDOCARExt)
        Dim retTRELDOCARCollExt As New TRELDOCARCollExt
        For Each pBaseItem As TRELDOCARExt In Me
            retTRELDOCARCollExt.Add(pBaseItem)
        Next
        Return retTRELDOCARCollExt
    End Function

    Public Overridable Function DeepClone() As ObjectModel.Collection(Of TRELDOCARExt)

        Dim retTRELDOCARCollExt As New TRELDOCARCollExt
        Dim pTRELDOCARExt As TRELDOCARExt

        ' Each item is replaced by its own DeepClone, so the new list shares no item objects with
        ' this one.
        For Each pBaseItem As TRELDOCARExt In Me
            pTRELDOCARExt = New TRELDOCARExt
            pTRELDOCARExt = pBaseItem.DeepClone
            retTRELDOCARCollExt.Add(pTRELDOCARExt)
        Next
        Return retTRELDOCARCollExt

    End Function

    Public Function Serialize() As String
        Dim pItemStr As String = String.Empty
        Dim pStr As String = String.Empty
        For Each pBaseItem As TRELDOCARExt In Me
            pItemStr = pBaseItem.Serialize
            pStr &= pItemStr & "|#|"
        Next

        ' Trims the trailing |#|. An empty list returns an empty string. Two records A and B give
        ' A|#|B|#| before trimming and A|#|B after. A non-empty list is always longer than three
        ' characters, so the guard only skips the empty case.
        If pStr.Length > 3 Then pStr = pStr.Remove(pStr.Length - 3)

        Return pStr
    End Function

    ''' <summary>
    ''' Appends to the existing items without clearing them. Empty input adds nothing.
    ''' </summary>
    Public Function Deserialize(ByVal pString As String) As TRELDOCARCollExt
        ' Empty or Nothing input returns this list unchanged. Otherwise each |#| segment becomes a
        ' new TRELDOCARExt filled in place by its own Deserialize, so that method's return value
        ' is not needed. The cast on return needs this list to be a TRELDOCARCollExt.
        If String.IsNullOrEmpty(pString) Then Return CType(Me, TRELDOCARCollExt)
        Dim retW() As String
        Dim pTRELDOCARExt As TRELDOCARExt

        retW = Split(pString, "|#|")

        For Each i As String In retW
            pTRELDOCARExt = New TRELDOCARExt
            pTRELDOCARExt.Deserialize(i)
            Me.Add(pTRELDOCARExt)
        Next
        Return CType(Me, TRELDOCARCollExt)

    End Function
End Class

''' <summary>
''' Observable counterpart of the list above, with the same clone and string logic.
''' </summary>
<Serializable()> _
Public Class TRELDOCARCollObsBase
    Inherits ObjectModel.ObservableCollection(Of TRELDOCARExt)

    ''' <summary>
    ''' Shares item references, like the plain list's ShallowClone. The result is a new
    ''' TRELDOCARCollObsExt, so its CollectionChanged events are separate from this collection's.
    ''' </summary>
    Public Overridable Function ShallowClone() As ObjectModel.ObservableCollection(Of TRELDOCARExt)
        Dim retTRELDOCARCollObsExt As New TRELDOCARCollObsExt
        For Each pBaseItem As TRELDOCARExt In Me
            retTRELDOCARCollObsExt.Add(pBaseItem)
        Next
        Return retTRELDOCARCollObsExt
    End Function

    Public Overridable Function DeepClone() As ObjectModel.ObservableCollection(Of TRELDOCARExt)

        Dim retTRELDOCARCollObsExt As New TRELDOCARCollObsExt
        Dim pTRELDOCARExt As TRELDOCARExt

        For Each pBaseItem As TRELDOCARExt In Me
            pTRELDOCARExt = New TRELDOCARExt
            pTRELDOCARExt = pBaseItem.DeepClone
            retTRELDOCARCollObsExt.Add(pTRELDOCARExt)
        Next
        Return retTRELDOCARCollObsExt

    End Function

    Public Function Serialize() As String
        Dim pItemStr As String = String.Empty
        Dim pStr As String = String.Empty
        For Each pBaseItem As TRELDOCARExt In Me
            pItemStr = pBaseItem.Serialize
            pStr &= pItemStr & "|#|"
        Next

        ' Same trimming rule as the plain list, so an empty collection yields an empty string.
        If pStr.Length > 3 Then pStr = pStr.Remove(pStr.Length - 3)

        Return pStr
    End Function


    ''' <summary>
    ''' Appends without clearing and raises one CollectionChanged per record. Empty input adds
    ''' nothing.
    ''' </summary>
    Public Function Deserialize(ByVal pString As String) As TRELDOCARCollObsExt
        If String.IsNullOrEmpty(pString) Then Return CType(Me, TRELDOCARCollObsExt)
        Dim retW() As String
        Dim pTRELDOCARExt As TRELDOCARExt

        ' If a segment is not a full 15-field record, that item's Deserialize throws after the
        ' earlier records have already been added. The list is then left partly filled, and it has
        ' already raised their CollectionChanged events.
        retW = Split(pString, "|#|")

        For Each i As String In retW
            pTRELDOCARExt = New TRELDOCARExt
            pTRELDOCARExt.Deserialize(i)
            Me.Add(pTRELDOCARExt)
        Next
        Return CType(Me, TRELDOCARCollObsExt)

    End Function
End Class

End Namespace
