' Keeps a six-field record whose setters each raise a change notification through the inherited
' NotifyPropertyChanged, and moves that record between several forms: a typed STRUCT copy, any
' late-bound object with matching member names, a line of text, and shallow or deep clones. Record
' text puts fields between "|@|" markers and list text puts records between "|#|" markers, so a
' list is split into records first and each record is then split into fields by its own
' Deserialize. The plain and observable collection classes hold the EXT subtype and build EXT
' instances when cloning or reading text, which is why the base code casts to and returns EXT
' types throughout.
Imports WellaVan

Namespace BASE
    <Serializable()> Public Class TARTSETDTBase
        Inherits WellaVan.GLBTypeBase

        ''' <summary>
        ''' Private backing fields are written only through the fld properties inside this class, so
        ''' every change made by Clear, Deserialize and the Fill methods raises a notification.
        ''' </summary>
        Private pvStatus As Short
        Private pvSetId As Long
        Private pvType As Short
        Private pvFileName As String
        Private pvImportDateTime As Date
        Private pvDummy_50 As String

        ''' <summary>
        ''' Each setter raises the notification even when the new value equals the old one, because
        ''' no comparison is made.
        ''' </summary>
        Public Overridable Property fldStatus() As Short
            Get
                Return pvStatus
            End Get
            Set(ByVal value As Short)
                pvStatus = value
                NotifyPropertyChanged("fldStatus")
            End Set
        End Property

        Public Overridable Property fldSetId() As Long
            Get
                Return pvSetId
            End Get
            Set(ByVal value As Long)
                pvSetId = value
                NotifyPropertyChanged("fldSetId")
            End Set
        End Property

        Public Overridable Property fldType() As Short
            Get
                Return pvType
            End Get
            Set(ByVal value As Short)
                pvType = value
                NotifyPropertyChanged("fldType")
            End Set
        End Property

        Public Overridable Property fldFileName() As String
            Get
                Return pvFileName
            End Get
            Set(ByVal value As String)
                pvFileName = value
                NotifyPropertyChanged("fldFileName")
            End Set
        End Property

        Public Overridable Property fldImportDateTime() As Date
            Get
                Return pvImportDateTime
            End Get
            Set(ByVal value As Date)
                pvImportDateTime = value
                NotifyPropertyChanged("fldImportDateTime")
            End Set
        End Property

        Public Overridable Property fldDummy_50() As String
            Get
                Return pvDummy_50
            End Get
            Set(ByVal value As String)
                pvDummy_50 = value
                NotifyPropertyChanged("fldDummy_50")
            End Set
        End Property


        ''' <summary>
        ''' Resets each field through its property, so one change notification fires per field. The
        ''' date becomes Nothing, which for Date is DateTime.MinValue. The strings become empty
        ''' rather than Nothing.
        ''' </summary>
        Overrides Sub Clear()
            fldStatus = 0
            fldSetId = 0
            fldType = 0
            fldFileName = String.Empty
            fldImportDateTime = Nothing
            fldDummy_50 = String.Empty
        End Sub


        Public Overridable Function ShallowClone() As EXT.TARTSETDTExt
            ' MemberwiseClone copies every field, base-class ones included, into a new object of
            ' the same runtime type; the cast succeeds only when that type is EXT.TARTSETDTExt or
            ' derives from it, otherwise it throws InvalidCastException.
            Return CType(MemberwiseClone(), EXT.TARTSETDTExt)
        End Function

        Public Overridable Function DeepClone() As EXT.TARTSETDTExt
            ' Copies only the six fields declared here, through the properties, so each assignment
            ' raises a notification on the new object; strings are shared references, and since
            ' .NET strings are immutable neither copy can change the other's text.
            Dim lclone As New EXT.TARTSETDTExt

            lclone.fldStatus = Me.fldStatus
            lclone.fldSetId = Me.fldSetId
            lclone.fldType = Me.fldType
            lclone.fldFileName = Me.fldFileName
            lclone.fldImportDateTime = Me.fldImportDateTime
            lclone.fldDummy_50 = Me.fldDummy_50

            Return lclone
        End Function

        ''' <summary>
        ''' Writes the six fields in a fixed order, joined by "|@|". Deserialize reads them back by
        ''' position, so both methods must change together. For status 1, set 42, type 3 and file
        ''' "a.txt", the text starts "1|@|42|@|3|@|a.txt|@|". A value that contains "|@|" shifts
        ''' every later field. A string field that is Nothing is written as empty text.
        ''' </summary>
        Public Overridable Function Serialize() As String
            Dim lStr As String = String.Empty

            lStr &= fldStatus.ToString & "|@|"
            lStr &= fldSetId.ToString & "|@|"
            lStr &= fldType.ToString & "|@|"
            lStr &= fldFileName & "|@|"
            ' The date is written in the current culture's default format and read back with CType
            ' in Deserialize, so text written under one culture setting may not parse under
            ' another.
            lStr &= fldImportDateTime.ToString & "|@|"
            lStr &= fldDummy_50 & "|@|"
            ' Each record writes six markers, so removing the last three characters removes
            ' exactly the trailing "|@|"; the string is never shorter than eighteen characters, so
            ' Remove cannot go out of range.
            lStr = lStr.Remove(lStr.Length - 3)
            Return (lStr)
        End Function

        Public Overridable Function Deserialize(ByVal pString As String) As EXT.TARTSETDTExt
            ' Split keeps empty parts, so empty strings come back as empty fields and positions
            ' stay aligned; text with fewer than six parts makes the indexing below throw
            ' IndexOutOfRangeException, and parts past the sixth are ignored.
            Dim lStr() As String = Split(pString, "|@|")

            ' The numeric and date conversions throw InvalidCastException on empty or non-numeric
            ' text, and the fields assigned before the failing one stay overwritten.
            Me.fldStatus = CType(lStr(0), Short)
            Me.fldSetId = CType(lStr(1), Long)
            Me.fldType = CType(lStr(2), Short)
            Me.fldFileName = CType(lStr(3), String)
            Me.fldImportDateTime = CType(lStr(4), Date)
            Me.fldDummy_50 = CType(lStr(5), String)

            ' Returns this same instance rather than a copy, which works only when this object is
            ' an EXT.TARTSETDTExt.
            Return (Me)
        End Function

        Public Function FillStruct() As STRUCT.TARTSETDTStruct
            ' Fills a new struct field by field, so later changes to the record do not reach it.
            Dim lStruct As New STRUCT.TARTSETDTStruct

            lStruct.fldStatus = Me.fldStatus
            lStruct.fldSetId = Me.fldSetId
            lStruct.fldType = Me.fldType
            lStruct.fldFileName = Me.fldFileName
            lStruct.fldImportDateTime = Me.fldImportDateTime
            lStruct.fldDummy_50 = Me.fldDummy_50

            Return (lStruct)
        End Function

        Public Sub FillType(ByVal pTARTSETDTStruct As STRUCT.TARTSETDTStruct)
            ' Writes through the properties, so six notifications fire even when the struct's
            ' values match the current ones.
            fldStatus = pTARTSETDTStruct.fldStatus
            fldSetId = pTARTSETDTStruct.fldSetId
            fldType = pTARTSETDTStruct.fldType
            fldFileName = pTARTSETDTStruct.fldFileName
            fldImportDateTime = pTARTSETDTStruct.fldImportDateTime
            fldDummy_50 = pTARTSETDTStruct.fldDummy_50
        End Sub


        ''' <summary>
        ''' Because the parameter is Object, each member access is late-bound: any object exposing
        ''' these six member names can be filled, and a missing member fails only at run time with
        ''' MissingMemberException.
        ''' </summary>
        Public Sub FillStructThrift(ByRef pTARTSETDTStruct As Object)

            pTARTSETDTStruct.fldStatus = Me.fldStatus
            pTARTSETDTStruct.fldSetId = Me.fldSetId
            pTARTSETDTStruct.fldType = Me.fldType
            pTARTSETDTStruct.fldFileName = Me.fldFileName
            pTARTSETDTStruct.fldImportDateTime = Me.fldImportDateTime
            pTARTSETDTStruct.fldDummy_50 = Me.fldDummy_50
        End Sub
        Public Sub FillTypeThrift(ByVal pTARTSETDTStruct As Object)
            ' Late-bound values are converted to each property's type on assignment, so an
            ' incompatible value throws partway through, after the earlier fields were already
            ' set.
            fldStatus = pTARTSETDTStruct.fldStatus
            fldSetId = pTARTSETDTStruct.fldSetId
            fldType = pTARTSETDTStruct.fldType
            fldFileName = pTARTSETDTStruct.fldFileName
            fldImportDateTime = pTARTSETDTStruct.fldImportDateTime
            fldDummy_50 = pTARTSETDTStruct.fldDummy_50
        End Sub


    End Class

    <Serializable()> Public Class TARTSETDTCollBase
        Inherits Collections.ObjectModel.Collection(Of EXT.TARTSETDTExt)

        ''' <summary>
        ''' The clone has its own inner item list holding the same items.
        ''' </summary>
        Public Overridable Function ShallowClone() As ObjectModel.Collection(Of EXT.TARTSETDTExt)
            ' Builds the EXT collection type even though the declared return type is the base
            ' Collection, so callers can cast the result back to TARTSETDTCollExt.
            Dim lColl As New EXT.TARTSETDTCollExt
            For Each lT As EXT.TARTSETDTExt In Me
                lColl.Add(lT)
            Next
            Return lColl
        End Function

        Public Overridable Function DeepClone() As ObjectModel.Collection(Of EXT.TARTSETDTExt)
            Dim lColl As New EXT.TARTSETDTCollExt
            Dim lLine As EXT.TARTSETDTExt

            ' Each record is replaced by its own DeepClone, so editing a cloned record leaves the
            ' source records untouched.
            For Each lT As EXT.TARTSETDTExt In Me
                lLine = New EXT.TARTSETDTExt
                lLine = lT.DeepClone
                lColl.Add(lLine)
            Next

            Return (lColl)
        End Function

        Public Function Serialize() As String
            Dim lStr As String = String.Empty
            Dim lRet As String = String.Empty

            For Each lT As EXT.TARTSETDTExt In Me
                lStr = lT.Serialize
                ' Records are joined with "|#|", which differs from the "|@|" field marker; for
                ' records A and B the result is "A|#|B". A field containing "|#|" would be read
                ' back as two records.
                lRet &= lStr & "|#|"
            Next
            ' An empty collection leaves lRet empty and skips the trim; otherwise the trailing
            ' "|#|" is removed.
            If lRet.Length > 3 Then
                lRet = lRet.Remove(lRet.Length - 3)
            End If
            Return (lRet)
        End Function

        ''' <summary>
        ''' Appends to any existing items instead of replacing them. An empty string adds no items.
        ''' Returning Me as TARTSETDTCollExt requires this instance to be of that type.
        ''' </summary>
        Public Function Deserialize(ByVal pString As String) As EXT.TARTSETDTCollExt
            If String.IsNullOrEmpty(pString) Then Return (Me)
            ' Each part goes to a new record's Deserialize, so a malformed part throws there, and
            ' the records added before it stay in the collection.
            Dim lStr() As String = Split(pString, "|#|")
            Dim lTDt As EXT.TARTSETDTExt

            For Each lS As String In lStr
                lTDt = New EXT.TARTSETDTExt
                lTDt.Deserialize(lS)
                ' MyBase.Add passes through the collection's InsertItem, so any override of it in
                ' the EXT class still runs.
                MyBase.Add(lTDt)
            Next
            Return (Me)
        End Function

    End Class

    <Serializable()> Public Class TARTSETDTCollObsBase
        Inherits Collections.ObjectModel.ObservableCollection(Of EXT.TARTSETDTExt)

        ''' <summary>
        ''' The clone has its own inner item list holding the same items.
        ''' </summary>
        Public Overridable Function ShallowClone() As ObjectModel.ObservableCollection(Of EXT.TARTSETDTExt)
            ' Each Add raises CollectionChanged on the new collection, while the records
            ' themselves are shared with the source, so an edit to one shows in both.
            Dim lColl As New EXT.TARTSETDTCollObsExt
            For Each lT As EXT.TARTSETDTExt In Me
                lColl.Add(lT)
            Next
            Return lColl
        End Function

        Public Overridable Function DeepClone() As ObjectModel.ObservableCollection(Of EXT.TARTSETDTExt)
            Dim lColl As New EXT.TARTSETDTCollObsExt
            Dim lLine As EXT.TARTSETDTExt

            ' Adding clones one at a time raises a separate CollectionChanged event on the new
            ' collection for each record.
            For Each lT As EXT.TARTSETDTExt In Me
                lLine = New EXT.TARTSETDTExt
                lLine = lT.DeepClone
                lColl.Add(lLine)
            Next

            Return (lColl)
        End Function

        Public Function Serialize() As String
            Dim lStr As String = String.Empty
            Dim lRet As String = String.Empty

            For Each lT As EXT.TARTSETDTExt In Me
                lStr = lT.Serialize
                ' The layout and separator match the plain collection's Serialize, so text from
                ' either class can be read by the other's Deserialize.
                lRet &= lStr & "|#|"
            Next
            If lRet.Length > 3 Then
                lRet = lRet.Remove(lRet.Length - 3)
            End If
            Return (lRet)
        End Function


        ''' <summary>
        ''' Appends to existing items. An empty string adds no items.
        ''' </summary>
        Public Function Deserialize(ByVal pString As String) As EXT.TARTSETDTCollObsExt
            If String.IsNullOrEmpty(pString) Then Return (Me)
            Dim lStr() As String = Split(pString, "|#|")
            Dim lTDt As EXT.TARTSETDTExt

            ' A malformed part throws inside the record's Deserialize, and the records added
            ' before it remain.
            For Each lS As String In lStr
                lTDt = New EXT.TARTSETDTExt
                lTDt.Deserialize(lS)
                ' Each Add raises CollectionChanged, so a bound view is notified once per record
                ' rather than once for the whole batch.
                MyBase.Add(lTDt)
            Next
            Return (Me)
        End Function

    End Class


End Namespace
