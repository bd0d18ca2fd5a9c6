' Holds one TRELBUFER record as twelve change-notifying properties and converts it to and from
' several forms: a TRELBUFERStruct, a late-bound object with the same member names, a
' "|@|"-delimited string, and clones. Two list types, a plain Collection and an
' ObservableCollection, hold TRELBUFERExt items and join their item strings with "|#|", so a list
' string nests the item format inside it. Copies into an object go through the fld properties
' rather than the pv fields, so each copied value raises a property-changed notification. Clear,
' DeepClone, Serialize, Deserialize, the two Fill methods and the two Thrift methods each list all
' twelve fields, so adding or reordering a field means changing every one of them together.
Imports EvraRio.EXT
Imports EvraRio.STRUCT
Imports System.Collections.ObjectModel
Namespace BASE
<Serializable>
Public Class TRELBUFERBase
    Inherits WellaVan.GLBTypeBase
    ''' <summary>
    ''' Backing fields for the fld properties; the serialized string carries these twelve values in
    ''' this declaration order.
    ''' </summary>
    Private pvId As Int64
    Private pvPointerTable As String
    Private pvPointerCd As String
    Private pvPointerId As Int64
    Private pvCreationDateTime As Date
    Private pvExecutionDateTime As Date
    Private pvActionCd As Int16
    Private pvStatusCd As Int16
    Private pvParameter As String
    Private pvDestination As String
    Private pvFlagSet1 As Int16
    Private pvDummy200 As String

    ''' <summary>
    ''' Each setter stores the value and then raises a notification carrying the property's name as
    ''' a literal, even when the value has not changed. Renaming a property means renaming its
    ''' literal too, or listeners bound by name stop updating.
    ''' </summary>
    Public Overridable Property fldId As Int64
        Get
            Return Me.pvId
        End Get
        Set(ByVal pValue As Int64)
            Me.pvId = pValue
            Me.NotifyPropertyChanged("fldId")
        End Set
    End Property

    Public Overridable Property fldPointerTable As String
        Get
            Return Me.pvPointerTable
        End Get
        Set(ByVal pValue As String)
            Me.pvPointerTable = pValue
            Me.NotifyPropertyChanged("fldPointerTable")
        End Set
    End Property

    Public Overridable Property fldPointerCd As String
        Get
            Return Me.pvPointerCd
        End Get
        Set(ByVal pValue As String)
            Me.pvPointerCd = pValue
            Me.NotifyPropertyChanged("fldPointerCd")
        End Set
    End Property

    Public Overridable Property fldPointerId As Int64
        Get
            Return Me.pvPointerId
        End Get
        Set(ByVal pValue As Int64)
            Me.pvPointerId = pValue
            Me.NotifyPropertyChanged("fldPointerId")
        End Set
    End Property

    Public Overridable Property fldCreationDateTime As Date
        Get
            Return Me.pvCreationDateTime
        End Get
        Set(ByVal pValue As Date)
            Me.pvCreationDateTime = pValue
            Me.NotifyPropertyChanged("fldCreationDateTime")
        End Set
    End Property

    Public Overridable Property fldExecutionDateTime As Date
        Get
            Return Me.pvExecutionDateTime
        End Get
        Set(ByVal pValue As Date)
            Me.pvExecutionDateTime = pValue
            Me.NotifyPropertyChanged("fldExecutionDateTime")
        End Set
    End Property

    Public Overridable Property fldActionCd As Int16
        Get
            Return Me.pvActionCd
        End Get
        Set(ByVal pValue As Int16)
            Me.pvActionCd = pValue
            Me.NotifyPropertyChanged("fldActionCd")
        End Set
    End Property

    Public Overridable Property fldStatusCd As Int16
        Get
            Return Me.pvStatusCd
        End Get
        Set(ByVal pValue As Int16)
            Me.pvStatusCd = pValue
            Me.NotifyPropertyChanged("fldStatusCd")
        End Set
    End Property

    Public Overridable Property fldParameter As String
        Get
            Return Me.pvParameter
        End Get
        Set(ByVal pValue As String)
            Me.pvParameter = pValue
            Me.NotifyPropertyChanged("fldParameter")
        End Set
    End Property

    Public Overridable Property fldDestination As String
        Get
            Return Me.pvDestination
        End Get
        Set(ByVal pValue As String)
            Me.pvDestination = pValue
            Me.NotifyPropertyChanged("fldDestination")
        End Set
    End Property

    Public Overridable Property fldFlagSet1 As Int16
        Get
            Return Me.pvFlagSet1
        End Get
        Set(ByVal pValue As Int16)
            Me.pvFlagSet1 = pValue
            Me.NotifyPropertyChanged("fldFlagSet1")
        End Set
    End Property

    Public Overridable Property fldDummy200 As String
        Get
            Return Me.pvDummy200
        End Get
        Set(ByVal pValue As String)
            Me.pvDummy200 = pValue
            Me.NotifyPropertyChanged("fldDummy200")
        End Set
    End Property

    ''' <summary>
    ''' Nothing for a Date is Date.MinValue, so cleared dates hold 1/1/0001 00:00:00. Strings become
    ''' String.Empty rather than Nothing.
    ''' </summary>
    Public Overrides Sub Clear()
        Me.fldId = 0
        Me.fldPointerTable = String.Empty
        Me.fldPointerCd = String.Empty
        Me.fldPointerId = 0
        Me.fldCreationDateTime = Nothing
        Me.fldExecutionDateTime = Nothing
        Me.fldActionCd = 0
        Me.fldStatusCd = 0
        Me.fldParameter = String.Empty
        Me.fldDestination = String.Empty
        Me.fldFlagSet1 = 0
        Me.fldDummy200 = String.Empty
    End Sub

    ''' <summary>
    ''' MemberwiseClone copies every field value, and the cast then requires the runtime object to
    ''' be a TRELBUFERExt or derived from it. Called on a plain TRELBUFERBase instance, it throws
    ''' InvalidCastException.
    ''' </summary>
    Public Overridable Function ShallowClone() As TRELBUFERExt
        Return CType(MyBase.MemberwiseClone, TRELBUFERExt)
    End Function

    ''' <summary>
    ''' Builds a fresh TRELBUFERExt whatever the runtime type of Me, copying each value through its
    ''' property, so the new object raises one notification per field. Strings are shared by
    ''' reference, which has the same effect as copying because .NET strings are immutable.
    ''' </summary>
    Public Overridable Function DeepClone() As TRELBUFERExt
        Dim lvDeepClone As New TRELBUFERExt
        lvDeepClone.fldId = Me.fldId
        lvDeepClone.fldPointerTable = Me.fldPointerTable
        lvDeepClone.fldPointerCd = Me.fldPointerCd
        lvDeepClone.fldPointerId = Me.fldPointerId
        lvDeepClone.fldCreationDateTime = Me.fldCreationDateTime
        lvDeepClone.fldExecutionDateTime = Me.fldExecutionDateTime
        lvDeepClone.fldActionCd = Me.fldActionCd
        lvDeepClone.fldStatusCd = Me.fldStatusCd
        lvDeepClone.fldParameter = Me.fldParameter
        lvDeepClone.fldDestination = Me.fldDestination
        lvDeepClone.fldFlagSet1 = Me.fldFlagSet1
        lvDeepClone.fldDummy200 = Me.fldDummy200

        Return lvDeepClone
    End Function

    ''' <summary>
    ''' The twelve fields are written in declaration order, which is the order Deserialize reads
    ''' them. A string field holding Nothing is written as empty. A value containing "|@|" shifts
    ''' every later field on read.
    ''' </summary>
    Public Overridable Function Serialize() As String
        Dim lvType As String = String.Empty
        lvType += Me.fldId.ToString + "|@|"
        lvType += Me.fldPointerTable + "|@|"
        lvType += Me.fldPointerCd + "|@|"
        lvType += Me.fldPointerId.ToString + "|@|"
        ' Date.ToString uses the current culture's general format, which has no fractional
        ' seconds. A round trip through Deserialize therefore drops milliseconds, and it needs
        ' matching culture settings to read the date back reliably.
        lvType += Me.fldCreationDateTime.ToString + "|@|"
        lvType += Me.fldExecutionDateTime.ToString + "|@|"
        lvType += Me.fldActionCd.ToString + "|@|"
        lvType += Me.fldStatusCd.ToString + "|@|"
        lvType += Me.fldParameter + "|@|"
        lvType += Me.fldDestination + "|@|"
        lvType += Me.fldFlagSet1.ToString + "|@|"
        lvType += Me.fldDummy200 + "|@|"

        ' Every field appended a trailing "|@|", so cutting the last three characters leaves
        ' delimiters only between fields. The result always holds eleven delimiters and is never
        ' an empty string.
        lvType = lvType.Remove((lvType.Length - 3))

        Return lvType
    End Function

    ''' <summary>
    ''' Overwrites this object in place and returns it, so the method works both as a fill and as a
    ''' fluent call. Fields are read by position: fewer than twelve parts throws
    ''' IndexOutOfRangeException, and any parts past the twelfth are ignored. An empty or
    ''' non-numeric part in a numeric or date slot throws InvalidCastException partway through,
    ''' after the earlier fields have already been changed.
    ''' </summary>
    Public Overridable Function Deserialize(ByVal pString As String) As TRELBUFERExt
        Dim lvArray() As String = Split(pString, "|@|")

        Me.fldId = CType(lvArray(0), Int64)
        Me.fldPointerTable = CType(lvArray(1), String)
        Me.fldPointerCd = CType(lvArray(2), String)
        Me.fldPointerId = CType(lvArray(3), Int64)
        Me.fldCreationDateTime = CType(lvArray(4), DateTime)
        Me.fldExecutionDateTime = CType(lvArray(5), DateTime)
        Me.fldActionCd = CType(lvArray(6), Int16)
        Me.fldStatusCd = CType(lvArray(7), Int16)
        Me.fldParameter = CType(lvArray(8), String)
        Me.fldDestination = CType(lvArray(9), String)
        Me.fldFlagSet1 = CType(lvArray(10), Int16)
        Me.fldDummy200 = CType(lvArray(11), String)

        Return Me
    End Function

    ''' <summary>
    ''' Copies the twelve values into a new TRELBUFERStruct, so later changes to this object's
    ''' properties do not reach the returned value.
    ''' </summary>
    Public Function FillStruct() As TRELBUFERStruct
        Dim lvStruct As New TRELBUFERStruct
        lvStruct.fldId = Me.fldId
        lvStruct.fldPointerTable = Me.fldPointerTable
        lvStruct.fldPointerCd = Me.fldPointerCd
        lvStruct.fldPointerId = Me.fldPointerId
        lvStruct.fldCreationDateTime = Me.fldCreationDateTime
        lvStruct.fldExecutionDateTime = Me.fldExecutionDateTime
        lvStruct.fldActionCd = Me.fldActionCd
        lvStruct.fldStatusCd = Me.fldStatusCd
        lvStruct.fldParameter = Me.fldParameter
        lvStruct.fldDestination = Me.fldDestination
        lvStruct.fldFlagSet1 = Me.fldFlagSet1
        lvStruct.fldDummy200 = Me.fldDummy200
        Return lvStruct
    End Function

    ''' <summary>
    ''' Reverse of FillStruct. Each assignment goes through a setter, so listeners see twelve
    ''' separate change notifications rather than one.
    ''' </summary>
    Public Sub FillType(ByVal pTRELBUFERStruct As TRELBUFERStruct)
        Me.fldId = pTRELBUFERStruct.fldId
        Me.fldPointerTable = pTRELBUFERStruct.fldPointerTable
        Me.fldPointerCd = pTRELBUFERStruct.fldPointerCd
        Me.fldPointerId = pTRELBUFERStruct.fldPointerId
        Me.fldCreationDateTime = pTRELBUFERStruct.fldCreationDateTime
        Me.fldExecutionDateTime = pTRELBUFERStruct.fldExecutionDateTime
        Me.fldActionCd = pTRELBUFERStruct.fldActionCd
        Me.fldStatusCd = pTRELBUFERStruct.fldStatusCd
        Me.fldParameter = pTRELBUFERStruct.fldParameter
        Me.fldDestination = pTRELBUFERStruct.fldDestination
        Me.fldFlagSet1 = pTRELBUFERStruct.fldFlagSet1
        Me.fldDummy200 = pTRELBUFERStruct.fldDummy200
    End Sub

    ''' <summary>
    ''' Late-bound, so it compiles only with Option Strict Off. Members are looked up by name at run
    ''' time on whatever object is passed, so any type exposing these twelve fld members works. A
    ''' missing or misnamed member throws MissingMemberException only when its line runs, after the
    ''' earlier members have already been set.
    ''' </summary>
    Public Sub FillStructThrift(ByRef pTRELBUFERStruct As Object)

        pTRELBUFERStruct.fldId = Me.fldId
        pTRELBUFERStruct.fldPointerTable = Me.fldPointerTable
        pTRELBUFERStruct.fldPointerCd = Me.fldPointerCd
        pTRELBUFERStruct.fldPointerId = Me.fldPointerId
        pTRELBUFERStruct.fldCreationDateTime = Me.fldCreationDateTime
        pTRELBUFERStruct.fldExecutionDateTime = Me.fldExecutionDateTime
        pTRELBUFERStruct.fldActionCd = Me.fldActionCd
        pTRELBUFERStruct.fldStatusCd = Me.fldStatusCd
        pTRELBUFERStruct.fldParameter = Me.fldParameter
        pTRELBUFERStruct.fldDestination = Me.fldDestination
        pTRELBUFERStruct.fldFlagSet1 = Me.fldFlagSet1
        pTRELBUFERStruct.fldDummy200 = Me.fldDummy200
    End Sub

    ''' <summary>
    ''' Uses the same late-bound lookup in the other direction. Each value is converted to the
    ''' property's type at run time, so a source member of an incompatible type throws when its line
    ''' runs, leaving the earlier properties already overwritten.
    ''' </summary>
    Public Sub FillTypeThrift(pTRELBUFERStruct As Object)
        Me.fldId = pTRELBUFERStruct.fldId
        Me.fldPointerTable = pTRELBUFERStruct.fldPointerTable
        Me.fldPointerCd = pTRELBUFERStruct.fldPointerCd
        Me.fldPointerId = pTRELBUFERStruct.fldPointerId
        Me.fldCreationDateTime = pTRELBUFERStruct.fldCreationDateTime
        Me.fldExecutionDateTime = pTRELBUFERStruct.fldExecutionDateTime
        Me.fldActionCd = pTRELBUFERStruct.fldActionCd
        Me.fldStatusCd = pTRELBUFERStruct.fldStatusCd
        Me.fldParameter = pTRELBUFERStruct.fldParameter
        Me.fldDestination = pTRELBUFERStruct.fldDestination
        Me.fldFlagSet1 = pTRELBUFERStruct.fldFlagSet1
        Me.fldDummy200 = pTRELBUFERStruct.fldDummy200
    End Sub

