' Holds one document record of fifteen fields and converts it to and from copies, a delimited
' string, a struct and a late-bound object. A record is written as its fields joined by "|@|", and
' the two collection classes join whole records with "|#|", so each Deserialize splits the text in
' the order Serialize writes it. The collections clone and convert by calling each record's own
' DeepClone, Serialize and Deserialize. The copy and parse methods build or cast to TRELDOCARExt,
' TRELDOCARCollExt and TRELDOCARCollObsExt, so the base classes rely on those derived types being
' their runtime instances.
Imports System.Collections.ObjectModel
Imports LyPAR_TYPES.EXT
Imports NorvaTo.EXT
Imports EvraRio.EXT
Imports EvraRio.STRUCT
Imports WellaVan

Namespace BASE

    ''' <summary>
    ''' Marked Serializable so whole records can also go through the framework's binary or remoting
    ''' serialization, apart from the string format below.
    ''' </summary>
    <Serializable()> _
    Public Class TRELDOCARBase
        Inherits GLBTypeBase

        ''' <summary>
        ''' Every write to these backing fields in this class goes through the matching property, so
        ''' each change raises a notification.
        ''' </summary>
        Private pvId As Long
        Private pvDocGUID As String
        Private pvPointerTable As String
        Private pvPointerCd As String
        Private pvPointerId As Long
        Private pvDocType As Int16
        Private pvDocumentKey As String
        Private pvDateTimeDocument As DateTime
        Private pvFileType As String
        Private pvStateCd As Int16
        Private pvDescription As String
        Private pvLanguageCd As String
        Private pvVersion As Integer
        Private pvFlagSet1 As Int16
        Private pvDummy200 As String

        ''' <summary>
        ''' Every property below has the same shape: the setter stores the value and then passes its
        ''' own name to NotifyPropertyChanged. That string must be kept equal to the property name
        ''' when renaming, or listeners bound by name stop seeing the change.
        ''' </summary>
        Public Overridable Property fldId() As Long
            Get
                Return pvId
            End Get
            Set(ByVal pValue As Long)
                pvId = pValue
                NotifyPropertyChanged("fldId")
            End Set
        End Property

        Public Overridable Property fldDocGUID() As String
            Get
                Return pvDocGUID
            End Get
            Set(ByVal pValue As String)
                pvDocGUID = pValue
                NotifyPropertyChanged("fldDocGUID")
            End Set
        End Property

        Public Overridable Property fldPointerTable() As String
            Get
                Return pvPointerTable
            End Get
            Set(ByVal pValue As String)
                pvPointerTable = pValue
                NotifyPropertyChanged("fldPointerTable")
            End Set
        End Property

        Public Overridable Property fldPointerCd() As String
            Get
                Return pvPointerCd
            End Get
            Set(ByVal pValue As String)
                pvPointerCd = pValue
                NotifyPropertyChanged("fldPointerCd")
            End Set
        End Property

        Public Overridable Property fldPointerId() As Long
            Get
                Return pvPointerId
            End Get
            Set(ByVal pValue As Long)
                pvPointerId = pValue
                NotifyPropertyChanged("fldPointerId")
            End Set
        End Property

        Public Overridable Property fldDocType() As Int16
            Get
                Return pvDocType
            End Get
            Set(ByVal pValue As Int16)
                pvDocType = pValue
                NotifyPropertyChanged("fldDocType")
            End Set
        End Property

        Public Overridable Property fldDocumentKey() As String
            Get
                Return pvDocumentKey
            End Get
            Set(ByVal pValue As String)
                pvDocumentKey = pValue
                NotifyPropertyChanged("fldDocumentKey")
            End Set
        End Property

        Public Overridable Property fldDateTimeDocument() As DateTime
            Get
                Return pvDateTimeDocument
            End Get
            Set(ByVal pValue As DateTime)
                pvDateTimeDocument = pValue
                NotifyPropertyChanged("fldDateTimeDocument")
            End Set
        End Property

        Public Overridable Property fldFileType() As String
            Get
                Return pvFileType
            End Get
            Set(ByVal pValue As String)
                pvFileType = pValue
                NotifyPropertyChanged("fldFileType")
            End Set
        End Property

        Public Overridable Property fldStateCd() As Int16
            Get
                Return pvStateCd
            End Get
            Set(ByVal pValue As Int16)
                pvStateCd = pValue
                NotifyPropertyChanged("fldStateCd")
            End Set
        End Property

        Public Overridable Property fldDescription() As String
            Get
                Return pvDescription
            End Get
            Set(ByVal pValue As String)
                pvDescription = pValue
                NotifyPropertyChanged("fldDescription")
            End Set
        End Property

        Public Overridable Property fldLanguageCd() As String
            Get
                Return pvLanguageCd
            End Get
            Set(ByVal pValue As String)
                pvLanguageCd = pValue
                NotifyPropertyChanged("fldLanguageCd")
            End Set
        End Property

        Public Overridable Property fldVersion() As Integer
            Get
                Return pvVersion
            End Get
            Set(ByVal pValue As Integer)
                pvVersion = pValue
                NotifyPropertyChanged("fldVersion")
            End Set
        End Property

        Public Overridable Property fldFlagSet1() As Int16
            Get
                Return pvFlagSet1
            End Get
            Set(ByVal pValue As Int16)
                pvFlagSet1 = pValue
                NotifyPropertyChanged("fldFlagSet1")
            End Set
        End Property

        Public Overridable Property fldDummy200() As String
            Get
                Return pvDummy200
            End Get
            Set(ByVal pValue As String)
                pvDummy200 = pValue
                NotifyPropertyChanged("fldDummy200")
            End Set
        End Property

        ''' <summary>
        ''' Resets every field through its property, so each reset raises its own change
        ''' notification, fifteen in all.
        ''' </summary>
        Public Overrides Sub Clear()
            fldId = 0
            fldDocGUID = String.Empty
            fldPointerTable = String.Empty
            fldPointerCd = String.Empty
            fldPointerId = 0
            fldDocType = 0
            fldDocumentKey = String.Empty
            ' Nothing given to a DateTime yields its default value, midnight of 1 January in year
            ' 1, not a null.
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
        ''' MemberwiseClone copies every field as it stands, including base-class fields. The cast
        ''' succeeds only when this instance is a TRELDOCARExt or derives from it, and throws
        ''' InvalidCastException otherwise.
        ''' </summary>
        Public Overridable Function ShallowClone() As TRELDOCARExt
            Return CType(Me.MemberwiseClone(), TRELDOCARExt)
        End Function

        ''' <summary>
        ''' Builds a new TRELDOCARExt whatever the runtime type of this instance, so fields added by
        ''' a further derived class are not carried over. Each assignment goes through a setter and
        ''' raises a notification on the new record.
        ''' </summary>
        Public Overridable Function DeepClone() As TRELDOCARExt
            Dim lType As New TRELDOCARExt
            lType.fldId = fldId
            lType.fldDocGUID = fldDocGUID
            lType.fldPointerTable = fldPointerTable
            lType.fldPointerCd = fldPointerCd
            lType.fldPointerId = fldPointerId
            lType.fldDocType = fldDocType
            lType.fldDocumentKey = fldDocumentKey
            lType.fldDateTimeDocument = fldDateTimeDocument
            lType.fldFileType = fldFileType
            lType.fldStateCd = fldStateCd
            lType.fldDescription = fldDescription
            lType.fldLanguageCd = fldLanguageCd
            lType.fldVersion = fldVersion
            lType.fldFlagSet1 = fldFlagSet1
            lType.fldDummy200 = fldDummy200
            Return lType
        End Function

        ''' <summary>
        ''' Fixed field order, index 0 to 14, which Deserialize reads back by position. A field
        ''' whose text contains "|@|" or "|#|" would shift the positions on parsing.
        ''' </summary>
        Public Overridable Function Serialize() As String
            Dim lValue As String = String.Empty
            lValue += fldId.ToString & "|@|"
            ' A string field that is Nothing is written as an empty value.
            lValue += fldDocGUID & "|@|"
            lValue += fldPointerTable & "|@|"
            lValue += fldPointerCd & "|@|"
            lValue += fldPointerId.ToString & "|@|"
            lValue += fldDocType.ToString & "|@|"
            lValue += fldDocumentKey & "|@|"
            ' DateTime.ToString uses the current culture's general format, which drops fractions
            ' of a second and the Kind. Parsing it back therefore needs the same culture and gives
            ' whole seconds only.
            lValue += fldDateTimeDocument.ToString & "|@|"
            lValue += fldFileType & "|@|"
            lValue += fldStateCd.ToString & "|@|"
            lValue += fldDescription & "|@|"
            lValue += fldLanguageCd & "|@|"
            lValue += fldVersion.ToString & "|@|"
            lValue += fldFlagSet1.ToString & "|@|"
            lValue += fldDummy200 & "|@|"
            ' Strips the three characters of the trailing "|@|". For example, with Id 5, DocType 2
            ' and all else cleared, the text starts "5|@||@||@||@|0|@|2|@|" and ends "|@|0|@|0|@|"
            ' with no delimiter after the last empty field.
            lValue = lValue.Remove(lValue.Length - 3)
            Return lValue
        End Function

        ''' <summary>
        ''' Fills this instance in place and returns it. Fewer than fifteen parts throws
        ''' IndexOutOfRangeException, and any parts beyond the fifteenth are ignored.
        ''' </summary>
        Public Overridable Function Deserialize(ByVal pString As String) As TRELDOCARExt
            Dim lArray() As String = Split(pString, "|@|")
            ' Text parts go into Long, Int16 and DateTime properties by implicit conversion, which
            ' parses with the current culture and throws InvalidCastException on text that does
            ' not convert, including an empty part.
            fldId = lArray(0)
            ' String fields come back as the split text, so a field that was Nothing when
            ' serialized is restored as an empty string.
            fldDocGUID = lArray(1)
            fldPointerTable = lArray(2)
            fldPointerCd = lArray(3)
            fldPointerId = lArray(4)
            fldDocType = lArray(5)
            fldDocumentKey = lArray(6)
            fldDateTimeDocument = lArray(7)
            fldFileType = lArray(8)
            fldStateCd = lArray(9)
            fldDescription = lArray(10)
            fldLanguageCd = lArray(11)
            fldVersion = lArray(12)
            fldFlagSet1 = lArray(13)
            fldDummy200 = lArray(14)
            ' Returning Me as TRELDOCARExt is a narrowing conversion done at run time. It fails
            ' unless this instance is a TRELDOCARExt.
            Return Me
        End Function

        ''' <summary>
        ''' Copies each field into a new TRELDOCARStruct member of the same name. FillType is the
        ''' reverse and writes through the setters.
        ''' </summary>
        Public Function FillStruct() As TRELDOCARStruct
            Dim lTRELDOCARStruct As New TRELDOCARStruct
            lTRELDOCARStruct.fldId = fldId
            lTRELDOCARStruct.fldDocGUID = fldDocGUID
            lTRELDOCARStruct.fldPointerTable = fldPointerTable
            lTRELDOCARStruct.fldPointerCd = fldPointerCd
            lTRELDOCARStruct.fldPointerId = fldPointerId
            lTRELDOCARStruct.fldDocType = fldDocType
            lTRELDOCARStruct.fldDocumentKey = fldDocumentKey
            lTRELDOCARStruct.fldDateTimeDocument = fldDateTimeDocument
            lTRELDOCARStruct.fldFileType = fldFileType
            lTRELDOCARStruct.fldStateCd = fldStateCd
            lTRELDOCARStruct.fldDescription = fldDescription
            lTRELDOCARStruct.fldLanguageCd = fldLanguageCd
            lTRELDOCARStruct.fldVersion = fldVersion
            lTRELDOCARStruct.fldFlagSet1 = fldFlagSet1
            lTRELDOCARStruct.fldDummy200 = fldDummy200
            Return lTRELDOCARStruct
        End Function

        Public Sub FillType(ByVal pTRELDOCARStruct As TRELDOCARStruct)
            fldId = pTRELDOCARStruct.fldId
            fldDocGUID = pTRELDOCARStruct.fldDocGUID
            fldPointerTable = pTRELDOCARStruct.fldPointerTable
            fldPointerCd = pTRELDOCARStruct.fldPointerCd
            fldPointerId = pTRELDOCARStruct.fldPointerId
            fldDocType = pTRELDOCARStruct.fldDocType
            fldDocumentKey = pTRELDOCARStruct.fldDocumentKey
            fldDateTimeDocument = pTRELDOCARStruct.fldDateTimeDocument
            fldFileType = pTRELDOCARStruct.fldFileType
            fldStateCd = pTRELDOCARStruct.fldStateCd
            fldDescription = pTRELDOCARStruct.fldDescription
            fldLanguageCd = pTRELDOCARStruct.fldLanguageCd
            fldVersion = pTRELDOCARStruct.fldVersion
            fldFlagSet1 = pTRELDOCARStruct.fldFlagSet1
            fldDummy200 = pTRELDOCARStruct.fldDummy200
        End Sub

        ''' <summary>
        ''' The Object parameter makes every member access late-bound and resolved at run time by
        ''' name. Any object with writable members named like these fields works, and a missing
        ''' member throws MissingMemberException partway through, after earlier fields were already
        ''' written.
        ''' </summary>
        Public Sub FillStructThrift(ByRef pTRELDOCARStruct As Object)
            pTRELDOCARStruct.fldId = fldId
            pTRELDOCARStruct.fldDocGUID = fldDocGUID
            pTRELDOCARStruct.fldPointerTable = fldPointerTable
            pTRELDOCARStruct.fldPointerCd = fldPointerCd
            pTRELDOCARStruct.fldPointerId = fldPointerId
            pTRELDOCARStruct.fldDocType = fldDocType
            pTRELDOCARStruct.fldDocumentKey = fldDocumentKey
            pTRELDOCARStruct.fldDateTimeDocument = fldDateTimeDocument
            pTRELDOCARStruct.fldFileType = fldFileType
            pTRELDOCARStruct.fldStateCd = fldStateCd
            pTRELDOCARStruct.fldDescription = fldDescription
            pTRELDOCARStruct.fldLanguageCd = fldLanguageCd
            pTRELDOCARStruct.fldVersion = fldVersion
            pTRELDOCARStruct.fldFlagSet1 = fldFlagSet1
            pTRELDOCARStruct.fldDummy200 = fldDummy200
        End Sub

        ''' <summary>
        ''' Reads members by name at run time and converts each value to the property's type on
        ''' assignment. A missing member or a value that cannot convert throws after some fields
        ''' have already been overwritten.
        ''' </summary>
        Public Sub FillTypeThrift(ByVal pTRELDOCARStruct As Object)
            fldId = pTRELDOCARStruct.fldId
            fldDocGUID = pTRELDOCARStruct.fldDocGUID
            fldPointerTable = pTRELDOCARStruct.fldPointerTable
            fldPointerCd = pTRELDOCARStruct.fldPointerCd
            fldPointerId = pTRELDOCARStruct.fldPointerId
            fldDocType = pTRELDOCARStruct.fldDocType
            fldDocumentKey = pTRELDOCARStruct.fldDocumentKey
            fldDateTimeDocument = pTRELDOCARStruct.fldDateTimeDocument
            fldFileType = pTRELDOCARStruct.fldFileType
            fldStateCd = pTRELDOCARStruct.fldStateCd
            fldDescription = pTRELDOCARStruct.fldDescription
            fldLanguageCd = pTRELDOCARStruct.fldLanguageCd
            fldVersion = pTRELDOCARStruct.fldVersion
            fldFlagSet1 = pTRELDOCARStruct.fldFlagSet1
            fldDummy200 = pTRELDOCARStruct.fldDummy200
        End Sub

    End Class

    ''' <summary>
    ''' Plain list of records with cloning and "|#|"-joined string conversion built on the record
    ''' methods.
    ''' </summary>
    <Serializable()> _
    Public Class TRELDOCARCollBase
        Inherits Collection(Of TRELDOCARExt)

        Public Overridable Function ShallowClone() As Collection(Of TRELDOCARExt)
            ' The copy is a new list holding the same records, so adding or removing on either does
            ' not show in the other. DeepClone gives separate records.
            Dim lCollection As New TRELDOCARCollExt
            For Each lTRELDOCAR As TRELDOCARExt In Me
                lCollection.Add(lTRELDOCAR)
            Next
            Return lCollection
        End Function

        ''' <summary>
        ''' Each item is copied with its own DeepClone, so editing a copy's fields leaves the
        ''' original records untouched. The result is declared as a Collection but is a
        ''' TRELDOCARCollExt.
        ''' </summary>
        Public Overridable Function DeepClone() As Collection(Of TRELDOCARExt)
            Dim lCollection As New TRELDOCARCollExt
            For Each lTRELDOCAR As TRELDOCARExt In Me
                Dim lTRELDOCARCopy = New TRELDOCARExt()
                lTRELDOCARCopy = lTRELDOCAR.DeepClone()
                lCollection.Add(lTRELDOCARCopy)
            Next
            Return lCollection
        End Function

        ''' <summary>
        ''' Concatenates each record's text followed by "|#|". For two records A and B this gives
        ''' "A|#|B|#|", and the trim leaves "A|#|B". An empty collection leaves the value empty and
        ''' skips the trim.
        ''' </summary>
        Public Function Serialize() As String
            Dim lString = String.Empty
            Dim lValue As String = String.Empty
            For Each lTRELDOCAR In Me
                lString = lTRELDOCAR.Serialize
                lValue += lString + "|#|"
            Next
            If lValue.Length > 3 Then
                lValue = lValue.Remove(lValue.Length - 3)
            End If
            Return lValue
        End Function

        Public Function Deserialize(ByVal pString As String) As TRELDOCARCollExt
            ' An empty string, as Serialize gives for an empty collection, adds no records. Parsed
            ' records are appended after any items already present.
            If String.IsNullOrEmpty(pString) Then Return CType(Me, TRELDOCARCollExt)
            ' Each split part must hold a full fifteen-field record. A part that fails to parse
            ' throws, and the records already added before it stay in the list.
            Dim lArray() As String = Split(pString, "|#|")
            Dim lTRELDOCAR As TRELDOCARExt
            For Each lString As String In lArray
                lTRELDOCAR = New TRELDOCARExt
                lTRELDOCAR.Deserialize(lString)
                Me.Add(lTRELDOCAR)
            Next
            ' The cast succeeds only when this instance is a TRELDOCARCollExt.
            Return CType(Me, TRELDOCARCollExt)
        End Function

    End Class

    ''' <summary>
    ''' Same behaviour as the plain collection, but bound views receive collection change events.
    ''' </summary>
    <Serializable()> _
    Public Class TRELDOCARCollObsBase
        Inherits ObservableCollection(Of TRELDOCARExt)

        Public Overridable Function ShallowClone() As ObservableCollection(Of TRELDOCARExt)
            ' The copy is a new list holding the same records, without this list's handlers, so
            ' adding or removing on either does not show in the other.
            Dim lCollection As New TRELDOCARCollObsExt
            For Each lTRELDOCAR As TRELDOCARExt In Me
                lCollection.Add(lTRELDOCAR)
            Next
            Return lCollection
        End Function

        ''' <summary>
        ''' Copies each record with its DeepClone into a new TRELDOCARCollObsExt, so neither the
        ''' records nor the list handlers are shared with the source.
        ''' </summary>
        Public Overridable Function DeepClone() As ObservableCollection(Of TRELDOCARExt)
            Dim lCollection As New TRELDOCARCollObsExt
            For Each lTRELDOCAR As TRELDOCARExt In Me
                Dim lTRELDOCARCopy = New TRELDOCARExt()
                lTRELDOCARCopy = lTRELDOCAR.DeepClone()
                lCollection.Add(lTRELDOCARCopy)
            Next
            Return lCollection
        End Function

        ''' <summary>
        ''' Same format as the plain collection: records joined by "|#|" with the trailing delimiter
        ''' removed, and empty text for an empty list.
        ''' </summary>
        Public Function Serialize() As String
            Dim lString = String.Empty
            Dim lValue As String = String.Empty
            For Each lTRELDOCAR In Me
                lString = lTRELDOCAR.Serialize
                lValue += lString + "|#|"
            Next
            If lValue.Length > 3 Then
                lValue = lValue.Remove(lValue.Length - 3)
            End If
            Return lValue
        End Function

        Public Function Deserialize(ByVal pString As String) As TRELDOCARCollObsExt
            ' An empty string adds no records. Parsed records are appended after any items already
            ' present.
            If String.IsNullOrEmpty(pString) Then Return CType(Me, TRELDOCARCollObsExt)
            Dim lArray() As String = Split(pString, "|#|")
            Dim lTRELDOCAR As TRELDOCARExt
            ' Each Add raises a separate CollectionChanged event, so parsing n records notifies
            ' listeners n times. A part that fails to parse throws, and the records added before
            ' it are kept.
            For Each lString As String In lArray
                lTRELDOCAR = New TRELDOCARExt
                lTRELDOCAR.Deserialize(lString)
                Me.Add(lTRELDOCAR)
            Next
            ' The cast succeeds only when this instance is a TRELDOCARCollObsExt.
            Return CType(Me, TRELDOCARCollObsExt)
        End Function

    End Class

End Namespace
