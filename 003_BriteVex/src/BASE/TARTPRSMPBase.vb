' Holds one record of ten fields that raises change notices. It converts the record to and from
' delimited text, a TARTPRSMPStruct, a late-bound object and copies of itself. Each setter stores
' its value and then calls the base NotifyPropertyChanged with the property's name, so every
' method that writes fields through the properties raises one notice per field. Record text joins
' fields with "|@|", and the two collection classes join whole records with "|#|". Collection text
' is therefore split first on "|#|", and each part is then split on "|@|" by the record's own
' Deserialize.
Imports WellaVan

Imports System.Collections.ObjectModel

Namespace BASE
    <Serializable()> Public Class TARTPRSMPBase
        Inherits WellaVan.GLBTypeBase

        ''' <summary>
        ''' Backing fields, written only inside the property setters, so every change made by the
        ''' methods below goes through a notice.
        ''' </summary>
        Private pvStatus As Short

        Private pvBrandShortCode As String

        Private pvRegionCode As String

        Private pvVersionId As Long

        Private pvSeqId As Int32

        Private pvExtBrandSeqId As Int32

        Private pvDateTimeFile As DateTime

        Private pvFileName As String

        Private pvRenamedFileName As String

        Private pvDummy20 As String

        ''' <summary>
        ''' Like every setter in this class, this one raises the notice on each assignment, even
        ''' when the new value equals the old one, because no comparison is made.
        ''' </summary>
        Public Overridable Property fldStatus() As Short
            Get
                Return pvStatus
            End Get
            Set(value As Short)
                pvStatus = value
                MyBase.NotifyPropertyChanged("fldStatus")
            End Set
        End Property

        Public Overridable Property fldBrandShortCode() As String
            Get
                Return pvBrandShortCode
            End Get
            Set(value As String)
                pvBrandShortCode = value
                MyBase.NotifyPropertyChanged("fldBrandShortCode")
            End Set
        End Property

        Public Overridable Property fldRegionCode() As String
            Get
                Return pvRegionCode
            End Get
            Set(value As String)
                pvRegionCode = value
                MyBase.NotifyPropertyChanged("fldRegionCode")
            End Set
        End Property

        Public Overridable Property fldVersionId() As Long
            Get
                Return pvVersionId
            End Get
            Set(value As Long)
                pvVersionId = value
                MyBase.NotifyPropertyChanged("fldVersionId")
            End Set
        End Property

        Public Overridable Property fldSeqId() As Int32
            Get
                Return pvSeqId
            End Get
            Set(value As Int32)
                pvSeqId = value
                MyBase.NotifyPropertyChanged("fldSeqId")
            End Set
        End Property

        Public Overridable Property fldExtBrandSeqId() As Int32
            Get
                Return pvExtBrandSeqId
            End Get
            Set(value As Int32)
                pvExtBrandSeqId = value
                MyBase.NotifyPropertyChanged("fldExtBrandSeqId")
            End Set
        End Property

        Public Overridable Property fldDateTimeFile() As DateTime
            Get
                Return pvDateTimeFile
            End Get
            Set(value As DateTime)
                pvDateTimeFile = value
                MyBase.NotifyPropertyChanged("fldDateTimeFile")
            End Set
        End Property

        Public Overridable Property fldFileName() As String
            Get
                Return pvFileName
            End Get
            Set(value As String)
                pvFileName = value
                MyBase.NotifyPropertyChanged("fldFileName")
            End Set
        End Property

        Public Overridable Property fldRenamedFileName() As String
            Get
                Return pvRenamedFileName
            End Get
            Set(value As String)
                pvRenamedFileName = value
                MyBase.NotifyPropertyChanged("fldRenamedFileName")
            End Set
        End Property

        Public Overridable Property fldDummy20() As String
            Get
                Return pvDummy20
            End Get
            Set(value As String)
                pvDummy20 = value
                MyBase.NotifyPropertyChanged("fldDummy20")
            End Set
        End Property

        ''' <summary>
        ''' Resets each field through its property, so ten notices are raised; strings become empty
        ''' text rather than Nothing, and the date becomes Date.MinValue, which Serialize then
        ''' writes out as that date's text.
        ''' </summary>
        Public Overrides Sub Clear()

            fldStatus = 0
            fldBrandShortCode = String.Empty
            fldRegionCode = String.Empty
            fldVersionId = 0
            fldSeqId = 0
            fldExtBrandSeqId = 0
            fldDateTimeFile = Date.MinValue
            fldFileName = String.Empty
            fldRenamedFileName = String.Empty
            fldDummy20 = String.Empty

        End Sub

        ''' <summary>
        ''' MemberwiseClone copies every field, including those of the base type, and returns
        ''' Object, which is converted to TARTPRSMPExt; that conversion throws at run time unless
        ''' this instance is a TARTPRSMPExt. String fields end up referring to the same immutable
        ''' strings.
        ''' </summary>
        Public Overridable Function ShallowClone() As BriteVex.EXT.TARTPRSMPExt
            Return MemberwiseClone()
        End Function

        ''' <summary>
        ''' Builds a fresh TARTPRSMPExt and copies only the ten fields declared here through its
        ''' setters, so nothing held in the base type is carried over and the new object raises its
        ''' own ten notices.
        ''' </summary>
        Public Overridable Function DeepClone() As BriteVex.EXT.TARTPRSMPExt

            Dim lvRetType As New BriteVex.EXT.TARTPRSMPExt()

            lvRetType.fldStatus = fldStatus
            lvRetType.fldBrandShortCode = fldBrandShortCode
            lvRetType.fldRegionCode = fldRegionCode
            lvRetType.fldVersionId = fldVersionId
            lvRetType.fldSeqId = fldSeqId
            lvRetType.fldExtBrandSeqId = fldExtBrandSeqId
            lvRetType.fldDateTimeFile = fldDateTimeFile
            lvRetType.fldFileName = fldFileName
            lvRetType.fldRenamedFileName = fldRenamedFileName
            lvRetType.fldDummy20 = fldDummy20

            Return lvRetType

        End Function

        ''' <summary>
        ''' Fields are joined in fixed order by "|@|", and Deserialize reads them back by index. Any
        ''' change of order must be made in both. Example: status 1 and brand "AB" start the text as
        ''' "1|@|AB|@|". A string field that is Nothing is written as empty text.
        ''' </summary>
        Public Overridable Function Serialize() As String
            Dim lvRetstr As String = String.Empty
            lvRetstr = lvRetstr & fldStatus.ToString & "|@|"
            lvRetstr = lvRetstr & fldBrandShortCode & "|@|"
            lvRetstr = lvRetstr & fldRegionCode & "|@|"
            lvRetstr = lvRetstr & fldVersionId.ToString & "|@|"
            lvRetstr = lvRetstr & fldSeqId.ToString & "|@|"
            lvRetstr = lvRetstr & fldExtBrandSeqId.ToString & "|@|"
            ' DateTime.ToString uses the current culture's general pattern, and Deserialize parses
            ' the text back with the current culture, so text written under one culture may not
            ' read back under another; parts of a second that the pattern omits are not kept.
            lvRetstr = lvRetstr & fldDateTimeFile.ToString & "|@|"
            lvRetstr = lvRetstr & fldFileName & "|@|"
            lvRetstr = lvRetstr & fldRenamedFileName & "|@|"
            lvRetstr = lvRetstr & fldDummy20 & "|@|"

            ' Drops the final "|@|", leaving nine separators between ten fields, so text ending
            ' "...|@|x|@|" becomes "...|@|x".
            lvRetstr = lvRetstr.Remove(lvRetstr.Length - 3)
            Return lvRetstr
        End Function

        Public Overridable Function Deserialize(pString As String) As BriteVex.EXT.TARTPRSMPExt
            ' Split gives one part more than the number of separators, so well-formed text gives
            ' exactly ten parts. With fewer, a later index throws IndexOutOfRangeException after
            ' earlier fields were already set, and parts past the tenth are ignored. String fields
            ' must not contain "|@|", or later parts shift.
            Dim lvStr As String() = Split(pString, "|@|")
            ' Numeric and date fields receive text through Visual Basic's implicit conversion, so
            ' "7" becomes status 7, while empty or non-numeric text throws InvalidCastException
            ' and leaves earlier fields changed.
            fldStatus = lvStr(0)
            fldBrandShortCode = lvStr(1)
            fldRegionCode = lvStr(2)
            fldVersionId = lvStr(3)
            fldSeqId = lvStr(4)
            fldExtBrandSeqId = lvStr(5)
            fldDateTimeFile = lvStr(6)
            fldFileName = lvStr(7)
            fldRenamedFileName = lvStr(8)
            fldDummy20 = lvStr(9)

            ' Returns this same instance, now overwritten, rather than a new object.
            Return Me
        End Function

        ''' <summary>
        ''' Copies the ten fields into a new TARTPRSMPStruct; FillType is the reverse and reads the
        ''' same ten fields back.
        ''' </summary>
        Public Function FillStruct() As BriteVex.STRUCT.TARTPRSMPStruct

            Dim lvRetstruct As New BriteVex.STRUCT.TARTPRSMPStruct
            lvRetstruct.fldStatus = fldStatus
            lvRetstruct.fldBrandShortCode = fldBrandShortCode
            lvRetstruct.fldRegionCode = fldRegionCode
            lvRetstruct.fldVersionId = fldVersionId
            lvRetstruct.fldSeqId = fldSeqId
            lvRetstruct.fldExtBrandSeqId = fldExtBrandSeqId
            lvRetstruct.fldDateTimeFile = fldDateTimeFile
            lvRetstruct.fldFileName = fldFileName
            lvRetstruct.fldRenamedFileName = fldRenamedFileName
            lvRetstruct.fldDummy20 = fldDummy20

            Return lvRetstruct
        End Function

        ''' <summary>
        ''' Overwrites every field from the struct through the setters, raising ten notices.
        ''' </summary>
        Public Sub FillType(pTARTPRSMPStruct As BriteVex.STRUCT.TARTPRSMPStruct)
            fldStatus = pTARTPRSMPStruct.fldStatus
            fldBrandShortCode = pTARTPRSMPStruct.fldBrandShortCode
            fldRegionCode = pTARTPRSMPStruct.fldRegionCode
            fldVersionId = pTARTPRSMPStruct.fldVersionId
            fldSeqId = pTARTPRSMPStruct.fldSeqId
            fldExtBrandSeqId = pTARTPRSMPStruct.fldExtBrandSeqId
            fldDateTimeFile = pTARTPRSMPStruct.fldDateTimeFile
            fldFileName = pTARTPRSMPStruct.fldFileName
            fldRenamedFileName = pTARTPRSMPStruct.fldRenamedFileName
            fldDummy20 = pTARTPRSMPStruct.fldDummy20
        End Sub

        ''' <summary>
        ''' The target is typed Object, so each assignment is late bound and needs a writable member
        ''' of exactly that name on the target's run-time type; otherwise a MissingMemberException
        ''' is thrown partway through.
        ''' </summary>
        Public Sub FillStructThrift(ByRef pTARTPRSMPStruct As Object)

            pTARTPRSMPStruct.fldStatus = fldStatus
            pTARTPRSMPStruct.fldBrandShortCode = fldBrandShortCode
            pTARTPRSMPStruct.fldRegionCode = fldRegionCode
            pTARTPRSMPStruct.fldVersionId = fldVersionId
            pTARTPRSMPStruct.fldSeqId = fldSeqId
            pTARTPRSMPStruct.fldExtBrandSeqId = fldExtBrandSeqId
            pTARTPRSMPStruct.fldDateTimeFile = fldDateTimeFile
            pTARTPRSMPStruct.fldFileName = fldFileName
            pTARTPRSMPStruct.fldRenamedFileName = fldRenamedFileName
            pTARTPRSMPStruct.fldDummy20 = fldDummy20
        End Sub

        ''' <summary>
        ''' Reads the same ten names late bound from any object; each value is converted to the
        ''' property's type on assignment, so a value that cannot convert throws and leaves earlier
        ''' fields already changed.
        ''' </summary>
        Public Sub FillTypeThrift(pTARTPRSMPStruct As Object)
            fldStatus = pTARTPRSMPStruct.fldStatus
            fldBrandShortCode = pTARTPRSMPStruct.fldBrandShortCode
            fldRegionCode = pTARTPRSMPStruct.fldRegionCode
            fldVersionId = pTARTPRSMPStruct.fldVersionId
            fldSeqId = pTARTPRSMPStruct.fldSeqId
            fldExtBrandSeqId = pTARTPRSMPStruct.fldExtBrandSeqId
            fldDateTimeFile = pTARTPRSMPStruct.fldDateTimeFile
            fldFileName = pTARTPRSMPStruct.fldFileName
            fldRenamedFileName = pTARTPRSMPStruct.fldRenamedFileName
            fldDummy20 = pTARTPRSMPStruct.fldDummy20
        End Sub

    End Class

    ''' <summary>
    ''' Plain list of records, written to and read from text in which each record's own text is
    ''' separated by "|#|".
    ''' </summary>
    <Serializable()> Public Class TARTPRSMPCollBase
        Inherits Collection(Of BriteVex.EXT.TARTPRSMPExt)

        ''' <summary>
        ''' Copies references only: the new TARTPRSMPCollExt holds the same item objects, so a
        ''' change to an item shows through both collections, while adding or removing items affects
        ''' only one.
        ''' </summary>
        Public Overridable Function ShallowClone() As Collection(Of BriteVex.EXT.TARTPRSMPExt)
            Dim lvRetColl As New BriteVex.EXT.TARTPRSMPCollExt
            For Each xEnum As BriteVex.EXT.TARTPRSMPExt In Me
                lvRetColl.Add(xEnum)
            Next
            Return lvRetColl
        End Function

        ''' <summary>
        ''' Each item is copied through its own DeepClone, so the result shares no item objects with
        ''' this collection.
        ''' </summary>
        Public Overridable Function DeepClone() As Collection(Of BriteVex.EXT.TARTPRSMPExt)
            Dim lvRetColl As New BriteVex.EXT.TARTPRSMPCollExt()
            For Each xEnum As BriteVex.EXT.TARTPRSMPExt In Me
                Dim xItem As New BriteVex.EXT.TARTPRSMPExt
                xItem = xEnum.DeepClone()
                lvRetColl.Add(xItem)
            Next

            Return lvRetColl
        End Function

        Public Function Serialize() As String
            Dim xValue As String = String.Empty
            Dim xRetstr As String = String.Empty
            For Each xItem As BriteVex.EXT.TARTPRSMPExt In Me
                xValue = xItem.Serialize()
                ' Each record's text is followed by "|#|"; with two records whose texts are A and
                ' B, the loop gives "A|#|B|#|", and the trim below leaves "A|#|B".
                xRetstr = xRetstr & xValue & "|#|"
            Next
            ' An empty collection leaves empty text, so the check skips the trim; any record's
            ' text holds nine "|@|" separators, so one item alone already exceeds three
            ' characters.
            If xRetstr.Length > 3 Then
                xRetstr = xRetstr.Remove(xRetstr.Length - 3)
            End If

            Return xRetstr
        End Function

        Public Function Deserialize(pString As String) As BriteVex.EXT.TARTPRSMPCollExt
            Dim xStr As String = pString
            Dim xValue As String = String.Empty

            ' Adds to any items already present. An empty string adds no item.
            If String.IsNullOrEmpty(pString) Then Return Me
            ' Each part is passed to a new item's Deserialize; a part that fails there throws
            ' after the earlier items were already added, and record text must not contain "|#|".
            Dim xSplitValues() As String = Split(xStr, "|#|")
            For Each xValue In xSplitValues
                Dim xItem As BriteVex.EXT.TARTPRSMPExt = New BriteVex.EXT.TARTPRSMPExt()
                xItem.Deserialize(xValue)
                Me.Add(xItem)
            Next

            Return Me
        End Function

    End Class

    ''' <summary>
    ''' Same text format and cloning as TARTPRSMPCollBase, but as an ObservableCollection, so every
    ''' Add and Remove raises CollectionChanged.
    ''' </summary>
    <Serializable()> Public Class TARTPRSMPCollObsBase
        Inherits ObservableCollection(Of BriteVex.EXT.TARTPRSMPExt)

        ''' <summary>
        ''' Builds a TARTPRSMPCollObsExt holding the same item objects; changes to an item show
        ''' through both collections.
        ''' </summary>
        Public Overridable Function ShallowClone() As ObservableCollection(Of BriteVex.EXT.TARTPRSMPExt)
            Dim lvRetColl As New BriteVex.EXT.TARTPRSMPCollObsExt
            For Each xEnum As BriteVex.EXT.TARTPRSMPExt In Me
                lvRetColl.Add(xEnum)
            Next
            Return lvRetColl
        End Function

        ''' <summary>
        ''' Items are copied one by one through their DeepClone, so listeners on the new collection
        ''' see one Add notice per item.
        ''' </summary>
        Public Overridable Function DeepClone() As ObservableCollection(Of BriteVex.EXT.TARTPRSMPExt)
            Dim lvRetColl As New BriteVex.EXT.TARTPRSMPCollObsExt()
            For Each xEnum As BriteVex.EXT.TARTPRSMPExt In Me
                Dim xItem As New BriteVex.EXT.TARTPRSMPExt
                xItem = xEnum.DeepClone()
                lvRetColl.Add(xItem)
            Next

            Return lvRetColl
        End Function

        Public Function Serialize() As String
            Dim xValue As String = String.Empty
            Dim xRetstr As String = String.Empty
            For Each xItem As BriteVex.EXT.TARTPRSMPExt In Me
                xValue = xItem.Serialize()
                xRetstr = xRetstr & xValue & "|#|"
            Next
            ' Skips the trim for an empty collection, whose text stays empty.
            If xRetstr.Length > 3 Then
                xRetstr = xRetstr.Remove(xRetstr.Length - 3)
            End If
            Return xRetstr
        End Function

        Public Function Deserialize(pString As String) As BriteVex.EXT.TARTPRSMPCollObsExt
            ' Empty or Nothing text leaves the collection unchanged; otherwise records are
            ' appended to any items already present, and each Add below raises its own
            ' CollectionChanged notice.
            If String.IsNullOrEmpty(pString) Then Return Me
            Dim xStr As String = pString
            Dim xValue As String = String.Empty

            ' Like the list version, a part that fails in the item's Deserialize throws after
            ' earlier items were added, and their notices have already fired.
            Dim xSplitValues() As String = Split(xStr, "|#|")
            For Each xValue In xSplitValues
                Dim xItem As BriteVex.EXT.TARTPRSMPExt = New BriteVex.EXT.TARTPRSMPExt()
                xItem.Deserialize(xValue)
                Me.Add(xItem)
            Next

            Return Me
        End Function

    End Class

End Namespace