End Class
''' <summary>
''' List of TRELBUFERExt items whose string form is each item's Serialize output joined with "|#|".
''' </summary>
<Serializable>
Public Class TRELBUFERCollBase
    Inherits Collection(Of TRELBUFERExt)

    ''' <summary>
    ''' The clone is a new list holding the same items, so adding to or removing from either one
    ''' does not change the other.
    ''' </summary>
    Public Overridable Function ShallowClone() As Collection(Of TRELBUFERExt)
        Dim lvCollExt As New TRELBUFERCollExt
        For Each lvExt As TRELBUFERExt In Me
            lvCollExt.Add(lvExt)
        Next
        Return lvCollExt
    End Function

    ''' <summary>
    ''' Each item is replaced by its own DeepClone, so the new list shares no item objects with this
    ''' one. The explicit enumerator is disposed in Finally even if a clone throws.
    ''' </summary>
    Public Overridable Function DeepClone() As Collection(Of TRELBUFERExt)
        Dim lvCollExt As New TRELBUFERCollExt
        Dim lvExt As TRELBUFERExt
        Dim lvCloneExt As TRELBUFERExt
        Dim lvEn As IEnumerator(Of TRELBUFERExt) = Nothing
        Try
            lvEn = Me.GetEnumerator
            While lvEn.MoveNext
                lvCloneExt = New TRELBUFERExt
                lvExt = lvEn.Current
                lvCloneExt = lvExt.DeepClone
                lvCollExt.Add(lvCloneExt)
            End While
        Finally
            If Not (lvEn Is Nothing) Then lvEn.Dispose()
        End Try

        Return lvCollExt
    End Function

    Public Function Serialize() As String
        Dim lvElem As String = String.Empty
        Dim lvColl As String = String.Empty
        Dim lvEn As IEnumerator(Of TRELBUFERExt) = Nothing
        Try
            lvEn = Me.GetEnumerator
            While lvEn.MoveNext
                lvElem = lvEn.Current.Serialize
                ' Example: items serializing to A and B build "A|#|B|#|", and the trim below
                ' leaves "A|#|B".
                lvColl += lvElem + "|#|"
            End While
        Finally
            If Not (lvEn Is Nothing) Then lvEn.Dispose()
        End Try

        ' The length test keeps an empty list as an empty string, which Deserialize reads back as
        ' no items. Any non-empty list ends with "|#|" and is trimmed.
        If lvColl.Length > 3 Then lvColl = lvColl.Remove((lvColl.Length - 3))
        Return lvColl
    End Function

    ''' <summary>
    ''' Items are appended to those already present, because the list is not cleared first. The
    ''' empty text written for an empty list adds no items.
    ''' </summary>
    Public Function Deserialize(ByVal pString As String) As TRELBUFERCollExt
        If String.IsNullOrEmpty(pString) Then Return Me
        ' Any field value containing "|#|" splits its item into two parts here, and each part is
        ' then read separately by the item's Deserialize.
        Dim lvArray() As String = Split(pString, "|#|")
        Dim lvItem As TRELBUFERExt
        For Each lvElem As String In lvArray
            lvItem = New TRELBUFERExt
            lvItem.Deserialize(lvElem)
            Me.Add(lvItem)
        Next

        Return Me
    End Function

End Class
''' <summary>
''' Same clone and string behaviour as TRELBUFERCollBase, but on an ObservableCollection, so each
''' Add raises CollectionChanged. The clones come back as TRELBUFERCollObsExt instances.
''' </summary>
<Serializable>
Public Class TRELBUFERCollObsBase
    Inherits System.Collections.ObjectModel.ObservableCollection(Of TRELBUFERExt)

    ''' <summary>
    ''' Builds a new observable list holding the same item objects. Editing an item shows in both
    ''' lists, but adding or removing items affects only one.
    ''' </summary>
    Public Overridable Function ShallowClone() As ObservableCollection(Of TRELBUFERExt)
        Dim lvCollExt As New TRELBUFERCollObsExt
        For Each lvExt As TRELBUFERExt In Me
            lvCollExt.Add(lvExt)
        Next
        Return lvCollExt
    End Function

    Public Overridable Function DeepClone() As ObservableCollection(Of TRELBUFERExt)
        Dim lvCollExt As New TRELBUFERCollObsExt
        Dim lvExt As TRELBUFERExt
        Dim lvCloneExt As TRELBUFERExt
        Dim lvEn As IEnumerator(Of TRELBUFERExt) = Nothing
        Try
            lvEn = Me.GetEnumerator
            While lvEn.MoveNext
                lvCloneExt = New TRELBUFERExt
                lvExt = lvEn.Current
                lvCloneExt = lvExt.DeepClone
                lvCollExt.Add(lvCloneExt)
            End While
        Finally
            If Not (lvEn Is Nothing) Then lvEn.Dispose()
        End Try

        Return lvCollExt
    End Function

    Public Function Serialize() As String
        Dim lvElem As String = String.Empty
        Dim lvColl As String = String.Empty
        Dim lvEn As IEnumerator(Of TRELBUFERExt) = Nothing
        Try
            lvEn = Me.GetEnumerator
            While lvEn.MoveNext
                lvElem = lvEn.Current.Serialize
                lvColl += lvElem + "|#|"
            End While
        Finally
            If Not (lvEn Is Nothing) Then lvEn.Dispose()
        End Try

        ' An empty list stays an empty string. Otherwise the trailing "|#|" is removed, as in
        ' TRELBUFERCollBase.
        If lvColl.Length > 3 Then lvColl = lvColl.Remove((lvColl.Length - 3))
        Return lvColl
    End Function

    ''' <summary>
    ''' Items are appended without clearing. An empty string adds no items, as in TRELBUFERCollBase.
    ''' </summary>
    Public Function Deserialize(ByVal pString As String) As TRELBUFERCollObsExt
        If String.IsNullOrEmpty(pString) Then Return Me
        Dim lvArray() As String = Split(pString, "|#|")
        Dim lvItem As TRELBUFERExt
        For Each lvElem As String In lvArray
            lvItem = New TRELBUFERExt
            lvItem.Deserialize(lvElem)
            ' Each Add raises its own CollectionChanged event, so a bound view updates once per
            ' deserialized item.
            Me.Add(lvItem)
        Next

        Return Me
    End Function

End Class
End Namespace
