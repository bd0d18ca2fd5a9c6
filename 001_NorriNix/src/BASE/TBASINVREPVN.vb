' Holds one record of four values (a version number, a state code, a creation date and
' fldDummy_20) and moves it between several forms. The forms are bound properties that raise
' change notifications, a text form with "|@|" between fields and "|#|" between records, a
' TINVREPVNStruct, and any object that exposes the same member names. TINVREPVNCollBase and
' TINVREPVNCollObsBase apply the same cloning and text form to a list and to an observable list of
' TINVREPVNExt items, and hand each item to its own Serialize, Deserialize and DeepClone. Several
' results are cast to the NorriNix.EXT types, so the instances in use are expected to be those
' derived types.
Imports WellaVan.TYPES
Imports NorriNix.STRUCT
Imports NorriNix.EXT


Namespace BASE

    <Serializable>
    Public Class TINVREPVNBase
        Inherits WellaVan.GLBTypeBase

        ''' <summary>
        ''' Every method below reads and writes these through the properties, so each change made by
        ''' this class raises a notification.
        ''' </summary>
        Private pvVersionNr As Integer
        Private pvStateCd As Short
        Private pvCreationDt As DateTime
        Private pvDummy_20 As String

    Public Sub New()
        MyBase.New()
    End Sub

    Public Overridable Property fldVersionNr() As Integer
        Get
            fldVersionNr = pvVersionNr
        End Get
        Set(pvVersionNrNew As Integer)
            pvVersionNr = pvVersionNrNew
            ' The text passed must match the property name exactly for bindings to refresh; it is
            ' raised on every assignment, even one that leaves the value unchanged.
            NotifyPropertyChanged("fldVersionNr")
        End Set
    End Property

    Public Overridable Property fldStateCd() As Short
        Get
            fldStateCd = pvStateCd
        End Get
        Set(pvStateCdNew As Short)
            pvStateCd = pvStateCdNew
            NotifyPropertyChanged("fldStateCd")
        End Set
    End Property

    Public Overridable Property fldCreationDt() As DateTime
        Get
            fldCreationDt = pvCreationDt
        End Get
        Set(pvCreationDtNew As DateTime)
            pvCreationDt = pvCreationDtNew
            NotifyPropertyChanged("fldCreationDt")
        End Set
    End Property
    Public Overridable Property fldDummy_20() As String
        Get
            fldDummy_20 = pvDummy_20
        End Get
        Set(pvDummy_20New As String)
            pvDummy_20 = pvDummy_20New
            NotifyPropertyChanged("fldDummy_20")
        End Set
    End Property

    ''' <summary>
    ''' Assigning Nothing gives 0, 0 and DateTime.MinValue to the value fields. Each assignment goes
    ''' through its setter, so Clear raises four change notifications. fldDummy_20 becomes empty
    ''' rather than Nothing.
    ''' </summary>
    Public Overrides Sub Clear()
        fldVersionNr = Nothing
        fldStateCd = Nothing
        fldCreationDt = Nothing
        fldDummy_20 = String.Empty
    End Sub

    Public Overridable Function ShallowClone() As NorriNix.EXT.TINVREPVNExt
        ' MemberwiseClone keeps this object's runtime type, so the cast succeeds only when this
        ' instance is a TINVREPVNExt; the four fields are values or immutable strings, so the copy
        ' shares no mutable state.
        ShallowClone = CType(MemberwiseClone(), NorriNix.EXT.TINVREPVNExt)
    End Function


    ''' <summary>
    ''' Builds a new TINVREPVNExt and copies each value through its setter, so unlike ShallowClone
    ''' it also works when this instance is only the base type.
    ''' </summary>
    Public Overridable Function DeepClone() As NorriNix.EXT.TINVREPVNExt

        'copy class instance
        Dim lTINVREPVNExt As New NorriNix.EXT.TINVREPVNExt

        lTINVREPVNExt.fldVersionNr = fldVersionNr
        lTINVREPVNExt.fldStateCd = fldStateCd
        lTINVREPVNExt.fldCreationDt = fldCreationDt
        lTINVREPVNExt.fldDummy_20 = fldDummy_20

        DeepClone = CType(lTINVREPVNExt, NorriNix.EXT.TINVREPVNExt)

    End Function

    Public Overridable Function Serialize() As String
        Dim lSerialized As String = String.Empty
        lSerialized = lSerialized & fldVersionNr.ToString & "|@|"
        lSerialized = lSerialized & fldStateCd.ToString & "|@|"
        ' The date is written in the current culture's format, and Deserialize parses it the same
        ' way, so both ends need matching culture settings.
        lSerialized = lSerialized & fldCreationDt.ToString & "|@|"
        ' A Nothing fldDummy_20 is written as empty text. No field may contain "|@|" or "|#|",
        ' or the text splits in the wrong place.
        lSerialized = lSerialized & fldDummy_20 & "|@|"
        ' Drops the trailing separator. Example: 3, 1, a date D and "abc" give "3|@|1|@|D|@|abc";
        ' an empty fldDummy_20 leaves "3|@|1|@|D|@|", which still splits into four parts.
        lSerialized = lSerialized.Remove(lSerialized.Length - 3)
        Serialize = lSerialized
    End Function


    Public Overridable Function Deserialize(pString As String) As NorriNix.EXT.TINVREPVNExt
        ' Split keeps empty parts; fewer than four parts throws IndexOutOfRangeException, and a
        ' part that cannot be converted throws InvalidCastException.
        Dim lArray() As String = Split(pString, "|@|")

        ' Fields are overwritten in place, so if a later part fails to convert, the earlier fields
        ' already hold the new values.
        fldVersionNr = CType(lArray(0), Integer)
        fldStateCd = CType(lArray(1), Short)
        fldCreationDt = CType(lArray(2), DateTime)
        fldDummy_20 = CType(lArray(3), String)

        Deserialize = CType(Me, NorriNix.EXT.TINVREPVNExt)
    End Function

    ''' <summary>
    ''' FillType reads the same four members back, so the two must list the same fields.
    ''' </summary>
    Public Function FillStruct() As TINVREPVNStruct
        Dim lTINVREPVNStruct As New STRUCT.TINVREPVNStruct
        With lTINVREPVNStruct
            .fldVersionNr = fldVersionNr
            .fldStateCd = fldStateCd
            .fldCreationDt = fldCreationDt
            .fldDummy_20 = fldDummy_20
        End With

        FillStruct = lTINVREPVNStruct
    End Function

    Public Sub FillType(pTINVREPVNStruct As STRUCT.TINVREPVNStruct)

        With pTINVREPVNStruct
            fldVersionNr = .fldVersionNr
            fldStateCd = .fldStateCd
            fldCreationDt = .fldCreationDt
            fldDummy_20 = .fldDummy_20
        End With

    End Sub

    ''' <summary>
    ''' With the parameter typed Object, the members are bound by name at run time, and a target
    ''' that lacks one of these four settable members throws MissingMemberException.
    ''' </summary>
    Public Sub FillStructThrift(ByRef pTINVREPVNStruct As Object)

        With pTINVREPVNStruct
            .fldVersionNr = fldVersionNr
            .fldStateCd = fldStateCd
            .fldCreationDt = fldCreationDt
            .fldDummy_20 = fldDummy_20
        End With

    End Sub

    ''' <summary>
    ''' Each late-bound value is converted to the property's type on assignment, so an incompatible
    ''' value throws.
    ''' </summary>
    Public Sub FillTypeThrift(pTINVREPVNStruct As Object)

        With pTINVREPVNStruct
            fldVersionNr = .fldVersionNr
            fldStateCd = .fldStateCd
            fldCreationDt = .fldCreationDt
            fldDummy_20 = .fldDummy_20
        End With

    End Sub

    End Class

    <Serializable>
    Public Class TINVREPVNCollBase
        Inherits Collections.ObjectModel.Collection(Of NorriNix.EXT.TINVREPVNExt)

    Public Sub New()
        MyBase.New()
    End Sub

    ''' <summary>
    ''' The list is new but the items are the same objects, so editing an item in the copy also
    ''' changes the original.
    ''' </summary>
    Public Overridable Function ShallowClone() As Collections.ObjectModel.Collection(Of NorriNix.EXT.TINVREPVNExt)
        Dim lTINVREPVNColl As New NorriNix.EXT.TINVREPVNCollExt
        For Each lTINVREPVNExt As NorriNix.EXT.TINVREPVNExt In Me
            lTINVREPVNColl.Add(lTINVREPVNExt)
        Next
        ShallowClone = lTINVREPVNColl
    End Function

    Public Overridable Function DeepClone() As Collections.ObjectModel.Collection(Of NorriNix.EXT.TINVREPVNExt)
        'copy class instance
        Dim lTINVREPVNColl As New NorriNix.EXT.TINVREPVNCollExt

        Dim lTINVREPVN As NorriNix.EXT.TINVREPVNExt
        For Each lTINVREPVNExt As NorriNix.EXT.TINVREPVNExt In Me
            lTINVREPVN = New NorriNix.EXT.TINVREPVNExt
            ' Each item's own DeepClone supplies a separate instance.
            lTINVREPVN = lTINVREPVNExt.DeepClone
            lTINVREPVNColl.Add(lTINVREPVN)
        Next
        DeepClone = CType(lTINVREPVNColl, Collections.ObjectModel.Collection(Of NorriNix.EXT.TINVREPVNExt))

    End Function

    Public Function Serialize() As String
        Dim lResultString As String = String.Empty
        Dim lSerialized As String = String.Empty
        For Each lINVREPVNExt As NorriNix.EXT.TINVREPVNExt In Me
            lSerialized = lINVREPVNExt.Serialize
            lResultString = lResultString & lSerialized & "|#|"
        Next
        ' Example: items serializing to A and B give "A|#|B". An empty collection gives empty
        ' text, which this check leaves untouched and Deserialize reads back as no records.
        If lResultString.Length > 3 Then
            lResultString = lResultString.Remove(lResultString.Length - 3)
        End If
        Serialize = lResultString
    End Function

    ''' <summary>
    ''' Appends to the existing items instead of replacing them. An empty pString, the text of an
    ''' empty collection, adds no records.
    ''' </summary>
    Public Function Deserialize(pString As String) As NorriNix.EXT.TINVREPVNCollExt
        If String.IsNullOrEmpty(pString) Then Return CType(Me, NorriNix.EXT.TINVREPVNCollExt)
        ' Each part becomes a new item filled by its own Deserialize; if one part throws, the
        ' items added before it stay in the list.
        Dim lArray() As String = Split(pString, "|#|")

        Dim lTINVREPVNExt As NorriNix.EXT.TINVREPVNExt
        For Each lString As String In lArray
            lTINVREPVNExt = New NorriNix.EXT.TINVREPVNExt
            lTINVREPVNExt.Deserialize(lString)
            MyBase.Add(lTINVREPVNExt)
        Next

        Deserialize = CType(Me, NorriNix.EXT.TINVREPVNCollExt)
    End Function


    End Class

    ''' <summary>
    ''' Behaves like TINVREPVNCollBase, but as an ObservableCollection each Add raises
    ''' CollectionChanged, so Deserialize notifies once per record.
    ''' </summary>
    <Serializable>
    Public Class TINVREPVNCollObsBase
        Inherits Collections.ObjectModel.ObservableCollection(Of NorriNix.EXT.TINVREPVNExt)

    Public Sub New()
        MyBase.New()
    End Sub

    Public Overridable Function ShallowClone() As Collections.ObjectModel.ObservableCollection(Of NorriNix.EXT.TINVREPVNExt)
        Dim lTINVREPVNObsColl As New NorriNix.EXT.TINVREPVNCollObsExt
        For Each lTINVREPVNExt As NorriNix.EXT.TINVREPVNExt In Me
            lTINVREPVNObsColl.Add(lTINVREPVNExt)
        Next
        ShallowClone = lTINVREPVNObsColl
    End Function

    Public Overridable Function DeepClone() As Collections.ObjectModel.ObservableCollection(Of NorriNix.EXT.TINVREPVNExt)
        'copy class instance
        Dim lTINVREPVNObsColl As New NorriNix.EXT.TINVREPVNCollObsExt

        Dim lTINVREPVN As NorriNix.EXT.TINVREPVNExt
        For Each lTINVREPVNExt As NorriNix.EXT.TINVREPVNExt In Me
            lTINVREPVN = New NorriNix.EXT.TINVREPVNExt
            lTINVREPVN = lTINVREPVNExt.DeepClone
            lTINVREPVNObsColl.Add(lTINVREPVN)
        Next
        DeepClone = CType(lTINVREPVNObsColl, Collections.ObjectModel.ObservableCollection(Of NorriNix.EXT.TINVREPVNExt))

    End Function

    Public Function Serialize() As String
        Dim lResultString As String = String.Empty
        Dim lSerialized As String = String.Empty
        For Each lINVREPVNExt As NorriNix.EXT.TINVREPVNExt In Me
            lSerialized = lINVREPVNExt.Serialize
            lResultString = lResultString & lSerialized & "|#|"
        Next
        If lResultString.Length > 3 Then
            lResultString = lResultString.Remove(lResultString.Length - 3)
        End If
        Serialize = lResultString
    End Function

    Public Function Deserialize(pString As String) As NorriNix.EXT.TINVREPVNCollObsExt
        ' Both returns cast Me to TINVREPVNCollObsExt, which succeeds only when this list is that
        ' derived type.
        If String.IsNullOrEmpty(pString) Then Return CType(Me, NorriNix.EXT.TINVREPVNCollObsExt)
        Dim lArray() As String = Split(pString, "|#|")

        Dim lTINVREPVNExt As NorriNix.EXT.TINVREPVNExt
        For Each lString As String In lArray
            lTINVREPVNExt = New NorriNix.EXT.TINVREPVNExt
            lTINVREPVNExt.Deserialize(lString)
            MyBase.Add(lTINVREPVNExt)
        Next

        Deserialize = CType(Me, NorriNix.EXT.TINVREPVNCollObsExt)
    End Function


    End Class


End Namespace
