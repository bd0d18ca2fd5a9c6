' Keeps a six-field record with notifying setters and converts it to and from text, a
' STRUCT.TARTSETHDStruct, any late-bound object with the same member names, and shallow or deep
' clones. The text and clone paths carry all six fields, but the struct paths move only five:
' fldFlagSet1 is not written out and is set to 0 on the way back in, and fldDummy_48 pairs with
' the struct's fldDummy_50. Plain and observable collections of the EXT subtype join records with
' "|#|" and split them back, leaving each record's field layout to the record itself.
Imports WellaVan

Namespace BASE
    <Serializable()> Public Class TARTSETHDBase
        Inherits WellaVan.GLBTypeBase

        ''' <summary>
        ''' These fields are private and written only through the matching properties, so every
        ''' change made inside this class raises a notification.
        ''' </summary>
        Private pvStatus As Short
        Private pvSetId As Long
        Private pvSetName As String
        Private pvImportDateTime As Date
        Private pvFlagSet1 As Short
        Private pvDummy_48 As String

        ''' <summary>
        ''' The notification fires on every assignment, including one that stores the value already
        ''' held.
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

        Public Overridable Property fldSetName() As String
            Get
                Return pvSetName
            End Get
            Set(ByVal value As String)
                pvSetName = value
                NotifyPropertyChanged("fldSetName")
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

        Public Overridable Property fldFlagSet1() As Short
            Get
                Return pvFlagSet1
            End Get
            Set(ByVal value As Short)
                pvFlagSet1 = value
                NotifyPropertyChanged("fldFlagSet1")
            End Set
        End Property

        Public Overridable Property fldDummy_48() As String
            Get
                Return pvDummy_48
            End Get
            Set(ByVal value As String)
                pvDummy_48 = value
                NotifyPropertyChanged("fldDummy_48")
            End Set
        End Property

        ''' <summary>
        ''' The date resets to DateTime.MinValue. The strings reset to empty rather than Nothing.
        ''' </summary>
        Overrides Sub Clear()
            fldStatus = 0
            fldSetId = 0
            fldSetName = String.Empty
            fldImportDateTime = Nothing
            fldFlagSet1 = 0
            fldDummy_48 = String.Empty
        End Sub

        Public Overridable Function ShallowClone() As EXT.TARTSETHDExt
            ' MemberwiseClone returns an object of this instance's runtime type, so the cast
            ' throws InvalidCastException unless that type is EXT.TARTSETHDExt or derives from it.
            Return CType(MemberwiseClone(), EXT.TARTSETHDExt)
        End Function

        Public Overridable Function DeepClone() As EXT.TARTSETHDExt
            ' Copies all six declared fields, fldFlagSet1 included, through the properties, so the
            ' new object raises one notification per field.
            Dim lclone As New EXT.TARTSETHDExt

            lclone.fldStatus = Me.fldStatus
            lclone.fldSetId = Me.fldSetId
            lclone.fldSetName = Me.fldSetName
            lclone.fldImportDateTime = Me.fldImportDateTime
            lclone.fldFlagSet1 = Me.fldFlagSet1
            lclone.fldDummy_48 = Me.fldDummy_48

            Return lclone
        End Function

        ''' <summary>
        ''' Six fields in fixed order, joined by "|@|", and read back by position in Deserialize.
        ''' fldFlagSet1 travels here even though the structs do not carry it. A name containing
        ''' "|@|" shifts the later fields. A name that is Nothing is written as empty text.
        ''' </summary>
        Public Overridable Function Serialize() As String
            Dim lStr As String = String.Empty

            lStr &= fldStatus.ToString & "|@|"
            lStr &= fldSetId.ToString & "|@|"
            lStr &= fldSetName & "|@|"
            ' The date text follows the current culture, and Deserialize parses it with CType
            ' under whatever culture is current then.
            lStr &= fldImportDateTime.ToString & "|@|"
            lStr &= fldFlagSet1.ToString & "|@|"
            lStr &= fldDummy_48 & "|@|"
            ' Six markers are always appended, so trimming three characters drops only the last
            ' "|@|".
            lStr = lStr.Remove(lStr.Length - 3)
            Return (lStr)
        End Function

        Public Overridable Function Deserialize(ByVal pString As String) As EXT.TARTSETHDExt
            ' Fields are read by position: text with fewer than six parts throws
            ' IndexOutOfRangeException below, and parts past the sixth are ignored.
            Dim lStr() As String = Split(pString, "|@|")

            Me.fldStatus = CType(lStr(0), Short)
            Me.fldSetId = CType(lStr(1), Long)
            Me.fldSetName = CType(lStr(2), String)
            ' A date or number that cannot be converted throws InvalidCastException, and the
            ' fields assigned before it keep their new values.
            Me.fldImportDateTime = CType(lStr(3), Date)
            Me.fldFlagSet1 = CType(lStr(4), Short)
            Me.fldDummy_48 = CType(lStr(5), String)

            ' Returns this same instance, which must be an EXT.TARTSETHDExt.
            Return (Me)
        End Function

        Public Function FillStruct() As STRUCT.TARTSETHDStruct
            ' Fills a new struct, and fldFlagSet1 is not copied into it.
            Dim lStruct As New STRUCT.TARTSETHDStruct

            lStruct.fldStatus = Me.fldStatus
            lStruct.fldSetId = Me.fldSetId
            lStruct.fldSetName = Me.fldSetName
            lStruct.fldImportDateTime = Me.fldImportDateTime
            ' The struct's slot for this string is named fldDummy_50, and FillType and
            ' FillTypeThrift read it back from there.
            lStruct.fldDummy_50 = Me.fldDummy_48

            Return (lStruct)
        End Function

        Public Sub FillType(ByVal pTARTSETHDStruct As STRUCT.TARTSETHDStruct)
            fldStatus = pTARTSETHDStruct.fldStatus
            fldSetId = pTARTSETHDStruct.fldSetId
            fldSetName = pTARTSETHDStruct.fldSetName
            fldImportDateTime = pTARTSETHDStruct.fldImportDateTime
            ' The flag is reset rather than kept, so FillStruct followed by FillType turns a flag
            ' of 5 into 0.
            fldFlagSet1 = 0
            fldDummy_48 = pTARTSETHDStruct.fldDummy_50
        End Sub

        ''' <summary>
        ''' Each member is late-bound on an Object, so any object with these five member names
        ''' works, and a missing name throws MissingMemberException at run time.
        ''' </summary>
        Public Sub FillStructThrift(ByRef pTARTSETHDStruct As Object)

            pTARTSETHDStruct.fldStatus = Me.fldStatus
            pTARTSETHDStruct.fldSetId = Me.fldSetId
            pTARTSETHDStruct.fldSetName = Me.fldSetName
            pTARTSETHDStruct.fldImportDateTime = Me.fldImportDateTime
            pTARTSETHDStruct.fldDummy_50 = Me.fldDummy_48
        End Sub

        Public Sub FillTypeThrift(ByVal pTARTSETHDStruct As Object)
            ' Late-bound values are converted to the property types on assignment; a failed
            ' conversion stops the method with the earlier fields already changed.
            fldStatus = pTARTSETHDStruct.fldStatus
            fldSetId = pTARTSETHDStruct.fldSetId
            fldSetName = pTARTSETHDStruct.fldSetName
            fldImportDateTime = pTARTSETHDStruct.fldImportDateTime
            ' The flag is reset to 0 here as well, since the source object carries no flag value.
            fldFlagSet1 = 0
            fldDummy_48 = pTARTSETHDStruct.fldDummy_50
        End Sub

    End Class

    <Serializable()> Public Class TARTSETHDCollBase
        Inherits Collections.ObjectModel.Collection(Of EXT.TARTSETHDExt)

        ''' <summary>
        ''' The clone has its own inner item list holding the same items.
        ''' </summary>
        Public Overridable Function ShallowClone() As ObjectModel.Collection(Of EXT.TARTSETHDExt)
            ' Returns the EXT collection type under the base declared type, so a cast back to
            ' TARTSETHDCollExt succeeds.
            Dim lColl As New EXT.TARTSETHDCollExt
            For Each lT As EXT.TARTSETHDExt In Me
                lColl.Add(lT)
            Next
            Return lColl
        End Function

        Public Overridable Function DeepClone() As ObjectModel.Collection(Of EXT.TARTSETHDExt)
            Dim lColl As New EXT.TARTSETHDCollExt
            Dim lLine As EXT.TARTSETHDExt

            ' Each record's own DeepClone gives the new collection independent records.
            For Each lT As EXT.TARTSETHDExt In Me
                lLine = New EXT.TARTSETHDExt
                lLine = lT.DeepClone
                lColl.Add(lLine)
            Next

            Return (lColl)
        End Function

        Public Function Serialize() As String
            Dim lStr As String = String.Empty
            Dim lRet As String = String.Empty

            For Each lT As EXT.TARTSETHDExt In Me
                lStr = lT.Serialize
                ' Records are joined by "|#|"; for records A, B and C the text is "A|#|B|#|C", so
                ' a field containing "|#|" would split into extra records when read back.
                lRet &= lStr & "|#|"
            Next
            ' An empty collection returns an empty string, which the matching Deserialize treats
            ' as no records.
            If lRet.Length > 3 Then
                lRet = lRet.Remove(lRet.Length - 3)
            End If
            Return (lRet)
        End Function

        ''' <summary>
        ''' Appends to existing items. An empty string adds no items. Returning Me requires this
        ''' instance to be a TARTSETHDCollExt.
        ''' </summary>
        Public Function Deserialize(ByVal pString As String) As EXT.TARTSETHDCollExt
            If String.IsNullOrEmpty(pString) Then Return (Me)
            Dim lStr() As String = Split(pString, "|#|")
            Dim lTDt As EXT.TARTSETHDExt

            ' A part that fails to parse throws inside the record's Deserialize, after the earlier
            ' records were already added.
            For Each lS As String In lStr
                lTDt = New EXT.TARTSETHDExt
                lTDt.Deserialize(lS)
                ' MyBase.Add runs through InsertItem, so any override of it in the EXT class
                ' applies.
                MyBase.Add(lTDt)
            Next
            Return (Me)
        End Function

    End Class

    <Serializable()> Public Class TARTSETHDCollObsBase
        Inherits Collections.ObjectModel.ObservableCollection(Of EXT.TARTSETHDExt)

        ''' <summary>
        ''' The clone has its own inner item list holding the same items.
        ''' </summary>
        Public Overridable Function ShallowClone() As ObjectModel.ObservableCollection(Of EXT.TARTSETHDExt)
            ' The new collection raises CollectionChanged per Add, and the records are the same
            ' objects as in the source.
            Dim lColl As New EXT.TARTSETHDCollObsExt
            For Each lT As EXT.TARTSETHDExt In Me
                lColl.Add(lT)
            Next
            Return lColl
        End Function

        Public Overridable Function DeepClone() As ObjectModel.ObservableCollection(Of EXT.TARTSETHDExt)
            Dim lColl As New EXT.TARTSETHDCollObsExt
            Dim lLine As EXT.TARTSETHDExt

            ' Each record is deep-cloned, so the new collection's records can be edited without
            ' touching the source.
            For Each lT As EXT.TARTSETHDExt In Me
                lLine = New EXT.TARTSETHDExt
                lLine = lT.DeepClone
                lColl.Add(lLine)
            Next

            Return (lColl)
        End Function

        Public Function Serialize() As String
            Dim lStr As String = String.Empty
            Dim lRet As String = String.Empty

            For Each lT As EXT.TARTSETHDExt In Me
                lStr = lT.Serialize
                ' The same record separator as the plain collection, so either class can read the
                ' other's text.
                lRet &= lStr & "|#|"
            Next
            If lRet.Length > 3 Then
                lRet = lRet.Remove(lRet.Length - 3)
            End If
            Return (lRet)
        End Function


        ''' <summary>
        ''' Appends to existing items, raising CollectionChanged per header. An empty string adds
        ''' no items.
        ''' </summary>
        Public Function Deserialize(ByVal pString As String) As EXT.TARTSETHDCollObsExt
            If String.IsNullOrEmpty(pString) Then Return (Me)
            Dim lStr() As String = Split(pString, "|#|")
            Dim lTDt As EXT.TARTSETHDExt

            ' A malformed part throws partway through, and the records added before it stay in the
            ' collection.
            For Each lS As String In lStr
                lTDt = New EXT.TARTSETHDExt
                lTDt.Deserialize(lS)
                MyBase.Add(lTDt)
            Next
            Return (Me)
        End Function

    End Class

End Namespace
